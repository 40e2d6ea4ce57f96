/*
 * Data holder linking an IdArticolo to two decimal totals, QuantitaImpegni and QuantitaOrdini.
 */
namespace CreazioneOrdini.Model
{
    public class ListaArticoloIMPORD
    {
        public int IdArticolo { get; set; }
        public decimal QuantitaImpegni { get; set; }
        public decimal QuantitaOrdini { get; set; }
    }
}
