/*
 * Holds the DMAG page's state, using a provider given at construction. CaricaSelezioniAnagrafiche
 * replaces the selections with the provider's list, and the setter's change notice lets bindings
 * pick up the new instance. ListaUC has no initializer, so the host must assign it before Esci
 * hands it to InfoPage.
 */
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Windows.Controls;
using Dmag.DataAccess;
using Dmag.Model;
using Libreria;

namespace Dmag.VVModel
{
    /// <summary>
    /// View model of the DMAG page: the controls shown (ListaUC), the registry selections and the
    /// variation rows that WPFDMAGVariazione edits.
    /// </summary>
    public class DmagVVM : ZENRELORModel
    {
        private DmagProvider provider;

        public Stack<UserControl> ListaUC;

        private ObservableCollection<SelezioniAnagrafiche> listaselezionianagrafiche;
        public ObservableCollection<SelezioniAnagrafiche> ListaSelezioniAnagrafiche { get { return listaselezionianagrafiche; } set { listaselezionianagrafiche = value; OnPropertyChanged("ListaSelezioniAnagrafiche"); } }

        /// <summary>
        /// Starts as an empty collection, while ListaSelezioniAnagrafiche stays null until
        /// CaricaSelezioniAnagrafiche runs.
        /// </summary>
        private ObservableCollection<DMAGVariazione> listadmagvariazione = new ObservableCollection<DMAGVariazione>();
        public ObservableCollection<DMAGVariazione> ListaDMAGVariazione { get { return listadmagvariazione; } set { listadmagvariazione = value; OnPropertyChanged("ListaDMAGVariazione"); } }

        public DmagVVM(DmagProvider provider)
        {
            this.provider = provider;
        }

        public void CaricaSelezioniAnagrafiche()
        {
            ListaSelezioniAnagrafiche = provider.CaricaSelezioniAnagrafiche();
        }

        public void Esci()
        {
            InfoPage.EsciPage(ListaUC);
        }
    }
}
