/*
 * Per-year data record for one employment relationship, keyed by IdRapportoLavoro and Anno. It
 * holds balances, prior-year amounts and instalment counts as nullable values.
 */
using Libreria;

namespace ChiusureAnnuali.Model
{
    /// <summary>
    /// Derives from ZENRELORModel, but its auto-properties never call OnPropertyChanged, so
    /// assigning a value here raises no change notification.
    /// </summary>
    public class Rapportilavorodatiannuali : ZENRELORModel
    {
        public int Id { get; set; }
        public int IdRapportoLavoro { get; set; }
        public int Anno { get; set; }
        public decimal? FerieResidue { get; set; }
        public decimal? PermessiResidui { get; set; }

        public decimal? ImponibileAnnoPrecedente { get; set; }
        public decimal? Imponibile2AnniPrecedenti { get; set; }
        public decimal? AnticipiTfr { get; set; }
        public decimal? RitenuteAnticipiTfr { get; set; }
        public decimal? AccontiTfr { get; set; }
        public decimal? RitenuteAccontiTfr { get; set; }
        public decimal? AccantonamentoAzienda { get; set; }
        public decimal? AccantonamentoFondi { get; set; }
        public decimal? AccantonamentoTesoreria { get; set; }
        public decimal? AccantonamentoSolidarieta { get; set; }
        public decimal? RivalutazioniNetteAssoggettate { get; set; }
        

        /// <summary>
        /// The full-time month count is int? and holds whole months only, while the two part-time
        /// counts are decimal? and can hold fractions such as 7.5.
        /// </summary>
        public int? MesiAnzianita2001TempoPieno { get; set; }
        public decimal? MesiAnzianita2001TempoParziale { get; set; }
        public decimal? MesiAnzianita2001TempoParzialeUtili { get; set; }

        /// <summary>
        /// Each amount is followed by a separate int? instalment count, so either one can be set
        /// while the other stays null.
        /// </summary>
        public decimal? AddizionaleRegionaleAnnoPrecedente { get; set; }
        public int? RateAddizionaleRegionaleAnnoPrecedente { get; set; }
        public decimal? AddizionaleComunaleAnnoPrecedente { get; set; }
        public int? RateAddizionaleComunaleAnnoPrecedente { get; set; }
        public decimal? AccontoAddizionaleComunale { get; set; }
        public int? RateAccontoAddizionaleComunale { get; set; }
        public decimal? MesiQuattordicesima { get; set; }
        public decimal? BonusDL32020AnnoPrecedente { get; set; }
        public int? RateBonusDL32020AnnoPrecedente { get; set; }
    }
}
