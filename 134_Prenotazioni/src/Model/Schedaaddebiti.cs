/*
 * Holds one charge row of a booking sheet, keyed by a detail hash code, with an optional period, a
 * frequency byte, a quantity and a value.
 */
using System;

namespace Prenotazioni.Model
{
    public class Schedaaddebiti
    {
        public int CodiceHashDettaglio { get; set; }
        public string DescrizioneServizio { get; set; }
        public DateTime? DataInizio { get; set; }
        public DateTime? DataFine { get; set; }
        public byte? Periodicita { get; set; }
        public string TipoAddebito { get; set; }
        public decimal? Quantita { get; set; }
        public decimal? Valore { get; set; }
        public string Addebito { get; set; }
    }
}
