/*
 * Extends the GestioneAnagrafica selection model with an observable list of integer ids.
 */
using Libreria;
using System.Collections.ObjectModel;

namespace DichiarazioniAnnuali.Model
{
    public class SelezioniAnagrafiche : GestioneAnagrafica.Model.SelezioniAnagrafiche
    {
        private ObservableCollection<int> selezionianagrafichedettaglio;
        /// <summary>
        /// The list starts null. Only replacing the whole collection raises this notice; item
        /// changes come from the collection.
        /// </summary>
        public ObservableCollection<int> SelezioniAnagraficheDettaglio
        {
            get
            {
                return selezionianagrafichedettaglio;
            }
            set
            {
                selezionianagrafichedettaglio = value;
                OnPropertyChanged("SelezioniAnagraficheDettaglio");
            }
        }
    }
}
