/*
 * Variant record that takes effect from Decorrenza and may end at a nullable DataFine. Hours per
 * weekday and the weekly totals are nullable decimals, while the night and limit times are
 * TimeSpan?. Only Decorrenza and swOperaio are non-nullable, so unset they read as
 * DateTime.MinValue and false.
 */
namespace GPCalcoloDati.Model
{
    public class DipendentiVarianti
    {
        public DateTime Decorrenza { get; set; }
        public DateTime? DataFine { get; set; }
        public decimal? OrePartTime { get; set; }
        public string? TipoOrarioSettimanale { get; set; }
        public int? GiornoRiposo { get; set; }
        public decimal? OreLunedi { get; set; }
        public decimal? OreMartedi { get; set; }
        public decimal? OreMercoledi { get; set; }
        public decimal? OreGiovedi { get; set; }
        public decimal? OreVenerdi { get; set; }
        public decimal? OreSabato { get; set; }
        public decimal? OreDomenica { get; set; }
        public decimal? OreSettimanali { get; set; }
        public decimal? OreSettimanaliContratto { get; set; }
        public int? GiornoPatrono { get; set; }
        public bool swOperaio { get; set; }
        public TimeSpan? OraInizioNotturno { get; set; }
        public TimeSpan? OraFineNotturno { get; set; }
        public TimeSpan? OraLimiteStraordinario { get; set; }
        public TimeSpan? OraLimiteStraordinarioSabato { get; set; }
    }
}
