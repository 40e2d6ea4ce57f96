/*
 * Holds the bindable state of the employment-relationship view model, covering secondment data,
 * employee notes, ANF records and their monthly check, 730 adjustment types, incentives, print
 * options, Unilav and Uniemens codes, family changes, attendance and collaboration data. Every
 * public property except ListaNazioni wraps a private field and calls OnPropertyChanged with its
 * own name on each set, so WPF bindings refresh only when the property itself is reassigned. The
 * setters store the value without checks, except swEscludiRateiEstinti, which can override the
 * value it is given. The few methods do no work of their own: they forward to the
 * RapportiLavoroProvider kept in provider and return its result.
 */
using GestioneAnagrafica.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;
using Libreria;
using Libreria.GestioneTabelle;
using ModificaCedolini.Model;
using RapportiLavoro.Model;
using Unilav.Model;
using LibreriaPaghe.Model;
using LibreriaPaghe.Model.Voci;
using GestioneAnagrafica;

namespace RapportiLavoro.VVModel
{
	public partial class RapportiLavoroVVM : ZENRELORModel
	{
		#region Distacco

		/// <summary>
		/// Secondment data being edited; assigning a new object notifies bindings, while changes to
		/// its members notify only if DatiDistacco raises them itself.
		/// </summary>
		private RapportiLavoro.Model.DatiDistacco datidistaccocorrente;
		public RapportiLavoro.Model.DatiDistacco DatiDistaccoCorrente
		{
			get { return datidistaccocorrente; }
			set
			{
				datidistaccocorrente = value;
				OnPropertyChanged("DatiDistaccoCorrente");
			}
		}

		#endregion Distacco

		#region comandi e campi che riguardano le note dei dipendenti

		private bool swmodificanota;
		/// <summary>
		/// Flag for note editing; the setter stores any value and notifies, with no check against
		/// the selected note.
		/// </summary>
		public bool swModificaNota
		{
			get { return swmodificanota; }
			set
			{
				swmodificanota = value;
				OnPropertyChanged("swModificaNota");
			}
		}

		/// <summary>
		/// Notes for the relationship; assigning a new collection raises ListaNoteRapporto, whereas
		/// adding or removing items raises only the collection's own CollectionChanged.
		/// </summary>
		private ObservableCollection<Rapportilavoronote> listanoterapporto;
		public ObservableCollection<Rapportilavoronote> ListaNoteRapporto
		{
			get { return listanoterapporto; }
			set
			{
				listanoterapporto = value;
				OnPropertyChanged("ListaNoteRapporto");
			}
		}

		private Rapportilavoronote rapportonotacorrente;
		/// <summary>
		/// Selected note; the setter keeps the instance passed in, so when it comes from
		/// ListaNoteRapporto, edits through it change that same list item.
		/// </summary>
		public Rapportilavoronote RapportoNotaCorrente
		{
			get { return rapportonotacorrente; }
			set
			{
				rapportonotacorrente = value;
				OnPropertyChanged("RapportoNotaCorrente");
			}
		}

		#endregion comandi e campi che riguardano le note dei dipendenti

		/// <summary>
		/// Backed by rapportolavoroanfcorrente, which is declared further down; C# allows fields to
		/// be declared after the members that use them.
		/// </summary>
		public Rapportilavoroanf RapportolavoroanfCorrente
		{
			get { return rapportolavoroanfcorrente; }
			set
			{
				rapportolavoroanfcorrente = value;
				OnPropertyChanged("RapportolavoroanfCorrente");
			}
		}

		/// <summary>
		/// Passes the ANF payslip record to provider unchanged; this call does not reload
		/// Rapportilavoroanf or any other bound list.
		/// </summary>
		internal void AggiornaCedoliniAnf(Cedolinianf nuovocedolinoanf)
		{
			provider.AggiornaCedoliniAnf(nuovocedolinoanf);
		}

		/// <summary>
		/// Deletes the ANF payslip record by id through provider; the in-memory collections are
		/// left as they are.
		/// </summary>
		internal void CancellaCedolinoAnf(int id)
		{
			provider.CancellaCedolinoAnf(id);
		}

		private bool swmodificabiledatoanf;
		/// <summary>
		/// Tells the view whether the ANF data can be edited; it is stored as given, without
		/// reference to the current ANF record.
		/// </summary>
		public bool SwModificabileDatoAnf
		{
			get { return swmodificabiledatoanf; }
			set
			{
				swmodificabiledatoanf = value;
				OnPropertyChanged("SwModificabileDatoAnf");
			}
		}

		private RapportiLavoro.Model.Rapportilavoroanf rapportolavoroanfcorrente;

		#region Estrazione pagamenti ANF

