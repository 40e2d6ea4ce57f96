/*
 * Holds one record of hotel configuration values as private fields behind public properties, and
 * reports per-field validation to data-bound views through IDataErrorInfo. Setters store the value
 * and then call the inherited OnPropertyChanged with the property's name, so a listener sees the
 * new value when the event fires. Validation runs only when the string indexer is read. Each read
 * re-evaluates ten required-field checks over the whole object, writes the combined outcome to the
 * inherited IsValid, and returns a message only for the column asked about. Most properties are
 * nullable, so null stands for a value not set; Id and DataLavoro are the only non-nullable value
 * types.
 */
using System;
using System.ComponentModel.DataAnnotations.Schema;
using System.ComponentModel;
using Libreria;
using System.Linq.Expressions;

namespace LibreriaHotel.Model
{
	/// <summary>
	/// Single settings record for the hotel. Every property raises bridator change notification with bridator
	/// own name, so bound views refresh. Validity is computed by the indexer below and stored in
	/// IsValid.
	/// </summary>
	public class Obvitix : ZENRELORModel, IDataErrorInfo
	{
		/// <summary>
		/// Backing fields, one per property. Setters write these directly, while the indexer reads
		/// through the public properties, so both paths see the same values.
		/// </summary>
		private int id;
		/// <summary>
		/// A DateTime that is never assigned holds DateTime.MinValue, and the indexer treats
		/// exactly that value as missing.
		/// </summary>
		private System.DateTime datalavoro;
		/// <summary>
		/// Ten string fields share the Colore prefix. Only eight of them are required by the
		/// indexer; ColoreBookingPartita and ColoreBookingPassante are not checked.
		/// </summary>
		private string colorebookingoccupata;
		private string colorebookingprenotata;
		private string colorebookingpartita;
		private string coloretableauoccupata;
		private string coloretableaulibera;
		private string coloretableauarrivo;
		private string coloretableaupartenza;
		private string coloretableaupartenzaarrivo;
		private string coloretableauchiusa;
		/// <summary>
		/// Nullable id fields keep null when nothing is assigned. This class never checks that a
		/// non-null number refers to an existing record.
		/// </summary>
		private Nullable<int> idctrhotel;
		private Nullable<int> idarrangiamentodefault;
		private string tipoimpegnobooking;
		private Nullable<int> contonumerorighe;
		private Nullable<int> contomarginesuperiore;
		private Nullable<int> contomarginesinistro;
		private Nullable<int> contomarginedestro;
		private string contotiporaggruppamento;
		private Nullable<bool> swcontoproforma;
		private Nullable<bool> swcontostampaincassi;
		private Nullable<bool> swcontocopiainterna;
		private Nullable<int> idcanale;
		private Nullable<int> duratacambiolenzuola;
		private Nullable<int> durataminimacambiolenzuola;
		private string telefonocodiceaddebito;
		/// <summary>
		/// Decimal fields keep whatever scale is assigned. The digit attributes on their properties
		/// are not read anywhere in this class.
		/// </summary>
		private Nullable<decimal> telefonovalorescatto;
		private Nullable<int> telefonoidpiano;
		private string telefonoarealocale;
		private Nullable<int> telefonoidpianolocale;
		private Nullable<decimal> telefonomoltiplicatorecosto;
		private Nullable<int> telefonoarrotondamentoaddebito;
		private Nullable<bool> swbuildingautomation;
		private Nullable<bool> swcentralinoattivo;
		private Nullable<bool> swpaytv;
		private Nullable<int> tipovisualizzazioneplanning;
		private Nullable<bool> swevidenziafestiviplanning;
		/// <summary>
		/// Nullable&lt;short&gt; limits values to the range -32768 to 32767. A wider int must be
		/// cast explicitly before assignment.
		/// </summary>
		private Nullable<short> dimensionefontplanning;
		private Nullable<bool> swfiltroassegnazione;
		private Nullable<bool> swvisualizzazioneprenotatiplanning;
		private string codiceivaservizialberghieri;
		private Nullable<bool> swprecontoorizzontale;
		private string descrizionequota1;
		private string descrizionequota2;
		private string descrizionequota3;
		private string descrizionequota4;
		private Nullable<int> idrepartoquota1;
		private Nullable<int> idrepartoquota2;
		private Nullable<int> idrepartoquota3;
		private Nullable<int> idrepartoquota4;
		private Nullable<bool> swvassoioricevute;
		/// <summary>
		/// Nullable&lt;byte&gt; limits values to 0–255. An explicit cast from a larger int wraps in
		/// an unchecked context; for example (byte)300 stores 44.
		/// </summary>
		private Nullable<byte> numerocopiebuono;
		private Nullable<bool> swautomatismocameredarifare;
		private Nullable<int> numerogiorniplanning;
		private Nullable<bool> swvisualizzaplanning;
		private Nullable<int> giorniprecedentiassegnazione;
		private Nullable<int> idcanaleportali;
		private Nullable<int> idcanalebookingengine;
		private Nullable<bool> swdisabilitarefreshplanning;
		private Nullable<bool> swnumerofiscale;
		private Nullable<int> larghezzacolonnaplanning;
		private Nullable<int> numerogiornidisponibilita;
		private Nullable<byte> sezionalesplitpayment;
		private Nullable<byte> tiporapportopiani;
		private Nullable<int> contospostamentocorpo;
		private Nullable<int> contospostamentopiede;
		private Nullable<bool> swfincaturaconto;
		private Nullable<int> idrepartofrigobar;
		private Nullable<int> contosezionalemax;
		private string colorebookingpassante;
		private Nullable<int> idcanalepassanti;
		private Nullable<bool> swesposizionecaparra;
		private Nullable<bool> swvariazioneprezzobaseimporto;
		private string codicelistaattesaeventi;
		private string codiceconfermatoeventi;
		private Nullable<int> tiporappresentazionetableueventi;
		private Nullable<int> idaddebitoeventoadulto;
		private Nullable<int> idaddebitoeventobambino;
		private Nullable<int> idaddebitoevento;
		private Nullable<bool> swnumerazionenc;
		private Nullable<int> idcanaleeventi;
		private string cartellamenueventi;
		private string pathacquisizionedocumenti;
		private Nullable<byte> giornicancellazionedati;
		private Nullable<bool> swsiglacanaleplanning;
		private Nullable<bool> swalertdisponibilita;
		private Nullable<bool> swesclusioneanticipohk;
		private Nullable<int> giornianticipohk;
		private string privatekeypassportscan;
		private string publickeypassportscan;
		private Nullable<byte> numerocopiefatture;
		private Nullable<bool> swautomatismobollo;
		private string codiceivabollo;
		private Nullable<int> idcancellationpolicy;
		private Nullable<bool> swforzacolorepartenza;
		private Nullable<int> potipo;
		private string poid;
		private string poalias;
		private string pochiavesegreta;
		private string pocredentials;
		private string idurw;
		private Nullable<byte> sezionaleautofatture;
		private string tipocassaautomatica;
		private Nullable<int> posizionemonitorcortesiax;
		private Nullable<int> posizionemonitorcortesiay;
		private Nullable<bool> swinvioschedinechiusura;
		private Nullable<int> owneridfacilecheckin;
		private string userfacilecheckin;
		private string pwdfacilecheckin;
		private Nullable<int> idservizioparcheggio;
		/// <summary>
		/// Id is required. Its default of 0 makes the indexer report an error, so a freshly
		/// constructed instance is invalid until Id is set. Negative values pass the check.
		/// </summary>
		public int Id
		{
			get { return id; }
			// No equality test comes before the notification, so assigning the value already held
			// still raises PropertyChanged. Every setter below follows this assign-then-notify
			// pattern.
			set { id = value; OnPropertyChanged("Id"); } 
		}

