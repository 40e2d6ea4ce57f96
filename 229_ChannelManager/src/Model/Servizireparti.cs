/*
 * Links a service to a department within a structure by ids, with an optional price, as a bindable
 * row held in Servizi.Reparti. Prezzo is nullable, so a missing price stays null instead of 0.
 */
using Libreria;
using System;

namespace ChannelManager.Model
{
    [Serializable]
    public class Servizireparti : ZENRELORModel
    {
        private int id;
        private int idstrutturaricettiva;
        private int idreparto;
        private decimal? prezzo;
        private int idservizio;

        public int Id { get => id; set { id = value; OnPropertyChanged("Id"); } }
        public int IdStrutturaRicettiva { get => idstrutturaricettiva; set { idstrutturaricettiva = value; OnPropertyChanged("IdStrutturaRicettiva"); } }
        public int IdReparto { get => idreparto; set { idreparto = value; OnPropertyChanged("IdReparto"); } }
        public decimal? Prezzo { get => prezzo; set { prezzo = value; OnPropertyChanged("Prezzo"); } }
        public int IdServizio { get => idservizio; set { idservizio = value; OnPropertyChanged("IdServizio"); } }
    }
}
