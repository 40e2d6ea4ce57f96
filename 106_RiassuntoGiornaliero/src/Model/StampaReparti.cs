/*
 * Plain output row for one department and service. It carries the optional amounts Valore through
 * Valore5, day, month and year amounts with their AP counterparts, percentages, monthly and yearly
 * budgets, and a Livello.
 */
namespace RiassuntoGiornaliero.Model
{
    public class StampaReparti
    {
        public int IdReparto { get; set; }
        public string DescrizioneReparto { get; set; }
        public int IdServizio { get; set; }
        public int Presenze { get; set; }
        /// <summary>
        /// Valore to Valore5 are nullable, while the period values below default to 0.
        /// </summary>
        public decimal? Valore { get; set; }
        public decimal? Valore1 { get; set; }
        public decimal? Valore2 { get; set; }
        public decimal? Valore3 { get; set; }
        public decimal? Valore4 { get; set; }
        public decimal? Valore5 { get; set; }
        /// <summary>
        /// There is no constructor here, so Livello starts at the int default of 0.
        /// </summary>
        public int Livello { get; set; }
        public decimal ValoreGiorno { get; set; }
        public decimal ValoreMese { get; set; }
        public decimal ValoreAnno { get; set; }
        public decimal ValoreGiornoAP { get; set; }
        public decimal ValoreMeseAP { get; set; }
        public decimal ValoreAnnoAP { get; set; }
        public decimal PercentualeGiorno { get; set; }
        public decimal PercentualeMese { get; set; }
        public decimal PercentualeAnno { get; set; }
        public decimal BudgetMese { get; set; }
        public decimal BudgetAnno { get; set; }
    }
}
