/*
 * Plain movement-list row with purchase, sale and stock columns; the two DateTime fields are
 * non-nullable, while DataVisualizzazione and EsistenzaQuantita are ready-made strings, so nothing
 * here formats dates or quantities.
 */
using System;

namespace Articoli.Model
{
    public class ListaMovimentiArticolo
    {
        public DateTime DataDocumento { get; set; }
        public DateTime DataConsegnaMerce { get; set; }
        public string DataVisualizzazione { get; set; }
        public string Descrizione { get; set; }
        public string EsistenzaQuantita { get; set; }
        public decimal? AcquistoQuantita { get; set; }
        public decimal? AcquistoPrezzoUnitario { get; set; }
        public decimal? AcquistoTotale { get; set; }
        public decimal? VenditaQuantita { get; set; }
        public decimal? VenditaPrezzoUnitario { get; set; }
        public decimal? VenditaTotale { get; set; }
        public decimal? GiacenzaQuantita { get; set; }
        public decimal? GiacenzaTotale { get; set; }
        /// <summary>
        /// GiacenzaGiorni is a plain int beside the nullable GiacenzaPerGiorni; how they relate is
        /// left to whoever fills the row.
        /// </summary>
        public int GiacenzaGiorni { get; set; }
        public decimal? GiacenzaPerGiorni { get; set; }
        public string Separatore { get; set; }
    }
}
