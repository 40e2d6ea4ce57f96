/*
 * Holds one room row of a booking sheet, keyed by a detail hash code, with an order, a resource
 * code, a guest count, dates and two text flags.
 */
using System;

namespace Prenotazioni.Model
{
    public class Schedacamere
    {
        public int CodiceHashDettaglio { get; set; }
        public short? Ordine { get; set; }
        public string CodiceRisorsa { get; set; }
        public int NumeroOspiti { get; set; }
        public DateTime? DataInizio { get; set; }
        public DateTime? DataFine { get; set; }
        public string Preparazione { get; set; }
        public string NuovoArrivo { get; set; }
    }
}
