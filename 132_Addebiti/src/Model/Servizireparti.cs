/*
 * Links a service to a department within a structure, with an optional price, and raises change
 * notification on each assignment through the inherited OnPropertyChanged.
 */
using Libreria;

namespace Addebiti.Model
{
    public class Servizireparti:ZENRELORModel
    {
        int id;
        int idstrutturaricettiva;
        int idreparto;
        /// <summary>
        /// Nullable: null means no price is stored for this link, which is distinct from a price of
        /// 0.
        /// </summary>
        decimal? prezzo;
        int idservizio;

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

        public int IdStrutturaRicettiva
        {
            get
            {
                return idstrutturaricettiva;
            }

            set
            {
                idstrutturaricettiva = value;
                OnPropertyChanged("IdStrutturaRicettiva");
            }
        }

        /// <summary>
        /// Plain int keys hold 0 until assigned.
        /// </summary>
        public int IdReparto
        {
            get
            {
                return idreparto;
            }

            set
            {
                idreparto = value;
                OnPropertyChanged("IdReparto");
            }
        }

        public decimal? Prezzo
        {
            get
            {
                return prezzo;
            }

            set
            {
                prezzo = value;
                OnPropertyChanged("Prezzo");
            }
        }

        public int IdServizio
        {
            get
            {
                return idservizio;
            }

            set
            {
                idservizio = value;
                OnPropertyChanged("IdServizio");
            }
        }
    }
}