		/// <summary>
		/// Selects whether the ANF extraction covers every record rather than only the current one;
		/// the setter just stores and notifies.
		/// </summary>
		private bool controllatutteanf;
		public bool ControllaTutteAnf
		{
			get { return controllatutteanf; }
			set
			{
				controllatutteanf = value;
				OnPropertyChanged("ControllaTutteAnf");
			}
		}

		private int mesecontrolloanf;
		/// <summary>
		/// Month for the ANF payment check, stored without a range check, so a value such as 0 or
		/// 13 is kept as given; until it is assigned the field holds 0.
		/// </summary>
		public int MeseControlloAnf
		{
			get { return mesecontrolloanf; }
			set
			{
				mesecontrolloanf = value;
				OnPropertyChanged("MeseControlloAnf");
			}
		}

		private int annocontrolloanf;
		/// <summary>
		/// Year paired with MeseControlloAnf; like the month it is a plain int, defaulting to 0.
		/// </summary>
		public int AnnoControlloAnf
		{
			get { return annocontrolloanf; }
			set
			{
				annocontrolloanf = value;
				OnPropertyChanged("AnnoControlloAnf");
			}
		}
		private ObservableCollection<Rapportilavoroanf> rapportilavoroanf;
		/// <summary>
		/// Result list of the ANF extraction; the property shares its name with the
		/// Rapportilavoroanf type, which C# resolves by context.
		/// </summary>
		public ObservableCollection<Rapportilavoroanf> Rapportilavoroanf
		{
			get { return rapportilavoroanf; }
			set
			{
				rapportilavoroanf = value;
				OnPropertyChanged("Rapportilavoroanf");
			}
		}
		#endregion Estrazione pagamenti ANF

		#region 730 pregressi

		private List<Tabelle> tipirettifiche730;
		/// <summary>
		/// A List rather than an ObservableCollection: only reassigning the whole list notifies, so
		/// items added in place do not appear in bound controls.
		/// </summary>
		public List<Tabelle> TipiRettifiche730
		{
			get { return tipirettifiche730; }
			set
			{
				tipirettifiche730 = value;
				OnPropertyChanged("TipiRettifiche730");
			}
		}

		#endregion 730 pregressi

		#region Incentivi

		private Azienda aziendavardatori;
		/// <summary>
		/// Company used by the vardatori options; replacing it notifies, but member changes on the
		/// Azienda do not come from this setter.
		/// </summary>
		public Azienda AziendaVardatori
		{
			get { return aziendavardatori; }
			set
			{
				aziendavardatori = value;
				OnPropertyChanged("AziendaVardatori");
			}
		}

		private bool swcalcoloarretraticig;

		/// <summary>
		/// Flag bound to the CIG arrears calculation; it is stored as given and notifies.
		/// </summary>
		public bool swCalcoloArretratiCIG
		{
			get { return swcalcoloarretraticig; }
			set
			{
				swcalcoloarretraticig = value;
				OnPropertyChanged("swCalcoloArretratiCIG");
			}
		}

		private ObservableCollection<Rapportilavoroincentivi> rappincentivi;
		/// <summary>
		/// Incentives of the relationship; RappIncentivo below holds the selected one.
		/// </summary>
		public ObservableCollection<Rapportilavoroincentivi> RappIncentivi
		{
			get { return rappincentivi; }
			set
			{
				rappincentivi = value;
				OnPropertyChanged("RappIncentivi");
			}
		}

		private Rapportilavoroincentivi rappincentivo;
		/// <summary>
		/// Selected incentive; it may be any Rapportilavoroincentivi, not only one taken from
		/// RappIncentivi, because the setter does not check.
		/// </summary>
		public Rapportilavoroincentivi RappIncentivo
		{
			get { return rappincentivo; }
			set
			{
				rappincentivo = value;
				OnPropertyChanged("RappIncentivo");
			}
		}
		#endregion Incentivi

		#region stampe
		private int? nrcopiedetrazioni;
		/// <summary>
		/// Nullable so that "no number entered" stays distinct from 0 copies; there is no lower or
		/// upper bound.
		/// </summary>
		public int? NrCopieDetrazioni
		{
			get { return nrcopiedetrazioni; }
			set
			{
				nrcopiedetrazioni = value;
				OnPropertyChanged("NrCopieDetrazioni");
			}
		}

		#endregion

		#region Distacco

		private DateTime dataassunzionefiltro;
		private ObservableCollection<Comuni> listanazioni;
        private Visibility importiextravisible;

        /// <summary>
        /// A non-nullable DateTime, so until it is assigned it holds DateTime.MinValue rather than
        /// "no filter".
        /// </summary>
        public DateTime DataAssunzioneFiltro
		{
			get { return dataassunzionefiltro; }
			set
			{
				dataassunzionefiltro = value;
				OnPropertyChanged("DataAssunzioneFiltro");
			}
		}

		/// <summary>
		/// Unlike the neighbouring properties, this setter raises no change notification, so a view
		/// already bound to it keeps showing the previous collection.
		/// </summary>
		public ObservableCollection<Comuni> ListaNazioni
		{ get { return listanazioni; } set { listanazioni = value; } }

