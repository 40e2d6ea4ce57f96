/*
 * Flat property bag with no behaviour: every value is stored exactly as assigned. Non-nullable
 * members (the Id fields, IdContratto, IdQualifica and Decorrenza) default to zero or
 * DateTime.MinValue when never set. CodiceEnte and Mansioni are declared as non-nullable strings
 * but have no initializer, so a new instance holds null in them until assigned.
 */
namespace RapportiLavoro.Model
{
    /// <summary>
    /// Staging copy of a variant of an employment relationship, tied to bridator parent through
    /// IdRapportoLavoro. Each variant applies from Decorrenza and, when DataFine is set, up to
    /// DataFine.
    /// </summary>
    public class AppoggioRapportilavorovarianti
    {
        public int Id { get; set; }
        public int IdRapportoLavoro { get; set; }
        public int IdAziendeAttivita { get; set; }
        public DateTime Decorrenza { get; set; }
        /// <summary>
        /// No check here keeps DataFine on or after Decorrenza; callers must keep that order.
        /// </summary>
        public DateTime? DataFine { get; set; }
        public int IdContratto { get; set; }
        public int IdQualifica { get; set; }
        public int? IdLivello { get; set; }
        public string CodiceEnte { get; set; }
        public int? IdPosizioneInail { get; set; }
        public string Mansioni { get; set; }
        public int? IdCentroCosto { get; set; }
        /// <summary>
        /// OrePartTime and OreSettimanali are decimal and allow fractional hours, while
        /// OreContrattuali is a short that holds whole values only.
        /// </summary>
        public Decimal? OrePartTime { get; set; }
        public short? OreContrattuali { get; set; }
        public Decimal? OreSettimanali { get; set; }
        public int? RateoAggiuntivo { get; set; }
        public int? IdIntegrazione { get; set; }
        public int? IdStrutturaVoci { get; set; }
        public int? IdApprendistato { get; set; }
        public short? MesiApprendistatoPrecedenti { get; set; }
        public string? TipoRetribuzione { get; set; }
        public string? QualificaUnilav { get; set; }
        public string? TipologiaUnilav { get; set; }
        public string? CodiceLuogoLavoro { get; set; }
        public string? IndirizzoLavoro { get; set; }
        public string? CategoriaIscrizioneUnimare { get; set; }
        public string? StipulaUnimare { get; set; }
        public string? VerbaleUnimare { get; set; }
        public string? LuogoIscrizioneUnimare { get; set; }
        public string? TipoOrarioSettimanale { get; set; }
        /// <summary>
        /// GiornoRiposo is a plain int? with no range check.
        /// </summary>
        public int? GiornoRiposo { get; set; }
        public bool? swFestivitaLavorative { get; set; }
        /// <summary>
        /// There are seven per-weekday hour fields, Monday through Sunday, and none is derived from
        /// OreSettimanali. A weekly total must be summed by the caller: for example, 8 hours Monday
        /// to Friday with null elsewhere gives 40.
        /// </summary>
        public decimal? OreLunedi { get; set; }
        public decimal? OreMartedi { get; set; }
        public decimal? OreMercoledi { get; set; }
        public decimal? OreGiovedi { get; set; }
        public decimal? OreVenerdi { get; set; }
        public decimal? OreSabato { get; set; }
        public decimal? OreDomenica { get; set; }
        /// <summary>
        /// DataProssimoScatto and NumeroScattiMaturati are stored values and are not computed from
        /// DecorrenzaScatti.
        /// </summary>
        public DateTime? DecorrenzaScatti { get; set; }
        public DateTime? DataProssimoScatto { get; set; }
        public int? NumeroScattiMaturati { get; set; }
        public string? TipoParttimeUniemens { get; set; }
        public Decimal? CompensoAnnualeCollaboratori { get; set; }
        public Decimal? RateoCompensoCollaboratori { get; set; }
        public string? TipoCompensoCollaboratori { get; set; }
        public string? TipoMinimaleCollaboratori { get; set; }
        public int? MeseInizioCompensoCollaboratori { get; set; }
        public string? TipoRapportoCollaboratoriUniemens { get; set; }
        public string? TipoAttivitaCollaboratoriUniemens { get; set; }
        public string? AltraAssicurazioneCollaboratori { get; set; }
        /// <summary>
        /// Twelve monthly day counts follow GiornatePrevisteAgricoli, one property per month from
        /// January to December; nothing keeps their sum equal to GiornatePrevisteAgricoli.
        /// </summary>
        public Int32? GiornatePrevisteAgricoli { get; set; }
        public Int32? GiornateGennaioAgricoli { get; set; }
        public Int32? GiornateFebbraioAgricoli { get; set; }
        public Int32? GiornateMarzoAgricoli { get; set; }
        public Int32? GiornateAprileAgricoli { get; set; }
        public Int32? GiornateMaggioAgricoli { get; set; }
        public Int32? GiornateGiugnoAgricoli { get; set; }
        public Int32? GiornateLuglioAgricoli { get; set; }
        public Int32? GiornateAgostoAgricoli { get; set; }
        public Int32? GiornateSettembreAgricoli { get; set; }
        public Int32? GiornateOttobreAgricoli { get; set; }
        public Int32? GiornateNovembreAgricoli { get; set; }
        public Int32? GiornateDicembreAgricoli { get; set; }
        public String? MansioneEdile { get; set; }
        public String? QualificaEdile { get; set; }
        public Int32? IdContrattiFerie { get; set; }
        public Boolean? swEsenzioneCuafDomestici { get; set; }
        public Decimal? PercentualeMinimaleCollaboratori { get; set; }
        public Boolean? swRiduzioneApprendista { get; set; }
        public String? TipoApprendistato { get; set; }
        public String? TipoContrattoAgricoli { get; set; }
        /// <summary>
        /// CategoriaContrattualeAgricoli and AreaAgricoli are byte?, limited to 0 to 255 when set.
        /// </summary>
        public Byte? CategoriaContrattualeAgricoli { get; set; }
        public Byte? AreaAgricoli { get; set; }
        public String? LivelloAgricoli { get; set; }
        public Int32? IdCommessa { get; set; }
        public String? CP2011 { get; set; }
        public String? TipoAgevolazioneApprendistato { get; set; }
        public Boolean? swFondoMinatori { get; set; }
        public String? TipologiaLavorazione { get; set; }
        public Int32? IdContrattiPermessi { get; set; }
        public decimal? MinimaleContrattuale { get; set; }
        /// <summary>
        /// This class does not maintain DataUltimaModifica; it changes only when a caller assigns
        /// it.
        /// </summary>
        public DateTime? DataUltimaModifica { get; set; }
    }
}
