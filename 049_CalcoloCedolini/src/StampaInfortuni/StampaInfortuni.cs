/*
 * Holds the values of one injury sheet as plain settable properties with no logic of their own;
 * the nullable ones can stay empty where a band or figure does not apply, while the event start
 * and the two calculation dates always carry a value.
 */
namespace StampaInfortuni.Model
{
    /// <summary>
    /// One injury sheet of the payslip's event print: the event, its calculation window and the
    /// indemnity (1, 4) and top-up (2, 3, 5) bands as the payslip calculation fills them.
    /// </summary>
    public class StampaInfortuni
    {
        public string Dipendente { get; set; }
        public string Ditta { get; set; }
        public string MeseErogazione { get; set; }
        public DateTime PeriodoDal { get; set; }
        /// <summary>
        /// Nullable, unlike PeriodoDal, so an event can be recorded without an end date.
        /// </summary>
        public DateTime? PeriodoAl { get; set; }
        public string TipoInfortunio { get; set; }
        public int? GiorniPrecedenti { get; set; }
        public decimal? RetribuzioneMensile { get; set; }
        public decimal? RateiIndennita { get; set; }
        public decimal? FeriePermessiIndennita { get; set; }
        public decimal? AltriCompensiIndennita { get; set; }
        public int? AltriGiorniIndennita { get; set; }
        /// <summary>
        /// The calculation window is kept apart from the event's PeriodoDal–PeriodoAl and, not
        /// being nullable, holds DateTime.MinValue until it is set.
        /// </summary>
        public DateTime DataInizioCalcolo { get; set; }
        public DateTime DataFineCalcolo { get; set; }
        /// <summary>
        /// Bands 1, 2 and 4 carry an amount with its day count, and bands 2, 3 and 5 carry an
        /// absence amount with a top-up amount, so band 2 is the only one with all four.
        /// </summary>
        public decimal? Importo1 { get; set; }
        public int? Giorni1 { get; set; }
        public decimal? Importo2 { get; set; }
        public int? Giorni2 { get; set; }
        public decimal? Assenza2 { get; set; }
        public decimal? Integrazione2 { get; set; }
        public decimal? Assenza3 { get; set; }
        public decimal? Integrazione3 { get; set; }
        public decimal? Importo4 { get; set; }
        public int? Giorni4 { get; set; }
        public decimal? Assenza5 { get; set; }
        public decimal? Integrazione5 { get; set; }
    }
}