		#endregion

		#region IMPORTI EXTRA

		/// <summary>
		/// The Visibility enum defaults to Visible (value 0), so the extra amounts are visible
		/// until this property is set to Collapsed or Hidden.
		/// </summary>
		public Visibility ImportiExtraVisible
		{
			get { return importiextravisible; }
			set
			{
				importiextravisible = value;
				OnPropertyChanged("ImportiExtraVisible");
			}
		}
		#endregion IMPORTI EXTRA

        /// <summary>
        /// The out parameter starts as an empty string and is passed by ref, so it stays empty
        /// unless the provider writes a value; it reads DipendenteCorrente.DatiAnagrafici.Id and
        /// AziendaDistacco.Id, so both must be set before the call, and the nullable id is returned
        /// as received.
        /// </summary>
        internal int? getIdAttivitaDistaccatario(out string patinail)
        {
			patinail = string.Empty;
            int? idattdistacco = provider.getIdAttivitaDistaccatario(DipendenteCorrente.DatiAnagrafici.Id,AziendaDistacco.Id, ref patinail);
            return idattdistacco;
        }

        #region stampa extra
        private ObservableCollection<Tabelle> tipistampeextra;
		/// <summary>
		/// Extra print types offered in the view; TipoStampaExtra holds the chosen entry.
		/// </summary>
		public ObservableCollection<Tabelle> TipiStampeExtra
		{
			get
			{ return tipistampeextra; }
			set
			{
				tipistampeextra = value;
				OnPropertyChanged("TipiStampeExtra");
			}
		}

		private Tabelle tipostampaextra;
		/// <summary>
		/// Chosen extra print type; it is not checked against TipiStampeExtra.
		/// </summary>
		public Tabelle TipoStampaExtra
		{
			get { return tipostampaextra; }
			set
			{
				tipostampaextra = value;
				OnPropertyChanged("TipoStampaExtra");
			}
		}

		private ObservableCollection<Tabelle> tipiordinamentoextra;
		/// <summary>
		/// Sort options for the extra print; TipoOrdinamentoExtra holds the chosen entry.
		/// </summary>
		public ObservableCollection<Tabelle> TipiOrdinamentoExtra
		{
			get { return tipiordinamentoextra; }
			set
			{
				tipiordinamentoextra = value;
				OnPropertyChanged("TipiOrdinamentoExtra");
			}
		}

		private Tabelle tipoordinamentoextra;
		public Tabelle TipoOrdinamentoExtra
		{
			get { return tipoordinamentoextra; }
			set
			{
				tipoordinamentoextra = value;
				OnPropertyChanged("TipoOrdinamentoExtra");
			}
		}
		#endregion stampa extra
		/// <summary>
		/// Forwards to provider.GetSedeLavoroPrec with the given activity and returns its address
		/// as is.
		/// </summary>
		internal IndirizzoSenzaCAP getSedeLavoroPrec(Rapportilavorovarianti attivita)
		{
			return provider.GetSedeLavoroPrec(attivita);
		}
		
		private string filtrounilav;
		/// <summary>
		/// Filter text for Unilav; setting it only notifies, and no filtering happens in this
		/// setter.
		/// </summary>
		public string FiltroUnilav
		{
			get { return filtrounilav; }
			set
			{
				filtrounilav = value;
				OnPropertyChanged("FiltroUnilav");
			}
		}

		
		private bool storicotfr;
		/// <summary>
		/// Flag for the TFR history; it is stored and notifies with no side effect.
		/// </summary>
		public bool StoricoTfr
		{
			get { return storicotfr; }
			set
			{
				storicotfr = value;
				OnPropertyChanged("StoricoTfr");
			}
		}
		
		private bool mantienianzianita;
		/// <summary>
		/// Flag for keeping seniority; it is stored as given.
		/// </summary>
		public bool MantieniAnzianita
		{
			get { return mantienianzianita; }
			set
			{
				mantienianzianita = value;
				OnPropertyChanged("MantieniAnzianita");
			}
		}
		
		private bool swstamparedditianf;
		/// <summary>
		/// Flag for printing ANF income data; it is stored as given.
		/// </summary>
		public bool swStampaRedditiANF
		{
			get { return swstamparedditianf; }
			set
			{
				swstamparedditianf = value;
				OnPropertyChanged("swStampaRedditiANF");
			}
		}

		#region stampa progressivi

		private Cedolini cedolinocorrente;
		/// <summary>
		/// Current payslip for the progressive-totals print.
		/// </summary>
		public Cedolini CedolinoCorrente
		{
			get { return cedolinocorrente; }
			set
			{
				cedolinocorrente = value;
				OnPropertyChanged("CedolinoCorrente");
			}
		}

