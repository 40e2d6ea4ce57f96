/*
 * Plain print row for documents in which every property may be null, including the document number
 * under the nullable annotation.
 */
using System;

namespace Accise.Model
{
    public class ListaStampaDocumenti
    {
        public DateTime? DataDocumento { get; set; }
        public string? NumeroDocumento { get; set; }

        //Quantita Sfuso Prodotto
        public decimal? Grado { get; set; }
        /// <summary>
        /// Twelve separate quantity columns, 01 to 12, each nullable so a row can fill any subset
        /// of them.
        /// </summary>
        public decimal? Quantita01 { get; set; }
        public decimal? Quantita02 { get; set; }
        public decimal? Quantita03 { get; set; }
        public decimal? Quantita04 { get; set; }
        public decimal? Quantita05 { get; set; }
        public decimal? Quantita06 { get; set; }
        public decimal? Quantita07 { get; set; }
        public decimal? Quantita08 { get; set; }
        public decimal? Quantita09 { get; set; }
        public decimal? Quantita10 { get; set; }
        public decimal? Quantita11 { get; set; }
        public decimal? Quantita12 { get; set; }
    }
}
