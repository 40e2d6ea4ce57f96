/*
 * Data-bound row that ties a service (IdServizio) to a department (IdReparto) within a structure,
 * with an optional price; Servizi.Reparti holds a collection of these rows. Each setter stores its
 * value and raises OnPropertyChanged.
 */
using Libreria;

namespace Conto.Model
{
    public class Servizireparti : ZENRELORModel
    {
        int id;
        int idstrutturaricettiva;
        int idreparto;
        decimal? prezzo;
        int idservizio;
        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        public int IdStrutturaRicettiva { get { return idstrutturaricettiva; } set { idstrutturaricettiva = value; OnPropertyChanged("IdStrutturaRicettiva"); } }
        public int IdReparto { get { return idreparto; } set { idreparto = value; OnPropertyChanged("IdReparto"); } }
        /// <summary>
        /// A null Prezzo means no price is stored, which is not the same as a price of 0.
        /// </summary>
        public decimal? Prezzo { get { return prezzo; } set { prezzo = value; OnPropertyChanged("Prezzo"); } }
        public int IdServizio { get { return idservizio; } set { idservizio = value; OnPropertyChanged("IdServizio"); } }

    }
    
}