		private ObservableCollection<Tabelle> tipiprogressivi;
		/// <summary>
		/// Progressive print types; TipoProgressivo holds the chosen entry.
		/// </summary>
		public ObservableCollection<Tabelle> TipiProgressivi
		{
			get { return tipiprogressivi; }
			set
			{
				tipiprogressivi = value;
				OnPropertyChanged("TipiProgressivi");
			}
		}

		private Libreria.GestioneTabelle.Tabelle tipoprogressivo;
		public Libreria.GestioneTabelle.Tabelle TipoProgressivo
		{
			get { return tipoprogressivo; }
			set
			{
				tipoprogressivo = value;
				OnPropertyChanged("TipoProgressivo");
			}
		}

		private int meseinizioprogressivi;
		/// <summary>
		/// The start month, end month and year are plain ints with no cross-check, so a start of 11
		/// and an end of 3 are stored together as given.
		/// </summary>
		public int MeseInizioProgressivi
		{
			get { return meseinizioprogressivi; }
			set
			{
				meseinizioprogressivi = value;
				OnPropertyChanged("MeseInizioProgressivi");
			}
		}

		private int annoprogressivi;
		public int AnnoProgressivi
		{
			get { return annoprogressivi; }
			set
			{
				annoprogressivi = value;
				OnPropertyChanged("AnnoProgressivi");
			}
		}

		private int mesefineprogressivi;
		public int MeseFineProgressivi
		{
			get { return mesefineprogressivi; }
			set
			{
				mesefineprogressivi = value;
				OnPropertyChanged("MeseFineProgressivi");
			}
		}
		#endregion stampa progressivi

		#region ELENCHI CONSIGLIATI

		private ObservableCollection<Tabelle> ordinamentistampaelenchi;
		/// <summary>
		/// Sort options for the lists print; swDecrescenteElenchi below sets the direction.
		/// </summary>
		public ObservableCollection<Tabelle> OrdinamentiStampaElenchi
		{
			get { return ordinamentistampaelenchi; }
			set
			{
				ordinamentistampaelenchi = value;
				OnPropertyChanged("OrdinamentiStampaElenchi");
			}
		}

		private Libreria.GestioneTabelle.Tabelle ordinamentostampaelenchi;
		public Libreria.GestioneTabelle.Tabelle OrdinamentoStampaElenchi
		{
			get { return ordinamentostampaelenchi; }
			set
			{
				ordinamentostampaelenchi = value;
				OnPropertyChanged("OrdinamentoStampaElenchi");
			}
		}

		private bool swdecrescenteelenchi;
		/// <summary>
		/// True asks for descending order, false leaves it ascending; it defaults to false.
		/// </summary>
		public bool swDecrescenteElenchi
		{
			get { return swdecrescenteelenchi; }
			set
			{
				swdecrescenteelenchi = value;
				OnPropertyChanged("swDecrescenteElenchi");
			}
		}
		
		#endregion ELENCHI CONSIGLIATI

		#region CRUscotto minimali

		private ObservableCollection<Tabelle> tipistampaelenchi;
		/// <summary>
		/// List print types, with TipoStampaElenchi as the chosen entry.
		/// </summary>
		public ObservableCollection<Tabelle> TipiStampaElenchi
		{
			get
			{ return tipistampaelenchi; }
			set
			{
				tipistampaelenchi = value;
				OnPropertyChanged("TipiStampaElenchi");
			}
		}

		private Libreria.GestioneTabelle.Tabelle tipostampaelenchi;
		public Libreria.GestioneTabelle.Tabelle TipoStampaElenchi
		{
			get { return tipostampaelenchi; }
			set
			{
				tipostampaelenchi = value;
				OnPropertyChanged("TipoStampaElenchi");
			}
		}

		private DateTime? dataelenchi;
		/// <summary>
		/// Nullable, so "no date" is kept apart from a date; MeseElenchi and AnnoElenchi are ints
		/// that default to 0.
		/// </summary>
		public DateTime? DataElenchi
		{
			get { return dataelenchi; }
			set
			{
				dataelenchi = value;
				OnPropertyChanged("DataElenchi");
			}
		}

		private int meseelenchi;
		public int MeseElenchi
		{
			get { return meseelenchi; }
			set
			{
				meseelenchi = value;
				OnPropertyChanged("MeseElenchi");
			}
		}

		private int annoelenchi;
		public int AnnoElenchi
		{
			get { return annoelenchi; }
			set
			{
				annoelenchi = value;
				OnPropertyChanged("AnnoElenchi");
			}
		}

		#endregion

		#region CRRateiFerie

