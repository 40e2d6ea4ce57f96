/*
 * Carries one printed row for a worker with twenty nullable amount columns instead of twelve
 * monthly ones. Like the other print rows it uses plain auto-properties with no change
 * notification.
 */
using System;

namespace StatisticaVociCedolino.Model
{
    public class DatiStampaTabulatoSV
    {
        public Int32 IdRapportoLavoro { get; set; }
        public Int32? Matricola { get; set; }
        public String RagionprineVane { get; set; }

        /// <summary>
        /// Here the month is held in Mese as a single value per row, while DatiStampaTabulato
        /// spreads the months across its columns.
        /// </summary>
        public int Mese { get; set; }

        public Decimal? Colonna01 { get; set; }
        public Decimal? Colonna02 { get; set; }
        public Decimal? Colonna03 { get; set; }
        public Decimal? Colonna04 { get; set; }
        public Decimal? Colonna05 { get; set; }
        public Decimal? Colonna06 { get; set; }
        public Decimal? Colonna07 { get; set; }
        public Decimal? Colonna08 { get; set; }
        public Decimal? Colonna09 { get; set; }
        public Decimal? Colonna10 { get; set; }
        public Decimal? Colonna11 { get; set; }
        public Decimal? Colonna12 { get; set; }
        public Decimal? Colonna13 { get; set; }
        public Decimal? Colonna14 { get; set; }
        public Decimal? Colonna15 { get; set; }
        public Decimal? Colonna16 { get; set; }
        public Decimal? Colonna17 { get; set; }
        public Decimal? Colonna18 { get; set; }
        public Decimal? Colonna19 { get; set; }
        public Decimal? Colonna20 { get; set; }
    }
}
