/*
 * Rate row for a listino and room-type code over a date span. It has an optional bed count and six
 * nullable prices, so a missing price is null rather than 0.
 */
using System;

namespace ChannelManager.Model
{
    [Serializable]
    public class RateTigerRate
    {
        public string Listino { get; set; }
        public DateTime DataInizio { get; set; }
        public DateTime DataFine { get; set; }
        public string Tipologia { get; set; }
        public short? NumeroLetti { get; set; }
        public decimal? Prezzo { get; set; }
        public decimal? Prezzo2 { get; set; }
        public decimal? Prezzo3 { get; set; }
        public decimal? Prezzo4 { get; set; }
        public decimal? Prezzo5 { get; set; }
        public decimal? Prezzo6 { get; set; }
    }
}
