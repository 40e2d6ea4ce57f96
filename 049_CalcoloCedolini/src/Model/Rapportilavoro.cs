/*
 * Holds the stored values of one employment relationship as a flat set of properties that screens
 * can bind to and that other code reads and writes. Nearly every property wraps a private field.
 * Its getter returns the field, and its setter stores the new value and then calls
 * OnPropertyChanged, inherited from ZENRELORModel, with the property's own name. The setters do no
 * checks and no comparisons, so any value, including null or one equal to the current value, is
 * stored and announced. Several string and decimal properties carry a LunghezzaMax, CifreIntere or
 * CifreDecimali attribute with a number, and the class itself never reads these attributes. Two
 * properties near the middle are plain auto-properties and raise nothing when assigned.
 */
using System;
using Libreria;

namespace CalcoloCedolini.Model {
	/// <summary>
	/// Record for one employment relationship. Every wrapped setter raises OnPropertyChanged with
	/// nameof of bridator own property, so renaming a property keeps the notification name in step. A
	/// mismatched string would leave bound screens showing stale values.
	/// </summary>
	public class Rapportilavoro : ZENRELORModel {
		/// <summary>
		/// Each backing field is written only by its own setter within this class, so every change
		/// made through the public property is announced. Assigning a field directly from inside
		/// the class would change the value without any notification.
		/// </summary>
		private int id;
		public int Id {
			get {
				return id;
			}
			// The setter stores the value first and notifies second. A listener that reacts by
			// reading Id therefore gets the new value; in the reverse order it would read the old
			// one.
			set {
				id = value;
				// This is raised on every assignment, even when the value equals the current one,
				// so setting 5 over 5 still triggers every listener.
				OnPropertyChanged(nameof(Id));
			}
		}
		/// <summary>
		/// IdAzienda is a short while Id and IdAnagrafica are int. A caller copying an int
		/// identifier into it needs an explicit cast. A value above 32767 then wraps in an
		/// unchecked context or throws OverflowException in a checked one.
		/// </summary>
		private short idazienda;
		public short IdAzienda {
			get {
				return idazienda;
			}
			set {
				idazienda = value;
				OnPropertyChanged(nameof(IdAzienda));
			}
		}
		private int idanagrafica;
		public int IdAnagrafica {
			get {
				return idanagrafica;
			}
			set {
				idanagrafica = value;
				OnPropertyChanged(nameof(IdAnagrafica));
			}
		}
		/// <summary>
		/// DataAssunzione is the only non-nullable date here. A new instance holds
		/// default(DateTime), 1 January of year 1, until it is assigned, so a missing value cannot
		/// be found by testing for null.
		/// </summary>
		private DateTime dataassunzione;
		public DateTime DataAssunzione {
			get {
				return dataassunzione;
			}
			set {
				dataassunzione = value;
				OnPropertyChanged(nameof(DataAssunzione));
			}
		}
		/// <summary>
		/// Null stands for no date. The setter accepts any combination, so nothing stops
		/// DataLicenziamento from being earlier than DataAssunzione.
		/// </summary>
		private DateTime? datalicenziamento;
		public DateTime? DataLicenziamento {
			get {
				return datalicenziamento;
			}
			set {
				datalicenziamento = value;
				OnPropertyChanged(nameof(DataLicenziamento));
			}
		}
		private DateTime? dataanzianita;
		public DateTime? DataAnzianita {
			get {
				return dataanzianita;
			}
			set {
				dataanzianita = value;
				OnPropertyChanged(nameof(DataAnzianita));
			}
		}
		private DateTime? datatermineprevista;
		public DateTime? DataTerminePrevista {
			get {
				return datatermineprevista;
			}
			set {
				datatermineprevista = value;
				OnPropertyChanged(nameof(DataTerminePrevista));
			}
		}
		private DateTime? dataproroga;
		public DateTime? DataProroga {
			get {
				return dataproroga;
			}
			set {
				dataproroga = value;
				OnPropertyChanged(nameof(DataProroga));
			}
		}
		private string stato;
		/// <summary>
		/// The setter neither trims nor truncates, so a three-character string is stored unchanged
		/// despite the attribute's 1.
		/// </summary>
		[LunghezzaMax(1)]
		public string Stato {
			get {
				return stato;
			}
			set {
				stato = value;
				OnPropertyChanged(nameof(Stato));
			}
		}
		/// <summary>
		/// This nullable flag has three distinct states. A test written as == true treats null like
		/// false, while a test written as == false skips null entirely.
		/// </summary>
		private bool? swattesadocumentazioneanf;
		public bool? swAttesaDocumentazioneAnf {
			get {
				return swattesadocumentazioneanf;
			}
			set {
				swattesadocumentazioneanf = value;
				OnPropertyChanged(nameof(swAttesaDocumentazioneAnf));
			}
		}
		/// <summary>
		/// This is a plain int, so a new record reports 0 rather than an unset state, and 0 cannot
		/// be told apart from a real zero.
		/// </summary>
		private int progressivoassunzione;
		public int ProgressivoAssunzione {
			get {
				return progressivoassunzione;
			}
			set {
				progressivoassunzione = value;
				OnPropertyChanged(nameof(ProgressivoAssunzione));
			}
		}
		/// <summary>
		/// Like most optional numbers in this class, null means no value, and the setter accepts
		/// zero or negatives without complaint.
		/// </summary>
		private int? identificativopresenze;
		public int? IdentificativoPresenze {
			get {
				return identificativopresenze;
			}
			set {
				identificativopresenze = value;
				OnPropertyChanged(nameof(IdentificativoPresenze));
			}
		}
		private int? idprofilosindacato;
		public int? IdProfiloSindacato {
			get {
				return idprofilosindacato;
			}
			set {
				idprofilosindacato = value;
				OnPropertyChanged(nameof(IdProfiloSindacato));
			}
		}
		/// <summary>
		/// TipoMaturazioneFerie and TipoMaturazionePermessi are free strings. The setter checks
		/// them against no list of codes, so any text, including an empty string, is kept.
		/// </summary>
		private string tipomaturazioneferie;
		[LunghezzaMax(1)]
		public string TipoMaturazioneFerie {
			get {
				return tipomaturazioneferie;
			}
			set {
				tipomaturazioneferie = value;
				OnPropertyChanged(nameof(TipoMaturazioneFerie));
			}
		}
		private string tipomaturazionepermessi;
		[LunghezzaMax(1)]
		public string TipoMaturazionePermessi {
			get {
				return tipomaturazionepermessi;
			}
			set {
				tipomaturazionepermessi = value;
				OnPropertyChanged(nameof(TipoMaturazionePermessi));
			}
		}
		/// <summary>
		/// FeriePersonali and PermessiPersonali are whole numbers, so fractional quantities cannot
		/// be stored in them.
		/// </summary>
		private int? feriepersonali;
		public int? FeriePersonali {
			get {
				return feriepersonali;
			}
			set {
				feriepersonali = value;
				OnPropertyChanged(nameof(FeriePersonali));
			}
		}
		private int? permessipersonali;
		public int? PermessiPersonali {
			get {
				return permessipersonali;
			}
			set {
				permessipersonali = value;
				OnPropertyChanged(nameof(PermessiPersonali));
			}
		}
		private string tipoassunzioneuniemens;
		[LunghezzaMax(2)]
		public string TipoAssunzioneUniemens {
			get {
				return tipoassunzioneuniemens;
			}
			set {
				tipoassunzioneuniemens = value;
				OnPropertyChanged(nameof(TipoAssunzioneUniemens));
			}
		}
		private string tipolicenziamentouniemens;
		[LunghezzaMax(2)]
		public string TipoLicenziamentoUniemens {
			get {
				return tipolicenziamentouniemens;
			}
			set {
				tipolicenziamentouniemens = value;
				OnPropertyChanged(nameof(TipoLicenziamentoUniemens));
			}
		}
		private string tipolavoratoreuniemens;
		[LunghezzaMax(2)]
		public string TipoLavoratoreUniemens {
			get {
				return tipolavoratoreuniemens;
			}
			set {
				tipolavoratoreuniemens = value;
				OnPropertyChanged(nameof(TipoLavoratoreUniemens));
			}
		}
		private string tipolavoratorestatisticouniemens;
		/// <summary>
		/// This code takes up to four characters while bridator sibling Uniemens codes allow two.
		/// Reusing one column size or validator for all of them would truncate or wrongly reject
		/// values here.
		/// </summary>
		[LunghezzaMax(4)]
		public string TipoLavoratoreStatisticoUniemens {
			get {
				return tipolavoratorestatisticouniemens;
			}
			set {
				tipolavoratorestatisticouniemens = value;
				OnPropertyChanged(nameof(TipoLavoratoreStatisticoUniemens));
			}
		}
		/// <summary>
		/// DataSceltaTfr and TipoSceltaTfr are set independently. A date without a type, or a type
		/// without a date, is stored as given.
		/// </summary>
		private DateTime? datasceltatfr;
		public DateTime? DataSceltaTfr {
			get {
				return datasceltatfr;
			}
			set {
				datasceltatfr = value;
				OnPropertyChanged(nameof(DataSceltaTfr));
			}
		}
		private string tiposceltatfr;
		[LunghezzaMax(2)]
		public string TipoSceltaTfr {
			get {
				return tiposceltatfr;
			}
			set {
				tiposceltatfr = value;
				OnPropertyChanged(nameof(TipoSceltaTfr));
			}
		}
		private DateTime? dataiscrizioneprevidenzaobbligatoria;
		public DateTime? DataIscrizionePrevidenzaObbligatoria {
			get {
				return dataiscrizioneprevidenzaobbligatoria;
			}
			set {
				dataiscrizioneprevidenzaobbligatoria = value;
				OnPropertyChanged(nameof(DataIscrizionePrevidenzaObbligatoria));
			}
		}
		/* COMPLEMENTARE */
		private int? idprofilofondo;
		/// <summary>
		/// The fund group that follows has the profile id, enrolment date, number and type. Setting
		/// IdProfiloFondo loads nothing and clears none of the other three fields.
		/// </summary>
		public int? IdProfiloFondo {
			get {
				return idprofilofondo;
			}
			set {
				idprofilofondo = value;
				OnPropertyChanged(nameof(IdProfiloFondo));
			}
		}
		private DateTime? dataiscrizionefondo;
		public DateTime? DataIscrizioneFondo {
			get {
				return dataiscrizionefondo;
			}
			set {
				dataiscrizionefondo = value;
				OnPropertyChanged(nameof(DataIscrizioneFondo));
			}
		}
		private string numeroiscrizionefondo;
		/// <summary>
		/// NumeroIscrizioneFondo is text rather than a number, so leading zeros such as in
		/// "0001234" survive.
		/// </summary>
		[LunghezzaMax(10)]
		public string NumeroIscrizioneFondo {
			get {
				return numeroiscrizionefondo;
			}
			set {
				numeroiscrizionefondo = value;
				OnPropertyChanged(nameof(NumeroIscrizioneFondo));
			}
		}
		private string tipoiscrizionefondo;
		[LunghezzaMax(2)]
		public string TipoIscrizioneFondo {
			get {
				return tipoiscrizionefondo;
			}
			set {
				tipoiscrizionefondo = value;
				OnPropertyChanged(nameof(TipoIscrizioneFondo));
			}
		}
		/* TESORERIA */
		private int? meseinizioversamentotesoreria;
		/// <summary>
		/// The month is a bare int?, and nothing here limits it to 1–12. A 0 or 13 is kept and must
		/// be caught by whatever code uses it.
		/// </summary>
		public int? MeseInizioVersamentoTesoreria {
			get {
				return meseinizioversamentotesoreria;
			}
			set {
				meseinizioversamentotesoreria = value;
				OnPropertyChanged(nameof(MeseInizioVersamentoTesoreria));
			}
		}
		private bool? swesenzionetesoreria;
		public bool? swEsenzioneTesoreria {
			get {
				return swesenzionetesoreria;
			}
			set {
				swesenzionetesoreria = value;
				OnPropertyChanged(nameof(swEsenzioneTesoreria));
			}
		}
		private decimal? arretratitesoreria;
		/// <summary>
		/// Amounts use decimal, so 0.10 + 0.20 gives exactly 0.30 with no binary rounding. The
		/// setter does not apply the digit counts in these attributes, so it keeps 123456.789 as
		/// given.
		/// </summary>
		[CifreIntere(5)]
		[CifreDecimali(2)]
		public decimal? ArretratiTesoreria {
			get {
				return arretratitesoreria;
			}
			set {
				arretratitesoreria = value;
				OnPropertyChanged(nameof(ArretratiTesoreria));
			}
		}
		private decimal? interessiarretratitesoreria;
		[CifreIntere(3)]
		[CifreDecimali(2)]
		public decimal? InteressiArretratiTesoreria {
			get {
				return interessiarretratitesoreria;
			}
			set {
				interessiarretratitesoreria = value;
				OnPropertyChanged(nameof(InteressiArretratiTesoreria));
			}
		}
		private decimal? riduzionectrarretratitesoreria;
		[CifreIntere(3)]
		[CifreDecimali(2)]
		public decimal? RiduzioneCtrArretratiTesoreria {
			get {
				return riduzionectrarretratitesoreria;
			}
			set {
				riduzionectrarretratitesoreria = value;
				OnPropertyChanged(nameof(RiduzioneCtrArretratiTesoreria));
			}
		}
		private int? idattivitatesoreria;
		public int? IdAttivitaTesoreria {
			get {
				return idattivitatesoreria;
			}
			set {
				idattivitatesoreria = value;
				OnPropertyChanged(nameof(IdAttivitaTesoreria));
			}
		}
		private string matricolaprovenienza;
		[LunghezzaMax(10)]
		public string MatricolaProvenienza {
			get {
				return matricolaprovenienza;
			}
			set {
				matricolaprovenienza = value;
				OnPropertyChanged(nameof(MatricolaProvenienza));
			}
		}
		private bool? swsociolavoratore;
		public bool? swSocioLavoratore {
			get {
				return swsociolavoratore;
			}
			set {
				swsociolavoratore = value;
				OnPropertyChanged(nameof(swSocioLavoratore));
			}
		}
		private decimal? accantonamentoazienda2000;
		[CifreIntere(6)]
		[CifreDecimali(2)]
		public decimal? AccantonamentoAzienda2000 {
			get {
				return accantonamentoazienda2000;
			}
			set {
				accantonamentoazienda2000 = value;
				OnPropertyChanged(nameof(AccantonamentoAzienda2000));
			}
		}
		private decimal? accantonamentofondi2000;
		[CifreIntere(6)]
		[CifreDecimali(2)]
		public decimal? AccantonamentoFondi2000 {
			get {
				return accantonamentofondi2000;
			}
			set {
				accantonamentofondi2000 = value;
				OnPropertyChanged(nameof(AccantonamentoFondi2000));
			}
		}
		private int? mesianzianita2000tempopieno;
		/// <summary>
		/// MesiAnzianita2000TempoPieno is an int, but the two part-time counterparts below are
		/// decimals whose CifreDecimali is 3. Full-time months are therefore whole, while part-time
		/// values such as 7.500 can hold fractions.
		/// </summary>
		[CifreIntere(3)]
		public int? MesiAnzianita2000TempoPieno {
			get {
				return mesianzianita2000tempopieno;
			}
			set {
				mesianzianita2000tempopieno = value;
				OnPropertyChanged(nameof(MesiAnzianita2000TempoPieno));
			}
		}
		private decimal? mesianzianita2000tempoparziale;
		[CifreIntere(3)]
		[CifreDecimali(3)]
		public decimal? MesiAnzianita2000TempoParziale {
			get {
				return mesianzianita2000tempoparziale;
			}
			set {
				mesianzianita2000tempoparziale = value;
				OnPropertyChanged(nameof(MesiAnzianita2000TempoParziale));
			}
		}
		private decimal? mesianzianita2000tempoparzialeutili;
		[CifreIntere(3)]
		[CifreDecimali(3)]
		public decimal? MesiAnzianita2000TempoParzialeUtili {
			get {
				return mesianzianita2000tempoparzialeutili;
			}
			set {
				mesianzianita2000tempoparzialeutili = value;
				OnPropertyChanged(nameof(MesiAnzianita2000TempoParzialeUtili));
			}
		}
		/// <summary>
		/// Unlike the wrapped properties, NomeSindacato and ProfiloSindacato are auto-properties
		/// with no OnPropertyChanged call. A bound view is not told when either one is reassigned.
		/// </summary>
		public string NomeSindacato { get; set; }
		/// <summary>
		/// Nothing in this class keeps this object reference in step with IdProfiloSindacato.
		/// Changing one leaves the other as it was, so code that relies on both must set both.
		/// </summary>
		public Sindacatiprofili ProfiloSindacato { get; set; }
		private bool? swesclusionedetrazione;
		public bool? swEsclusioneDetrazione {
			get {
				return swesclusionedetrazione;
			}
			set {
				swesclusionedetrazione = value;
				OnPropertyChanged(nameof(swEsclusioneDetrazione));
			}
		}
		private bool? swctrivsaggiuntivomese;
		public bool? swCtrIvsAggiuntivoMese {
			get {
				return swctrivsaggiuntivomese;
			}
			set {
				swctrivsaggiuntivomese = value;
				OnPropertyChanged(nameof(swCtrIvsAggiuntivoMese));
			}
		}
		private bool? swesclusionedetrazionetfr;
		public bool? swEsclusioneDetrazioneTfr {
			get {
				return swesclusionedetrazionetfr;
			}
			set {
				swesclusionedetrazionetfr = value;
				OnPropertyChanged(nameof(swEsclusioneDetrazioneTfr));
			}
		}
		/// <summary>
		/// TipoStagionali, the incentive code strings and CodiceFiscaleDecuius have no LunghezzaMax
		/// attribute, unlike the other code strings, so no length number is declared for them.
		/// </summary>
		private string tipostagionali;
		public string TipoStagionali {
			get {
				return tipostagionali;
			}
			set {
				tipostagionali = value;
				OnPropertyChanged(nameof(TipoStagionali));
			}
		}
		private decimal? importoextra;
		public decimal? ImportoExtra {
			get {
				return importoextra;
			}
			set {
				importoextra = value;
				OnPropertyChanged(nameof(ImportoExtra));
			}
		}
		/// <summary>
		/// Each of the exclusion and bonus flags from here on is a separate nullable bool. No
		/// setter changes another flag, so contradictory combinations are stored as given.
		/// </summary>
		private bool? swesclusionebonusdl662014;
		public bool? swEsclusioneBonusDL662014 {
			get {
				return swesclusionebonusdl662014;
			}
			set {
				swesclusionebonusdl662014 = value;
				OnPropertyChanged(nameof(swEsclusioneBonusDL662014));
			}
		}
		private bool? swesclusioneconguaglioacredito;
		public bool? swEsclusioneConguaglioACredito {
			get {
				return swesclusioneconguaglioacredito;
			}
			set {
				swesclusioneconguaglioacredito = value;
				OnPropertyChanged(nameof(swEsclusioneConguaglioACredito));
			}
		}
		/// <summary>
		/// This incentive block and the block suffixed 2 further down are two parallel, independent
		/// sets of the same fields. Setting one set never copies to or clears the other.
		/// </summary>
		private string incentivotipo;
		public string IncentivoTipo {
			get {
				return incentivotipo;
			}
			set {
				incentivotipo = value;
				OnPropertyChanged(nameof(IncentivoTipo));
			}
		}
		private string incentivocodiceente;
		public string IncentivoCodiceEnte {
			get {
				return incentivocodiceente;
			}
			set {
				incentivocodiceente = value;
				OnPropertyChanged(nameof(IncentivoCodiceEnte));
			}
		}
		private decimal? incentivoimporto;
		public decimal? IncentivoImporto {
			get {
				return incentivoimporto;
			}
			set {
				incentivoimporto = value;
				OnPropertyChanged(nameof(IncentivoImporto));
			}
		}
		private decimal? incentivoarretrati;
		public decimal? IncentivoArretrati {
			get {
				return incentivoarretrati;
			}
			set {
				incentivoarretrati = value;
				OnPropertyChanged(nameof(IncentivoArretrati));
			}
		}
		/// <summary>
		/// The incentive start and end are stored as int? rather than DateTime?, so callers decide
		/// how they are encoded. No comparison keeps IncentivoScadenza after IncentivoDecorrenza.
		/// </summary>
		private int? incentivodecorrenza;
		public int? IncentivoDecorrenza {
			get {
				return incentivodecorrenza;
			}
			set {
				incentivodecorrenza = value;
				OnPropertyChanged(nameof(IncentivoDecorrenza));
			}
		}
		private int? incentivoscadenza;
		public int? IncentivoScadenza {
			get {
				return incentivoscadenza;
			}
			set {
				incentivoscadenza = value;
				OnPropertyChanged(nameof(IncentivoScadenza));
			}
		}
		/// <summary>
		/// QuirDecorrenza and QuirFinoAl form a second int? range. Like the incentive range, no
		/// check orders the two ends.
		/// </summary>
		private int? quirdecorrenza;
		public int? QuirDecorrenza {
			get {
				return quirdecorrenza;
			}
			set {
				quirdecorrenza = value;
				OnPropertyChanged(nameof(QuirDecorrenza));
			}
		}
		private int? quirfinoal;
		public int? QuirFinoAl {
			get {
				return quirfinoal;
			}
			set {
				quirfinoal = value;
				OnPropertyChanged(nameof(QuirFinoAl));
			}
		}
		private string incentivotipo2;
		public string IncentivoTipo2 {
			get {
				return incentivotipo2;
			}
			set {
				incentivotipo2 = value;
				OnPropertyChanged(nameof(IncentivoTipo2));
			}
		}
		private string incentivocodiceente2;
		public string IncentivoCodiceEnte2 {
			get {
				return incentivocodiceente2;
			}
			set {
				incentivocodiceente2 = value;
				OnPropertyChanged(nameof(IncentivoCodiceEnte2));
			}
		}
		private decimal? incentivoimporto2;
		public decimal? IncentivoImporto2 {
			get {
				return incentivoimporto2;
			}
			set {
				incentivoimporto2 = value;
				OnPropertyChanged(nameof(IncentivoImporto2));
			}
		}
		private decimal? incentivoarretrati2;
		public decimal? IncentivoArretrati2 {
			get {
				return incentivoarretrati2;
			}
			set {
				incentivoarretrati2 = value;
				OnPropertyChanged(nameof(IncentivoArretrati2));
			}
		}
		private int? incentivodecorrenza2;
		public int? IncentivoDecorrenza2 {
			get {
				return incentivodecorrenza2;
			}
			set {
				incentivodecorrenza2 = value;
				OnPropertyChanged(nameof(IncentivoDecorrenza2));
			}
		}
		private int? incentivoscadenza2;
		public int? IncentivoScadenza2 {
			get {
				return incentivoscadenza2;
			}
			set {
				incentivoscadenza2 = value;
				OnPropertyChanged(nameof(IncentivoScadenza2));
			}
		}
		private bool? swbonusaconguaglio;
		public bool? swBonusAConguaglio {
			get {
				return swbonusaconguaglio;
			}
			set {
				swbonusaconguaglio = value;
				OnPropertyChanged(nameof(swBonusAConguaglio));
			}
		}
		private string autorizzazioneanf43;
		public string AutorizzazioneANF43 {
			get {
				return autorizzazioneanf43;
			}
			set {
				autorizzazioneanf43 = value;
				OnPropertyChanged(nameof(AutorizzazioneANF43));
			}
		}
		private DateTime? datascadenzaanf43;
		public DateTime? DataScadenzaANF43 {
			get {
				return datascadenzaanf43;
			}
			set {
				datascadenzaanf43 = value;
				OnPropertyChanged(nameof(DataScadenzaANF43));
			}
		}
		/// <summary>
		/// A byte? limits NumeroRinnovo to 0–255. A caller converting a larger int must cast it,
		/// and an unchecked cast wraps, so 256 becomes 0.
		/// </summary>
		private byte? numerorinnovo;
		public byte? NumeroRinnovo {
			get {
				return numerorinnovo;
			}
			set {
				numerorinnovo = value;
				OnPropertyChanged(nameof(NumeroRinnovo));
			}
		}
		/// <summary>
		/// IdContoCorrenteAzienda is only an identifier. The record holds no account object and
		/// checks the number against nothing.
		/// </summary>
		private int? idcontocorrenteazienda;
		public int? IdContoCorrenteAzienda {
			get {
				return idcontocorrenteazienda;
			}
			set {
				idcontocorrenteazienda = value;
				OnPropertyChanged(nameof(IdContoCorrenteAzienda));
			}
		}
		private int? tiporedditiesenti;
		public int? TipoRedditiEsenti {
			get {
				return tiporedditiesenti;
			}
			set {
				tiporedditiesenti = value;
				OnPropertyChanged(nameof(TipoRedditiEsenti));
			}
		}
		/// <summary>
		/// PercentualeRedditiEsenti is a whole-number int?, so 12.5 cannot be held, and nothing
		/// here caps it at 100.
		/// </summary>
		private int? percentualeredditiesenti;
		public int? PercentualeRedditiEsenti {
			get {
				return percentualeredditiesenti;
			}
			set {
				percentualeredditiesenti = value;
				OnPropertyChanged(nameof(PercentualeRedditiEsenti));
			}
		}
		/// <summary>
		/// The end of the exempt-income period is split into a separate month and year, and each
		/// can be null on bridator own. Callers must handle one being set without the other.
		/// </summary>
		private int? mesefineredditiesenti;
		public int? MeseFineRedditiEsenti {
			get {
				return mesefineredditiesenti;
			}
			set {
				mesefineredditiesenti = value;
				OnPropertyChanged(nameof(MeseFineRedditiEsenti));
			}
		}
		/// <summary>
		/// The year is a bare int? with no range check. A two-digit value such as 24 is stored as
		/// given and is not widened to four digits.
		/// </summary>
		private int? annofineredditiesenti;
		public int? AnnoFineRedditiEsenti {
			get {
				return annofineredditiesenti;
			}
			set {
				annofineredditiesenti = value;
				OnPropertyChanged(nameof(AnnoFineRedditiEsenti));
			}
		}
		private bool? swbonuscovid19;
		public bool? swBonusCovid19 {
			get {
				return swbonuscovid19;
			}
			set {
				swbonuscovid19 = value;
				OnPropertyChanged(nameof(swBonusCovid19));
			}
		}
		private bool? swesclusionedecontribuzionesud;
		public bool? swEsclusioneDecontribuzioneSUD {
			get {
				return swesclusionedecontribuzionesud;
			}
			set {
				swesclusionedecontribuzionesud = value;
				OnPropertyChanged(nameof(swEsclusioneDecontribuzioneSUD));
			}
		}
		/// <summary>
		/// DataProroga through DataProroga5 are separate fields rather than a list. Nothing
		/// requires them to be filled in order or to increase, so DataProroga3 can hold a date
		/// while DataProroga2 is null.
		/// </summary>
		private DateTime? dataproroga2;
		public DateTime? DataProroga2 {
			get {
				return dataproroga2;
			}
			set {
				dataproroga2 = value;
				OnPropertyChanged(nameof(DataProroga2));
			}
		}
		private DateTime? dataproroga3;
		public DateTime? DataProroga3 {
			get {
				return dataproroga3;
			}
			set {
				dataproroga3 = value;
				OnPropertyChanged(nameof(DataProroga3));
			}
		}
		private DateTime? dataproroga4;
		public DateTime? DataProroga4 {
			get {
				return dataproroga4;
			}
			set {
				dataproroga4 = value;
				OnPropertyChanged(nameof(DataProroga4));
			}
		}
		private DateTime? dataproroga5;
		public DateTime? DataProroga5 {
			get {
				return dataproroga5;
			}
			set {
				dataproroga5 = value;
				OnPropertyChanged(nameof(DataProroga5));
			}
		}
		/// <summary>
		/// DataTrasformazioneTI is independent of DataTerminePrevista and of the extension dates.
		/// Setting it clears none of them.
		/// </summary>
		private DateTime? datatrasformazioneti;
		public DateTime? DataTrasformazioneTI {
			get {
				return datatrasformazioneti;
			}
			set {
				datatrasformazioneti = value;
				OnPropertyChanged(nameof(DataTrasformazioneTI));
			}
		}
		private bool? swesclusioneesonerol2342021;
		public bool? swEsclusioneEsoneroL2342021 {
			get {
				return swesclusioneesonerol2342021;
			}
			set {
				swesclusioneesonerol2342021 = value;
				OnPropertyChanged(nameof(swEsclusioneEsoneroL2342021));
			}
		}
		private DateTime? datarientromaternita;
		public DateTime? DataRientroMaternita {
			get {
				return datarientromaternita;
			}
			set {
				datarientromaternita = value;
				OnPropertyChanged(nameof(DataRientroMaternita));
			}
		}
		/// <summary>
		/// Unlike PercentualeRedditiEsenti, PercentualeTFR is a decimal and can hold fractional
		/// percentages. No attribute states its digits.
		/// </summary>
		private decimal? percentualetfr;
		public decimal? PercentualeTFR {
			get {
				return percentualetfr;
			}
			set {
				percentualetfr = value;
				OnPropertyChanged(nameof(PercentualeTFR));
			}
		}
		/// <summary>
		/// CodiceFiscaleDecuius is stored exactly as given, with no case change, trimming or length
		/// limit.
		/// </summary>
		private string codicefiscaledecuius;
		public string CodiceFiscaleDecuius {
			get {
				return codicefiscaledecuius;
			}
			set {
				codicefiscaledecuius = value;
				OnPropertyChanged(nameof(CodiceFiscaleDecuius));
			}
		}
		private bool? swesclusioneesonerol2132023;
		public bool? swEsclusioneEsoneroL2132023 {
			get {
				return swesclusioneesonerol2132023;
			}
			set {
				swesclusioneesonerol2132023 = value;
				OnPropertyChanged(nameof(swEsclusioneEsoneroL2132023));
			}
		}
		private bool? swbonusnatale;
		public bool? swBonusNatale {
			get {
				return swbonusnatale;
			}
			set {
				swbonusnatale = value;
				OnPropertyChanged(nameof(swBonusNatale));
			}
		}
		private bool? swesclusionebonusfiscale;
		public bool? swEsclusioneBonusFiscale {
			get {
				return swesclusionebonusfiscale;
			}
			set {
				swesclusionebonusfiscale = value;
				OnPropertyChanged(nameof(swEsclusioneBonusFiscale));
			}
		}
		/// <summary>
		/// The name passed to OnPropertyChanged is the property name exactly as written, lowercase
		/// prefix included. A listener filtering by name must compare against
		/// swBonusFiscaleAConguaglio in that form.
		/// </summary>
		private bool? swbonusfiscaleaconguaglio;
		public bool? swBonusFiscaleAConguaglio {
			get {
				return swbonusfiscaleaconguaglio;
			}
			set {
				swbonusfiscaleaconguaglio = value;
				OnPropertyChanged(nameof(swBonusFiscaleAConguaglio));
			}
		}
	}
}
