/*
 * Record defining up to two OraIngresso/OraUscita pairs. Each of the four punches has its own
 * positive tolerance, negative tolerance and rounding value. It also holds expected OreLavorate
 * and OreIntervallo, min/max minute settings and sw flags. Every member is a plain auto-property
 * with no change notification, unlike the ZENRELORModel-based types.
 */
using System.Collections.ObjectModel;

namespace GPCalcoloDati.Model
{
    public class Gpcodiciorario
    {
        public int Id { get; set; }
        public string? Codice { get; set; }
        public string? Descrizione { get; set; }
        public TimeSpan? OraIngresso1 { get; set; }
        public TimeSpan? OraUscita1 { get; set; }
        public TimeSpan? OraIngresso2 { get; set; }
        public TimeSpan? OraUscita2 { get; set; }
        public int? TolleranzaPositivaIngresso1 { get; set; }
        public int? TolleranzaNegativaIngresso1 { get; set; }
        public int? ArrotondamentoIngresso1 { get; set; }

        public int? TolleranzaPositivaUscita1 { get; set; }
        public int? TolleranzaNegativaUscita1 { get; set; }
        public int? ArrotondamentoUscita1 { get; set; }

        public int? TolleranzaPositivaIngresso2 { get; set; }
        public int? TolleranzaNegativaIngresso2 { get; set; }
        public int? ArrotondamentoIngresso2 { get; set; }

        public int? TolleranzaPositivaUscita2 { get; set; }
        public int? TolleranzaNegativaUscita2 { get; set; }
        public int? ArrotondamentoUscita2 { get; set; }

        public TimeSpan? OreLavorate { get; set; }
        public TimeSpan? OreIntervallo { get; set; }
        public bool? swDifferibilita { get; set; }
        public int? DifferibilitaMinutiMinimi { get; set; }
        public int? DifferibilitaMinutiMassimi { get; set; }
        public int? StraordinarioMinutiMinimi { get; set; }
        public int? StraordinarioMinutiArrotondamento { get; set; }
        public string? VerificaOrarioAlternativo { get; set; }
        public bool? swArrotondamentoPerDifetto { get; set; }
        public bool? swScissioneNotturno { get; set; }

        /// <summary>
        /// The only non-nullable int here, so it reads 0 when never set; ParametriCalcolo keeps its
        /// own TotaleTimbratureCodiceOrario.
        /// </summary>
        public int TotaleTimbrature { get; set; }

        /// <summary>
        /// Nullable and not initialized; each item is a Gpcodiciorariodettaglio carrying an
        /// IdPresenzeCodici with its own OraInizio/OraFine window.
        /// </summary>
        public ObservableCollection<Gpcodiciorariodettaglio>? GPCodiciorarioDettaglio { get; set; }
    }
}
