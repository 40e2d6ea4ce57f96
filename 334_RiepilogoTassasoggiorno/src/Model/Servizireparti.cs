/*
 * Holds one price line that ties together IdServizio, IdReparto and IdStrutturaRicettiva by int
 * ids, plus a nullable price. Each setter stores the value and passes the property name to the
 * inherited OnPropertyChanged. The ids default to 0 until set, and Prezzo null stays distinct from
 * 0.00.
 */
using Libreria;

namespace RiepilogoTassasoggiorno.Model
{
    public class Servizireparti : ZENRELORModel
    {
        private int id;
        private int idstrutturaricettiva;
        private int idreparto;
        /// <summary>
        /// Prezzo is a nullable decimal stored without a sign or range check, so a negative amount
        /// is kept as given.
        /// </summary>
        private decimal? prezzo;
        private int idservizio;

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int IdStrutturaRicettiva
        {
            get { return idstrutturaricettiva; }
            set
            {
                idstrutturaricettiva = value;
                OnPropertyChanged("IdStrutturaRicettiva");
            }
        }

        public int IdReparto
        {
            get { return idreparto; }
            set
            {
                idreparto = value;
                OnPropertyChanged("IdReparto");
            }
        }

        public decimal? Prezzo
        {
            get { return prezzo; }
            set
            {
                prezzo = value;
                OnPropertyChanged("Prezzo");
            }
        }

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
