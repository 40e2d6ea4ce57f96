/*
 * Holds one payslip record as a flat, mutable object: payroll figures, flags, leave balances and
 * links to the employee's records, all kept as properties with no calculation of their own. Most
 * properties store a private backing field and then call the inherited OnPropertyChanged with
 * their own name. Those that are plain auto-properties raise nothing when assigned. The child
 * collections, the footer and the severance-data object are held by reference and start null,
 * because nothing here creates them. Any rule between related values, such as ferie maturate,
 * godute and residue, has to be kept by the code that fills this object.
 */
using Libreria;
using LibreriaPaghe;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace CalcoloCedolini.Model
{
	/// <summary>
	/// Derives from ZENRELORModel, the type that supplies OnPropertyChanged. The class has no
	/// constructor, so every field starts at its language default: null for references and nullable
	/// types, 0 or false for the few non-nullable ones.
	/// </summary>
	public class Cedolini : ZENRELORModel
	{
		/// <summary>
		/// These header properties are plain auto-properties declared outside the field block, so
		/// assigning them raises no change notification, unlike the notifying properties further
		/// down.
		/// </summary>
		public int ProgressivoAssunzione { get; set; }
		public string NomeDipendente { get; set; }
		public string TipoPaghe { get; set; }
		public string CodiceQualifica { get; set; }
		public string DescrizioneQualifica { get; set; }
		public string CodiceLivello { get; set; }
		public string CentroCosto { get; set; }
		public int MeseCompetenza { get; set; }
		public int MeseFiscale { get; set; }
		public int MeseCertificazione { get; set; }
		/// <summary>
		/// TipoCedolinoTipi is a string, while the cedolinitipi object near the end of the class is
		/// a separate reference. Nothing here keeps the two in step, so a caller that changes one
		/// must update the other itself.
		/// </summary>
		public string TipoCedolinoTipi { get; set; }

		#region "Colonne Tabella"
		/// <summary>
		/// The backing fields are mostly nullable, so null can stand for "not set", as distinct
		/// from a real zero. The few plain bool and decimal fields below have no such state and
		/// read as false or 0 until they are assigned.
		/// </summary>
		private int id;
		private int idcedolinitipi;
		private int idrapportolavoro;
		private int idrapportolavorovarianti;
		private int? idcentrocosto;
		private int? idposizioneinail;
		private int? giornianf;
		private decimal? oreretribuite;
		private decimal? giorniretribuiti;
		private decimal? orelavorate;
		private decimal? giornilavorati;
		private int? giornidetrazioni;
		private decimal? percentualeparttime;
		private decimal? coefficienteferie;
		private decimal? coefficientepermessi;
		private decimal? coefficientemeseanzianita;
		private bool? swconiugeacarico;
		private int? numerofigliacarico;
		private int? numeroaltriacarico;
		private bool? swrateomensilita;
		private bool? swrateoferie;
		private bool? swrateopermessi;
		private bool? swrateotfr;
		private bool? swrateofondipensione;
		private bool? swrateoaddizionali;
		private bool? swtrattenutaaddizionali;
		private bool? swconguaglio;
		private bool? swsospensionecontributiva;
		private bool? swsospensionefiscale;
		private decimal? coefficientemensilita;
		private decimal? orecig;
		private decimal? oresolidarieta;
		private decimal? feriemese;
		private decimal? ferieresidue;
		private decimal? feriematurate;
		private decimal? feriegodute;
		private decimal? permessimese;
		private decimal? permessiresidui;
		private decimal? permessimaturati;
		private decimal? permessigoduti;
		private decimal? rramese;
		private decimal? rraresidui;
		private decimal? rramaturati;
		private decimal? rragoduti;
		private decimal? retribuzioneoraria;
		private decimal? retribuzionegiornaliera;
		private decimal? retribuzionemensile;
		private string tabellaassegni;
		private decimal? redditoanf;
		private int? nucleoanf;
		private int? figlianf;
		private int? livelloanf;
		private string messaggio;
		private DateTime? datainiziocompenso;
		private DateTime? datafinecompenso;
		private decimal? retribuzioneteorica;
		private bool? swrateoratei;
		private bool? swpagamentotesoreriainps;
		private decimal? ferieresiduemese;
		private decimal? permessiresiduimese;
		private decimal? tredicesimamese;
		private decimal? quattordicesimamese;
		private bool? swrateo730;
		private bool? swerogazionetfr;
		private string tipoalqapprendista;
		private int? idsindacato;
		private int? vidimazionenumero;
		private DateTime? vidimazionedataora;
		private decimal? orelavorabili;
		private bool? swconsolidato;
		private bool? swesclusionedetrazione;
		private int? forzaturaanf;
		private bool? swtempimodificati;
		private bool? swbloccaratei;
		private bool? swrateofondipensionedipendente;
		private decimal? contributolicenziamento;
		private bool? swcedolinononpagato;
		/// <summary>
		/// Holds a reference to a collection that starts out null. The collection notifies about
		/// its own item changes, but only replacing the whole reference goes through the notifying
		/// setter.
		/// </summary>
		private ObservableCollection<Cedolininumerazioni> cedolininumerazione;
		private bool? swesclusionebonusdl662014;
		private decimal? orariogiornalieromediocontrattuale;
		private decimal? oreassenzaedilinonsoggette;
		private decimal? oreassenzaedilisoggette;
		private bool? swesclusionerestituzionebonusdl342020;
		private bool? swritenutasindacalecig;
		private bool? swdetrazionicig;
		private bool? swesclusionetrattenutesindacali;
		private bool? swesclusioneritenuteenti;
		private bool? swesclusionedetrazionefamiliari;
		private bool? swesclusionebonusfiscale;
		private Cedolinipiede piede;
		private Cedolinitfr datitfr;
		private decimal? ratei13maresidui;
		private decimal? ratei14maresidui;
		/// <summary>
		/// These four fields are non-nullable, so a freshly built instance reports false and 0
		/// here. A caller cannot tell from these values alone whether they were ever set.
		/// </summary>
		private bool swscartate;
		private bool swforzaturaanf;
		private decimal mancatolavoro;
		private decimal imponibileanft4;
		private string commessa;
		private ObservableCollection<Cedolinivociescluse> listavociescluse;
		private decimal? aliquotainpsvisualizzacedolino;
		private decimal? aliquotarinnovovisualizzacedolino;
		private decimal? orefestivita;
		private decimal? oremalattia;
		private decimal? oreinfortunio;
		private decimal? orealtrieventi;
		private decimal? oreassenzamese;
		private decimal? oreassenzaanno;
		/// <summary>
		/// Although it sits among the backing fields, this is a public auto-property, so setting it
		/// raises no notification.
		/// </summary>
		public bool swMancatoRispettoMinimale { get; set; }


		/// <summary>
		/// Every notifying setter follows the same two steps: store the value, then pass the
		/// literal property name to OnPropertyChanged. There is no equality check, so assigning the
		/// same value again still raises the notification. The name string is the only link to the
		/// property, so renaming the property means changing the string as well.
		/// </summary>
		public int Id
		{
			get { return this.id; }
			set { this.id = value; OnPropertyChanged("Id"); }
		}

		/// <summary>
		/// This id and the two after it are non-nullable ints, so they read as 0 until assigned,
		/// not as null.
		/// </summary>
		public int IdCedoliniTipi
		{
			get { return this.idcedolinitipi; }
			set { this.idcedolinitipi = value; OnPropertyChanged("IdCedoliniTipi"); }
		}

		public int IdRapportoLavoro
		{
			get { return this.idrapportolavoro; }
			set { this.idrapportolavoro = value; OnPropertyChanged("IdRapportoLavoro"); }
		}

		public int IdRapportoLavoroVarianti
		{
			get { return this.idrapportolavorovarianti; }
			set { this.idrapportolavorovarianti = value; OnPropertyChanged("IdRapportoLavoroVarianti"); }
		}

		/// <summary>
		/// These ids are nullable, unlike the three above, so a missing cost centre or INAIL
		/// position can be held as null.
		/// </summary>
		public int? IdCentroCosto
		{
			get { return this.idcentrocosto; }
			set { this.idcentrocosto = value; OnPropertyChanged("IdCentroCosto"); }
		}

		public int? IdPosizioneInail
		{
			get { return this.idposizioneinail; }
			set { this.idposizioneinail = value; OnPropertyChanged("IdPosizioneInail"); }
		}
		/// <summary>
		/// GiorniAnf is a whole-number int?, while the retribuiti and lavorati day counts below are
		/// decimal? and so can hold fractions.
		/// </summary>
		public int? GiorniAnf
		{
			get { return this.giornianf; }
			set { this.giornianf = value; OnPropertyChanged("GiorniAnf"); }
		}

		/// <summary>
		/// The CifreIntere and CifreDecimali attributes only attach their argument values as
		/// metadata. The setter itself does not round, truncate or reject anything, so any limit
		/// depends on whatever code reads these attributes.
		/// </summary>
		[CifreIntere(3)]
		[CifreDecimali(2)]
		public decimal? OreRetribuite
		{
			get { return this.oreretribuite; }
			set { this.oreretribuite = value; OnPropertyChanged("OreRetribuite"); }
		}

		[CifreIntere(2)]
		[CifreDecimali(2)]
		public decimal? GiorniRetribuiti
		{
			get { return this.giorniretribuiti; }
			set { this.giorniretribuiti = value; OnPropertyChanged("GiorniRetribuiti"); }
		}

		[CifreIntere(3)]
		[CifreDecimali(2)]
		public decimal? OreLavorate
		{
			get { return this.orelavorate; }
			set { this.orelavorate = value; OnPropertyChanged("OreLavorate"); }
		}

		[CifreIntere(2)]
		[CifreDecimali(2)]
		public decimal? GiorniLavorati
		{
			get { return this.giornilavorati; }
			set { this.giornilavorati = value; OnPropertyChanged("GiorniLavorati"); }
		}
		/// <summary>
		/// GiorniDetrazioni is an int? with no attributes, in contrast to the decimal day fields
		/// around it.
		/// </summary>
		public int? GiorniDetrazioni
		{
			get { return this.giornidetrazioni; }
			set { this.giornidetrazioni = value; OnPropertyChanged("GiorniDetrazioni"); }
		}

		[CifreIntere(3)]
		[CifreDecimali(2)]
		public decimal? PercentualePartTime
		{
			get { return this.percentualeparttime; }
			set { this.percentualeparttime = value; OnPropertyChanged("PercentualePartTime"); }
		}

		[CifreIntere(2)]
		[CifreDecimali(2)]
		public decimal? CoefficienteFerie
		{
			get { return this.coefficienteferie; }
			set { this.coefficienteferie = value; OnPropertyChanged("CoefficienteFerie"); }
		}
		[CifreIntere(2)]
		[CifreDecimali(2)]
		public decimal? CoefficientePermessi
		{
			get { return this.coefficientepermessi; }
			set { this.coefficientepermessi = value; OnPropertyChanged("CoefficientePermessi"); }
		}

		/// <summary>
		/// This coefficient and CoefficienteMensilita take the arguments 1 and 5, not the 2-and-2
		/// or 3-and-2 pairs used on most other decimals.
		/// </summary>
		[CifreIntere(1)]
		[CifreDecimali(5)]
		public decimal? CoefficienteMeseAnzianita
		{
			get { return this.coefficientemeseanzianita; }
			set { this.coefficientemeseanzianita = value; OnPropertyChanged("CoefficienteMeseAnzianita"); }
		}

		/// <summary>
		/// The sw-prefixed bool? properties have three states: true, false and null. Code that
		/// reads them has to decide how to treat null, for example with GetValueOrDefault or a
		/// comparison to true.
		/// </summary>
		public bool? swConiugeACarico
		{
			get { return this.swconiugeacarico; }
			set { this.swconiugeacarico = value; OnPropertyChanged("swConiugeACarico"); }
		}

		/// <summary>
		/// This getter and setter are written over several lines without "this.", but they behave
		/// exactly like the one-line properties.
		/// </summary>
		public int? NumeroFigliACarico
		{
			get
			{
				return numerofigliacarico;
			}
			set
			{
				numerofigliacarico = value;
				OnPropertyChanged("NumeroFigliACarico");
			}
		}

		public int? NumeroAltriACarico
		{
			get
			{
				return numeroaltriacarico;
			}
			set
			{
				numeroaltriacarico = value;
				OnPropertyChanged("NumeroAltriACarico");
			}
		}

		/// <summary>
		/// Each swRateo flag is stored on its own. Setting one does not change any other, including
		/// swRateoRatei and swBloccaRatei further down.
		/// </summary>
		public bool? swRateoMensilita
		{
			get { return this.swrateomensilita; }
			set { this.swrateomensilita = value; OnPropertyChanged("swRateoMensilita"); }
		}

		public bool? swRateoFerie
		{
			get { return this.swrateoferie; }
			set { this.swrateoferie = value; OnPropertyChanged("swRateoFerie"); }
		}

		public bool? swRateoPermessi
		{
			get { return this.swrateopermessi; }
			set { this.swrateopermessi = value; OnPropertyChanged("swRateoPermessi"); }
		}

		public bool? swRateoTfr
		{
			get { return this.swrateotfr; }
			set { this.swrateotfr = value; OnPropertyChanged("swRateoTfr"); }
		}

		public bool? swRateoFondiPensione
		{
			get { return this.swrateofondipensione; }
			set { this.swrateofondipensione = value; OnPropertyChanged("swRateoFondiPensione"); }
		}

		public bool? swRateoAddizionali
		{
			get { return this.swrateoaddizionali; }
			set { this.swrateoaddizionali = value; OnPropertyChanged("swRateoAddizionali"); }
		}

		public bool? swTrattenutaAddizionali
		{
			get { return this.swtrattenutaaddizionali; }
			set { this.swtrattenutaaddizionali = value; OnPropertyChanged("swTrattenutaAddizionali"); }
		}

		/// <summary>
		/// The conguaglio and sospensione flags below are independent nullable values. The class
		/// attaches no rule that links them to each other.
		/// </summary>
		public bool? swConguaglio
		{
			get { return this.swconguaglio; }
			set { this.swconguaglio = value; OnPropertyChanged("swConguaglio"); }
		}

		public bool? swSospensioneContributiva
		{
			get { return this.swsospensionecontributiva; }
			set { this.swsospensionecontributiva = value; OnPropertyChanged("swSospensioneContributiva"); }
		}

		public bool? swSospensioneFiscale
		{
			get { return this.swsospensionefiscale; }
			set { this.swsospensionefiscale = value; OnPropertyChanged("swSospensioneFiscale"); }
		}

		[CifreIntere(1)]
		[CifreDecimali(5)]
		public decimal? CoefficienteMensilita
		{
			get { return this.coefficientemensilita; }
			set { this.coefficientemensilita = value; OnPropertyChanged("CoefficienteMensilita"); }
		}

		[CifreIntere(3)]
		[CifreDecimali(2)]
		public decimal? OreCig
		{
			get { return this.orecig; }
			set { this.orecig = value; OnPropertyChanged("OreCig"); }
		}

		[CifreIntere(3)]
		[CifreDecimali(2)]
		public decimal? OreSolidarieta
		{
			get { return this.oresolidarieta; }
			set { this.oresolidarieta = value; OnPropertyChanged("OreSolidarieta"); }
		}

		/// <summary>
		/// FerieMese takes 3 as its integer-digit argument, while the three cumulative ferie values
		/// that follow take 4.
		/// </summary>
		[CifreIntere(3)]
		[CifreDecimali(2)]
		public decimal? FerieMese
		{
			get { return this.feriemese; }
			set { this.feriemese = value; OnPropertyChanged("FerieMese"); }
		}

		/// <summary>
		/// Residue, maturate and godute are stored separately and none is computed from the others.
		/// If residue must equal maturate minus godute, the caller has to keep that true.
		/// </summary>
		[CifreIntere(4)]
		[CifreDecimali(2)]
		public decimal? FerieResidue
		{
			get { return this.ferieresidue; }
			set { this.ferieresidue = value; OnPropertyChanged("FerieResidue"); }
		}
		[CifreIntere(4)]
		[CifreDecimali(2)]
		public decimal? FerieMaturate
		{
			get { return this.feriematurate; }
			set { this.feriematurate = value; OnPropertyChanged("FerieMaturate"); }
		}
		[CifreIntere(4)]
		[CifreDecimali(2)]
		public decimal? FerieGodute
		{
			get { return this.feriegodute; }
			set { this.feriegodute = value; OnPropertyChanged("FerieGodute"); }
		}

		/// <summary>
		/// The permessi group mirrors the ferie group above, but all four values take 3 as their
		/// integer-digit argument. As with ferie, their totals are not linked by any code here.
		/// </summary>
		[CifreIntere(3)]
		[CifreDecimali(2)]
		public decimal? PermessiMese
		{
			get { return this.permessimese; }
			set { this.permessimese = value; OnPropertyChanged("PermessiMese"); }
		}

		[CifreIntere(3)]
		[CifreDecimali(2)]
		public decimal? PermessiResidui
		{
			get { return this.permessiresidui; }
			set { this.permessiresidui = value; OnPropertyChanged("PermessiResidui"); }
		}
		[CifreIntere(3)]
		[CifreDecimali(2)]
		public decimal? PermessiMaturati
		{
			get { return this.permessimaturati; }
			set { this.permessimaturati = value; OnPropertyChanged("PermessiMaturati"); }
		}
		[CifreIntere(3)]
		[CifreDecimali(2)]
		public decimal? PermessiGoduti
		{
			get { return this.permessigoduti; }
			set { this.permessigoduti = value; OnPropertyChanged("PermessiGoduti"); }
		}
		/// <summary>
		/// The Rra values form a third mese/residui/maturati/goduti group with the same 3-and-2
		/// attribute arguments, and they are also independent fields.
		/// </summary>
		[CifreIntere(3)]
		[CifreDecimali(2)]
		public decimal? RraMese
		{
			get { return this.rramese; }
			set { this.rramese = value; OnPropertyChanged("RraMese"); }
		}

		[CifreIntere(3)]
		[CifreDecimali(2)]
		public decimal? RraResidui
		{
			get { return this.rraresidui; }
			set { this.rraresidui = value; OnPropertyChanged("RraResidui"); }
		}
		[CifreIntere(3)]
		[CifreDecimali(2)]
		public decimal? RraMaturati
		{
			get { return this.rramaturati; }
			set { this.rramaturati = value; OnPropertyChanged("RraMaturati"); }
		}
		[CifreIntere(3)]
		[CifreDecimali(2)]
		public decimal? RraGoduti
		{
			get { return this.rragoduti; }
			set { this.rragoduti = value; OnPropertyChanged("RraGoduti"); }
		}

		/// <summary>
		/// Only the hourly rate carries digit attributes. The daily and monthly rates below have
		/// none, and no code derives one rate from another.
		/// </summary>
		[CifreIntere(3)]
		[CifreDecimali(2)]
		public decimal? RetribuzioneOraria
		{
			get { return this.retribuzioneoraria; }
			set { this.retribuzioneoraria = value; OnPropertyChanged("RetribuzioneOraria"); }
		}

		public decimal? RetribuzioneGiornaliera
		{
			get { return this.retribuzionegiornaliera; }
			set { this.retribuzionegiornaliera = value; OnPropertyChanged("RetribuzioneGiornaliera"); }
		}

		public decimal? RetribuzioneMensile
		{
			get { return this.retribuzionemensile; }
			set { this.retribuzionemensile = value; OnPropertyChanged("RetribuzioneMensile"); }
		}

		/// <summary>
		/// TabellaAssegni and the Anf values after it are plain stored values. The class does not
		/// look anything up or check them against each other.
		/// </summary>
		public string TabellaAssegni
		{
			get { return this.tabellaassegni; }
			set { this.tabellaassegni = value; OnPropertyChanged("TabellaAssegni"); }
		}

		public decimal? RedditoAnf
		{
			get { return this.redditoanf; }
			set { this.redditoanf = value; OnPropertyChanged("RedditoAnf"); }
		}

		public int? NucleoAnf
		{
			get { return this.nucleoanf; }
			set { this.nucleoanf = value; OnPropertyChanged("NucleoAnf"); }
		}

		public int? FigliAnf
		{
			get { return this.figlianf; }
			set { this.figlianf = value; OnPropertyChanged("FigliAnf"); }
		}

		public int? LivelloAnf
		{
			get { return this.livelloanf; }
			set { this.livelloanf = value; OnPropertyChanged("LivelloAnf"); }
		}

		/// <summary>
		/// LunghezzaMax(100) is metadata only: the setter stores a longer string unchanged and
		/// still raises the notification.
		/// </summary>
		[LunghezzaMax(100)]
		public string Messaggio
		{
			get { return this.messaggio; }
			set { this.messaggio = value; OnPropertyChanged("Messaggio"); }
		}

		/// <summary>
		/// The start and end dates are set separately, and nothing checks that the start falls on
		/// or before the end, or that either one is present.
		/// </summary>
		public DateTime? DataInizioCompenso
		{
			get { return this.datainiziocompenso; }
			set { this.datainiziocompenso = value; OnPropertyChanged("DataInizioCompenso"); }
		}

		public DateTime? DataFineCompenso
		{
			get { return this.datafinecompenso; }
			set { this.datafinecompenso = value; OnPropertyChanged("DataFineCompenso"); }
		}

		public decimal? RetribuzioneTeorica
		{
			get { return this.retribuzioneteorica; }
			set { this.retribuzioneteorica = value; OnPropertyChanged("RetribuzioneTeorica"); }
		}

		public bool? swRateoRatei
		{
			get { return this.swrateoratei; }
			set { this.swrateoratei = value; OnPropertyChanged("swRateoRatei"); }
		}

		public bool? swPagamentoTesoreriaInps
		{
			get { return this.swpagamentotesoreriainps; }
			set { this.swpagamentotesoreriainps = value; OnPropertyChanged("swPagamentoTesoreriaInps"); }
		}

		/// <summary>
		/// FerieResidueMese and PermessiResiduiMese are separate from FerieResidue and
		/// PermessiResidui. Updating one of them leaves the matching value unchanged.
		/// </summary>
		public decimal? FerieResidueMese
		{
			get { return this.ferieresiduemese; }
			set { this.ferieresiduemese = value; OnPropertyChanged("FerieResidueMese"); }
		}
		public decimal? PermessiResiduiMese
		{
			get { return this.permessiresiduimese; }
			set { this.permessiresiduimese = value; OnPropertyChanged("PermessiResiduiMese"); }
		}
		public decimal? TredicesimaMese
		{
			get { return this.tredicesimamese; }
			set { this.tredicesimamese = value; OnPropertyChanged("TredicesimaMese"); }
		}

		public decimal? QuattordicesimaMese
		{
			get { return this.quattordicesimamese; }
			set { this.quattordicesimamese = value; OnPropertyChanged("QuattordicesimaMese"); }
		}

		public bool? swRateo730
		{
			get { return this.swrateo730; }
			set { this.swrateo730 = value; OnPropertyChanged("swRateo730"); }
		}
		public bool? swErogazioneTfr
		{
			get { return this.swerogazionetfr; }
			set { this.swerogazionetfr = value; OnPropertyChanged("swErogazioneTfr"); }
		}

		public string TipoAlqApprendista
		{
			get { return this.tipoalqapprendista; }
			set { this.tipoalqapprendista = value; OnPropertyChanged("TipoAlqApprendista"); }
		}
		public int? IdSindacato
		{
			get { return this.idsindacato; }
			set { this.idsindacato = value; OnPropertyChanged("IdSindacato"); }
		}
		/// <summary>
		/// The vidimazione number and timestamp notify when set, but VidimazioneNRAutorizzazione
		/// further down is a plain auto-property that does not.
		/// </summary>
		public int? VidimazioneNumero
		{
			get { return this.vidimazionenumero; }
			set { this.vidimazionenumero = value; OnPropertyChanged("VidimazioneNumero"); }
		}

		public DateTime? VidimazioneDataOra
		{
			get { return this.vidimazionedataora; }
			set { this.vidimazionedataora = value; OnPropertyChanged("VidimazioneDataOra"); }
		}

		[CifreIntere(3)]
		[CifreDecimali(2)]
		public decimal? OreLavorabili
		{
			get { return this.orelavorabili; }
			set { this.orelavorabili = value; OnPropertyChanged("OreLavorabili"); }
		}

		public bool? swConsolidato
		{
			get { return this.swconsolidato; }
			set { this.swconsolidato = value; OnPropertyChanged("swConsolidato"); }
		}

		public bool? swEsclusioneDetrazione
		{
			get { return this.swesclusionedetrazione; }
			set { this.swesclusionedetrazione = value; OnPropertyChanged("swEsclusioneDetrazione"); }
		}

		/// <summary>
		/// ForzaturaANF is an int? with only an integer-digit attribute. The separate non-nullable
		/// swForzaturaAnf flag is not tied to it by any code here.
		/// </summary>
		[CifreIntere(2)]
		public int? ForzaturaANF
		{
			get { return this.forzaturaanf; }
			set { this.forzaturaanf = value; OnPropertyChanged("ForzaturaANF"); }
		}
		public bool? swTempiModificati
		{
			get { return this.swtempimodificati; }
			set { this.swtempimodificati = value; OnPropertyChanged("swTempiModificati"); }
		}

		public bool? swBloccaRatei
		{
			get { return this.swbloccaratei; }
			set { this.swbloccaratei = value; OnPropertyChanged("swBloccaRatei"); }
		}

		public bool? swRateoFondiPensioneDipendente
		{
			get { return this.swrateofondipensionedipendente; }
			set { this.swrateofondipensionedipendente = value; OnPropertyChanged("swRateoFondiPensioneDipendente"); }
		}

		[CifreIntere(4)]
		[CifreDecimali(2)]
		public decimal? ContributoLicenziamento
		{
			get { return this.contributolicenziamento; }
			set { this.contributolicenziamento = value; OnPropertyChanged("ContributoLicenziamento"); }
		}
		public bool? swCedolinoNonPagato
		{
			get { return this.swcedolinononpagato; }
			set { this.swcedolinononpagato = value; OnPropertyChanged("swCedolinoNonPagato"); }
		}

		/// <summary>
		/// Replacing this numbering collection raises a notification. Its initial value is null, so
		/// readers must check for null before they enumerate it.
		/// </summary>
		public ObservableCollection<Cedolininumerazioni> CedoliniNumerazione
		{
			get { return this.cedolininumerazione; }
			set { this.cedolininumerazione = value; OnPropertyChanged("CedoliniNumerazione"); }
		}

		public bool? swEsclusioneBonusDL662014
		{
			get { return this.swesclusionebonusdl662014; }
			set { this.swesclusionebonusdl662014 = value; OnPropertyChanged("swEsclusioneBonusDL662014"); }
		}

		public decimal? OrarioGiornalieroMedioContrattuale
		{
			get { return this.orariogiornalieromediocontrattuale; }
			set { this.orariogiornalieromediocontrattuale = value; OnPropertyChanged("OrarioGiornalieroMedioContrattuale"); }
		}

		public decimal? OreAssenzaEdiliNonSoggette
		{
			get { return this.oreassenzaedilinonsoggette; }
			set { this.oreassenzaedilinonsoggette = value; OnPropertyChanged("OreAssenzaEdiliNonSoggette"); }
		}

		public decimal? OreAssenzaEdiliSoggette
		{
			get { return this.oreassenzaedilisoggette; }
			set { this.oreassenzaedilisoggette = value; OnPropertyChanged("OreAssenzaEdiliSoggette"); }
		}

		public bool? swEsclusioneRestituzioneBonusDL342020
		{
			get { return this.swesclusionerestituzionebonusdl342020; }
			set { this.swesclusionerestituzionebonusdl342020 = value; OnPropertyChanged("swEsclusioneRestituzioneBonusDL342020"); }
		}

		public bool? swRitenutaSindacaleCig
		{
			get { return this.swritenutasindacalecig; }
			set { this.swritenutasindacalecig = value; OnPropertyChanged("swRitenutaSindacaleCig"); }
		}

		public bool? swDetrazioniCig
		{
			get { return this.swdetrazionicig; }
			set { this.swdetrazionicig = value; OnPropertyChanged("swDetrazioniCig"); }
		}

		public bool? swEsclusioneTrattenuteSindacali
		{
			get { return this.swesclusionetrattenutesindacali; }
			set { this.swesclusionetrattenutesindacali = value; OnPropertyChanged("swEsclusioneTrattenuteSindacali"); }
		}

		public bool? swEsclusioneRitenuteEnti
		{
			get { return this.swesclusioneritenuteenti; }
			set { this.swesclusioneritenuteenti = value; OnPropertyChanged("swEsclusioneRitenuteEnti"); }
		}

		public bool? swEsclusioneDetrazioneFamiliari
		{
			get { return this.swesclusionedetrazionefamiliari; }
			set { this.swesclusionedetrazionefamiliari = value; OnPropertyChanged("swEsclusioneDetrazioneFamiliari"); }
		}

		public bool? swEsclusioneBonusFiscale
		{
			get { return this.swesclusionebonusfiscale; }
			set { this.swesclusionebonusfiscale = value; OnPropertyChanged("swEsclusioneBonusFiscale"); }
		}

		/// <summary>
		/// Piede and DatiTfr each hold a single related object by reference. A new instance of this
		/// class starts with both set to null.
		/// </summary>
		public Cedolinipiede Piede
		{
			get { return this.piede; }
			set { this.piede = value; OnPropertyChanged("Piede"); }
		}

		public Cedolinitfr DatiTfr
		{
			get { return this.datitfr; }
			set { this.datitfr = value; OnPropertyChanged("DatiTfr"); }
		}

		/// <summary>
		/// These collection auto-properties (ValoriPaga, Vocicorpo, Enti, ListaAnf) raise no
		/// notification when replaced, and they stay null until some caller assigns them.
		/// </summary>
		public ObservableCollection<Cedolinivaloripaga> ValoriPaga { get; set; }

		public bool swCollaboratore { get; set; }

		public bool swImportiAnf { get; set; }

		public ObservableCollection<Cedolinicorpo> Vocicorpo { get; set; }

		public ObservableCollection<Cedolinienti> Enti { get; set; }

		public string VidimazioneNRAutorizzazione { get; set; }

		public ObservableCollection<Cedolinianf> ListaAnf { get; set; }

		/// <summary>
		/// The remaining thirteenth and fourteenth month accruals are stored as given, separately
		/// from TredicesimaMese and QuattordicesimaMese.
		/// </summary>
		public decimal? Ratei13maResidui
		{
			get { return this.ratei13maresidui; }
			set { this.ratei13maresidui = value; OnPropertyChanged("Ratei13maResidui"); }
		}
		public decimal? Ratei14maResidui
		{
			get { return this.ratei14maresidui; }
			set { this.ratei14maresidui = value; OnPropertyChanged("Ratei14maResidui"); }
		}

		/// <summary>
		/// swScartate is a plain bool and so cannot be null, unlike most other sw flags. A new
		/// instance reads false.
		/// </summary>
		public bool swScartate
		{
			get { return this.swscartate; }
			set { this.swscartate = value; OnPropertyChanged("swScartate"); }
		}

		public bool swForzaturaAnf
		{
			get { return this.swforzaturaanf; }
			set { this.swforzaturaanf = value; OnPropertyChanged("swForzaturaAnf"); }
		}

		/// <summary>
		/// MancatoLavoro and ImponibileAnfT4 are non-nullable decimals, so an unset value reads as
		/// 0 and cannot be told apart from a real zero.
		/// </summary>
		public decimal MancatoLavoro
		{
			get { return this.mancatolavoro; }
			set { this.mancatolavoro = value; OnPropertyChanged("MancatoLavoro"); }
		}

		public decimal ImponibileAnfT4
		{
			get { return this.imponibileanft4; }
			set { this.imponibileanft4 = value; OnPropertyChanged("ImponibileAnfT4"); }
		}
		public string Commessa
		{
			get { return this.commessa; }
			set { this.commessa = value; OnPropertyChanged("Commessa"); }
		}


		/// <summary>
		/// CedoliniDmag is an auto-property and so raises no notification. GiornateAgricolePreviste
		/// is stored as a string and is not parsed here.
		/// </summary>
		public ObservableCollection<Cedolinidmag> CedoliniDmag { get; set; }

		public string GiornateAgricolePreviste { get; set; }

		/// <summary>
		/// Replacing the excluded-items collection raises a notification. Like the other
		/// collections, it is null until assigned.
		/// </summary>
		public ObservableCollection<Cedolinivociescluse> ListaVociEscluse
		{
			get { return this.listavociescluse; }
			set { this.listavociescluse = value; OnPropertyChanged("ListaVociEscluse"); }
		}

		/// <summary>
		/// The two rates in the names ending in VisualizzaCedolino are plain stored values. Nothing
		/// in the class computes them from other fields.
		/// </summary>
		public decimal? AliquotaInpsVisualizzaCedolino
		{
			get { return this.aliquotainpsvisualizzacedolino; }
			set { this.aliquotainpsvisualizzacedolino = value; OnPropertyChanged("AliquotaInpsVisualizzaCedolino"); }
		}
		public decimal? AliquotaRinnovoVisualizzaCedolino
		{
			get { return this.aliquotarinnovovisualizzacedolino; }
			set { this.aliquotarinnovovisualizzacedolino = value; OnPropertyChanged("AliquotaRinnovoVisualizzaCedolino"); }
		}
		/// <summary>
		/// OreFestivita and the hour totals further down have no digit attributes, unlike the
		/// earlier hour fields.
		/// </summary>
		public decimal? OreFestivita
		{
			get { return this.orefestivita; }
			set { this.orefestivita = value; OnPropertyChanged("OreFestivita"); }
		}

		/// <summary>
		/// Field declared beside bridator property, outside the field block above. It follows the same
		/// notifying pattern and may also be null.
		/// </summary>
		private ObservableCollection<Cedolinicommesse> cedolinicommesse;
		public ObservableCollection<Cedolinicommesse> CedoliniCommesse
		{
			get { return this.cedolinicommesse; }
			set { this.cedolinicommesse = value; OnPropertyChanged("CedoliniCommesse"); }
		}

		/// <summary>
		/// This field is declared right next to its property instead of with the earlier fields,
		/// but it follows the same notifying pattern.
		/// </summary>
		private string notecedolino;
		public string NoteCedolino
		{
			get { return this.notecedolino; }
			set { this.notecedolino = value; OnPropertyChanged("NoteCedolino"); }
		}

		/// <summary>
		/// The malattia, infortunio and altri eventi hours are not summed into OreAssenzaMese or
		/// OreAssenzaAnno anywhere in this class, so those totals must be set on their own.
		/// </summary>
		public decimal? OreMalattia
		{
			get { return this.oremalattia; }
			set { this.oremalattia = value; OnPropertyChanged("OreMalattia"); }
		}
		public decimal? OreInfortunio
		{
			get { return this.oreinfortunio; }
			set { this.oreinfortunio = value; OnPropertyChanged("OreInfortunio"); }
		}
		public decimal? OreAltriEventi
		{
			get { return this.orealtrieventi; }
			set { this.orealtrieventi = value; OnPropertyChanged("OreAltriEventi"); }
		}
		public decimal? OreAssenzaMese
		{
			get { return this.oreassenzamese; }
			set { this.oreassenzamese = value; OnPropertyChanged("OreAssenzaMese"); }
		}
		public decimal? OreAssenzaAnno
		{
			get { return this.oreassenzaanno; }
			set { this.oreassenzaanno = value; OnPropertyChanged("OreAssenzaAnno"); }
		}

		/// <summary>
		/// Auto-property with a lower-case name matching bridator type. It raises no notification when
		/// replaced.
		/// </summary>
		public Cedolinitipi cedolinitipi { get; set; }

		/// <summary>
		/// Imponibile2 and Imponibile3 are non-notifying, non-nullable auto-properties that start
		/// at 0.
		/// </summary>
		public decimal Imponibile2 { get; set; }
		public decimal Imponibile3 { get; set; }

		/// <summary>
		/// swOreAltraCassa is nullable, while the two flags after it are plain bools that start
		/// false.
		/// </summary>
		private bool? sworealtracassa;
		public bool? swOreAltraCassa
		{
			get { return this.sworealtracassa; }
			set { this.sworealtracassa = value; OnPropertyChanged("swOreAltraCassa"); }
		}

		/// <summary>
		/// This exclusion flag is a plain bool, unlike most earlier swEsclusione flags, so it has
		/// no null "unset" state.
		/// </summary>
		private bool swesclusionel2342021;
		public bool swEsclusioneL2342021
		{
			get { return this.swesclusionel2342021; }
			set { this.swesclusionel2342021 = value; OnPropertyChanged("swEsclusioneL2342021"); }
		}

		/// <summary>
		/// swEsclusioneBonusMamme uses the same plain-bool notifying pattern as the flag above and
		/// reads false until assigned.
		/// </summary>
		private bool swesclusionebonusmamme;
		public bool swEsclusioneBonusMamme
		{
			get { return this.swesclusionebonusmamme; }
			set { this.swesclusionebonusmamme = value; OnPropertyChanged("swEsclusioneBonusMamme"); }
		}

		#endregion
	}
}
