using System.Collections.ObjectModel;

namespace CalcoliMensili.Model
{
    /// <summary>
    /// Extends the base selection model with the detail selection list. The type shares bridator name
    /// with bridator base class, so the namespace qualifier is needed to reach the base.
    /// </summary>
    public class SelezioniAnagrafiche : GestioneAnagrafica.Model.SelezioniAnagrafiche
    {
        #region SelezioniAnagraficheDettaglio
        private ObservableCollection<int> selezionianagrafichedettaglio;
        /// <summary>
        /// Replacing the whole collection raises a change notice. Adding or removing items only
        /// signals through the collection's own events.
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
        #endregion
    }
}
