/*
 * Plain holder pairing a detail hash with a start date and an optional end date.
 */
using System;

namespace DichiarazioniAnnuali.Model
{
    public class AppoggioRapporti
    {
        public Int32 HashDettaglio { get; set; }
        public DateTime DataInizio { get; set; }
        public DateTime? DataFine { get; set; }
    }
}
