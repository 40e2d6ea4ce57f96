/*
 * Adds to the shared selection model a list of integers, SelezioniAnagraficheDettaglio. The list
 * starts null, and replacing it calls OnPropertyChanged.
 */
using System.Collections.ObjectModel;

namespace Deleghe.Model
{
    public class SelezioniAnagrafiche : GestioneAnagrafica.Model.SelezioniAnagrafiche
    {
        ObservableCollection<int> selezionianagrafichedettaglio;
        public ObservableCollection<int> SelezioniAnagraficheDettaglio { get { return selezionianagrafichedettaglio; } set { selezionianagrafichedettaglio = value; OnPropertyChanged("SelezioniAnagraficheDettaglio"); } }
    }
}
