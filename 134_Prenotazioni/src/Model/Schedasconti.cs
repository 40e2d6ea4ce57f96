/*
 * Holds one discount row of a booking sheet, keyed by a detail hash code, with an optional period,
 * a charge type and a nullable value.
 */
using System;

namespace Prenotazioni.Model
{
    public class Schedasconti
    {
        public int CodiceHashDettaglio { get; set; }
        public string DescrizioneSconto { get; set; }
        public DateTime? DataInizio { get; set; }
        public DateTime? DataFine { get; set; }
        public string TipoAddebito { get; set; }
        public decimal? Valore { get; set; }
    }
}
