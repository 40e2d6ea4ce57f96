using System.Collections.ObjectModel;

namespace Presenze.Model
{
    /// <summary>
    /// Holds one imported record: the employee, the day row and bridator code entries. The setters do
    /// not notify, so the class suits import work, not binding.
    /// </summary>
    public class PresenzeImport
    {
        private Dipendenti dipendente;

        public Dipendenti Dipendente
        {
            get { return dipendente; }
            set
            {
                dipendente = value;
            }
        }

        private Presenze presenzadettaglio;

        public Presenze PresenzaDettaglio
        {
            get { return presenzadettaglio; }
            set
            {
                presenzadettaglio = value;
            }
        }

        /// <summary>
        /// This collection is separate from PresenzaDettaglio.PresenzeGestioneCodici, and nothing
        /// here keeps the two in sync.
        /// </summary>
        private ObservableCollection<PresenzeGestioneCodici> presenzecodici;

        public ObservableCollection<PresenzeGestioneCodici> PresenzeCodici
        {
            get { return presenzecodici; }
            set
            {
                presenzecodici = value;
            }
        }
    }
}