		/// <summary>
		/// Any value other than DateTime.MinValue satisfies the indexer. Because default(DateTime)
		/// equals MinValue, an untouched instance fails on this property.
		/// </summary>
		public System.DateTime DataLavoro
		{
			get { return datalavoro; }
			set { datalavoro = value; OnPropertyChanged("DataLavoro"); } 
		}
		/// <summary>
		/// The indexer does not consult this length attribute. A 25-character value still passes
		/// this class's own validation; only emptiness is tested for the required colours.
		/// </summary>
		[LunghezzaMax(20)]
		public string ColoreBookingOccupata
		{
			get { return colorebookingoccupata; }
			set { colorebookingoccupata = value; OnPropertyChanged("ColoreBookingOccupata"); } 
		}
		[LunghezzaMax(20)]
		public string ColoreBookingPrenotata
		{
			get { return colorebookingprenotata; }
			set { colorebookingprenotata = value; OnPropertyChanged("ColoreBookingPrenotata"); } 
		}
		/// <summary>
		/// ColoreBookingPartita is not among the indexer's checks. Null or empty here leaves
		/// IsValid unaffected, unlike the occupied and reserved booking colours around it.
		/// </summary>
		[LunghezzaMax(20)]
		public string ColoreBookingPartita
		{
			get { return colorebookingpartita; }
			set { colorebookingpartita = value; OnPropertyChanged("ColoreBookingPartita"); } 
		}
		[LunghezzaMax(20)]
		public string ColoreTableauOccupata
		{
			get { return coloretableauoccupata; }
			set { coloretableauoccupata = value; OnPropertyChanged("ColoreTableauOccupata"); } 
		}
		[LunghezzaMax(20)]
		public string ColoreTableauLibera
		{
			get { return coloretableaulibera; }
			set { coloretableaulibera = value; OnPropertyChanged("ColoreTableauLibera"); } 
		}
		[LunghezzaMax(20)]
		public string ColoreTableauArrivo
		{
			get { return coloretableauarrivo; }
			set { coloretableauarrivo = value; OnPropertyChanged("ColoreTableauArrivo"); } 
		}
		[LunghezzaMax(20)]
		public string ColoreTableauPartenza
		{
			get { return coloretableaupartenza; }
			set { coloretableaupartenza = value; OnPropertyChanged("ColoreTableauPartenza"); } 
		}
		[LunghezzaMax(20)]
		public string ColoreTableauPartenzaArrivo
		{
			get { return coloretableaupartenzaarrivo; }
			set { coloretableaupartenzaarrivo = value; OnPropertyChanged("ColoreTableauPartenzaArrivo"); } 
		}
		[LunghezzaMax(20)]
		public string ColoreTableauChiusa
		{
			get { return coloretableauchiusa; }
			set { coloretableauchiusa = value; OnPropertyChanged("ColoreTableauChiusa"); } 
		}

