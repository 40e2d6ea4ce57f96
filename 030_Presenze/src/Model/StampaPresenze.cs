/*
 * Plain row holding a date, an optional code and a decimal amount.
 */
namespace Presenze.Model
{
    public class StampaPresenze
    {
        public DateTime Data { get; set; }
        public string? Codice { get; set; } = null;
        public Decimal OreGiorni { get; set; }
    }
}
