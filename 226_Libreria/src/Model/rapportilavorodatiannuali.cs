/*
 * Holds one year's figures for an employment relationship as a record with no behaviour of its
 * own. Id, IdRapportoLavoro and Anno are plain ints. Every amount or count after them is nullable,
 * so a row can carry only the fields known for that year.
 */
namespace Libreria.Model
{
    public class rapportilavorodatiannuali
    {
        public int Id { get; set; }
        public int IdRapportoLavoro { get; set; }
        /// <summary>
        /// Anno is a non-nullable int, so a new instance reports year 0 until it is set, while each
        /// nullable figure below starts as null.
        /// </summary>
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
        /// This month count is an int, but the two part-time counts beside it are decimals, so they
        /// can hold fractional months such as 7.5.
        /// </summary>
        public int? MesiAnzianita2001TempoPieno { get; set; }
        public decimal? MesiAnzianita2001TempoParziale { get; set; }
        public decimal? MesiAnzianita2001TempoParzialeUtili { get; set; }
        public decimal? AddizionaleRegionaleAnnoPrecedente { get; set; }
        public int? RateAddizionaleRegionaleAnnoPrecedente { get; set; }
        public decimal? AddizionaleComunaleAnnoPrecedente { get; set; }
        public int? RateAddizionaleComunaleAnnoPrecedente { get; set; }
        public decimal? AccontoAddizionaleComunale { get; set; }
        public int? RateAccontoAddizionaleComunale { get; set; }
        public decimal? MesiQuattordicesima { get; set; }
        public string StatoEstero { get; set; }
        public decimal? RedditoEstero { get; set; }
        public decimal? ImpostaEstero { get; set; }
        public decimal? ImpostaSostitutivaAcconto { get; set; }
        public decimal? ImpostaSostitutivaSaldo { get; set; }
        public decimal? BonusDL32020AnnoPrecedente { get; set; }
        public int? RateBonusDL32020AnnoPrecedente { get; set; }
        /// <summary>
        /// IdRapportoLavoro and this reference are set independently, and nothing in the class
        /// keeps them in agreement.
        /// </summary>
        public virtual rapportilavoro rapportilavoro { get; set; }
    }
}
