/*
 * Holds the values of one monthly calculation record: integer keys, nullable numbers for hours,
 * days, coefficients and balances, nullable yes/no switches, strings, dates, related objects and
 * child collections. Each property with a private backing field stores the incoming value and then
 * calls OnPropertyChanged, inherited from ZENRELORModel, with a string literal naming it. No
 * property computes a value from another one, and no setter checks a range or a length, so the
 * class adds only storage and notification. Because no setter reads another property, the values
 * can be assigned in any order.
 */
using GestioneAnagrafica.Model;
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel.DataAnnotations;

namespace CalcoliMensili.Model
{
    /// <summary>
    /// Each property with a backing field raises OnPropertyChanged with bridator own name after storing
    /// the value, so bound views re-read it. The auto-properties further down raise nothing, so
    /// views see changes to them only after they rebind.
    /// </summary>
    public class Cedolini : ZENRELORModel
    {
        private int id;
        /// <summary>
        /// The setter raises the notification every time, even when the new value equals the old
        /// one. The literal "Id" must match the property name, because a rename that leaves the
        /// literal behind makes bound views listen for a name that is no longer raised.
        /// </summary>
        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        /// <summary>
        /// IdCedoliniTipi and IdRapportoLavoroVarianti are non-nullable ints, so an unassigned key
        /// reads as 0. They cannot tell "not set" apart from a real 0, unlike the int? keys that
        /// follow.
        /// </summary>
        private int idcedolinitipi;
        public int IdCedoliniTipi { get { return idcedolinitipi; } set { idcedolinitipi = value; OnPropertyChanged("IdCedoliniTipi"); } }
        private int idrapportolavorovarianti;
        public int IdRapportoLavoroVarianti { get { return idrapportolavorovarianti; } set { idrapportolavorovarianti = value; OnPropertyChanged("IdRapportoLavoroVarianti"); } }
        /// <summary>
        /// A nullable int lets null mean "no value" as distinct from 0. Code that reads
        /// IdCentroCosto.Value while it is null throws InvalidOperationException, so callers should
        /// test HasValue or use GetValueOrDefault.
        /// </summary>
        private int? idcentrocosto;
        public int? IdCentroCosto { get { return idcentrocosto; } set { idcentrocosto = value; OnPropertyChanged("IdCentroCosto"); } }
        private int? idposizioneinail;
        public int? IdPosizioneInail { get { return idposizioneinail; } set { idposizioneinail = value; OnPropertyChanged("IdPosizioneInail"); } }
        private int? giornianf;
        public int? GiorniAnf { get { return giornianf; } set { giornianf = value; OnPropertyChanged("GiorniAnf"); } }
        private decimal? oreretribuite;
        /// <summary>
        /// The CifreIntere and CifreDecimali arguments, 3 and 2 here, are attribute metadata only.
        /// This setter stores whatever decimal it is given, for example 12345.678, without rounding
        /// or rejecting it.
        /// </summary>
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? OreRetribuite { get { return oreretribuite; } set { oreretribuite = value; OnPropertyChanged("OreRetribuite"); } }
        private decimal? giorniretribuiti;
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? GiorniRetribuiti { get { return giorniretribuiti; } set { giorniretribuiti = value; OnPropertyChanged("GiorniRetribuiti"); } }
        private decimal? orelavorate;
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? OreLavorate { get { return orelavorate; } set { orelavorate = value; OnPropertyChanged("OreLavorate"); } }
        private decimal? giornilavorati;
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? GiorniLavorati { get { return giornilavorati; } set { giornilavorati = value; OnPropertyChanged("GiorniLavorati"); } }
        private int? giornidetrazioni;
        public int? GiorniDetrazioni { get { return giornidetrazioni; } set { giornidetrazioni = value; OnPropertyChanged("GiorniDetrazioni"); } }
        private decimal? percentualeparttime;
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? PercentualePartTime { get { return percentualeparttime; } set { percentualeparttime = value; OnPropertyChanged("PercentualePartTime"); } }
        private decimal? coefficienteferie;
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? CoefficienteFerie { get { return coefficienteferie; } set { coefficienteferie = value; OnPropertyChanged("CoefficienteFerie"); } }
        private decimal? coefficientepermessi;
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? CoefficientePermessi { get { return coefficientepermessi; } set { coefficientepermessi = value; OnPropertyChanged("CoefficientePermessi"); } }
        /// <summary>
        /// CoefficienteMeseAnzianita carries 1 and 5 as its attribute arguments, not the 2 and 2 of
        /// the coefficients above it. The same 1 and 5 pair appears again on CoefficienteMensilita.
        /// </summary>
        private decimal? coefficientemeseanzianita;
        [CifreIntere(1)]
        [CifreDecimali(5)]
        public decimal? CoefficienteMeseAnzianita { get { return coefficientemeseanzianita; } set { coefficientemeseanzianita = value; OnPropertyChanged("CoefficienteMeseAnzianita"); } }
        /// <summary>
        /// The sw flags are bool?, so they have three states. In C#, a test such as
        /// "swConiugeACarico == true" is false for null, while "!= false" is true for null, so the
        /// choice of comparison decides how an unset flag behaves.
        /// </summary>
        private bool? swconiugeacarico;
        public bool? swConiugeACarico { get { return swconiugeacarico; } set { swconiugeacarico = value; OnPropertyChanged("swConiugeACarico"); } }
        /// <summary>
        /// The counts of dependants are int? with no lower bound in the setter. A negative number
        /// or null is stored as given.
        /// </summary>
        private int? numerofigliacarico;
        public int? NumeroFigliACarico { get { return numerofigliacarico; } set { numerofigliacarico = value; OnPropertyChanged("NumeroFigliACarico"); } }
        private int? numeroaltriacarico;
        public int? NumeroAltriACarico { get { return numeroaltriacarico; } set { numeroaltriacarico = value; OnPropertyChanged("NumeroAltriACarico"); } }
        private bool? swrateomensilita;
        public bool? swRateoMensilita { get { return swrateomensilita; } set { swrateomensilita = value; OnPropertyChanged("swRateoMensilita"); } }
        private bool? swrateoferie;
        public bool? swRateoFerie { get { return swrateoferie; } set { swrateoferie = value; OnPropertyChanged("swRateoFerie"); } }
        private bool? swrateopermessi;
        public bool? swRateoPermessi { get { return swrateopermessi; } set { swrateopermessi = value; OnPropertyChanged("swRateoPermessi"); } }
        private bool? swrateotfr;
        public bool? swRateoTfr { get { return swrateotfr; } set { swrateotfr = value; OnPropertyChanged("swRateoTfr"); } }
        private bool? swrateofondipensione;
        public bool? swRateoFondiPensione { get { return swrateofondipensione; } set { swrateofondipensione = value; OnPropertyChanged("swRateoFondiPensione"); } }
        private bool? swrateoaddizionali;
        public bool? swRateoAddizionali { get { return swrateoaddizionali; } set { swrateoaddizionali = value; OnPropertyChanged("swRateoAddizionali"); } }
        private bool? swtrattenutaaddizionali;
        public bool? swTrattenutaAddizionali { get { return swtrattenutaaddizionali; } set { swtrattenutaaddizionali = value; OnPropertyChanged("swTrattenutaAddizionali"); } }
        private bool? swconguaglio;
        public bool? swConguaglio { get { return swconguaglio; } set { swconguaglio = value; OnPropertyChanged("swConguaglio"); } }
        private bool? swsospensionecontributiva;
        public bool? swSospensioneContributiva { get { return swsospensionecontributiva; } set { swsospensionecontributiva = value; OnPropertyChanged("swSospensioneContributiva"); } }
        private bool? swsospensionefiscale;
        public bool? swSospensioneFiscale { get { return swsospensionefiscale; } set { swsospensionefiscale = value; OnPropertyChanged("swSospensioneFiscale"); } }
        /// <summary>
        /// CoefficienteMensilita has the same 1 and 5 attribute arguments as
        /// CoefficienteMeseAnzianita. Like every other decimal here, the setter does not apply
        /// them.
        /// </summary>
        private decimal? coefficientemensilita;
        [CifreIntere(1)]
        [CifreDecimali(5)]
        public decimal? CoefficienteMensilita { get { return coefficientemensilita; } set { coefficientemensilita = value; OnPropertyChanged("CoefficienteMensilita"); } }
        private decimal? orecig;
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? OreCig { get { return orecig; } set { orecig = value; OnPropertyChanged("OreCig"); } }
        private decimal? oresolidarieta;
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? OreSolidarieta { get { return oresolidarieta; } set { oresolidarieta = value; OnPropertyChanged("OreSolidarieta"); } }
        /// <summary>
        /// FerieMese, FerieResidue, FerieMaturate and FerieGodute are four independent fields, and
        /// none is derived from the others here. Keeping them consistent with each other is up to
        /// whichever code assigns them.
        /// </summary>
        private decimal? feriemese;
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? FerieMese { get { return feriemese; } set { feriemese = value; OnPropertyChanged("FerieMese"); } }
        private decimal? ferieresidue;
        /// <summary>
        /// FerieResidue, FerieMaturate and FerieGodute carry 4 as the CifreIntere argument, one
        /// more than FerieMese's 3. The matching Permessi and Rra groups use 3 throughout.
        /// </summary>
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? FerieResidue { get { return ferieresidue; } set { ferieresidue = value; OnPropertyChanged("FerieResidue"); } }
        private decimal? feriematurate;
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? FerieMaturate { get { return feriematurate; } set { feriematurate = value; OnPropertyChanged("FerieMaturate"); } }
        private decimal? feriegodute;
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? FerieGodute { get { return feriegodute; } set { feriegodute = value; OnPropertyChanged("FerieGodute"); } }
        /// <summary>
        /// The Permessi group follows the same four-value pattern as Ferie: month, residual,
        /// accrued and used. These are likewise stored without any cross-check between them.
        /// </summary>
        private decimal? permessimese;
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? PermessiMese { get { return permessimese; } set { permessimese = value; OnPropertyChanged("PermessiMese"); } }
        private decimal? permessiresidui;
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? PermessiResidui { get { return permessiresidui; } set { permessiresidui = value; OnPropertyChanged("PermessiResidui"); } }
        private decimal? permessimaturati;
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? PermessiMaturati { get { return permessimaturati; } set { permessimaturati = value; OnPropertyChanged("PermessiMaturati"); } }
        private decimal? permessigoduti;
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? PermessiGoduti { get { return permessigoduti; } set { permessigoduti = value; OnPropertyChanged("PermessiGoduti"); } }
        /// <summary>
        /// The Rra group repeats the same four-value pattern, with 3 and 2 as the attribute
        /// arguments on each property.
        /// </summary>
        private decimal? rramese;
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? RraMese { get { return rramese; } set { rramese = value; OnPropertyChanged("RraMese"); } }
        private decimal? rraresidui;
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? RraResidui { get { return rraresidui; } set { rraresidui = value; OnPropertyChanged("RraResidui"); } }
        private decimal? rramaturati;
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? RraMaturati { get { return rramaturati; } set { rramaturati = value; OnPropertyChanged("RraMaturati"); } }
        private decimal? rragoduti;
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? RraGoduti { get { return rragoduti; } set { rragoduti = value; OnPropertyChanged("RraGoduti"); } }
        /// <summary>
        /// Among the three pay-rate decimals, only RetribuzioneOraria carries digit attributes.
        /// RetribuzioneGiornaliera and RetribuzioneMensile below have none.
        /// </summary>
        private decimal? retribuzioneoraria;
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? RetribuzioneOraria { get { return retribuzioneoraria; } set { retribuzioneoraria = value; OnPropertyChanged("RetribuzioneOraria"); } }
        private decimal? retribuzionegiornaliera;
        public decimal? RetribuzioneGiornaliera { get { return retribuzionegiornaliera; } set { retribuzionegiornaliera = value; OnPropertyChanged("RetribuzioneGiornaliera"); } }
        private decimal? retribuzionemensile;
        public decimal? RetribuzioneMensile { get { return retribuzionemensile; } set { retribuzionemensile = value; OnPropertyChanged("RetribuzioneMensile"); } }
        /// <summary>
        /// TabellaAssegni is a plain string that may be null. Nothing here relates it to
        /// RedditoAnf, NucleoAnf, FigliAnf or LivelloAnf, which are stored separately.
        /// </summary>
        private string tabellaassegni;
        public string TabellaAssegni { get { return tabellaassegni; } set { tabellaassegni = value; OnPropertyChanged("TabellaAssegni"); } }
        private decimal? redditoanf;
        public decimal? RedditoAnf { get { return redditoanf; } set { redditoanf = value; OnPropertyChanged("RedditoAnf"); } }
        private int? nucleoanf;
        public int? NucleoAnf { get { return nucleoanf; } set { nucleoanf = value; OnPropertyChanged("NucleoAnf"); } }
        private int? figlianf;
        public int? FigliAnf { get { return figlianf; } set { figlianf = value; OnPropertyChanged("FigliAnf"); } }
        private int? livelloanf;
        public int? LivelloAnf { get { return livelloanf; } set { livelloanf = value; OnPropertyChanged("LivelloAnf"); } }
        private string messaggio;
        /// <summary>
        /// LunghezzaMax(70) is metadata on Messaggio. The setter itself accepts a string of any
        /// length, and it also accepts null.
        /// </summary>
        [LunghezzaMax(70)]
        public string Messaggio { get { return messaggio; } set { messaggio = value; OnPropertyChanged("Messaggio"); } }
        /// <summary>
        /// DataInizioCompenso and DataFineCompenso are set independently. No check here keeps the
        /// start on or before the end, and either date may be null while the other is set.
        /// </summary>
        private DateTime? datainiziocompenso;
        public DateTime? DataInizioCompenso { get { return datainiziocompenso; } set { datainiziocompenso = value; OnPropertyChanged("DataInizioCompenso"); } }
        private DateTime? datafinecompenso;
        public DateTime? DataFineCompenso { get { return datafinecompenso; } set { datafinecompenso = value; OnPropertyChanged("DataFineCompenso"); } }
        private decimal? retribuzioneteorica;
        public decimal? RetribuzioneTeorica { get { return retribuzioneteorica; } set { retribuzioneteorica = value; OnPropertyChanged("RetribuzioneTeorica"); } }
        private bool? swrateoratei;
        public bool? swRateoRatei { get { return swrateoratei; } set { swrateoratei = value; OnPropertyChanged("swRateoRatei"); } }
        private bool? swpagamentotesoreriainps;
        public bool? swPagamentoTesoreriaInps { get { return swpagamentotesoreriainps; } set { swpagamentotesoreriainps = value; OnPropertyChanged("swPagamentoTesoreriaInps"); } }
        /// <summary>
        /// FerieResidueMese and PermessiResiduiMese sit apart from FerieResidue and PermessiResidui
        /// above and carry no digit attributes. Setting one of a pair does not change the other.
        /// </summary>
        private decimal? ferieresiduemese;
        public decimal? FerieResidueMese { get { return ferieresiduemese; } set { ferieresiduemese = value; OnPropertyChanged("FerieResidueMese"); } }
        private decimal? permessiresiduimese;
        public decimal? PermessiResiduiMese { get { return permessiresiduimese; } set { permessiresiduimese = value; OnPropertyChanged("PermessiResiduiMese"); } }
        private decimal? tredicesimamese;
        public decimal? TredicesimaMese { get { return tredicesimamese; } set { tredicesimamese = value; OnPropertyChanged("TredicesimaMese"); } }
        private decimal? quattordicesimamese;
        public decimal? QuattordicesimaMese { get { return quattordicesimamese; } set { quattordicesimamese = value; OnPropertyChanged("QuattordicesimaMese"); } }
        private bool? swrateo730;
        public bool? swRateo730 { get { return swrateo730; } set { swrateo730 = value; OnPropertyChanged("swRateo730"); } }
        private bool? swerogazionetfr;
        public bool? swErogazioneTfr { get { return swerogazionetfr; } set { swerogazionetfr = value; OnPropertyChanged("swErogazioneTfr"); } }
        private string tipoalqapprendista;
        public string TipoAlqApprendista { get { return tipoalqapprendista; } set { tipoalqapprendista = value; OnPropertyChanged("TipoAlqApprendista"); } }
        private decimal? orelavorabili;
        public decimal? OreLavorabili { get { return orelavorabili; } set { orelavorabili = value; OnPropertyChanged("OreLavorabili"); } }
        /// <summary>
        /// ContributoLicenziamento is a nullable decimal like the other amounts. Null and 0 remain
        /// distinguishable, so totals that add it should decide how to treat null.
        /// </summary>
        private decimal? contributolicenziamento;
        public decimal? ContributoLicenziamento { get { return contributolicenziamento; } set { contributolicenziamento = value; OnPropertyChanged("ContributoLicenziamento"); } }
        private bool? swcedolinononpagato;
        public bool? swCedolinoNonPagato { get { return swcedolinononpagato; } set { swcedolinononpagato = value; OnPropertyChanged("swCedolinoNonPagato"); } }
        private decimal? orariogiornalieromediocontrattuale;
        public decimal? OrarioGiornalieroMedioContrattuale { get { return orariogiornalieromediocontrattuale; } set { orariogiornalieromediocontrattuale = value; OnPropertyChanged("OrarioGiornalieroMedioContrattuale"); } }
        /// <summary>
        /// ProgressivoAssunzione is a non-nullable int, so it reads as 0 until assigned. The string
        /// auto-properties below start as null.
        /// </summary>
        public int ProgressivoAssunzione { get; set; }
        public string NomeDipendente { get; set; }
        /// <summary>
        /// CodiceQualifica and DescrizioneQualifica are stored separately from the Qualifica object
        /// further down. Assigning Qualifica does not fill these strings, and assigning the strings
        /// does not change Qualifica.
        /// </summary>
        public string CodiceQualifica { get; set; }
        public string DescrizioneQualifica { get; set; }
        public string CodiceLivello { get; set; }
        public string CentroCosto { get; set; }
        /// <summary>
        /// These four collections have no initialiser, so each is null until something assigns it.
        /// Code that calls Add on a fresh instance must create the collection first. Once a
        /// collection is assigned, ObservableCollection raises CollectionChanged on its own for
        /// added and removed items.
        /// </summary>
        public ObservableCollection<Cedolinicorpo> Vocicorpo { get; set; }
        public ObservableCollection<Cedolinienti> Enti { get; set; }
        public ObservableCollection<Cedolinieventicalcoli> Eventimese { get; set; }
        public ObservableCollection<Cedolinianf> ListaAnf { get; set; }
        private Cedolinipiede piede;
        /// <summary>
        /// OnPropertyChanged("Piede") fires only when the reference is replaced. Changing a
        /// property inside the existing Cedolinipiede object does not pass through this setter.
        /// </summary>
        public Cedolinipiede Piede { get { return piede; } set { piede = value; OnPropertyChanged("Piede"); } }
        private Cedolinitfr datitfr;
        public Cedolinitfr DatiTfr { get { return datitfr; } set { datitfr = value; OnPropertyChanged("DatiTfr"); } }
        private Qualifiche qualifica;
        public Qualifiche Qualifica { get { return qualifica; } set { qualifica = value; OnPropertyChanged("Qualifica"); } }
        private Rapportilavorovarianti variante;
        /// <summary>
        /// Variante and IdRapportoLavoroVarianti are stored independently, so assigning the object
        /// leaves the integer key unchanged, and the reverse holds too. TipoCedolino and
        /// IdCedoliniTipi behave the same way.
        /// </summary>
        public Rapportilavorovarianti Variante { get { return variante; } set { variante = value; OnPropertyChanged("Variante"); } }
        private Rapportilavoro rapporto;
        public Rapportilavoro Rapporto { get { return rapporto; } set { rapporto = value; OnPropertyChanged("Rapporto"); } }
        private Cedolinitipi tipocedolino;
        public Cedolinitipi TipoCedolino { get { return tipocedolino; } set { tipocedolino = value; OnPropertyChanged("TipoCedolino"); } }
        private Anagrafica anagrafica;
        public Anagrafica Anagrafica { get { return anagrafica; } set { anagrafica = value; OnPropertyChanged("Anagrafica"); } }
        private ObservableCollection<Anagraficastorico> domicili;
        /// <summary>
        /// Replacing the Domicili collection through bridator setter notifies views. That is unlike
        /// Vocicorpo, Enti, Eventimese and ListaAnf above.
        /// </summary>
        public ObservableCollection<Anagraficastorico> Domicili { get { return domicili; } set { domicili = value; OnPropertyChanged("Domicili"); } }
        private Contratti contratto;
        public Contratti Contratto { get { return contratto; } set { contratto = value; OnPropertyChanged("Contratto"); } }
        /// <summary>
        /// PresenzeEmens and PresenzeEmensMesePrecedente hold two separate collections of the same
        /// element type. Each is replaced through its own notifying setter, and each starts as
        /// null.
        /// </summary>
        private ObservableCollection<PresenzeEmens> presenzeemens;
        public ObservableCollection<PresenzeEmens> PresenzeEmens { get { return presenzeemens; } set { presenzeemens = value; OnPropertyChanged("PresenzeEmens"); } }
        private ObservableCollection<PresenzeEmens> presenzeemensmeseprecedente;
        public ObservableCollection<PresenzeEmens> PresenzeEmensMesePrecedente { get { return presenzeemensmeseprecedente; } set { presenzeemensmeseprecedente = value; OnPropertyChanged("PresenzeEmensMesePrecedente"); } }
        private ObservableCollection<Presenze> presenze;
        /// <summary>
        /// The Presenze property shares its name with its element type, which C# permits. Inside
        /// this class, the name still resolves to the type where a type is expected.
        /// </summary>
        public ObservableCollection<Presenze> Presenze { get { return presenze; } set { presenze = value; OnPropertyChanged("Presenze"); } }
        /// <summary>
        /// TassoInail is a non-nullable decimal, so an unset rate reads as zero, not null. Bridator
        /// setter does not notify views.
        /// </summary>
        public decimal TassoInail { get; set; }
        private ObservableCollection<Cedolinidmag> listacedolinidmag;
        /// <summary>
        /// ListaCedoliniDMAG and ListaCedoliniCommesse notify when the whole collection is
        /// replaced. Item-level changes come from ObservableCollection itself.
        /// </summary>
        public ObservableCollection<Cedolinidmag> ListaCedoliniDMAG { get { return listacedolinidmag; } set { listacedolinidmag = value; OnPropertyChanged("ListaCedoliniDMAG"); } }
        private ObservableCollection<Cedolinicommesse> listacedolinicommesse;
        public ObservableCollection<Cedolinicommesse> ListaCedoliniCommesse { get { return listacedolinicommesse; } set { listacedolinicommesse = value; OnPropertyChanged("ListaCedoliniCommesse"); } }
        private bool swcommittente;
        /// <summary>
        /// swCommittente is a plain bool, unlike the bool? flags above. It reads as false when
        /// never assigned and cannot express "not set".
        /// </summary>
        public bool swCommittente { get { return swcommittente; } set { swcommittente = value; OnPropertyChanged("swCommittente"); } }
        private bool? sworealtracassa;
        /// <summary>
        /// swOreAltraCassa is nullable again, so it keeps the three-state behaviour of the earlier
        /// sw flags.
        /// </summary>
        public bool? swOreAltraCassa { get { return sworealtracassa; } set { sworealtracassa = value; OnPropertyChanged("swOreAltraCassa"); } }
        /// <summary>
        /// These byte? values accept 0 to 255 or null. As auto-properties, they raise no
        /// notification when set.
        /// </summary>
        public byte? AziendeAppaltoUnitaOperativa { get; set; }
        public byte? AziendeAppaltoUnitaProduttiva { get; set; }
    }
}
