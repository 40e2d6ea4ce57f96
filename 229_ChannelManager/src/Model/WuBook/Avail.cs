using System;

namespace ChannelManager.Model.WuBook
{
    /// <summary>
    /// Availability for one channel room type and date. It is not marked Serializable.
    /// </summary>
    public class Avail
    {
        // dalla disponibilità dal ChannelManager
        public string IdTipologiaChannel { get; set; }

        // dalle disponibilità del gestionale
        public DateTime Data { get; set; }
        public int Dispon { get; set; } // calcolato
        public int Booked { get; set; } // calcolato
    }
}