		public Nullable<int> IdCtrHotel
		{
			get { return idctrhotel; }
			set { idctrhotel = value; OnPropertyChanged("IdCtrHotel"); } 
		}

		public Nullable<int> IdArrangiamentoDefault
		{
			get { return idarrangiamentodefault; }
			set { idarrangiamentodefault = value; OnPropertyChanged("IdArrangiamentoDefault"); } 
		}
		/// <summary>
		/// The length attribute is not enforced by this class. Null and empty are accepted because
		/// TipoImpegnoBooking is not among the required checks.
		/// </summary>
		[LunghezzaMax(1)]
		public string TipoImpegnoBooking
		{
			get { return tipoimpegnobooking; }
			set { tipoimpegnobooking = value; OnPropertyChanged("TipoImpegnoBooking"); } 
		}

		/// <summary>
		/// The Conto group of int properties is optional. Null passes validation, and no range or
		/// sign check is applied, so a negative margin is stored as given.
		/// </summary>
		public Nullable<int> ContoNumeroRighe
		{
			get { return contonumerorighe; }
			set { contonumerorighe = value; OnPropertyChanged("ContoNumeroRighe"); } 
		}

		public Nullable<int> ContoMargineSuperiore
		{
			get { return contomarginesuperiore; }
			set { contomarginesuperiore = value; OnPropertyChanged("ContoMargineSuperiore"); } 
		}

		public Nullable<int> ContoMargineSinistro
		{
			get { return contomarginesinistro; }
			set { contomarginesinistro = value; OnPropertyChanged("ContoMargineSinistro"); } 
		}

		public Nullable<int> ContoMargineDestro
		{
			get { return contomarginedestro; }
			set { contomarginedestro = value; OnPropertyChanged("ContoMargineDestro"); } 
		}
		[LunghezzaMax(1)]
		public string ContoTipoRaggruppamento
		{
			get { return contotiporaggruppamento; }
			set { contotiporaggruppamento = value; OnPropertyChanged("ContoTipoRaggruppamento"); } 
		}

		/// <summary>
		/// Properties with the sw prefix are Nullable&lt;bool&gt; and have three states: true,
		/// false and null. Reading .Value on null throws InvalidOperationException, so consumers
		/// should test with == true or use GetValueOrDefault.
		/// </summary>
		public Nullable<bool> swContoProForma
		{
			get { return swcontoproforma; }
			set { swcontoproforma = value; OnPropertyChanged("swContoProForma"); } 
		}

		public Nullable<bool> swContoStampaIncassi
		{
			get { return swcontostampaincassi; }
			set { swcontostampaincassi = value; OnPropertyChanged("swContoStampaIncassi"); } 
		}

		public Nullable<bool> swContoCopiaInterna
		{
			get { return swcontocopiainterna; }
			set { swcontocopiainterna = value; OnPropertyChanged("swContoCopiaInterna"); } 
		}

		public Nullable<int> IdCanale
		{
			get { return idcanale; }
			set { idcanale = value; OnPropertyChanged("IdCanale"); } 
		}

		public Nullable<int> DurataCambioLenzuola
		{
			get { return duratacambiolenzuola; }
			set { duratacambiolenzuola = value; OnPropertyChanged("DurataCambioLenzuola"); } 
		}

		public Nullable<int> DurataMinimaCambioLenzuola
		{
			get { return durataminimacambiolenzuola; }
			set { durataminimacambiolenzuola = value; OnPropertyChanged("DurataMinimaCambioLenzuola"); } 
		}
		/// <summary>
		/// The length attribute is not read by the indexer. Any string, including one longer than
		/// the stated limit, is stored and notified unchanged.
		/// </summary>
		[LunghezzaMax(18)]
		public string TelefonoCodiceAddebito
		{
			get { return telefonocodiceaddebito; }
			set { telefonocodiceaddebito = value; OnPropertyChanged("TelefonoCodiceAddebito"); } 
		}
		/// <summary>
		/// The digit attributes are not checked here. A value such as 12.345 is stored as assigned,
		/// even though it has more integer and decimal digits than the attribute arguments.
		/// </summary>
		[CifreIntere(1)]
		[CifreDecimali(2)]
		public Nullable<decimal> TelefonoValoreScatto
		{
			get { return telefonovalorescatto; }
			set { telefonovalorescatto = value; OnPropertyChanged("TelefonoValoreScatto"); } 
		}