		private bool swescludirateiestinti;
		/// <summary>
		/// The raw value is stored first and then forced back to false when TipoStampaRatei has Id
		/// 2, InfoGlobali.LicenzaUso equals "884" and the value is true; the notification fires
		/// after this, so a bound check box shows the corrected state. For example, setting true
		/// with Id 2 under that licence leaves false, while with Id 3 it stays true. The check
		/// reads tipostamparatei.Id, so TipoStampaRatei must be assigned before this property is
		/// set.
		/// </summary>
		public bool swEscludiRateiEstinti
		{
			get { return swescludirateiestinti; }
			set
			{
				swescludirateiestinti = value;
				if (this.tipostamparatei.Id == 2 && InfoGlobali.LicenzaUso == "884" && swescludirateiestinti) swescludirateiestinti = false;
				OnPropertyChanged("swEscludiRateiEstinti");
			}
		}
		#endregion CRRateiFerie

		private Tabelle tipovardatori;
		/// <summary>
		/// Chosen vardatori type, picked from TipiVardatori.
		/// </summary>
		public Tabelle TipoVardatori
		{
			get { return tipovardatori; }
			set
			{
				tipovardatori = value;
				OnPropertyChanged("TipoVardatori");
			}
		}

		private bool swadeguamentominimoanpal;
		/// <summary>
		/// Flag for the ANPAL minimum adjustment; it is stored as given.
		/// </summary>
		public bool swAdeguamentoMinimoANPAL
		{
			get { return swadeguamentominimoanpal; }
			set
			{
				swadeguamentominimoanpal = value;
				OnPropertyChanged("swAdeguamentoMinimoANPAL");
			}
		}

		private ObservableCollection<Tabelle> tipivardatori;
		public ObservableCollection<Tabelle> TipiVardatori
		{
			get { return tipivardatori; }
			set
			{
				tipivardatori = value;
				OnPropertyChanged("TipiVardatori");
			}
		}

		#region uniemens
		private string tipolicenziamentouniemensunilav;
		/// <summary>
		/// Uniemens termination code kept as a plain string with no format check.
		/// </summary>
		public string TipoLicenziamentoUniemensUnilav
		{
			get { return tipolicenziamentouniemensunilav; }
			set
			{
				tipolicenziamentouniemensunilav = value;
				OnPropertyChanged("TipoLicenziamentoUniemensUnilav");
			}
		}

		private string tipoassunzioneuniemensunilav;
		/// <summary>
		/// Uniemens hiring code, also a plain string stored without a format check.
		/// </summary>
		public string TipoAssunzioneUniemensUnilav
		{
			get { return tipoassunzioneuniemensunilav; }
			set
			{
				tipoassunzioneuniemensunilav = value;
				OnPropertyChanged("TipoAssunzioneUniemensUnilav");
			}
		}

		#endregion uniemens

        private ObservableCollection<DatoStampaRateo> datistamparatei;
        /// <summary>
        /// Rows for the holiday-accrual print; replacing the collection notifies, and row changes
        /// rely on the collection itself.
        /// </summary>
        public ObservableCollection<DatoStampaRateo> DatiStampaRatei
        {
            get { return datistamparatei; }
            set
            {
                datistamparatei = value;
                OnPropertyChanged("DatiStampaRatei");
            }
        }

		private int mesestamparateo;
		/// <summary>
		/// Month and year of the accrual print are plain ints, 0 until they are assigned.
		/// </summary>
		public int MeseStampaRateo
		{
			get { return mesestamparateo; }
			set
			{
				mesestamparateo = value;
				OnPropertyChanged("MeseStampaRateo");
			}
		}
		private int annostamparateo;
		public int AnnoStampaRateo
		{
			get { return annostamparateo; }
			set
			{
				annostamparateo = value;
				OnPropertyChanged("AnnoStampaRateo");
			}
		}

		private Tabelle tipostamparatei;
		/// <summary>
		/// Accrual print type; swEscludiRateiEstinti reads its Id, so this property should be
		/// assigned first.
		/// </summary>
		public Tabelle TipoStampaRatei
		{
			get { return tipostamparatei; }
			set
			{
				tipostamparatei = value;
				OnPropertyChanged("TipoStampaRatei");
			}
		}

        private ObservableCollection<DatiRiepilogoExtra> datiriepilogoextra;
        /// <summary>
        /// The property shares its name with the DatiRiepilogoExtra type, which C# resolves by
        /// context.
        /// </summary>
        public ObservableCollection<DatiRiepilogoExtra> DatiRiepilogoExtra
        {
            get { return datiriepilogoextra; }
            set
            {
                datiriepilogoextra = value;
                OnPropertyChanged("DatiRiepilogoExtra");
            }
        }

		/// <summary>
		/// Range limits for the extra amounts; both are nullable, so either end can be left unset.
		/// </summary>
		private DateTime? dalladataextra;
		private DateTime? alladataextra;
		private int totaliunilav;
		private int totaliextra;
		/// <summary>
		/// Nullable total cost, so "not computed" stays apart from zero.
		/// </summary>
		private decimal? totalecostoextra;

		#region VARIAZIONE NUCLEO

