/*
 * Event argument types for the planning controls. One carries the date a move starts from; the
 * other carries a booking, the planning object involved and a date.
 */
using System;

namespace Planning.ControlliPlanning
{
    public class SpostamentoEventArgs : EventArgs
    {
        public DateTime DallaData { get; set; }
    }
    public class PrenotazioneEventArgs : EventArgs
    {
        private Model.Prenotazione prenotazione;

        public Model.Prenotazione Prenotazione
        {
            get { return this.prenotazione; }
            set { this.prenotazione = value; }
        }

        private OggettoPlanning oggetto;

        public OggettoPlanning Oggetto
        {
            get { return this.oggetto; }
            set { this.oggetto = value; }
        }
        public DateTime Data { get; set; }
    }
}
