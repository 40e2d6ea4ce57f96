/*
 * Plain row holding a date, a Dipendente string and a decimal amount.
 */
namespace Presenze.Model
{
    public class StatistichePresenze
    {
        public DateTime Data { get; set; }
        public string Dipendente { get; set; }
        public decimal OreGiorni { get; set; }
    }
}