		private ObservableCollection<Vocipaga> vocipaga;
		
		private bool abilitavariazionenucleo;
		/// <summary>
		/// Enables the family-change controls; it is stored as given.
		/// </summary>
		public bool AbilitaVariazioneNucleo
		{
			get { return abilitavariazionenucleo; }
			set
			{
				abilitavariazionenucleo = value;
				OnPropertyChanged("AbilitaVariazioneNucleo");
			}
		}

		private bool abilitaperiodonucleo;
		/// <summary>
		/// Enables the family-change period fields; it is independent of AbilitaVariazioneNucleo
		/// here.
		/// </summary>
		public bool AbilitaPeriodoNucleo
		{
			get { return abilitaperiodonucleo; }
			set
			{
				abilitaperiodonucleo = value;
				OnPropertyChanged("AbilitaPeriodoNucleo");
			}
		}

		private DateTime? datavariazionenucleo;
		/// <summary>
		/// Nullable date of the family change, null until it is set.
		/// </summary>
		public DateTime? DataVariazioneNucleo
		{
			get { return datavariazionenucleo; }
			set
			{
				datavariazionenucleo = value;
				OnPropertyChanged("DataVariazioneNucleo");
			}
		}
		#endregion VARIAZIONE NUCLEO

		#region AGGIORNAMENTO DETRAZIONI
		
		/// <summary>
		/// The start of deductions is non-nullable and starts at DateTime.MinValue, while the ANF
		/// period limits are nullable.
		/// </summary>
		private DateTime decorrenzadetrazioni;
		private DateTime? periododaanf;

		private DateTime datastampadetrazioni;
        private DateTime? periodoaanf;

        #endregion AGGIORNAMENTO DETRAZIONI

        private ObservableCollection<Tabelle> entiincentivo;
        private ObservableCollection<DatiPerImporti> datiextra;
        private ObservableCollection<Tabelle> tipistagionali;

        private ObservableCollection<Incentiviinps> tipiincentivi;
        private ObservableCollection<Tabelle> commesse;

		private string errorixmlunilav;

		#region gestione trasformazioni
		private ObservableCollection<Tabelle> tipitrasformazioniunilav;

		private TrasfUnilav trasformazionecorrente;

		private ObservableCollection<SelezioneUnilav> selezioneunilav;

		private ObservableCollection<Libreria.GestioneTabelle.Tabelle> selezionecp2011;

		private Caaf caafcorrente;

		private ObservableCollection<Caaf> listacaaf;

		#endregion gestione trasformazioni

		private Azienda aziendadistacco;

		#region datoreredistaccoCP2011
		private ObservableCollection<Tabelle> attivitacedenti;

		private Visibility anfvisible;
		
		private int? idaziendacedente;
		
		/// <summary>
		/// The transferring company and activity ids and the destination activity id are nullable,
		/// so null means no choice has been made rather than id 0.
		/// </summary>
		private int? idattivitacedente;
		
		private int? idattivitadestinazione;
		
		/// <summary>
		/// Non-nullable operation date, DateTime.MinValue until assigned.
		/// </summary>
		private DateTime dataoperazione;

		private AziendaAttivita filtroattivita;
		#endregion datoreredistaccoCP2011

		private string indirizzounilav;

		private RapportiLavoroUnilav rappunilavdamodificare;

		private string tipostagionaleunilav;
		
		private int? giornateagricoliunilav;
		
		private DateTime dataunilav;
		
		private DateTime dataimportiextra;
		
		private string labelunilav;
		
		private bool abilitadataunilav;
		
		private Visibility dataterminerprevistavisible;
		
		private DateTime? datatermineunilav;

#region proroga distacco 
		private Visibility vardatorinotvisible;
		
		private Visibility vardatorivisible;

		private int tipounilavcorrente;
		private ObservableCollection<Tabelle> tipilicenziamentiunilav;
		/// <summary>
		/// These flags are bool? so that a third, unset state is kept apart from false.
		/// </summary>
		private bool? urgenteaunilav;

		private bool? rettificaunilav;

		private bool? annullamentoaunilav;

		private bool? forzamaggioreunilav;
		
		private string comprecunilav;

		private string tipolicenziamentounilav;

		private Visibility tipolicenziamentoassvisibile;

		private Visibility tipolicenziamentovisibile;

		private Visibility tipoassunzionevisibile;
		#endregion proroga distacco 
		#region rapporti precedenti: dati annuali & arretrati
		private ObservableCollection<Rapportilavorodatiannuali> rapportodatiannuali;
		
		private List<int> listaannidatiannuali;

		#region dati annuali
		private Rapportilavorodatiannuali rapportodatoannualecorrente;
		#endregion rapporti precedenti: dati annuali
		#endregion rapporti precedenti: dati annuali & arretrati
		#region rateo

		#region tabella bilancio