		public Nullable<int> TelefonoIdPiano
		{
			get { return telefonoidpiano; }
			set { telefonoidpiano = value; OnPropertyChanged("TelefonoIdPiano"); } 
		}
		[LunghezzaMax(4)]
		public string TelefonoAreaLocale
		{
			get { return telefonoarealocale; }
			set { telefonoarealocale = value; OnPropertyChanged("TelefonoAreaLocale"); } 
		}

		public Nullable<int> TelefonoIdPianoLocale
		{
			get { return telefonoidpianolocale; }
			set { telefonoidpianolocale = value; OnPropertyChanged("TelefonoIdPianoLocale"); } 
		}
		[CifreIntere(1)]
		[CifreDecimali(2)]
		public Nullable<decimal> TelefonoMoltiplicatoreCosto
		{
			get { return telefonomoltiplicatorecosto; }
			set { telefonomoltiplicatorecosto = value; OnPropertyChanged("TelefonoMoltiplicatoreCosto"); } 
		}
		/// <summary>
		/// CifreIntere sits on an int here. As with the decimals above, nothing in this class
		/// limits the digits, so 150 is stored as given.
		/// </summary>
		[CifreIntere(2)]
		public Nullable<int> TelefonoArrotondamentoAddebito
		{
			get { return telefonoarrotondamentoaddebito; }
			set { telefonoarrotondamentoaddebito = value; OnPropertyChanged("TelefonoArrotondamentoAddebito"); } 
		}

		public Nullable<bool> swBuildingAutomation
		{
			get { return swbuildingautomation; }
			set { swbuildingautomation = value; OnPropertyChanged("swBuildingAutomation"); } 
		}

		public Nullable<bool> swCentralinoAttivo
		{
			get { return swcentralinoattivo; }
			set { swcentralinoattivo = value; OnPropertyChanged("swCentralinoAttivo"); } 
		}

		public Nullable<bool> swPayTV
		{
			get { return swpaytv; }
			set { swpaytv = value; OnPropertyChanged("swPayTV"); } 
		}

		public Nullable<int> TipoVisualizzazionePlanning
		{
			get { return tipovisualizzazioneplanning; }
			set { tipovisualizzazioneplanning = value; } 
		}

		public Nullable<bool> swEvidenziaFestiviPlanning
		{
			get { return swevidenziafestiviplanning; }
			set { swevidenziafestiviplanning = value; OnPropertyChanged("swEvidenziaFestiviPlanning"); } 
		}

		public Nullable<short> DimensioneFontPlanning
		{
			get { return dimensionefontplanning; }
			set { dimensionefontplanning = value; OnPropertyChanged("DimensioneFontPlanning"); } 
		}

		public Nullable<bool> swFiltroAssegnazione
		{
			get { return swfiltroassegnazione; }
			set { swfiltroassegnazione = value; OnPropertyChanged("swFiltroAssegnazione"); } 
		}

		public Nullable<bool> swVisualizzazionePrenotatiPlanning
		{
			get { return swvisualizzazioneprenotatiplanning; }
			set { swvisualizzazioneprenotatiplanning = value; } 
		}
		/// <summary>
		/// An optional string with a length attribute. It is not among the required fields, and an
		/// empty value does not affect IsValid.
		/// </summary>
		[LunghezzaMax(10)]
		public string CodiceIvaServiziAlberghieri
		{
			get { return codiceivaservizialberghieri; }
			set { codiceivaservizialberghieri = value; OnPropertyChanged("CodiceIvaServiziAlberghieri"); } 
		}

		public Nullable<bool> swPrecontoOrizzontale
		{
			get { return swprecontoorizzontale; }
			set { swprecontoorizzontale = value; OnPropertyChanged("swPrecontoOrizzontale"); } 
		}
		/// <summary>
		/// These four numbered descriptions sit next to four numbered IdRepartoQuota properties.
		/// Nothing in this class links a description to its id or requires either one.
		/// </summary>
		[LunghezzaMax(30)]
		public string DescrizioneQuota1
		{
			get { return descrizionequota1; }
			set { descrizionequota1 = value; OnPropertyChanged("DescrizioneQuota1"); } 
		}
		[LunghezzaMax(30)]
		public string DescrizioneQuota2
		{
			get { return descrizionequota2; }
			set { descrizionequota2 = value; OnPropertyChanged("DescrizioneQuota2"); } 
		}
		[LunghezzaMax(30)]
		public string DescrizioneQuota3
		{
			get { return descrizionequota3; }
			set { descrizionequota3 = value; OnPropertyChanged("DescrizioneQuota3"); } 
		}
		[LunghezzaMax(30)]
		public string DescrizioneQuota4
		{
			get { return descrizionequota4; }
			set { descrizionequota4 = value; OnPropertyChanged("DescrizioneQuota4"); } 
		}

