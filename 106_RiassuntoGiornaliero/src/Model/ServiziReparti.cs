/*
 * Servizireparti ties a service to a department within a structure, with an optional price and a
 * service type string. Setters notify by property name, and nothing is validated.
 */
using Libreria;
using System;

namespace RiassuntoGiornaliero.Model
{

    public class Servizireparti: ZENRELORModel
    {
        private int id;
        private int idstrutturaricettiva;
        private int idreparto;
        private Nullable<decimal> prezzo;
        private int idservizio;
        private string tiposervizio;
        public int Id { get { return this.id; } set { this.id = value; OnPropertyChanged("Id"); } }
        public int IdStrutturaRicettiva { get { return this.idstrutturaricettiva; } set { this.idstrutturaricettiva = value; OnPropertyChanged("IdStrutturaRicettiva"); } }
        public int IdReparto { get { return this.idreparto; } set { this.idreparto = value; OnPropertyChanged("IdReparto"); } }
        /// <summary>
        /// Nullable, so a missing price stays null and is distinct from a price of 0.
        /// </summary>
        public Nullable<decimal> Prezzo { get { return this.prezzo; } set { this.prezzo = value; OnPropertyChanged("Prezzo"); } }
        public int IdServizio { get { return this.idservizio; } set { this.idservizio = value; OnPropertyChanged("IdServizio"); } }
        public string TipoServizio { get { return this.tiposervizio; } set { this.tiposervizio = value; OnPropertyChanged("TipoServizio"); } }
    }
}
