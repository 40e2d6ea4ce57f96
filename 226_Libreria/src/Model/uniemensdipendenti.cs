/*
 * Entity Framework entity carrying one wide row of figures with CodiceFiscale, Anno and Mese
 * fields, tied to aziendeenti through IdAziendeEnti. Many amounts are nullable decimals, a few are
 * int? or short?, and dates, flags and codes may be null as well, so null marks an absent value
 * apart from zero. Ten detail collections hang off the row, each created empty by the constructor,
 * while the aziendeenti reference stays null until loaded or assigned.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella uniemensdipendenti
    /// </summary>
    public class uniemensdipendenti
    {
        public int Id { get; set; }
        /// <summary>
        /// Required int, 0 when unset; the aziendeenti navigation further down is the object side
        /// of the same link.
        /// </summary>
        public int IdAziendeEnti { get; set; }
        /// <summary>
        /// Amounts from here to PreavvisoImponibile2 are decimal?, and lifted arithmetic spreads
        /// null: TFRFondo null plus TFRAccantonamento 100 gives null, so totals need ?? 0 on each
        /// term.
        /// </summary>
        public decimal? PreavvisoImponibile { get; set; }
        public decimal? BonusImporto { get; set; }
        /// <summary>
        /// The TFR fields are separate nullable columns, so setting one leaves the others null
        /// until each is given a value.
        /// </summary>
        public decimal? TFRImponibile { get; set; }
        public decimal? TFRQuotaTesoreria { get; set; }
        public decimal? TFRQuotaPregressa { get; set; }
        public decimal? TFRRecuperoSaldo { get; set; }
        public decimal? TFRRecuperoAnticipazioni { get; set; }
        public decimal? TFRAccantonamento { get; set; }
        public decimal? TFRFondo { get; set; }
        public decimal? TFRRecuperoContribuzione { get; set; }
        public decimal? TFRRivalutazione { get; set; }
        public decimal? TFRImpostaSostitutiva { get; set; }
        public decimal? TFRFondoMisuraPercPrevCompl { get; set; }
        public decimal? Contributo { get; set; }
        public decimal? ContributoFondo { get; set; }
        public decimal? ContributoFondoSostitutivo { get; set; }
        public decimal? ContrAggiuntivaImponibile { get; set; }
        public decimal? ContrAggiuntivaCorrente { get; set; }
        public decimal? ContrAggiuntivaRegolariz { get; set; }
        public decimal? ContrAggiuntivaRecRegolariz { get; set; }
        public decimal? MalattiaIndennita { get; set; }
        /// <summary>
        /// Names ending in digits, such as MalattiaIndennita8788, are separate columns and do not
        /// index into any series.
        /// </summary>
        public decimal? MalattiaIndennita8788 { get; set; }
        public decimal? MaternitaIndennita1Fascia { get; set; }
        public decimal? MaternitaIndennita2Fascia { get; set; }
        public decimal? MaternitaIndennitaCongedoPar { get; set; }
        public decimal? MaternitaIndennitaAllattamento { get; set; }
        public decimal? ANFAssegniCorrenti { get; set; }
        public decimal? ANFT4Imponibile { get; set; }
        public decimal? ANFT4Contributo { get; set; }
        public decimal? CIGIndennitaOrdinaria { get; set; }
        public decimal? CIGIndennitaStraordinaria { get; set; }
        public decimal? CIGSDatiStatNumeroOre { get; set; }
        public decimal? CIGSDatiStatImponibile { get; set; }
        public decimal? LavPensionatoQuotaFPLD { get; set; }
        public decimal? LavPensionatoRimborso { get; set; }
        public decimal? LavDivAbileImportoCorrente { get; set; }
        public decimal? LavDivAbileImportoArretrato { get; set; }
        public decimal? OreLavorabili { get; set; }
        /// <summary>
        /// IncentivoImporto, IncentivoImporto2 and IncentivoImporto3 are three columns with
        /// Arretrati, Tipo and CodiceEnte fields under the same suffix, spread through the class;
        /// they are not an array, so code handling one set must name each suffix.
        /// </summary>
        public decimal? IncentivoImporto { get; set; }
        public decimal? IncentivoArretrati { get; set; }
        public decimal? SindacalistaContributo { get; set; }
        public decimal? EnpalsEccedenzaMassimaleImponibile { get; set; }
        public decimal? EnpalsEccedenzaMassimaleContributi { get; set; }
        public decimal? EnpalsEccedenzaMassimaleSolidarieta { get; set; }
        public decimal? EnpalsEccedenzaMassimale2Imponibile { get; set; }
        public decimal? EnpalsEccedenzaMassimale2Contributi { get; set; }
        public decimal? TFRQuotaQUIR { get; set; }
        public decimal? IncentivoImporto2 { get; set; }
        public decimal? IncentivoArretrati2 { get; set; }
        public decimal? ContributoEccMass { get; set; }
        public decimal? IncentivoImporto3 { get; set; }
        public decimal? IncentivoArretrati3 { get; set; }
        public decimal? PreavvisoImponibile2 { get; set; }
        /// <summary>
        /// Declared as string with no initializer, so a new instance holds null here until set.
        /// </summary>
        public string CodiceFiscale { get; set; }
        /// <summary>
        /// Anno is a short, up to 32,767, and Mese a byte, 0 to 255; nothing in this class limits
        /// Mese to 1 to 12.
        /// </summary>
        public short Anno { get; set; }
        public byte Mese { get; set; }
        public string IncentivoTipo { get; set; }
        public string IncentivoTipo2 { get; set; }
        public string Qualifica1 { get; set; }
        public string Qualifica2 { get; set; }
        public string Qualifica3 { get; set; }
        public string TipoContribuzione { get; set; }
        public string IncentivoTipo3 { get; set; }
        /// <summary>
        /// Settimana1 to Settimana6 pair by suffix with TipoCopertura1 to TipoCopertura6, giving
        /// six fixed slots; each byte? holds 0 to 255 or null.
        /// </summary>
        public byte? Settimana1 { get; set; }
        public byte? Settimana2 { get; set; }
        public byte? Settimana3 { get; set; }
        public byte? Settimana4 { get; set; }
        public byte? Settimana5 { get; set; }
        public byte? Settimana6 { get; set; }
        public string TipoCopertura1 { get; set; }
        public string TipoCopertura2 { get; set; }
        public string TipoCopertura3 { get; set; }
        public string TipoCopertura4 { get; set; }
        public string TipoCopertura5 { get; set; }
        public string TipoCopertura6 { get; set; }
        /// <summary>
        /// Several amounts, such as this one, Imponibile and RetribuzioneTeorica, are int? rather
        /// than decimal?, so they hold whole numbers only: an explicit cast truncates, and
        /// (int)1234.99m stores 1234.
        /// </summary>
        public int? Accantonamento3112 { get; set; }
        /// <summary>
        /// Required byte, 0 when unset, unlike most of the byte fields around it, which are
        /// nullable.
        /// </summary>
        public byte Tipodenuncia { get; set; }
        public int? Imponibile { get; set; }
        /// <summary>
        /// GiorniRetribuiti fits 0 to 255 as a byte?, while SettimaneUtili and GiorniUtili are
        /// short? and reach 32,767.
        /// </summary>
        public byte? GiorniRetribuiti { get; set; }
        public short? SettimaneUtili { get; set; }
        public string AssegniTabella { get; set; }
        public byte? AssegniNucleo { get; set; }
        public int? AssegniLivello { get; set; }
        /// <summary>
        /// PreavvisoDataDal and PreavvisoDataAl form the first set of notice fields with
        /// PreavvisoNumeroSettimane and PreavvisoNumeroSettimaneUtili; a second set with suffix 2
        /// appears near the end.
        /// </summary>
        public DateTime? PreavvisoDataDal { get; set; }
        public DateTime? PreavvisoDataAl { get; set; }
        public byte? PreavvisoNumeroSettimane { get; set; }
        /// <summary>
        /// Dates in this class are DateTime?, so unlike the DateTime fields of other entities they
        /// stay null when unset rather than taking MinValue.
        /// </summary>
        public DateTime? BonusDataDecorrenza { get; set; }
        public int? PMRetribmedia { get; set; }
        public string TFRGestione { get; set; }
        public decimal? TFRRecuperoImpostaSostitutiva { get; set; }
        public string TFRTipoScelta { get; set; }
        public DateTime? TFRDataScelta { get; set; }
        public string TFRIscrizionePrevidenzaObbl { get; set; }
        public string TFRIscrizionePrevidenzaCompl { get; set; }
        public string TFRFondoTesoreria { get; set; }
        public DateTime? TFRFondoDataAdesione { get; set; }
        public int? TFRFondoFormaPrevidenzaCompl { get; set; }
        public string TFRFondoTipoQuotaPrevCompl { get; set; }
        public int? RetribuzioneTeorica { get; set; }
        public string TFRPregressoAnnoMese { get; set; }
        public string TipoLavoratoreStatistico { get; set; }
        public string CIGSDatiStatCausale { get; set; }
        public string LavDivAbileCodiceRegione { get; set; }
        public string LavDivAbileCausaleStatistica { get; set; }
        public int? ContribuiteGiorniOre { get; set; }
        /// <summary>
        /// The sw flags are three-state; reading them as conditions needs == true, and a null flag
        /// differs from false.
        /// </summary>
        public bool? swRispettoMinimale { get; set; }
        public DateTime? DataAssunzione { get; set; }
        public DateTime? DataRientroMaternita { get; set; }
        public string TipoAssunzione { get; set; }
        public DateTime? DataCessazione { get; set; }
        public string TipoCessazione { get; set; }
        public string Cittadinanza { get; set; }
        public string CodiceComune { get; set; }
        public string CodiceContratto { get; set; }
        public short? OrarioContrattuale { get; set; }
        /// <summary>
        /// PercPartTime and PercPartTimeMese are short? whole numbers, so a value with decimals
        /// cannot be stored as is.
        /// </summary>
        public short? PercPartTime { get; set; }
        public short? NumeroMensilita { get; set; }
        public string MatricolaProvenienza { get; set; }
        public string AltraAssicurazione { get; set; }
        public string TipoLavoratore { get; set; }
        /// <summary>
        /// Another three-state flag; nothing in this class ties it to the Imponibile field, so any
        /// such link lives in the code that reads them.
        /// </summary>
        public bool? swForzaturaImponibileZero { get; set; }
        public byte? UnitaOperativa { get; set; }
        public string TipoPaga { get; set; }
        public byte? DivisoreOrarioContrattuale { get; set; }
        public string IncentivoCodiceEnte { get; set; }
        public string TipoApprendistato { get; set; }
        public short? PreavvisoNumeroSettimaneUtili { get; set; }
        public decimal? ContributoLavoratore { get; set; }
        public int? PMRetribuzioneFissa { get; set; }
        public int? PMRetribuzioneVariabile { get; set; }
        public int? PMRetribuzioneStraordinaria { get; set; }
        public string PMContrattoIndividualeAziendale { get; set; }
        public byte? PMGiornoSbarco { get; set; }
        public bool? swRegimePost95 { get; set; }
        public short? GiorniUtili { get; set; }
        public short? PercPartTimeMese { get; set; }
        public string EnpalsTipoRapportoLavoro { get; set; }
        public string EnpalsCodiceQualifica { get; set; }
        public short? OrarioGiornalieroMedioContrattuale { get; set; }
        public string TipoApplCongedoParOre { get; set; }
        public string IncentivoCodiceEnte2 { get; set; }
        public int? ImponibileEccMass { get; set; }
        public byte? UnitaProduttiva { get; set; }
        public string QualProf { get; set; }
        public string TipoRetrMal { get; set; }
        public string IncentivoCodiceEnte3 { get; set; }
        public bool? swUniemensCig { get; set; }
        /// <summary>
        /// Second set of notice fields, matching the first by name with suffix 2;
        /// PreavvisoImponibile2 above belongs to the same set.
        /// </summary>
        public DateTime? PreavvisoDataDal2 { get; set; }
        public DateTime? PreavvisoDataAl2 { get; set; }
        public byte? PreavvisoNumeroSettimane2 { get; set; }
        public short? PreavvisoNumeroSettimaneUtili2 { get; set; }
        /// <summary>
        /// The collection properties are listed with the aziendeenti reference among them; only the
        /// ten List properties get values in the constructor.
        /// </summary>
        public virtual List<uniemensautorizcig>? uniemensautorizcig { get; set; }
        public virtual List<uniemensdifferenzeaccredito>? uniemensdifferenzeaccredito { get; set; }
        public virtual List<uniemensgiorno>? uniemensgiorno { get; set; }
        public virtual List<uniemensmeseprec>? uniemensmeseprec { get; set; }
        public virtual List<uniemenstag>? uniemenstag { get; set; }
        public virtual aziendeenti aziendeenti { get; set; }
        public virtual List<uniemenscig>? uniemenscig { get; set; }
        public virtual List<uniemenssettimane>? uniemenssettimane { get; set; }
        public virtual List<uniemensvariazioni>? uniemensvariazioni { get; set; }
        public virtual List<uniemensinfoagg>? uniemensinfoagg { get; set; }
        public virtual List<uniemenseventicig>? uniemenseventicig { get; set; }

        /// <summary>
        /// Each of the ten collections starts as a new empty list; aziendeenti is not set here, so
        /// it stays null on a new instance.
        /// </summary>
        public uniemensdipendenti()
        {
            this.uniemensautorizcig = new List<uniemensautorizcig>();
            this.uniemensdifferenzeaccredito = new List<uniemensdifferenzeaccredito>();
            this.uniemensgiorno = new List<uniemensgiorno>();
            this.uniemensmeseprec = new List<uniemensmeseprec>();
            this.uniemenstag = new List<uniemenstag>();
            this.uniemenscig = new List<uniemenscig>();
            this.uniemenssettimane = new List<uniemenssettimane>();
            this.uniemensvariazioni = new List<uniemensvariazioni>();
            this.uniemensinfoagg = new List<uniemensinfoagg>();
            this.uniemenseventicig = new List<uniemenseventicig>();
        }
    }
}
