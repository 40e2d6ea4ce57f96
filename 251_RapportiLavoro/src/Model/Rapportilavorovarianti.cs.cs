/*
 * Holds one version of an employment relationship's settings as a bindable model, with a required
 * Decorrenza and an optional DataFine. Each private field backs a public property whose setter
 * stores the value and then raises OnPropertyChanged with the property's name. The class
 * implements IDataErrorInfo, so a binding layer can ask the string indexer for a per-field
 * message. Every indexer call recomputes IsValid from six required values, whatever column is
 * asked for, and returns "Campo obbligatorio" only when the column asked for is one of those that
 * fail. Construction sets at most IdRapportoLavoro, so the other required values must be assigned
 * before the record reads as valid.
 */
using Anagrafica.Model;
using Anagrafiche.Model;
using CalcoloCedolini.Model;
using Contratti.Model;
using LibreriaPDF;
using Libreria;
using Libreria.Azienda.Model;
using Libreria.Database.Model;
using Libreria.GestioneTabelle;
using Libreria.Origine;
using Main.Database;
using Report;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using Unilav.Model;
using static GestioneAnagrafica.Model.AzAtecoreinail;

namespace RapportiLavoro.Model
{
    /// <summary>
    /// Combines change notification, through the inherited OnPropertyChanged, with IDataErrorInfo
    /// validation. Setters never compare the old and new value, so assigning the same value still
    /// raises PropertyChanged. Validation is pulled by callers through the indexer, not run by the
    /// setters.
    /// </summary>
    public class Rapportilavorovarianti : ZENRELORModel, IDataErrorInfo

    {
        /// <summary>
        /// Plain int keys start at 0 in a new instance. The indexer treats 0 in IdRapportoLavoro
        /// and IdQualifica as not set, so 0 can never be a usable value for either.
        /// </summary>
        private int id;
        private int idrapportolavoro;
        /// <summary>
        /// AziendeAttivita, Contratto, CentroCosto and TipoRetribuzione hold whole objects, not
        /// ids. Of these, only AziendeAttivita, Contratto and TipoRetribuzione are checked by the
        /// indexer, so CentroCosto may stay null.
        /// </summary>
        private AziendaAttivita aziendeattivita;
        private DateTime decorrenza;
        /// <summary>
        /// Nullable, unlike decorrenza, so a version can exist with no end date. Decorrenza always
        /// holds a value and is DateTime.MinValue in a freshly built instance.
        /// </summary>
        private DateTime? datafine;
        private Contratto contratto;
        private int idqualifica;
        private int? idlivello;
        private string codiceente;
        private int? idposizioneinail;
        private string mansioni;
        private CentroDiCosto centrocosto;
        private decimal? oreparttime;
        private short? orecontrattuali;
        private decimal? oresettimanali;
        private int? rateoaggiuntivo;
        private int? idintegrazione;
        private int? idstrutturavoci;
        private int? idapprendistato;
        private short? mesiapprendistatoprecedenti;
        private Tabelle tiporetribuzione;
        private string qualificaunilav;
        private string tipologiaunilav;
        private string codiceluogolavoro;
        private string indirizzolavoro;
        private string categoriaiscrizioneunimare;
        private string stipulaunimare;
        private bool? verbaleunimare;
        private string luogoiscrizioneunimare;
        private string tipoorariosettimanale;
        private int? giornoriposo;
        private bool? swfestivitalavorative;
        /// <summary>
        /// Seven separate nullable hour fields, one per weekday name. No code here adds them up or
        /// checks them against oresettimanali, so any such consistency is left to the code that
        /// fills them.
        /// </summary>
        private decimal? orelunedi;
        private decimal? oremartedi;
        private decimal? oremercoledi;
        private decimal? oregiovedi;
        private decimal? orevenerdi;
        private decimal? oresabato;
        private decimal? oredomenica;
        private DateTime? decorrenzascatti;
        private DateTime? dataprossimoscatto;
        private int? numeroscattimaturati;
        private string tipoparttimeuniemens;
        private decimal? compensoannualecollaboratori;
        private decimal? rateocompensocollaboratori;
        private string tipocompensocollaboratori;
        private string tipominimalecollaboratori;
        private int? meseiniziocompensocollaboratori;
        private string tiporapportocollaboratoriuniemens;
        private string tipoattivitacollaboratoriuniemens;
        private string altraAssicurazioneCollaboratori;
        private int? giornateprevisteagricoli;
        /// <summary>
        /// Twelve nullable monthly day counts sit beside the single total in
        /// giornateprevisteagricoli. Nothing in this class ties the total to the sum of the months.
        /// </summary>
        private int? giornategennaioagricoli;
        private int? giornatefebbraioagricoli;
        private int? giornatemarzoagricoli;
        private int? giornateaprileagricoli;
        private int? giornatemaggioagricoli;
        private int? giornategiugnoagricoli;
        private int? giornateluglioagricoli;
        private int? giornateagostoagricoli;
        private int? giornatesettembreagricoli;
        private int? giornateottobreagricoli;
        private int? giornatenovembreagricoli;
        private int? giornatedicembreagricoli;
        private string mansioneedile;
        private string qualificaedile;
        private int? idcontrattiferie;
        private int? idcontrattipermessi;
        private bool? swesenzionecuafdomestici;
        private decimal? percentualeminimalecollaboratori;
        private bool? swriduzioneapprendista;
        /// <summary>
        /// Never initialised here, so RitenuteEnti is null until a caller assigns a collection.
        /// Code that iterates it must handle null.
        /// </summary>
        private ObservableCollection<RitenuteEnti> ritenuteenti;
        private string tipoapprendistato;
        private byte? categoriacontrattualeagricoli;
        private byte? areaagricoli;
        private string livelloagricoli;
        private string tipocontrattoagricoli;
        private int? idcommessa;
        private string cp2011;
        private string tipoagevolazioneapprendistato;
        private bool? swfondominatori;

