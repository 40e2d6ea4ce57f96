/*
 * Flat row of five nullable values, with no base class, notification or validation.
 */
namespace PrezziNetti.Model
{
    public class Stampa
    {
        public string? Articolo { get; set; }
        public string? Produttore { get; set; }
        public string? Descrizione { get; set; }
        public decimal? Quantita { get; set; }
        public decimal? Prezzo { get; set; }
    }
}
