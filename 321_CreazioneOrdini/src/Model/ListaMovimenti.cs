/*
 * Data holder with DataDocumento, NumeroDocumento and nullable IdClifor, price, discount, quantity
 * and TotaleImponibile values; nothing here derives TotaleImponibile from the others, and any
 * nullable member may be null.
 */
using System;

namespace CreazioneOrdini.Model
{
    public class ListaMovimenti
    {
        public DateTime DataDocumento { get; set; }
        public string NumeroDocumento { get; set; }
        public int? IdClifor { get; set; }
        public decimal? PrezzoUnitario { get; set; }
        public decimal? Sconto01 { get; set; }
        public decimal? Sconto02 { get; set; }
        public decimal? Sconto03 { get; set; }
        public decimal? ScontoImporto { get; set; }
        public decimal? Quantita { get; set; }
        public decimal? TotaleImponibile { get; set; }
    }
}
