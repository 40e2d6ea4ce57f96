/*
 * Room count for a room-type code over a date span, with no numeric type id.
 */
using System;

namespace ChannelManager.Model
{
    [Serializable]
    public class RateTigerAvail
    {
        public string CodiceTipologia {get;set;}
        public DateTime DataInizio { get; set; }
        public DateTime DataFine { get; set; }
        public int NumeroCamere { get; set; }
    }
}
