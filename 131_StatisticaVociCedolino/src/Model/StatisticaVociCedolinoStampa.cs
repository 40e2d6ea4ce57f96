/*
 * Carries one printed row per worker: employment id, optional Matricola, a name field, twelve
 * nullable monthly amounts and a total, as plain auto-properties without change notification. It
 * matches DatiStampaTabulato minus the ordering, type, reference and description columns.
 */
using System;

namespace StatisticaVociCedolino.Model
{
    public class StatisticaVociCedolinoStampa
    {
        public Int32 IdRapportoLavoro { get; set; }
        public Int32? Matricola { get; set; }
        public String RagionprineVane { get; set; }

        public Decimal? Mese01 { get; set; }
        public Decimal? Mese02 { get; set; }
        public Decimal? Mese03 { get; set; }
        public Decimal? Mese04 { get; set; }
        public Decimal? Mese05 { get; set; }
        public Decimal? Mese06 { get; set; }
        public Decimal? Mese07 { get; set; }
        public Decimal? Mese08 { get; set; }
        public Decimal? Mese09 { get; set; }
        public Decimal? Mese10 { get; set; }
        public Decimal? Mese11 { get; set; }
        public Decimal? Mese12 { get; set; }
        public Decimal? Totali { get; set; }
    }
}
