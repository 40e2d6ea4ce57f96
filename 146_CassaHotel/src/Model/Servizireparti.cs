/*
 * Holds one bindable row that links a service id, a department id and a Strutturericettive id with
 * an optional price. Each setter stores its field and raises a change notice by nameof.
 */
using Libreria;

namespace CassaHotel.Model
{
    public class Servizireparti : ZENRELORModel
    {
        private int id;
        private int idstrutturaricettiva;
        private int idreparto;
        /// <summary>
        /// Nullable, so a missing price (null) stays distinct from a price of 0.
        /// </summary>
        private decimal? prezzo;
        /// <summary>
        /// A plain int; nothing here ties it to the Servizi whose Reparti collection holds the row.
        /// </summary>
        private int idservizio;

        public int Id 
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }
        public int IdStrutturaRicettiva
        {
            get => idstrutturaricettiva;
            set
            {
                idstrutturaricettiva = value;
                OnPropertyChanged(nameof(IdStrutturaRicettiva));
            }
        }
        public int IdReparto 
        { 
            get => idreparto; 
            set 
            {
                idreparto = value; 
                OnPropertyChanged(nameof(IdReparto)); 
            } 
        }
        public decimal? Prezzo 
        { 
            get => prezzo; 
            set 
            {
                prezzo = value; 
                OnPropertyChanged(nameof(Prezzo)); 
            } 
        }
        public int IdServizio 
        { 
            get => idservizio; 
            set 
            { 
                idservizio = value; 
                OnPropertyChanged(nameof(IdServizio)); 
            } 
        }
    }
}
