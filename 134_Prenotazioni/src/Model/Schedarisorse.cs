/*
 * Holds one resource row of a booking sheet, keyed by a detail hash code. It has optional dates, a
 * quantity, a guest count, and adult and child counts with prices. The prices are nullable and are
 * never multiplied out here.
 */
using System;

namespace Prenotazioni.Model
{
    public class Schedarisorse
    {
        public int CodiceHashDettaglio { get; set; }
        public string DescrizioneRisorsa { get; set; }
        public DateTime? DataInizio { get; set; }
        public DateTime? DataFine { get; set; }
        public decimal? QuantitaRisorsa { get; set; }
        public int NumeroOspiti { get; set; }
        public int? NumeroAdulti { get; set; }
        public decimal? PrezzoAdulti { get; set; }
        public int? NumeroBambini { get; set; }
        public decimal? PrezzoBambini { get; set; }
    }

}