        /// <summary>
        /// These two fields carry LunghezzaMax(50) on the field itself, while every other
        /// LunghezzaMax in the class is on a property. Their properties, TipologiaLavorazione and
        /// Note, have no attribute of their own.
        /// </summary>
        [LunghezzaMax(50)] private string tipologialavorazione;
        [LunghezzaMax(50)] private string note;
        private decimal? minimalecontrattuale;
        private DateTime? dataultimamodifica;
        private decimal? aumentointegrazione;
        private string cpunimare;
        private bool? swsolopresenza;
        private string codicelivelloapprendistaunilav;
        private string codcalamitacollaboratoriuniemens;
        private string cp2021;
        
        /// <summary>
        /// Every property follows this pattern: assign the field, then raise OnPropertyChanged with
        /// a string literal. Renaming a property means updating the literal by hand, or listeners
        /// bound to the new name stop being notified.
        /// </summary>
        public int Id { get => id; set { id = value; OnPropertyChanged("Id"); } }
        public int IdRapportoLavoro { get => idrapportolavoro; set { idrapportolavoro = value; OnPropertyChanged("IdRapportoLavoro"); } }
        public AziendaAttivita AziendeAttivita { get => aziendeattivita; set { aziendeattivita = value; OnPropertyChanged("AziendeAttivita"); } }
        /// <summary>
        /// The setter accepts any DateTime, including MinValue, and no range or ordering check
        /// against DataFine exists in this class.
        /// </summary>
        public DateTime Decorrenza { get => decorrenza; set { decorrenza = value; OnPropertyChanged("Decorrenza"); } }
        public DateTime? DataFine { get => datafine; set { datafine = value; OnPropertyChanged("DataFine"); } }
        public Contratto Contratto { get => contratto; set { contratto = value; OnPropertyChanged("Contratto"); } }
        /// <summary>
        /// Non-nullable, unlike IdLivello below, and checked against 0 by the indexer. A qualifica
        /// must always be chosen, while a livello may be left null.
        /// </summary>
        public int IdQualifica { get => idqualifica; set { idqualifica = value; OnPropertyChanged("IdQualifica"); } }
        public int? IdLivello { get => idlivello; set { idlivello = value; OnPropertyChanged("IdLivello"); } }
        [LunghezzaMax(11)] public string CodiceEnte { get => codiceente; set { codiceente = value; OnPropertyChanged("CodiceEnte"); } }
        public int? IdPosizioneInail { get => idposizioneinail; set { idposizioneinail = value; OnPropertyChanged("IdPosizioneInail"); } }
        [LunghezzaMax(20)] public string Mansioni { get => mansioni; set { mansioni = value; OnPropertyChanged("Mansioni"); } }
        public CentroDiCosto CentroCosto { get => centrocosto; set { centrocosto = value; OnPropertyChanged("CentroCosto"); } }
        /// <summary>
        /// The hour properties carry CifreIntere(2) and CifreDecimali(2). The same pair, with
        /// different arguments, appears on the collaborator amounts further down, so the pair's
        /// arguments differ by property and must be kept when a property is copied.
        /// </summary>
        [CifreIntere(2)][CifreDecimali(2)] public decimal? OrePartTime { get => oreparttime; set { oreparttime = value; OnPropertyChanged("OrePartTime"); } }
        public short? OreContrattuali { get => orecontrattuali; set { orecontrattuali = value; OnPropertyChanged("OreContrattuali"); } }
        [CifreIntere(2)][CifreDecimali(2)] public decimal? OreSettimanali { get => oresettimanali; set { oresettimanali = value; OnPropertyChanged("OreSettimanali"); } }
        public int? RateoAggiuntivo { get => rateoaggiuntivo; set { rateoaggiuntivo = value; OnPropertyChanged("RateoAggiuntivo"); } }
        public int? IdIntegrazione { get => idintegrazione; set { idintegrazione = value; OnPropertyChanged("IdIntegrazione"); } }
        public int? IdStrutturaVoci { get => idstrutturavoci; set { idstrutturavoci = value; OnPropertyChanged("IdStrutturaVoci"); } }
        public int? IdApprendistato { get => idapprendistato; set { idapprendistato = value; OnPropertyChanged("IdApprendistato"); } }
        public short? MesiApprendistatoPrecedenti { get => mesiapprendistatoprecedenti; set { mesiapprendistatoprecedenti = value; OnPropertyChanged("MesiApprendistatoPrecedenti"); } }
        /// <summary>
        /// Typed as Tabelle rather than an id, and required by the indexer, so a null here keeps
        /// IsValid false.
        /// </summary>
        public Tabelle TipoRetribuzione { get => tiporetribuzione; set { tiporetribuzione = value; OnPropertyChanged("TipoRetribuzione"); } }
        [LunghezzaMax(10)] public string QualificaUnilav { get => qualificaunilav; set { qualificaunilav = value; OnPropertyChanged("QualificaUnilav"); } }
        [LunghezzaMax(7)] public string TipologiaUnilav { get => tipologiaunilav; set { tipologiaunilav = value; OnPropertyChanged("TipologiaUnilav"); } }
        [LunghezzaMax(4)] public string CodiceLuogoLavoro { get => codiceluogolavoro; set { codiceluogolavoro = value; OnPropertyChanged("CodiceLuogoLavoro"); } }
        [LunghezzaMax(70)] public string IndirizzoLavoro { get => indirizzolavoro; set { indirizzolavoro = value; OnPropertyChanged("IndirizzoLavoro"); } }
        [LunghezzaMax(1)] public string CategoriaIscrizioneUnimare { get => categoriaiscrizioneunimare; set { categoriaiscrizioneunimare = value; OnPropertyChanged("CategoriaIscrizioneUnimare"); } }
        [LunghezzaMax(3)] public string StipulaUnimare { get => stipulaunimare; set { stipulaunimare = value; OnPropertyChanged("StipulaUnimare"); } }
        public bool? VerbaleUnimare { get => verbaleunimare; set { verbaleunimare = value; OnPropertyChanged("VerbaleUnimare"); } }
        [LunghezzaMax(3)] public string LuogoIscrizioneUnimare { get => luogoiscrizioneunimare; set { luogoiscrizioneunimare = value; OnPropertyChanged("LuogoIscrizioneUnimare"); } }
        [LunghezzaMax(1)] public string TipoOrarioSettimanale { get => tipoorariosettimanale; set { tipoorariosettimanale = value; OnPropertyChanged("TipoOrarioSettimanale"); } }
        public int? GiornoRiposo { get => giornoriposo; set { giornoriposo = value; OnPropertyChanged("GiornoRiposo"); } }
        public bool? swFestivitaLavorative { get => swfestivitalavorative; set { swfestivitalavorative = value; OnPropertyChanged("swFestivitaLavorative"); } }
        [CifreIntere(2)][CifreDecimali(2)] public decimal? OreLunedi { get => orelunedi; set { orelunedi = value; OnPropertyChanged("OreLunedi"); } }
        [CifreIntere(2)][CifreDecimali(2)] public decimal? OreMartedi { get => oremartedi; set { oremartedi = value; OnPropertyChanged("OreMartedi"); } }
        [CifreIntere(2)][CifreDecimali(2)] public decimal? OreMercoledi { get => oremercoledi; set { oremercoledi = value; OnPropertyChanged("OreMercoledi"); } }
        [CifreIntere(2)][CifreDecimali(2)] public decimal? OreGiovedi { get => oregiovedi; set { oregiovedi = value; OnPropertyChanged("OreGiovedi"); } }
        [CifreIntere(2)][CifreDecimali(2)] public decimal? OreVenerdi { get => orevenerdi; set { orevenerdi = value; OnPropertyChanged("OreVenerdi"); } }
        [CifreIntere(2)][CifreDecimali(2)] public decimal? OreSabato { get => oresabato; set { oresabato = value; OnPropertyChanged("OreSabato"); } }
        [CifreIntere(2)][CifreDecimali(2)] public decimal? OreDomenica { get => oredomenica; set { oredomenica = value; OnPropertyChanged("OreDomenica"); } }
        public DateTime? DecorrenzaScatti { get => decorrenzascatti; set { decorrenzascatti = value; OnPropertyChanged("DecorrenzaScatti"); } }
        public DateTime? DataProssimoScatto { get => dataprossimoscatto; set { dataprossimoscatto = value; OnPropertyChanged("DataProssimoScatto"); } }
        public int? NumeroScattiMaturati { get => numeroscattimaturati; set { numeroscattimaturati = value; OnPropertyChanged("NumeroScattiMaturati"); } }
        [LunghezzaMax(1)] public string TipoParttimeUniemens { get => tipoparttimeuniemens; set { tipoparttimeuniemens = value; OnPropertyChanged("TipoParttimeUniemens"); } }
        /// <summary>
        /// This amount takes CifreIntere(6), while RateoCompensoCollaboratori on the next line
        /// takes CifreIntere(5). Both use two decimals.
        /// </summary>
        [CifreIntere(6)][CifreDecimali(2)] public decimal? CompensoAnnualeCollaboratori { get => compensoannualecollaboratori; set { compensoannualecollaboratori = value; OnPropertyChanged("CompensoAnnualeCollaboratori"); } }
        [CifreIntere(5)][CifreDecimali(2)] public decimal? RateoCompensoCollaboratori { get => rateocompensocollaboratori; set { rateocompensocollaboratori = value; OnPropertyChanged("RateoCompensoCollaboratori"); } }
        [LunghezzaMax(1)] public string TipoCompensoCollaboratori { get => tipocompensocollaboratori; set { tipocompensocollaboratori = value; OnPropertyChanged("TipoCompensoCollaboratori"); } }
        [LunghezzaMax(1)] public string TipoMinimaleCollaboratori { get => tipominimalecollaboratori; set { tipominimalecollaboratori = value; OnPropertyChanged("TipoMinimaleCollaboratori"); } }
        public int? MeseInizioCompensoCollaboratori { get => meseiniziocompensocollaboratori; set { meseiniziocompensocollaboratori = value; OnPropertyChanged("MeseInizioCompensoCollaboratori"); } }
        [LunghezzaMax(2)] public string TipoRapportoCollaboratoriUniemens { get => tiporapportocollaboratoriuniemens; set { tiporapportocollaboratoriuniemens = value; OnPropertyChanged("TipoRapportoCollaboratoriUniemens"); } }
        [LunghezzaMax(2)] public string TipoAttivitaCollaboratoriUniemens { get => tipoattivitacollaboratoriuniemens; set { tipoattivitacollaboratoriuniemens = value; OnPropertyChanged("TipoAttivitaCollaboratoriUniemens"); } }
        [LunghezzaMax(3)] public string AltraAssicurazioneCollaboratori { get => altraAssicurazioneCollaboratori; set { altraAssicurazioneCollaboratori = value; OnPropertyChanged("AltraAssicurazioneCollaboratori"); } }
        public int? GiornatePrevisteAgricoli { get => giornateprevisteagricoli; set { giornateprevisteagricoli = value; OnPropertyChanged("GiornatePrevisteAgricoli"); } }
        public int? GiornateGennaioAgricoli { get => giornategennaioagricoli; set { giornategennaioagricoli = value; OnPropertyChanged("GiornateGennaioAgricoli"); } }
        public int? GiornateFebbraioAgricoli { get => giornatefebbraioagricoli; set { giornatefebbraioagricoli = value; OnPropertyChanged("GiornateFebbraioAgricoli"); } }
        public int? GiornateMarzoAgricoli { get => giornatemarzoagricoli; set { giornatemarzoagricoli = value; OnPropertyChanged("GiornateMarzoAgricoli"); } }
        public int? GiornateAprileAgricoli { get => giornateaprileagricoli; set { giornateaprileagricoli = value; OnPropertyChanged("GiornateAprileAgricoli"); } }
        public int? GiornateMaggioAgricoli { get => giornatemaggioagricoli; set { giornatemaggioagricoli = value; OnPropertyChanged("GiornateMaggioAgricoli"); } }
        public int? GiornateGiugnoAgricoli { get => giornategiugnoagricoli; set { giornategiugnoagricoli = value; OnPropertyChanged("GiornateGiugnoAgricoli"); } }
        public int? GiornateLuglioAgricoli { get => giornateluglioagricoli; set { giornateluglioagricoli = value; OnPropertyChanged("GiornateLuglioAgricoli"); } }
        public int? GiornateAgostoAgricoli { get => giornateagostoagricoli; set { giornateagostoagricoli = value; OnPropertyChanged("GiornateAgostoAgricoli"); } }
        public int? GiornateSettembreAgricoli { get => giornatesettembreagricoli; set { giornatesettembreagricoli = value; OnPropertyChanged("GiornateSettembreAgricoli"); } }
        public int? GiornateOttobreAgricoli { get => giornateottobreagricoli; set { giornateottobreagricoli = value; OnPropertyChanged("GiornateOttobreAgricoli"); } }
        public int? GiornateNovembreAgricoli { get => giornatenovembreagricoli; set { giornatenovembreagricoli = value; OnPropertyChanged("GiornateNovembreAgricoli"); } }
        public int? GiornateDicembreAgricoli { get => giornatedicembreagricoli; set { giornatedicembreagricoli = value; OnPropertyChanged("GiornateDicembreAgricoli"); } }
        [LunghezzaMax(1)] public string MansioneEdile { get => mansioneedile; set { mansioneedile = value; OnPropertyChanged("MansioneEdile"); } }
        [LunghezzaMax(2)] public string QualificaEdile { get => qualificaedile; set { qualificaedile = value; OnPropertyChanged("QualificaEdile"); } }
        public int? IdContrattiFerie { get => idcontrattiferie; set { idcontrattiferie = value; OnPropertyChanged("IdContrattiFerie"); } }
        public int? IdContrattiPermessi { get => idcontrattipermessi; set { idcontrattipermessi = value; OnPropertyChanged("IdContrattiPermessi"); } }
        public bool? swEsenzioneCuafDomestici { get => swesenzionecuafdomestici; set { swesenzionecuafdomestici = value; OnPropertyChanged("swEsenzioneCuafDomestici"); } }
        public decimal? PercentualeMinimaleCollaboratori { get => percentualeminimalecollaboratori; set { percentualeminimalecollaboratori = value; OnPropertyChanged("PercentualeMinimaleCollaboratori"); } }
        public bool? swRiduzioneApprendista { get => swriduzioneapprendista; set { swriduzioneapprendista = value; OnPropertyChanged("swRiduzioneApprendista"); } }
        /// <summary>
        /// The setter raises PropertyChanged only when the whole collection reference is replaced.
        /// Adding or removing items raises the ObservableCollection's own CollectionChanged
        /// instead, so listeners of this property see no event for item edits.
        /// </summary>
        public ObservableCollection<RitenuteEnti> RitenuteEnti { get => ritenuteenti; set { ritenuteenti = value; OnPropertyChanged("RitenuteEnti"); } }
        public string TipoApprendistato { get => tipoapprendistato; set { tipoapprendistato = value; OnPropertyChanged("TipoApprendistato"); } }
        public byte? CategoriaContrattualeAgricoli { get => categoriacontrattualeagricoli; set { categoriacontrattualeagricoli = value; OnPropertyChanged("CategoriaContrattualeAgricoli"); } }
        public byte? AreaAgricoli { get => areaagricoli; set { areaagricoli = value; OnPropertyChanged("AreaAgricoli"); } }
        public string LivelloAgricoli { get => livelloagricoli; set { livelloagricoli = value; OnPropertyChanged("LivelloAgricoli"); } }
        public string TipoContrattoAgricoli { get => tipocontrattoagricoli; set { tipocontrattoagricoli = value; OnPropertyChanged("TipoContrattoAgricoli"); } }
        public int? IdCommessa { get => idcommessa; set { idcommessa = value; OnPropertyChanged("IdCommessa"); } }
        /// <summary>
        /// CP2011, CP2021, CPUnimare and the other strings from here to 206 carry no LunghezzaMax,
        /// unlike most earlier string properties. Any length limit for them is not declared in this
        /// class.
        /// </summary>
        public string CP2011 { get => cp2011; set { cp2011 = value; OnPropertyChanged("CP2011"); } }
        public string TipoAgevolazioneApprendistato { get => tipoagevolazioneapprendistato; set { tipoagevolazioneapprendistato = value; OnPropertyChanged("TipoAgevolazioneApprendistato"); } }
        public bool? swFondoMinatori { get => swfondominatori; set { swfondominatori = value; OnPropertyChanged("swFondoMinatori"); } }
        public string TipologiaLavorazione { get => tipologialavorazione; set { tipologialavorazione = value; OnPropertyChanged("TipologiaLavorazione"); } }
        public string Note { get => note; set { note = value; OnPropertyChanged("Note"); } }
        public decimal? MinimaleContrattuale { get => minimalecontrattuale; set { minimalecontrattuale = value; OnPropertyChanged("MinimaleContrattuale"); } }
        public DateTime? DataUltimaModifica { get => dataultimamodifica; set { dataultimamodifica = value; OnPropertyChanged("DataUltimaModifica"); } }
        public decimal? AumentoIntegrazione { get => aumentointegrazione; set { aumentointegrazione = value; OnPropertyChanged("AumentoIntegrazione"); } }
        public string CPUnimare { get => cpunimare; set { cpunimare = value; OnPropertyChanged("CPUnimare"); } }
        public bool? swSoloPresenza { get => swsolopresenza; set { swsolopresenza = value; OnPropertyChanged("swSoloPresenza"); } }
        public string CodiceLivelloApprendistaUnilav { get => codicelivelloapprendistaunilav; set { codicelivelloapprendistaunilav = value; OnPropertyChanged("CodiceLivelloApprendistaUnilav"); } }
        /// <summary>
        /// One of the few properties after RitenuteEnti with a length attribute, LunghezzaMax(2).
        /// CP2021 below it has none.
        /// </summary>
        [LunghezzaMax(2)] public string CodCalamitaCollaboratoriUniemens { get => codcalamitacollaboratoriuniemens; set { codcalamitacollaboratoriuniemens = value; OnPropertyChanged("CodCalamitaCollaboratoriUniemens"); } }
        public string CP2021 { get => cp2021; set { cp2021 = value; OnPropertyChanged("CP2021"); } }

