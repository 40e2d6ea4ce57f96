/*
 * Plain data holder for one customer row of a report: an identifier, name and email, decimal money
 * totals, and counts of arrivals and nights.
 */
namespace AnalisiProduzione.Model
{
    public class StampaClientiTop
    {
        public int IdAnagrafica { get; set; }
        public string Nome { get; set; }
        public string Email { get; set; }
        public decimal TotaleArrangiamenti { get; set; }
        public decimal TotaleAddebiti { get; set; }
        public decimal Totale { get; set; }
        public int NumeroArrivi { get; set; }
        public int NumeroNotti { get; set; }
        /// <summary>
        /// Decimal rather than int like the counts above, so an average can keep its fractional
        /// part.
        /// </summary>
        public decimal PermanenzaMedia { get; set; }
    }
}
