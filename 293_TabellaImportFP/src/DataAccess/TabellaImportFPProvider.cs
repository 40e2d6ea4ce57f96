/*
 * Holds no members; Page1 creates one and hands it to the view model.
 */
using GestioneAnagrafica;
using Libreria;
using System.Windows;
using Controlli;

namespace TabellaImportFP.DataAccess
{
    public class TabellaImportFPProvider
    {
        public TabellaImportFPProvider()
        {
        }



    }
}