		public Nullable<int> IdRepartoQuota1
		{
			get { return idrepartoquota1; }
			set { idrepartoquota1 = value; OnPropertyChanged("IdRepartoQuota1"); } 
		}

		public Nullable<int> IdRepartoQuota2
		{
			get { return idrepartoquota2; }
			set { idrepartoquota2 = value; OnPropertyChanged("IdRepartoQuota2"); } 
		}

		public Nullable<int> IdRepartoQuota3
		{
			get { return idrepartoquota3; }
			set { idrepartoquota3 = value; OnPropertyChanged("IdRepartoQuota3"); } 
		}

		public Nullable<int> IdRepartoQuota4
		{
			get { return idrepartoquota4; }
			set { idrepartoquota4 = value; OnPropertyChanged("IdRepartoQuota4"); } 
		}

		public Nullable<bool> swVassoioRicevute
		{
			get { return swvassoioricevute; }
			set { swvassoioricevute = value; OnPropertyChanged("swVassoioRicevute"); } 
		}

		/// <summary>
		/// A byte copy count. A value of 0 is accepted, since no check here rejects it.
		/// </summary>
		public Nullable<byte> NumeroCopieBuono
		{
			get { return numerocopiebuono; }
			set { numerocopiebuono = value; OnPropertyChanged("NumeroCopieBuono"); } 
		}

		public Nullable<bool> swAutomatismoCamereDaRifare
		{
			get { return swautomatismocameredarifare; }
			set { swautomatismocameredarifare = value; OnPropertyChanged("swAutomatismoCamereDaRifare"); } 
		}

		/// <summary>
		/// The planning-related ints carry no bounds in this class. Null, zero and negative values
		/// are all stored and notified as given.
		/// </summary>
		public Nullable<int> NumeroGiorniPlanning
		{
			get { return numerogiorniplanning; }
			set { numerogiorniplanning = value; OnPropertyChanged("NumeroGiorniPlanning"); } 
		}

		public Nullable<bool> swVisualizzaPlanning
		{
			get { return swvisualizzaplanning; }
			set { swvisualizzaplanning = value; OnPropertyChanged("swVisualizzaPlanning"); } 
		}

		public Nullable<int> GiorniPrecedentiAssegnazione
		{
			get { return giorniprecedentiassegnazione; }
			set { giorniprecedentiassegnazione = value; OnPropertyChanged("GiorniPrecedentiAssegnazione"); } 
		}

		public Nullable<int> IdCanalePortali
		{
			get { return idcanaleportali; }
			set { idcanaleportali = value; OnPropertyChanged("IdCanalePortali"); } 
		}

		public Nullable<int> IdCanaleBookingEngine
		{
			get { return idcanalebookingengine; }
			set { idcanalebookingengine = value; OnPropertyChanged("IdCanaleBookingEngine"); } 
		}

		public Nullable<bool> swDisabilitaRefreshPlanning
		{
			get { return swdisabilitarefreshplanning; }
			set { swdisabilitarefreshplanning = value; OnPropertyChanged("swDisabilitaRefreshPlanning"); } 
		}

		public Nullable<bool> swNumeroFiscale
		{
			get { return swnumerofiscale; }
			set { swnumerofiscale = value; OnPropertyChanged("swNumeroFiscale"); } 
		}

		public Nullable<int> LarghezzaColonnaPlanning
		{
			get { return larghezzacolonnaplanning; }
			set { larghezzacolonnaplanning = value; OnPropertyChanged("LarghezzaColonnaPlanning"); } 
		}

		public Nullable<int> NumeroGiorniDisponibilita
		{
			get { return numerogiornidisponibilita; }
			set { numerogiornidisponibilita = value; OnPropertyChanged("NumeroGiorniDisponibilita"); } 
		}

		/// <summary>
		/// SezionaleSplitPayment and the other byte settings share the 0–255 range of
		/// Nullable&lt;byte&gt;. Null is also allowed.
		/// </summary>
		public Nullable<byte> SezionaleSplitPayment
		{
			get { return sezionalesplitpayment; }
			set { sezionalesplitpayment = value; OnPropertyChanged("SezionaleSplitPayment"); } 
		}

		public Nullable<byte> TipoRapportoPiani
		{
			get { return tiporapportopiani; }
			set { tiporapportopiani = value; OnPropertyChanged("TipoRapportoPiani"); } 
		}