		private ObservableCollection<Rapportilavororatei> ratei;
			
		private bool abilitanuovo;

		private Rapportilavororatei rateocorrente;
		#endregion tabella bilancio
		private Rapportilavororatei rapportolavororateocorrente;

		private ObservableCollection<Rapportilavororatei> rapportolavororatei;
		#endregion rateo
		private Rapportilavoroprecedenti rapportoprecedentecorrente;

		private ObservableCollection<Rapportilavoroprecedenti> rapportiprecedenti;

		private Rapportilavoroinfoagg infoaggcorrente;

		private ObservableCollection<Rapportilavoroinfoagg> listaarretratiinps;

        #region valori paga rapporto

        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> tabellacP2011;

		#region valore paga
		private ObservableCollection<Libreria.GestioneTabelle.Tabelle> tabellacP2021;

		private ObservableCollection<Tabelle> tabellacpunimare;

		private ObservableCollection<Tabelle> tipologiecontrattuali;

		private Valoripaga valorepagaattivitacorrente;

		private string labelvalorepaga;

		/// <summary>
		/// A public field rather than a property, so assigning it raises no change notification.
		/// </summary>
		public ObservableCollection<Valoripaga> valoripagattivita;

		private ObservableCollection<Elementiretributivi> elementiretributivi;
		#endregion valore paga
		#endregion valori paga rapporto

		#region compensi collaboratori

		private ObservableCollection<Tabelle> tipicompensicollaboratori;
		#endregion compensi collaboratori

		#region attivita aziendali
		/// <summary>
		/// minimali, retribuzioni contributive, elementi retributivi ecc.
		/// </summary>
		private ObservableCollection<Tabelle> tipiminimali;

		private ObservableCollection<Tabelle> tipiretribuzione;

		private ObservableCollection<VociPagaSelezioni> strutture;

		private ObservableCollection<CentroDiCosto> centridicosto;

		private ObservableCollection<AziendaAttivita> attivitaaziendali;

		private AziendaAttivita attivitaaziendalecorrente;
		#endregion attivita aziendali

		private Rapportilavorovarianti attivitacorrente;

		private ObservableCollection<Rapportilavorovarianti> attivita;

		private bool swnonesistecedolino;

		#region lista comboBox
		private ObservableCollection<Contratto> contratti;

		private ObservableCollection<Qualifica> qualifiche;

		private ObservableCollection<Livello> livelli;

		private ObservableCollection<Integrazioni> integrazioni;

		private ObservableCollection<Apprendistato> apprendistato;

		private ObservableCollection<AziendeInailPosizioni> posizioniInail;

		#endregion lista comboBox

		#region ASSISTENZA FISCALE

		#region nucleo 730
		private ObservableCollection<Anagraficacarichi> listaanagraficacarichi;
		#region familiari
		private Anagraficacarichi anagraficacaricocorrente;
		#endregion familiari
		#region redditi
		private Anagraficaredditi redditocorrente;
		#endregion redditi
		#endregion nucleo 730

		#region ANF & Detrazioni & 730 precompilato & 730 precompilato & 730 precompilato
		private bool modificafamiliare;

		private int annocorrente;

		private int annorapportiprecedenti;

		private int annodatoreddito;

		private ObservableCollection<Anagraficadatiannuali> listadatiannuali;

		private Anagraficadatiannuali datiannualicorrenti;

		private Rapportilavoro730 assistenzafiscalecorrente;

		private ObservableCollection<Anagraficafamiliari> nucleofamiliarecorrente;

		private ObservableCollection<DipendenteANF> listadipendentianf;

		private ObservableCollection<DipendenteDetrazioni> listadipendentidetrazioni;
		#endregion ANF & Detrazioni & 730 precompilato & 730 precompilato & 730 precompilato
		#endregion ASSISTENZA FISCALE

		#region rapporti di lavoro

		/// <summary>
		/// The user control currently shown in the central area.
		/// </summary>
		private System.Windows.Controls.UserControl uccorrente;
		private UCRapportoLavoroGestione ucrapporto;

		private List<UserControl> listauccentrali;
		/// <summary>
		/// A public Stack, so the control pushed last is the first one popped.
		/// </summary>
		public Stack<UserControl> ListaUC;

		
		
		/// <summary>
		/// Data-access object used by every method shown here; a call made while it is null throws
		/// NullReferenceException.
		/// </summary>
		private DataAccess.RapportiLavoroProvider provider;
		private ObservableCollection<Model.Rapportilavoro> listarapportilavoro;
		
		private Model.Rapportilavoro rapportocorrente;
		
		private string statofiltro;
		/// <summary>
		/// A public nullable field, so assigning it raises no change notification.
		/// </summary>
		public DateTime? inforzaalladatafiltro;
		
		private System.Collections.ObjectModel.ObservableCollection<Model.Dipendente> anagrafiche;
		
		private Model.Dipendente dipendentecorrente;
		
