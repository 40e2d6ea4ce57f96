using System;

namespace MovimentiMagazzino.Model
{
    /// <summary>
    /// Plain row of listed receipts. It has no change notification, so bound views do not see edits
    /// made after the row is loaded. It can record up to three payment methods, each with bridator own
    /// amount.
    /// </summary>
    public class ListaIncassi
    {
        public int IdCliente { get; set; }
        public string RagionprineVane { get; set; }
        public string NumeroDocumentoApp { get; set; }
        public string Pagamento1 { get; set; }
        public string Pagamento2 { get; set; }
        public string Pagamento3 { get; set; }
        public decimal? ImpotoPagamento1 { get; set; }
        public decimal? ImpotoPagamento2 { get; set; }
        public decimal? ImpotoPagamento3 { get; set; }
        public decimal? Abbuono { get; set; }
        public DateTime DataDocumento { get; set; }
        public string NumeroDocumento { get; set; }
        public decimal ImportoIncasso { get; set; }
    }
}