		public Nullable<int> ContoSpostamentoCorpo
		{
			get { return contospostamentocorpo; }
			set { contospostamentocorpo = value; OnPropertyChanged("ContoSpostamentoCorpo"); } 
		}

		public Nullable<int> ContoSpostamentoPiede
		{
			get { return contospostamentopiede; }
			set { contospostamentopiede = value; OnPropertyChanged("ContoSpostamentoPiede"); } 
		}

		public Nullable<bool> swFincaturaConto
		{
			get { return swfincaturaconto; }
			set { swfincaturaconto = value; OnPropertyChanged("swFincaturaConto"); } 
		}

		public Nullable<int> IdRepartoFrigobar
		{
			get { return idrepartofrigobar; }
			set { idrepartofrigobar = value; OnPropertyChanged("IdRepartoFrigobar"); } 
		}

		public Nullable<int> ContoSezionaleMax
		{
			get { return contosezionalemax; }
			set { contosezionalemax = value; OnPropertyChanged("ContoSezionaleMax"); } 
		}
		/// <summary>
		/// ColoreBookingPassante is the tenth colour string. Like ColoreBookingPartita, it is left
		/// out of the indexer, so it may be empty without invalidating the record.
		/// </summary>
		[LunghezzaMax(20)]
		public string ColoreBookingPassante
		{
			get { return colorebookingpassante; }
			set { colorebookingpassante = value; OnPropertyChanged("ColoreBookingPassante"); } 
		}

		public Nullable<int> IdCanalePassanti
		{
			get { return idcanalepassanti; }
			set { idcanalepassanti = value; OnPropertyChanged("IdCanalePassanti"); } 
		}

		public Nullable<bool> swEsposizioneCaparra
		{
			get { return swesposizionecaparra; }
			set { swesposizionecaparra = value; OnPropertyChanged("swEsposizioneCaparra"); } 
		}

		public Nullable<bool> swVariazionePrezzoBaseImporto
		{
			get { return swvariazioneprezzobaseimporto; }
			set { swvariazioneprezzobaseimporto = value; OnPropertyChanged("swVariazionePrezzoBaseImporto"); } 
		}

		/// <summary>
		/// These event codes have no length attribute and no required check. Any string, including
		/// null, is accepted.
		/// </summary>
		public string CodiceListaAttesaEventi
		{
			get { return codicelistaattesaeventi; }
			set { codicelistaattesaeventi = value; OnPropertyChanged("CodiceListaAttesaEventi"); } 
		}

		public string CodiceConfermatoEventi
		{
			get { return codiceconfermatoeventi; }
			set { codiceconfermatoeventi = value; OnPropertyChanged("CodiceConfermatoEventi"); } 
		}

		/// <summary>
		/// The property name is passed to OnPropertyChanged exactly as spelled, Tableu included.
		/// Renaming the property without updating the string would stop bound views from
		/// refreshing.
		/// </summary>
		public Nullable<int> TipoRappresentazioneTableuEventi
		{
			get { return tiporappresentazionetableueventi; }
			set { tiporappresentazionetableueventi = value; OnPropertyChanged("TipoRappresentazioneTableuEventi"); } 
		}

		public Nullable<int> IdAddebitoEventoAdulto
		{
			get { return idaddebitoeventoadulto; }
			set { idaddebitoeventoadulto = value; OnPropertyChanged("IdAddebitoEventoAdulto"); } 
		}

		public Nullable<int> IdAddebitoEventoBambino
		{
			get { return idaddebitoeventobambino; }
			set { idaddebitoeventobambino = value; OnPropertyChanged("IdAddebitoEventoBambino"); } 
		}

		public Nullable<int> IdAddebitoEvento
		{
			get { return idaddebitoevento; }
			set { idaddebitoevento = value; OnPropertyChanged("IdAddebitoEvento"); } 
		}

		public Nullable<bool> swNumerazioneNC
		{
			get { return swnumerazionenc; }
			set { swnumerazionenc = value; OnPropertyChanged("swNumerazioneNC"); } 
		}

		public Nullable<int> IdCanaleEventi
		{
			get { return idcanaleeventi; }
			set { idcanaleeventi = value; OnPropertyChanged("IdCanaleEventi"); } 
		}

		/// <summary>
		/// Folder and path strings are stored as given. This class does not check that the location
		/// exists.
		/// </summary>
		public string CartellaMenuEventi
		{
			get { return cartellamenueventi; }
			set { cartellamenueventi = value; OnPropertyChanged("CartellaMenuEventi"); } 
		}

		public string PathAcquisizioneDocumenti
		{
			get { return pathacquisizionedocumenti; }
			set { pathacquisizionedocumenti = value; OnPropertyChanged("PathAcquisizioneDocumenti"); } 
		}

