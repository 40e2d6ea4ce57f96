/*
 * Holds, in one part of a partial provider class, a private observable list of DatiIstat records.
 */
using Controlli;
using GestioneAnagrafica.DataAccess;
using IstatHotel.Model;
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Media.Media3D;

namespace IstatHotel.DataAccess
{
    public partial class IstatHotelProvider
    {
        ObservableCollection<DatiIstat> listadatiistat = new ObservableCollection<DatiIstat>();

        /// <summary>
        /// Empty; the field initializer has already created the list before this body runs.
        /// </summary>
        public IstatHotelProvider()
        {

        }
    }
}
