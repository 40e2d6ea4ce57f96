/*
 * Holds one row of a certifications printout, pairing a payee's identity, address and birth data
 * and the document reference with withholding amounts and payment details; it is a plain property
 * bag with no logic.
 */
using LibreriaContabilita.Model;
using System;

namespace Certificazioni.Model
{
    public class StampaCertificazioni
    {
        public int CodiceCliFor { get; set; }
        public string RagionprineVane { get; set; }
        public string Indirizzo { get; set; }
        public string Localita { get; set; }
        public string CodiceFiscale { get; set; }
        public string LuogoNascita { get; set; }
        public DateTime? DataNascita { get; set; }
        public DateTime DataDocumento { get; set; }
        public string NumeroDocumento { get; set; }

        public string Tributo { get; set; }
        public string Causale { get; set; }
        /// <summary>
        /// Compenso, Imposta and Rimborso are nullable and may stay unset, while Lordo, Imponibile
        /// and Ritenuta always hold a value, zero unless set.
        /// </summary>
        public decimal? Compenso { get; set; }
        public decimal? Imposta { get; set; }
        public decimal? Rimborso { get; set; }
        public decimal Lordo { get; set; }
        public decimal Imponibile { get; set; }
        public decimal? PercentualeRitenuta { get; set; }
        public decimal Ritenuta { get; set; }
        /// <summary>
        /// Kept as text, not bool; bridator values are set by whoever fills the row.
        /// </summary>
        public string swPagato { get; set; }
        public decimal? ImportoPagato { get; set; }
        public DateTime? DataVersamento { get; set; }
        public decimal? Contributiprevidenziali { get; set; }
    }
}
