/*
 * Describes an accommodation structure by Id and Descrizione, and each setter stores its value and
 * reports the change by name.
 */
namespace PastiErogati.Model
{
    public class Strutturericettive : Libreria.ZENRELORModel
    {
        // variabili
        private int id;
        private string descrizione;

        /// <summary>
        /// The view-model copies this Id into new meal records and uses it to load them.
        /// </summary>
        public int Id
        {
            get
            {
                return id;
            }

            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        [Libreria.LunghezzaMax(50)]
        public string Descrizione
        {
            get
            {
                return descrizione;
            }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }
    }
}
