/*
 * Plain data holder for one record, made only of auto-properties with no validation, defaults or
 * behaviour, so whatever a caller assigns is kept as is. Only Id, IdAzienda, IdAnagrafica,
 * DataAssunzione and ProgressivoAssunzione are non-nullable, so they always hold a value: zero, or
 * DateTime.MinValue when never assigned. Every other member is nullable, and null is its empty
 * state. The types mix the C# aliases and framework names (decimal and Decimal, bool and Boolean),
 * which are the same types.
 */
namespace RapportiLavoro.Model
{
    public class AppoggioRapportilavoro
    {
        public int Id { get; set; }
        /// <summary>
        /// IdAzienda is a short while the other Id fields here are int, so assigning it from an int
        /// needs an explicit cast, and values above 32767 cannot be stored.
        /// </summary>
        public short IdAzienda { get; set; }
        public int IdAnagrafica { get; set; }
        public DateTime DataAssunzione { get; set; }
        /// <summary>
        /// DataLicenziamento, like the other optional dates, is DateTime?, so null is distinct from
        /// DateTime.MinValue and should be tested with HasValue.
        /// </summary>
        public DateTime? DataLicenziamento { get; set; }
        public DateTime? DataAnzianita { get; set; }
        public DateTime? DataTerminePrevista { get; set; }
        /// <summary>
        /// DataProroga is the first of five separate slots, continued by DataProroga2 to
        /// DataProroga5; there is no collection, so each slot is read and written by its own name.
        /// </summary>
        public DateTime? DataProroga { get; set; }
        public string? Stato { get; set; }
        /// <summary>
        /// Members prefixed sw are bool? and have three states: true, false, and null when not set.
        /// </summary>
        public bool? swAttesaDocumentazioneAnf { get; set; }
        public int ProgressivoAssunzione { get; set; }
        public int? IdentificativoPresenze { get; set; }
        public int? IdProfiloSindacato { get; set; }
        public string? TipoMaturazioneFerie { get; set; }
        public string? TipoMaturazionePermessi { get; set; }
        public int? FeriePersonali { get; set; }
        public int? PermessiPersonali { get; set; }
        public string? TipoAssunzioneUniemens { get; set; }
        public string? TipoLicenziamentoUniemens { get; set; }
        public string? TipoLavoratoreUniemens { get; set; }
        public string? TipoLavoratoreStatisticoUniemens { get; set; }
        public DateTime? DataSceltaTfr { get; set; }
        public string? TipoSceltaTfr { get; set; }
        public DateTime? DataIscrizionePrevidenzaObbligatoria { get; set; }
        public int? IdProfiloFondo { get; set; }
        public DateTime? DataIscrizioneFondo { get; set; }
        public string? NumeroIscrizioneFondo { get; set; }
        public string? TipoIscrizioneFondo { get; set; }
        public int? MeseInizioVersamentoTesoreria { get; set; }
        public bool? swEsenzioneTesoreria { get; set; }
        public decimal? ArretratiTesoreria { get; set; }
        public decimal? InteressiArretratiTesoreria { get; set; }
        public decimal? RiduzioneCtrArretratiTesoreria { get; set; }
        public int? IdAttivitaTesoreria { get; set; }
        public string? MatricolaProvenienza { get; set; }
        public bool? swSocioLavoratore { get; set; }
        public decimal? AccantonamentoAzienda2000 { get; set; }
        public decimal? AccantonamentoFondi2000 { get; set; }
        /// <summary>
        /// MesiAnzianita2000TempoPieno is a whole int, while the two TempoParziale counterparts
        /// below are decimal and can hold fractions.
        /// </summary>
        public int? MesiAnzianita2000TempoPieno { get; set; }
        public decimal? MesiAnzianita2000TempoParziale { get; set; }
        public decimal? MesiAnzianita2000TempoParzialeUtili { get; set; }
        public bool? swDID { get; set; }
        public string? FAgricoliGruppo { get; set; }
        public decimal? AccantonamentoFondi2006 { get; set; }
        public decimal? FAgricoliImporto { get; set; }
        public bool? FAgricoliswMensile { get; set; }
        public decimal? FAgricoliImportoStr { get; set; }
        public string? IncentivoTipo { get; set; }
        public string? IncentivoCodiceEnte { get; set; }
        public decimal? IncentivoImporto { get; set; }
        public decimal? IncentivoArretrati { get; set; }
        /// <summary>
        /// IncentivoDecorrenza and IncentivoScadenza are int rather than DateTime, so comparing
        /// them with the date fields needs a conversion.
        /// </summary>
        public int? IncentivoDecorrenza { get; set; }
        public int? IncentivoScadenza { get; set; }
        /// <summary>
        /// The Inpdap codes typed as byte accept only 0 to 255.
        /// </summary>
        public byte? InpdapCodiceRegime { get; set; }
        public byte? InpdapTipoImpiego { get; set; }
        public string? InpdapComparto { get; set; }
        public string? InpdapSottoComparto { get; set; }
        public string? InpdapQualifica { get; set; }
        public byte? InpdapTipoServizio { get; set; }
        public byte? InpdapMotivoCessazione { get; set; }
        public DateTime? InpdapDataOpzioneTFR { get; set; }
        public bool? swAlloggioEC { get; set; }
        public bool? swReimpatrioEC { get; set; }
        public bool? swEsclusioneDetrazione { get; set; }
        public bool? swEsclusioneQuadratura { get; set; }
        public bool? swCtrIvsAggiuntivoMese { get; set; }
        public byte? TipoPresenze { get; set; }
        public bool? swStagionale { get; set; }
        public bool? swMobilita { get; set; }
        public string? CFPromotoreTirocinio { get; set; }
        public bool? swEsclusioneDetrazioneTfr { get; set; }
        public string? TipoStagionali { get; set; }
        public Decimal? ImportoExtra { get; set; }
        public int? IdentificativoAziendale { get; set; }
        public string? TipologiaTirocinio { get; set; }
        public string? TipologiaPromotoreTirocinio { get; set; }
        public string? DenominazionePromotoreTirocinio { get; set; }
        public string? CategoriaTirocinante { get; set; }
        public decimal? CompensoTirocinio { get; set; }
        public bool? swEsclusioneBonusDL662014 { get; set; }
        public Boolean? swEsclusioneConguaglioACredito { get; set; }
        public DateTime? DataProroga2 { get; set; }
        public DateTime? DataProroga3 { get; set; }
        public DateTime? DataProroga4 { get; set; }
        public DateTime? DataProroga5 { get; set; }
        public DateTime? DataTrasformazioneTI { get; set; }
        public Boolean? swTuteleCrescenti { get; set; }
        public int? QuirDecorrenza { get; set; }
        public int? QuirFinoAl { get; set; }
        public Boolean? swRSA { get; set; }
        /// <summary>
        /// Nothing in this class updates DataUltimaModifica when other properties change; it holds
        /// only what a caller assigns.
        /// </summary>
        public DateTime? DataUltimaModifica { get; set; }
        /// <summary>
        /// A second incentive set mirrors IncentivoTipo through IncentivoScadenza with the suffix
        /// 2; the two sets are independent properties with no link between them.
        /// </summary>
        public string? IncentivoTipo2 { get; set; }
        public string? IncentivoCodiceEnte2 { get; set; }
        public decimal? IncentivoImporto2 { get; set; }
        public decimal? IncentivoArretrati2 { get; set; }
        public int? IncentivoDecorrenza2 { get; set; }
        public int? IncentivoScadenza2 { get; set; }
        public string? DmagUnilavCodice { get; set; }
        public bool? swBonusAConguaglio { get; set; }
    }
}