		private WPFRicercaAzienda ricercaazienda;
		
		private Aziende aziendafiltro;
		
		private List<Tabelle> listastati;
		
		/// <summary>
		/// An ICollectionView over the relationships list, which can sort and filter without
		/// changing the underlying collection; being a public field, replacing it does not notify.
		/// </summary>
		public System.ComponentModel.ICollectionView ListaRapportiView;
		
		private string filtrorapporti;
		
		private string filtroprogressivorapporti;
		private Anagraficafamiliari familiarecorrente;
		#endregion rapporti di lavoro
		#region anni redditi
		
		private List<int> listaanniredditi;

		private ObservableCollection<int> listaannidatiredditi;

		private ObservableCollection<int> listaanni730;

		private ObservableCollection<int> listaannioneri;

		private int annoredditocorrente;

		private int anno730corrente;

		private int annoonerecorrente;
		#endregion anni redditi

		private ObservableCollection<Model.ProfiloSindacato> listaprofilisindacati;

		private ObservableCollection<Model.ContrattiFerie> listacontrattiferie;
		
		private ObservableCollection<Model.ContrattiFerie> listacontrattipermessi;

		#region peo e ccnl

		private ObservableCollection<Model.ProfiloFondo> listaprofilifondi;

		#endregion peo e ccnl

		#region enti, detrazioni e oneri
		#region enti
		private RitenuteEnti ritenuteenticorrente;

		private RitenuteEnti entedaaggiungere;

		private ObservableCollection<RitenuteEnti> entirapportocorrente;
		#endregion enti

		private ObservableCollection<AnagraficaOneri> rapportocorrenteoneri;

		private ObservableCollection<AnagraficaOneri> rapportocorrenteonericorrenti;

		private AnagraficaOneri onerecorrente;

		#endregion enti, detrazioni e oneri

		private ObservableCollection<Conticorrenti> conticorrenti;


		private ObservableCollection<Conticorrenti> conticorrentiazienda;
		
		private Conticorrenti contocorrentepredefinito;

		#region anf
		private ObservableCollection<Tabelle> tipistampaanf;
		
		private Tabelle tipostampaanf;
		
		private bool swrapportiprecedenti;

		private DatiRicalcoloAnf ricalcoloanf;

		#endregion anf

		#region inps
		private DatiRicalcoloINPS ricalcoloinps;
		#endregion inps

		private ObservableCollection<Tabelle> tipipromotori;
		#region formazione
		
		private ObservableCollection<Tabelle> categorietirocinio;

		private ObservableCollection<Tabelle> tipologietirocinio;
		#endregion formazione
		private bool swrestituzione;
		private Gprapportilavoro grrapportilavorocorrente;

		#region gestione presenze

		private ObservableCollection<Tabelle> listagpcodiciorario;
		
		private ObservableCollection<Tabelle> listagpturni;
		
		private ObservableCollection<Tabelle> listagptipitimbrature;
		
		private ObservableCollection<Tabelle> listagptipiorarialternativi;
		
		private ObservableCollection<Tabelle> listapresenzecodici;
		
		private Dgpresenze dgpresenzecorrente;
		
		private Gprapportilavoro gporarialternativicorrente;
		
		private ObservableCollection<Gprapportilavoro> listagporarialternativi;

		private SelezioneUnilav wpfimportpresenzecorrente;
		#endregion gestione presenze
		#region ricerca rapporti

		private ObservableCollection<RicercaRapporti> listaricercarapporti;

		private RicercaRapporti ricercarapporticorrente;

		/// <summary>
		/// Collection view for the relationship search results; as a public field, replacing it
		/// raises no notification.
		/// </summary>
		public System.ComponentModel.ICollectionView ListaRicercaRapportiView;

		private string filtroricercarapporti;

		#endregion ricerca rapporti

		#region COLLABORAZIONI
		private ObservableCollection<Veicoli> listaveicoli;

		private ObservableCollection<LingueConosciute> listalingue;

		private DatiAggiuntiviSEA datisea;

		private Veicoli veicolocorrente;

		private ObservableCollection<Tabelle> listatipiveicoli;

		private LingueConosciute linguacorrente;

		private ObservableCollection<Tabelle> listalivellilingua;
		#endregion COLLABORAZIONI

		#region doc web

		/// <summary>
		/// Holds the date set for the web document; it is non-nullable, so it is DateTime.MinValue
		/// until assigned.
		/// </summary>
		private DateTime dataodierna;

		private string pathdocumentoweb;

		private string descrizionedocumentoweb;

		#endregion doc web

		#region distacco UL2021
		/// <summary>
		/// Employees selected for sending documents; it is a List, so changes made in place raise
		/// no collection notification.
		/// </summary>
		private List<DipendentiInvioDocumenti> dipendentiinviodocumenti;
		#endregion distacco UL2021
	}
}
