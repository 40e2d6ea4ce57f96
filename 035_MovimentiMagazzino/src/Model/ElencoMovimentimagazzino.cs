/*
 * Plain listing row with the same document and price fields as ElencoArticoli, except that it
 * identifies the counterpart through IdClifor and RagionprineVane instead of the article.
 * DataDocumento is required, while quantity, price and discounts are nullable.
 */
using System;

namespace MovimentiMagazzino.Model
{
    public class ElencoMovimentimagazzino
    {
        public DateTime DataDocumento { get; set; }

        public string NumeroDocumento { get; set; }

        public int IdClifor { get; set; }

        public string RagionprineVane { get; set; }

        public int IdDocumento { get; set; }
        
        public string DocumentoMagazzino { get; set; }

        public string TipoRigo { get; set; }

        public decimal? Quantita { get; set; }

        public decimal? PrezzoUnitario { get; set; }

        public decimal? Sconto01 { get; set; }

        public decimal? Sconto02 { get; set; }

        public decimal? Sconto03 { get; set; }

        public decimal? ScontoImporto { get; set; }
    }
}
