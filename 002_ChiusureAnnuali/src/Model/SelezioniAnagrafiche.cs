/*
 * Extends the shared selection model with a list of selected integer ids. When swTutte is not
 * true, ChiusureAnnualiVVM matches these ids against company Id to pick the companies to process.
 */
using GestioneAnagrafica.Model;
using Libreria;
using System.Collections.ObjectModel;

namespace ChiusureAnnuali.Model
{
    public class SelezioniAnagrafiche : GestioneAnagrafica.Model.SelezioniAnagrafiche
    {
        /// <summary>
        /// Starts null. The view-model enumerates it with no null check when swTutte is not true,
        /// so a collection must be assigned first.
        /// </summary>
        private ObservableCollection<int> selezionianagrafichedettaglio = null;
        public ObservableCollection<int> SelezioniAnagraficheDettaglio
        {
            get
            { return selezionianagrafichedettaglio; }
            set
            {
                selezionianagrafichedettaglio = value;
                OnPropertyChanged("SelezioniAnagraficheDettaglio");
            }
        }
    }
}