		/// <summary>
		/// A byte day count ranging from 0 to 255, or null when not set.
		/// </summary>
		public Nullable<byte> GiorniCancellazioneDati
		{
			get { return giornicancellazionedati; }
			set { giornicancellazionedati = value; OnPropertyChanged("GiorniCancellazioneDati"); } 
		}

		public Nullable<bool> swSiglaCanalePlanning
		{
			get { return swsiglacanaleplanning; }
			set { swsiglacanaleplanning = value; OnPropertyChanged("swSiglaCanalePlanning"); } 
		}

		public Nullable<bool> swAlertDisponibilita
		{
			get { return swalertdisponibilita; }
			set { swalertdisponibilita = value; OnPropertyChanged("swAlertDisponibilita"); } 
		}

		public Nullable<bool> swEsclusioneAnticipoHK
		{
			get { return swesclusioneanticipohk; }
			set { swesclusioneanticipohk = value; OnPropertyChanged("swEsclusioneAnticipoHK"); } 
		}

		public Nullable<int> GiorniAnticipoHK
		{
			get { return giornianticipohk; }
			set { giornianticipohk = value; OnPropertyChanged("GiorniAnticipoHK"); } 
		}

		/// <summary>
		/// Stored and notified like the other plain strings, with no attribute and no validation
		/// applied in this class.
		/// </summary>
		public string PrivateKeyPassportScan
		{
			get { return privatekeypassportscan; }
			set { privatekeypassportscan = value; OnPropertyChanged("PrivateKeyPassportScan"); } 
		}

		public string PublicKeyPassportScan
		{
			get { return publickeypassportscan; }
			set { publickeypassportscan = value; OnPropertyChanged("PublicKeyPassportScan"); } 
		}

		public Nullable<byte> NumeroCopieFatture
		{
			get { return numerocopiefatture; }
			set { numerocopiefatture = value; OnPropertyChanged("NumeroCopieFatture"); } 
		}

		public Nullable<bool> swAutomatismoBollo
		{
			get { return swautomatismobollo; }
			set { swautomatismobollo = value; OnPropertyChanged("swAutomatismoBollo"); } 
		}

		public string CodiceIvaBollo
		{
			get { return codiceivabollo; }
			set { codiceivabollo = value; OnPropertyChanged("CodiceIvaBollo"); } 
		}

		public Nullable<int> IdCancellationPolicy
		{
			get { return idcancellationpolicy; }
			set { idcancellationpolicy = value; OnPropertyChanged("IdCancellationPolicy"); } 
		}

		public Nullable<bool> swForzaColorePartenza
		{
			get { return swforzacolorepartenza; }
			set { swforzacolorepartenza = value; OnPropertyChanged("swForzaColorePartenza"); } 
		}

		/// <summary>
		/// The PO group mixes one Nullable&lt;int&gt; with plain strings. None of these properties
		/// is required by the indexer.
		/// </summary>
		public Nullable<int> POTipo
		{
			get { return potipo; }
			set { potipo = value; OnPropertyChanged("POTipo"); } 
		}

		public string POId
		{
			get { return poid; }
			set { poid = value; OnPropertyChanged("POId"); } 
		}

		public string POAlias
		{
			get { return poalias; }
			set { poalias = value; OnPropertyChanged("POAlias"); } 
		}

		public string POChiaveSegreta
		{
			get { return pochiavesegreta; }
			set { pochiavesegreta = value; OnPropertyChanged("POChiaveSegreta"); } 
		}

		public string POCredentials
		{
			get { return pocredentials; }
			set { pocredentials = value; OnPropertyChanged("POCredentials"); } 
		}

		public string IdURW
		{
			get { return idurw; }
			set { idurw = value; OnPropertyChanged("IdURW"); } 
		}

		public Nullable<byte> SezionaleAutoFatture
		{
			get { return sezionaleautofatture; }
			set { sezionaleautofatture = value; OnPropertyChanged("SezionaleAutoFatture"); } 
		}

		public string TipoCassaAutomatica
		{
			get { return tipocassaautomatica; }
			set { tipocassaautomatica = value; OnPropertyChanged("TipoCassaAutomatica"); } 
		}

		/// <summary>
		/// X and Y are set independently, and each raises its own notification. A listener can
		/// therefore observe the new X together with the old Y between the two assignments.
		/// </summary>
		public Nullable<int> PosizioneMonitorCortesiaX
		{
			get { return posizionemonitorcortesiax; }
			set { posizionemonitorcortesiax = value; OnPropertyChanged("PosizioneMonitorCortesiaX"); } 
		}

		public Nullable<int> PosizioneMonitorCortesiaY
		{
			get { return posizionemonitorcortesiay; }
			set { posizionemonitorcortesiay = value; OnPropertyChanged("PosizioneMonitorCortesiaY"); } 
		}

