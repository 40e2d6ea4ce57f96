/*
 * Holds one cedolini row for Entity Framework. It carries int keys IdCedoliniTipi,
 * IdRapportoLavoroVarianti and IdSindacato, and int? keys IdCentroCosto and IdPosizioneInail. It
 * also has dozens of nullable decimal quantities and amounts, nullable sw flags, five reference
 * navigations and sixteen collections of dependent rows. The references stay null until EF loads
 * them or code assigns them, while every collection starts as an empty list. No property is
 * computed, so each value, including the Ferie, Permessi and Rra groups, is kept exactly as
 * written.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella cedolini
    /// </summary>
    public class cedolini
    {
        public int Id { get; set; }
        /// <summary>
        /// Unlike IdCentroCosto and IdPosizioneInail, these keys can never be null, so each row
        /// carries a number, which is 0 on a new instance.
        /// </summary>
        public int IdCedoliniTipi { get; set; }
        public int IdRapportoLavoroVarianti { get; set; }
        /// <summary>
        /// Nullable keys, so a row may have no centricosto or aziendeinailposizioni attached. The
        /// matching navigation is then null.
        /// </summary>
        public int? IdCentroCosto { get; set; }
        public int? IdPosizioneInail { get; set; }
        public int IdSindacato { get; set; }
        public decimal? OreRetribuite { get; set; }
        public decimal? GiorniRetribuiti { get; set; }
        public decimal? OreLavorate { get; set; }
        public decimal? GiorniLavorati { get; set; }
        /// <summary>
        /// GiorniDetrazioni and GiorniAnf are whole-number int? counts, while the day and hour
        /// fields above are decimal? and can hold fractions such as 0.5.
        /// </summary>
        public int? GiorniDetrazioni { get; set; }
        public int? GiorniAnf { get; set; }
        public decimal? PercentualePartTime { get; set; }
        public decimal? CoefficienteFerie { get; set; }
        public decimal? CoefficientePermessi { get; set; }
        public decimal? CoefficienteMeseAnzianita { get; set; }
        public decimal? CoefficienteMensilita { get; set; }
        public decimal? OreCig { get; set; }
        public decimal? OreSolidarieta { get; set; }
        /// <summary>
        /// Ferie, Permessi and Rra each have four stored columns: Mese, then the residual, accrued
        /// and used-up counts. The class never derives one column from the others, so any relation
        /// between them holds only if the writing code keeps it.
        /// </summary>
        public decimal? FerieMese { get; set; }
        public decimal? FerieResidue { get; set; }
        public decimal? FerieMaturate { get; set; }
        public decimal? FerieGodute { get; set; }
        public decimal? PermessiMese { get; set; }
        public decimal? PermessiResidui { get; set; }
        public decimal? PermessiMaturati { get; set; }
        public decimal? PermessiGoduti { get; set; }
        public decimal? RraMese { get; set; }
        public decimal? RraResidui { get; set; }
        public decimal? RraMaturati { get; set; }
        public decimal? RraGoduti { get; set; }
        public decimal? RetribuzioneOraria { get; set; }
        public decimal? RetribuzioneGiornaliera { get; set; }
        public decimal? RetribuzioneMensile { get; set; }
        public decimal? RedditoAnf { get; set; }
        public decimal? RetribuzioneTeorica { get; set; }
        /// <summary>
        /// These are separate columns from FerieResidue and PermessiResidui above, and both pairs
        /// are stored side by side.
        /// </summary>
        public decimal? FerieResidueMese { get; set; }
        public decimal? PermessiResiduiMese { get; set; }
        public decimal? TredicesimaMese { get; set; }
        public decimal? QuattordicesimaMese { get; set; }
        public decimal? OreLavorabili { get; set; }
        public decimal? ContributoLicenziamento { get; set; }
        public decimal? OrarioGiornalieroMedioContrattuale { get; set; }
        public decimal? OreMalattia { get; set; }
        public decimal? OreInfortunio { get; set; }
        public decimal? OreAltriEventi { get; set; }
        public decimal? OreAssenzaEdiliNonSoggette { get; set; }
        public decimal? OreAssenzaEdiliSoggette { get; set; }
        /// <summary>
        /// An int?, unlike the bool? sw flags, so it can hold more than an on/off choice. Null
        /// means no value is stored.
        /// </summary>
        public int? ForzaturaANF { get; set; }
        /// <summary>
        /// The sw fields are bool? with three states, so reading code must choose how null counts.
        /// For example, GetValueOrDefault() turns null into false.
        /// </summary>
        public bool? swRateoMensilita { get; set; }
        public bool? swRateoFerie { get; set; }
        public bool? swRateoPermessi { get; set; }
        public bool? swRateoTfr { get; set; }
        public bool? swRateoFondiPensione { get; set; }
        public bool? swRateoFondiPensioneDipendente { get; set; }
        public bool? swRateoAddizionali { get; set; }
        public bool? swRateoRatei { get; set; }
        public bool? swSospensioneContributiva { get; set; }
        public bool? swSospensioneFiscale { get; set; }
        public bool? swConguaglio { get; set; }
        public bool? swTrattenutaAddizionali { get; set; }
        public bool? swRateo730 { get; set; }
        public bool? swErogazioneTfr { get; set; }
        public bool? swEsclusioneDetrazione { get; set; }
        public bool? swConsolidato { get; set; }
        /// <summary>
        /// TabellaAssegni is a string while NucleoAnf and LivelloAnf are int?. None of them is
        /// checked here against a list of allowed values.
        /// </summary>
        public string TabellaAssegni { get; set; }
        public int? NucleoAnf { get; set; }
        public int? LivelloAnf { get; set; }
        public string TipoAlqApprendista { get; set; }
        public virtual List<cedolinieventiedilizia>? cedolinieventiedilizia { get; set; }
        public virtual List<cedolinienti>? cedolinienti { get; set; }
        public virtual List<cedoliniratei>? cedoliniratei { get; set; }
        public virtual List<cedolinidmag>? cedolinidmag { get; set; }
        /// <summary>
        /// These references have no '?', yet the constructor leaves them unset, so each is null on
        /// a new instance until EF loads it or code assigns it.
        /// </summary>
        public virtual cedolinitipi cedolinitipi { get; set; }
        public virtual rapportilavorovarianti rapportilavorovarianti { get; set; }
        public virtual centricosto centricosto { get; set; }
        public virtual aziendeinailposizioni aziendeinailposizioni { get; set; }
        public virtual sindacati sindacati { get; set; }
        public virtual List<presenze>? presenze { get; set; }
        public virtual List<cedolinieventicalcoli>? cedolinieventicalcoli { get; set; }
        public virtual List<cedolinicorpo>? cedolinicorpo { get; set; }
        public virtual List<cedolinipiede>? cedolinipiede { get; set; }
        public virtual List<cedolinitfr>? cedolinitfr { get; set; }
        public virtual List<cedolinivaloripaga>? cedolinivaloripaga { get; set; }
        public virtual List<cedolinicommesse>? cedolinicommesse { get; set; }
        public virtual List<acconticedolini>? acconticedolini { get; set; }
        public virtual List<cedolinivociescluse>? cedolinivociescluse { get; set; }
        public virtual List<cedolinibancaore>? cedolinibancaore { get; set; }
        public virtual List<cedolinianf>? cedolinianf { get; set; }
        public virtual List<ferieassoggettateutilizzo>? ferieassoggettateutilizzo { get; set; }

        public cedolini()
        {
            // Each list starts empty, so rows can be added to a new instance with Add without a
            // null check. When EF loads related rows, it fills these collections.
            this.cedolinieventiedilizia = new List<cedolinieventiedilizia>();
            this.cedolinienti = new List<cedolinienti>();
            this.cedoliniratei = new List<cedoliniratei>();
            this.cedolinidmag = new List<cedolinidmag>();
            this.presenze = new List<presenze>();
            this.cedolinieventicalcoli = new List<cedolinieventicalcoli>();
            this.cedolinicorpo = new List<cedolinicorpo>();
            this.cedolinipiede = new List<cedolinipiede>();
            this.cedolinitfr = new List<cedolinitfr>();
            this.cedolinivaloripaga = new List<cedolinivaloripaga>();
            this.cedolinicommesse = new List<cedolinicommesse>();
            this.acconticedolini = new List<acconticedolini>();
            this.cedolinivociescluse = new List<cedolinivociescluse>();
            this.cedolinibancaore = new List<cedolinibancaore>();
            this.cedolinianf = new List<cedolinianf>();
            this.ferieassoggettateutilizzo = new List<ferieassoggettateutilizzo>();
        }
    }
}
