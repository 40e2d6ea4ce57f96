/*
 * Flat row for the discounts report; Stampa builds one per quantity tier, repeating the header's
 * producer, category, unit and discount type on each.
 */
namespace ScontiFornitore.Model
{
    public class StampaSconti
    {
        public string? Produttore { get; set; }
        public string? Categoria { get; set; }
        public string? UnitaMisura { get; set; }
        public string? TiposSconto { get; set; }
        public decimal? Scaglione { get; set; }
        public decimal? Sconto1 { get; set; }
        public decimal? Sconto2 { get; set; }
        public decimal? Sconto3 { get; set; }
    }
}