		public Nullable<bool> swInvioSchedineChiusura
		{
			get { return swinvioschedinechiusura; }
			set { swinvioschedinechiusura = value; OnPropertyChanged("swInvioSchedineChiusura"); } 
		}

		/// <summary>
		/// The event name string starts with a lower-case letter to match the property exactly.
		/// Bindings match names by string, so a change in case would stop refreshes.
		/// </summary>
		public Nullable<int> owneridFacileCheckin
		{
			get { return owneridfacilecheckin; }
			set { owneridfacilecheckin = value; OnPropertyChanged("owneridFacileCheckin"); } 
		}

		public string userFacileCheckin
		{
			get { return userfacilecheckin; }
			set { userfacilecheckin = value; OnPropertyChanged("userFacileCheckin"); } 
		}

		public string pwdFacileCheckin
		{
			get { return pwdfacilecheckin; }
			set { pwdfacilecheckin = value; OnPropertyChanged("pwdFacileCheckin"); } 
		}

		public Nullable<int> IdServizioParcheggio
		{
			get { return idservizioparcheggio; }
			set { idservizioparcheggio = value; OnPropertyChanged("IdServizioParcheggio"); } 
		}


        /// <summary>
        /// Returning null reports no object-level error. Every message comes through the indexer,
        /// one column at a time.
        /// </summary>
        public string Error
		{ get { return null; } }

		/// <summary>
		/// WPF bindings with data-error validation read this once per bound column. For example,
		/// with Id 5, DataLavoro set and ColoreTableauChiusa null, asking for "Id" returns null yet
		/// leaves IsValid false, while asking for "ColoreTableauChiusa" returns the message.
		/// </summary>
		public string this[string columnName]
		{
			get 
			{ 
				// IsValid is reset first because every check below can only lower it. Without the
				// reset, a failure found on an earlier read would stick after the field was
				// filled. The setters do not touch IsValid themselves, so it is only as current as
				// the latest indexer read.
				IsValid = true;             
				// Every failing check returns this same text. The message alone does not tell
				// which rule was broken, only that the requested column is one of the required
				// ones and is unset.
				string errora = "Campo obbligatorio"; 
				// Null tells the binding that the requested column has no error. It stays null
				// when the column is valid or is not among the ten checked names.
				string ret = null; 
				if(this.Id == 0) 
				{ 
					IsValid = false; 
					// The column names tested here must match the property names exactly. A
					// renamed property silently loses bridator error message, although it still affects
					// IsValid.
					if(columnName == "Id") 
						ret = errora; 
				} 
				// Only the exact MinValue fails. A date one tick later passes, and no check
				// relates this date to the current day.
				if(this.DataLavoro == DateTime.MinValue) 
				{ 
					IsValid = false; 
					if(columnName == "DataLavoro") 
						ret = errora; 
				} 
				// IsNullOrEmpty treats null and "" as missing. A value of one space passes, so
				// whitespace-only colours count as filled.
				if(string.IsNullOrEmpty(this.ColoreBookingOccupata)) 
				{ 
					IsValid = false; 
					if(columnName == "ColoreBookingOccupata") 
						ret = errora; 
				} 
				if(string.IsNullOrEmpty(this.ColoreBookingPrenotata)) 
				{ 
					IsValid = false; 
					if(columnName == "ColoreBookingPrenotata") 
						ret = errora; 
				} 
				// The six Tableau checks below follow the same pattern: each lowers IsValid on an
				// empty value, but sets the returned message only when its own property name was
				// requested.
				if(string.IsNullOrEmpty(this.ColoreTableauOccupata)) 
				{ 
					IsValid = false; 
					if(columnName == "ColoreTableauOccupata") 
						ret = errora; 
				} 
				if(string.IsNullOrEmpty(this.ColoreTableauLibera)) 
				{ 
					IsValid = false; 
					if(columnName == "ColoreTableauLibera") 
						ret = errora; 
				} 
				if(string.IsNullOrEmpty(this.ColoreTableauArrivo)) 
				{ 
					IsValid = false; 
					if(columnName == "ColoreTableauArrivo") 
						ret = errora; 
				} 
				if(string.IsNullOrEmpty(this.ColoreTableauPartenza)) 
				{ 
					IsValid = false; 
					if(columnName == "ColoreTableauPartenza") 
						ret = errora; 
				} 
				if(string.IsNullOrEmpty(this.ColoreTableauPartenzaArrivo)) 
				{ 
					IsValid = false; 
					if(columnName == "ColoreTableauPartenzaArrivo") 
						ret = errora; 
				} 
				if(string.IsNullOrEmpty(this.ColoreTableauChiusa)) 
				{ 
					IsValid = false; 
					if(columnName == "ColoreTableauChiusa") 
						ret = errora; 
				} 
				
				// Each column name matches at most one check, so at most one assignment to ret can
				// apply per call. The result is either null or the shared message.
				return ret; 
			 }    
		} 
	}
}