        /// <summary>
        /// Parameterless constructor, leaving every field at bridator default. IdRapportoLavoro stays 0,
        /// AziendeAttivita, Contratto and TipoRetribuzione stay null, and IdQualifica stays 0, so
        /// the indexer reports the record invalid until these are set.
        /// </summary>
        public Rapportilavorovarianti() { }
        /// <summary>
        /// Binds the version to bridator parent employment relationship. The value goes through the
        /// property setter, so a PropertyChanged event is raised during construction.
        /// </summary>
        public Rapportilavorovarianti(int idRapportoLavoro)
        {
            // Goes through the setter rather than the field. AziendeAttivita, Contratto,
            // TipoRetribuzione and IdQualifica stay at their defaults, so the indexer still
            // reports the record invalid after this constructor.
            this.IdRapportoLavoro = idRapportoLavoro;
        }

        #region Validazione
        /// <summary>
        /// Always null, so a binding layer that reads the object-level error gets no text.
        /// Per-field messages come only from the indexer below.
        /// </summary>
        public string Error { get => null; }
        /// <summary>
        /// IsValid is reset to true on each call and then cleared by any failing check, so after
        /// any column query it reflects all six required values, not just the one asked about. For
        /// example, with AziendeAttivita null and Contratto set, asking for "Contratto" returns
        /// null yet leaves IsValid false. The switch compares columnName exactly, so a name must
        /// match the case label character for character to receive the message.
        /// </summary>
        public string this[string columnName] { get { IsValid = true; string msgRichParam = "Campo obbligatorio"; string validazione = null;
                // Each check runs whatever columnName is. The switch only decides whether this
                // failure's message is the one returned.
                if (IdRapportoLavoro == 0) { IsValid = false; switch (columnName) { case "idrapportolavoro": validazione = msgRichParam; break; } }
                // Only a null reference counts as missing. An AziendaAttivita object with empty
                // contents passes.
                if (AziendeAttivita == null) { IsValid = false; switch (columnName) { case "AziendeAttivita": validazione = msgRichParam; break; } }
                // Decorrenza is a non-nullable DateTime, so this comparison does not depend on
                // whether a date was entered. A default-constructed instance passes this line.
                if (Decorrenza == null) { IsValid = false; switch (columnName) { case "Decorrenza": validazione = msgRichParam; break; } }
                // Only null fails this check. Any Contratto object, whatever its contents, passes.
                if (Contratto == null) { IsValid = false; switch (columnName) { case "Contratto": validazione = msgRichParam; break; } }
                // Mirrors the IdRapportoLavoro check. A qualifica id of 0 is treated as missing,
                // so IsValid stays false until a non-zero id is set.
                if (IdQualifica == 0) { IsValid = false; switch (columnName) { case "IdQualifica": validazione = msgRichParam; break; } }
                // This is the last check. Since each case label names a different column, at most
                // one branch sets validazione, and no later check overwrites it.
                if (TipoRetribuzione == null) { IsValid = false; switch (columnName) { case "TipoRetribuzione": validazione = msgRichParam; break; } }									
				// Returns null when the column asked about is valid or has no check, which
				// IDataErrorInfo consumers read as no error for that field.
				return validazione; }
        }
        #endregion
    }
}
