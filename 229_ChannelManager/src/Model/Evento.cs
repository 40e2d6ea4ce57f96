/*
 * Plain serializable event record linked to a booking by an integer IdPrenotazione; it raises no
 * change notifications.
 */
using System;

namespace ChannelManager.Model
{
    [Serializable]
    public class Evento
    {
        public int Id { get; set; }
        public int IdPrenotazione { get; set; }
        public string Descrizione{ get; set; }
        public DateTime Data { get; set; }
        public int Progressivo { get; set; }
    }
}
