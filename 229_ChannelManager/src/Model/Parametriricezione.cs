/*
 * Holds receive parameters: an optional date range, where null means unset, two switches for new
 * and cancelled items, and a booking identifier. Every setter raises a change notification under
 * its own name. IdPrenotazione is a string here, whereas Evento stores it as an int.
 */
using Libreria;
using System;

namespace ChannelManager.Model
{
    [Serializable]
    public class Parametriricezione : ZENRELORModel
    {
        private DateTime? datainizio;
        private DateTime? datafine;
        private bool swnuove;
        private bool swcancellate;
        private string idprenotazione;

        public DateTime? DataInizio { get => datainizio; set { datainizio = value; OnPropertyChanged("DataInizio"); } }
        public DateTime? DataFine { get => datafine; set { datafine = value; OnPropertyChanged("DataFine"); } }
        public bool swNuove { get => swnuove; set { swnuove = value; OnPropertyChanged("swNuove"); } }
        public bool swCancellate { get => swcancellate; set { swcancellate = value; OnPropertyChanged("swCancellate"); } }
        public string IdPrenotazione { get => idprenotazione; set { idprenotazione = value; OnPropertyChanged("IdPrenotazione"); } }
    }
}
