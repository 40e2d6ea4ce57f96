/*
 * Plain listing row that combines an article's code, description and Produttore with one document
 * line. That line carries the document's date and number, TipoRigo, quantity, unit price, three
 * Sconto values and a ScontoImporto.
 */
using System;

namespace MovimentiMagazzino.Model
{
    public class ElencoArticoli
    {
        public int IdArticolo { get; set; }

        public string Codice { get; set; }

        public string Descrizione { get; set; }

        public string Produttore { get; set; }

        public int IdDocumento { get; set; }

        public DateTime DataDocumento { get; set; }

        public string NumeroDocumento { get; set; }
        
        public string DocumentoMagazzino { get; set; }

        public string TipoRigo { get; set; }

        /// <summary>
        /// The numeric line values are nullable, so a line may lack any of them.
        /// </summary>
        public decimal? Quantita { get; set; }

        public decimal? PrezzoUnitario { get; set; }

        public decimal? Sconto01 { get; set; }

        public decimal? Sconto02 { get; set; }

        public decimal? Sconto03 { get; set; }

        public decimal? ScontoImporto { get; set; }
    }
}
