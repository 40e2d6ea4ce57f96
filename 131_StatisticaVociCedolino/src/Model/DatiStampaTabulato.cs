/*
 * Carries one printed row of a listing: worker identity, Ordine, Tipo and IdRef named like the
 * TabulatoDettaglio fields, a description, twelve monthly amounts and a total. It is a plain data
 * holder with auto-properties and raises no change notification.
 */
using System;

namespace StatisticaVociCedolino.Model
{
    public class DatiStampaTabulato
    {
        public Int32 IdRapportoLavoro { get; set; }
        public Int32? Matricola { get; set; }
        public String RagionprineVane { get; set; }
        public int Ordine { get; set; }
        public string Tipo { get; set; }
        public int IdRef { get; set; }
        public string DescrizioneVoce { get; set; }

        /// <summary>
        /// Amounts are nullable, so a month with no value can stay empty instead of showing zero.
        /// </summary>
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
