/*
 * Links one service to one department in one property and carries the price for that pair; setters
 * raise a change notification named by a string literal through the inherited OnPropertyChanged.
 */
using Libreria;

namespace AddebitoRapido.Model
{
    public class Servizireparti : ZENRELORModel
    {
        private int id;

        public int Id
        {
            get { return id; }
            set 
            { 
                id = value;
                OnPropertyChanged("Id");
            }
        }
        private int idstrutturaricettiva;

        public int IdStrutturaRicettiva
        {
            get { return idstrutturaricettiva; }
            set 
            { 
                idstrutturaricettiva = value;
                OnPropertyChanged("IdStrutturaRicettiva");
            }
        }
        private int idreparto;

        public int IdReparto
        {
            get { return idreparto; }
            set 
            { 
                idreparto = value;
                OnPropertyChanged("IdReparto");
            }
        }
        /// <summary>
        /// The view model copies this price into a charge and makes the value field unfocusable
        /// only when FunzioniNumeriche.IsNullOrZero reports it as set; otherwise the value the user
        /// types is kept.
        /// </summary>
        private decimal? prezzo;

        public decimal? Prezzo
        {
            get { return prezzo; }
            set 
            { 
                prezzo = value;
                OnPropertyChanged("Prezzo");
            }
        }
        private int idservizio;

        public int IdServizio
        {
            get { return idservizio; }
            set 
            { 
                idservizio = value;
                OnPropertyChanged("IdServizio");
            }
        }
    }
}
