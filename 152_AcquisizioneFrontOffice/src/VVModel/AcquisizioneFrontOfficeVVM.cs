/*
 * Holds the state of a WPF view model for front-office acquisition. That state covers the user
 * controls it shows, the records currently selected (company, activity, structure, link records,
 * causal, accounting models), the lookup collections bound to lists and grids, the visibility and
 * flag switches, and the commands. Most properties pair a private backing field with a setter that
 * stores the value and then calls OnPropertyChanged with the property name as a string literal,
 * which is how bound controls learn of the change. Auto-properties such as ListaStrutture,
 * DGMagazzino, swComanda and the commands raise nothing when reassigned. For those, a binding
 * keeps the object it first read, and only in-place changes to an ObservableCollection reach the
 * UI.
 */
using AcquisizioneFrontOffice.DataAccess;
using AcquisizioneFrontOffice.Model;
using Controlli.Command;
using GestioneAnagrafica.Model;
using Libreria.GestioneTabelle;
using LibreriaContabilita.Model;
using LibreriaMagazzino.Model;
using Microsoft.Data.SqlClient;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Concurrent;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Net.Http.Headers;
using System.Windows;
using System.Windows.Controls;

namespace AcquisizioneFrontOffice.VVModel
{
	public partial class AcquisizioneFrontOfficeVVM : System.ComponentModel.INotifyPropertyChanged
	{
		/// <summary>
		/// START User Controls
		/// </summary>
		public UCAcquisizioneFrontOfficeContabilita UCAFOC;
		/// <summary>
		/// These user control references are public fields, not properties, so nothing is notified
		/// when they are assigned. Any code holding the view model can replace them, and bindings
		/// cannot observe them. Each one starts as null until some code assigns an instance.
		/// </summary>
		public UCAcquisizioneFrontOfficeMagazzino UCAFOM;
		public UCAcquisizioneFrontOfficeControlloMagazzino UCAFOCM;
		public UCAcquisizioneFrontOfficeRaccordi UCAFOR;
		public UCAcquisizioneFrontOfficeRaccordo UCAFORR;
		public UCAcquisizioneFrontOfficeRaccordoDocumenti UCAFORRD;
		public UCAcquisizioneFrontOfficeRaccordoMovimenti UCAFORRM;
		public UCAcquisizioneFrontOfficeIdCausale UCAFORRDIC;
		public UCAcquisizioneFrontOfficeRaccordoMovimentiIdArticolo UCAFORRMIA;
		public UCAcquisizioneFrontOfficeRaccordoMovimentiArticolo UCAFORRMA;
		public UCAcquisizioneFrontOfficeRaccordoMovimentiIdReparto UCAFORRMIR;
		public UCAcquisizioneFrontOfficeRaccordoMovimentiReparto UCAFORRMR;
		public UCAcquisizioneFrontOfficeRaccordoMovimentiIdRisorsa UCAFORRMIS;
		public UCAcquisizioneFrontOfficeRaccordoMovimentiRisorsa UCAFORRMS;
		public UCAcquisizioneFrontOfficeRaccordoMovimentiIdIncasso UCAFORRMII;
		public UCAcquisizioneFrontOfficeRaccordoMovimentiIncasso UCAFORRMI;
		public UCAcquisizioneFrontOfficeRaccordoMovimentiIdGruppo UCAFORRMIG;
		public UCAcquisizioneFrontOfficeRaccordoMovimentiGruppo UCAFORRMG;
		public UCAcquisizioneFrontOfficeRaccordoMovimentiCodiceIva UCAFORRMIV;
		public UCAcquisizioneFrontOfficeRaccordoMovimentiCodiceIvaSplitPayment UCAFORRMIVSP;
		public UCAcquisizioneFrontOfficeRaccordoMovimentiSottoconti UCAFORRMSOT;
		/// <summary>
		/// END
		/// </summary>

		// Provider
		private AcquisizioneFrontOfficeProvider provider;
		/// <summary>
		/// A Stack holds the user controls in last-in, first-out order, so the most recently pushed
		/// control is the first one returned by Pop or Peek. The field is public and starts as
		/// null, so it must be created before anything is pushed.
		/// </summary>
		public Stack<UserControl> ListaUC;

		/// <summary>
		/// Plain auto-property: assigning a new canvas later raises no PropertyChanged, so a
		/// binding made earlier keeps pointing at the old one.
		/// </summary>
		public Controlli.Canvas FrameGestione { get; set; }

		private double altezzapannello;

		/// <summary>
		/// The setter always stores the value and notifies. It does not compare with the old value,
		/// because OnPropertyChanged receives only the name, so assigning the same height twice
		/// still refreshes the bindings twice.
		/// </summary>
		public double AltezzaPannello
		{
			get { return altezzapannello; }
			set
			{
				altezzapannello = value;
				this.OnPropertyChanged("AltezzaPannello");
			}
		}

		private AcquisizioneFrontOffice.Model.Aziende aziendacorrente;
		/// <summary>
		/// Same notifying pattern as AltezzaPannello. The string passed to OnPropertyChanged must
		/// match the property name exactly, otherwise bindings to AziendaCorrente silently stop
		/// updating after a rename.
		/// </summary>
		public AcquisizioneFrontOffice.Model.Aziende AziendaCorrente
		{
			get { return aziendacorrente; }
			set
			{
				aziendacorrente = value;
				this.OnPropertyChanged("AziendaCorrente");
			}
		}

		private AcquisizioneFrontOffice.Model.Aziendeattivita attivitacorrente;
		/// <summary>
		/// The current activity is stored independently of AziendaCorrente. Nothing in this setter
		/// checks that the activity belongs to the current company or clears it when the company
		/// changes.
		/// </summary>
		public AcquisizioneFrontOffice.Model.Aziendeattivita AttivitaCorrente
		{
			get { return attivitacorrente; }
			set
			{
				attivitacorrente = value;
				this.OnPropertyChanged("AttivitaCorrente");
			}
		}

		private AcquisizioneFrontOffice.Model.Strutturericettive strutturacorrente;
		public AcquisizioneFrontOffice.Model.Strutturericettive StrutturaCorrente
		{
			get { return strutturacorrente; }
			set
			{
				strutturacorrente = value;
				this.OnPropertyChanged("StrutturaCorrente");
			}
		}

		private AcquisizioneFrontOffice.Model.Raccordihotel raccordocorrente;
		/// <summary>
		/// Current link record. RaccordoDocumentoCorrente and RaccordoMovimentoCorrente below are
		/// separate slots, and setting this one does not reset them.
		/// </summary>
		public AcquisizioneFrontOffice.Model.Raccordihotel RaccordoCorrente
		{
			get { return raccordocorrente; }
			set
			{
				raccordocorrente = value;
				this.OnPropertyChanged("RaccordoCorrente");
			}
		}

		private AcquisizioneFrontOffice.Model.Raccordihoteldocumenti raccordodocumentocorrente;
		/// <summary>
		/// Holds the same type as DocumentoCorrente further down. The two are separate fields, so
		/// assigning one leaves the other unchanged, and code must read the one it actually set.
		/// </summary>
		public AcquisizioneFrontOffice.Model.Raccordihoteldocumenti RaccordoDocumentoCorrente
		{
			get { return raccordodocumentocorrente; }
			set
			{
				raccordodocumentocorrente = value;
				this.OnPropertyChanged("RaccordoDocumentoCorrente");
			}
		}

		private AcquisizioneFrontOffice.Model.Raccordihotelmovimenti raccordomovimentocorrente;
		public AcquisizioneFrontOffice.Model.Raccordihotelmovimenti RaccordoMovimentoCorrente
		{
			get { return raccordomovimentocorrente; }
			set
			{
				raccordomovimentocorrente = value;
				this.OnPropertyChanged("RaccordoMovimentoCorrente");
			}
		}

		private LibreriaContabilita.Model.Causalicontabili causalecorrente;
		/// <summary>
		/// Current accounting causal, typed from LibreriaContabilita rather than this project's
		/// Model namespace. Because of that, values must come from lists such as
		/// ListaCausaliContabili.
		/// </summary>
		public LibreriaContabilita.Model.Causalicontabili CausaleCorrente
		{
			get { return causalecorrente; }
			set
			{
				causalecorrente = value;
				this.OnPropertyChanged("CausaleCorrente");
			}
		}

		private LibreriaContabilita.Model.Modellicontabili modellocorrente;
		/// <summary>
		/// Current accounting model. The six Modellicontabiliconti properties that follow (PA, CP,
		/// AC, IV, SC, Caparra) are separate slots, and none of them is derived from or cleared by
		/// this setter.
		/// </summary>
		public LibreriaContabilita.Model.Modellicontabili ModelloCorrente
		{
			get
			{
				return modellocorrente;
			}
			set
			{
				modellocorrente = value;
				this.OnPropertyChanged("ModelloCorrente");
			}
		}

		private LibreriaContabilita.Model.Modellicontabiliconti modellopa;
		/// <summary>
		/// One of six independent model-account slots, all of the same type. Each setter notifies
		/// only its own name, so a binding to ModelloPA is not refreshed when, for example,
		/// ModelloIV changes.
		/// </summary>
		public LibreriaContabilita.Model.Modellicontabiliconti ModelloPA
		{
			get { return modellopa; }
			set
			{
				modellopa = value;
				this.OnPropertyChanged("ModelloPA");
			}
		}

		private LibreriaContabilita.Model.Modellicontabiliconti modellocp;
		public LibreriaContabilita.Model.Modellicontabiliconti ModelloCP
		{
			get { return modellocp; }
			set
			{
				modellocp = value;
				this.OnPropertyChanged("ModelloCP");
			}
		}

		private LibreriaContabilita.Model.Modellicontabiliconti modelloac;
		public LibreriaContabilita.Model.Modellicontabiliconti ModelloAC
		{
			get { return modelloac; }
			set
			{
				modelloac = value;
				this.OnPropertyChanged("ModelloAC");
			}
		}

		private LibreriaContabilita.Model.Modellicontabiliconti modelloiv;
		public LibreriaContabilita.Model.Modellicontabiliconti ModelloIV
		{
			get { return modelloiv; }
			set
			{
				modelloiv = value;
				this.OnPropertyChanged("ModelloIV");
			}
		}

		private LibreriaContabilita.Model.Modellicontabiliconti modellosc;
		public LibreriaContabilita.Model.Modellicontabiliconti ModelloSC
		{
			get { return modellosc; }
			set
			{
				modellosc = value;
				this.OnPropertyChanged("ModelloSC");
			}
		}

		private LibreriaContabilita.Model.Modellicontabiliconti modellocaparra;
		/// <summary>
		/// Last of the model-account slots. Like the others, it is null until assigned, and its
		/// setter does not validate the value.
		/// </summary>
		public LibreriaContabilita.Model.Modellicontabiliconti ModelloCaparra
		{
			get { return modellocaparra; }
			set
			{
				modellocaparra = value;
				this.OnPropertyChanged("ModelloCaparra");
			}
		}

		/// <summary>
		/// Auto-property with no change notification, unlike the neighbouring properties. Replacing
		/// the object does not update bindings that already read it.
		/// </summary>
		public LibreriaMagazzino.Model.Dgmagazzino DGMagazzino { get; set; }

		private Visibility swcontabilita;
		/// <summary>
		/// These switches are typed as System.Windows.Visibility instead of bool, so they bind
		/// straight to a control's Visibility with no converter. The default value of that enum is
		/// Visible, so every switch starts visible until something sets Hidden or Collapsed.
		/// </summary>
		public Visibility swContabilita
		{
			get
			{
				return swcontabilita;
			}
			set
			{
				swcontabilita = value;
				this.OnPropertyChanged("swContabilita");
			}
		}

		private Visibility swmagazzino;
		public Visibility swMagazzino
		{
			get
			{
				return swmagazzino;
			}
			set
			{
				swmagazzino = value;
				this.OnPropertyChanged("swMagazzino");
			}
		}

		private Visibility swmagazzinomovimenti;
		public Visibility swMagazzinoMovimenti
		{
			get
			{
				return swmagazzinomovimenti;
			}
			set
			{
				swmagazzinomovimenti = value;
				this.OnPropertyChanged("swMagazzinoMovimenti");
			}
		}

		private Visibility swcontabilitamovimenti;
		public Visibility swContabilitaMovimenti
		{
			get
			{
				return swcontabilitamovimenti;
			}
			set
			{
				swcontabilitamovimenti = value;
				this.OnPropertyChanged("swContabilitaMovimenti");
			}
		}

		private Visibility swteamsystem;
		/// <summary>
		/// Same Visibility pattern as swContabilita. Its initial state is likewise Visible because
		/// the backing field is never initialised here.
		/// </summary>
		public Visibility swTeamSystem
		{
			get
			{
				return swteamsystem;
			}
			set
			{
				swteamsystem = value;
				this.OnPropertyChanged("swTeamSystem");
			}
		}

		private Visibility swdatiteamsystem;
		public Visibility swDatiTeamSystem
		{
			get
			{
				return swdatiteamsystem;
			}
			set
			{
				swdatiteamsystem = value;
				this.OnPropertyChanged("swDatiTeamSystem");
			}
		}

		private Visibility swteamsystemcontab;
		public Visibility swTeamSystemContab
		{
			get
			{
				return swteamsystemcontab;
			}
			set
			{
				swteamsystemcontab = value;
				this.OnPropertyChanged("swTeamSystemContab");
			}
		}

		private Visibility swdatibp;
		public Visibility swDatiBP
		{
			get
			{
				return swdatibp;
			}
			set
			{
				swdatibp = value;
				this.OnPropertyChanged("swDatiBP");
			}
		}

		private Visibility swsigla;
		/// <summary>
		/// Visibility switch following the same store-then-notify pattern. The name passed to
		/// OnPropertyChanged keeps the lowercase "sw" prefix, so it must match the property
		/// exactly.
		/// </summary>
		public Visibility swSigla
		{
			get
			{
				return swsigla;
			}
			set
			{
				swsigla = value;
				this.OnPropertyChanged("swSigla");
			}
		}

		private Visibility swtiporicavo;
		public Visibility swTipoRicavo
		{
			get
			{
				return swtiporicavo;
			}
			set
			{
				swtiporicavo = value;
				this.OnPropertyChanged("swTipoRicavo");
			}
		}

		private bool swokesporta;
		/// <summary>
		/// Boolean flags, unlike the Visibility switches above. They default to false, so anything
		/// bound to swOkEsporta, swEsclusione or swButton starts in the false state.
		/// </summary>
		public bool swOkEsporta
		{
			get
			{
				return swokesporta;
			}
			set
			{
				swokesporta = value;
				this.OnPropertyChanged("swOkEsporta");
			}
		}

		private bool swesclusione;

		public bool swEsclusione
		{
			get { return swesclusione; }
			set
			{
				swesclusione = value;
				this.OnPropertyChanged("swEsclusione");
			}
		}

		private bool swbutton;
		public bool swButton
		{
			get { return swbutton; }
			set
			{
				swbutton = value;
				this.OnPropertyChanged("swButton");
			}
		}

		/// <summary>
		/// The backing field for ListaRaccordi is declared here, while the fields for
		/// ListaRaccordiMovimenti, ListaDocumentiMagazzino and ElencoServizi are declared near the
		/// end of the class. Field order does not affect access in C#, so all of them are reachable
		/// from every member.
		/// </summary>
		private ObservableCollection<AcquisizioneFrontOffice.Model.Raccordihotel> listaraccordi;
		/// <summary>
		/// Auto-properties: the UI sees items added to or removed from these ObservableCollections,
		/// but assigning a new collection raises no PropertyChanged. A bound list then keeps
		/// showing the old instance.
		/// </summary>
		public ObservableCollection<AcquisizioneFrontOffice.Model.Strutturericettive> ListaStrutture { get; set; }
		public ObservableCollection<AcquisizioneFrontOffice.Model.Aziendeappaltocommessa> ListaCommesse { get; set; }
		public ObservableCollection<AcquisizioneFrontOffice.Model.Aziendecantieri> ListaCantieri { get; set; }
		public ObservableCollection<AcquisizioneFrontOffice.Model.Centricosto> ListaCentriCosto { get; set; }

		/// <summary>
		/// Unlike ListaStrutture, reassigning ListaRaccordi notifies, so a whole new collection can
		/// be swapped in and bound controls follow.
		/// </summary>
		public ObservableCollection<AcquisizioneFrontOffice.Model.Raccordihotel> ListaRaccordi
		{
			get { return listaraccordi; }
			set
			{
				listaraccordi = value;
				this.OnPropertyChanged("ListaRaccordi");
			}
		}

		/// <summary>
		/// Backed by listadocumentimagazzino, which is declared near the end of the class. The
		/// value is null until first assigned.
		/// </summary>
		public ObservableCollection<LibreriaMagazzino.Model.Documentimagazzino> ListaDocumentiMagazzino
		{
			get { return listadocumentimagazzino; }
			set
			{
				listadocumentimagazzino = value;
				this.OnPropertyChanged("ListaDocumentiMagazzino");
			}
		}

		public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaDocumentiHtl { get; set; }
		public ObservableCollection<LibreriaContabilita.Model.Causalicontabili> ListaCausaliContabili { get; set; }
		public ObservableCollection<LibreriaContabilita.Model.Codiciiva> ListaCodiciIva { get; set; }
		public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoMovimento { get; set; }
		/// <summary>
		/// Backed by listaraccordimovimenti, declared further down. Reassigning the collection
		/// notifies bindings under the name ListaRaccordiMovimenti.
		/// </summary>
		public ObservableCollection<AcquisizioneFrontOffice.Model.Raccordihotelmovimenti> ListaRaccordiMovimenti
		{
			get { return listaraccordimovimenti; }
			set
			{
				listaraccordimovimenti = value;
				this.OnPropertyChanged("ListaRaccordiMovimenti");
			}
		}
		/// <summary>
		/// Backed by elencoservizi. Its items are LibreriaMagazzino articles rather than a type
		/// from this project's Model namespace.
		/// </summary>
		public ObservableCollection<LibreriaMagazzino.Model.Articoli> ElencoServizi
		{
			get
			{
				return elencoservizi;
			}
			set
			{
				elencoservizi = value;
				this.OnPropertyChanged("ElencoServizi");
			}
		}
		public ObservableCollection<AcquisizioneFrontOffice.Model.SettoriAttivita> ListaSettoriAttivita { get; set; }
		public ObservableCollection<GestioneAnagrafica.Model.ClientiFornitori> ListaClientiFornitori { get; set; }
		public ObservableCollection<LibreriaContabilita.Model.Pianoconti> ListaSottoconti { get; set; }
		public ObservableCollection<AcquisizioneFrontOffice.Model.Reparti> ListaReparti { get; set; }
		public ObservableCollection<AcquisizioneFrontOffice.Model.Serviziquote> ListaQuote { get; set; }
		public ObservableCollection<LibreriaMagazzino.Model.Deposito> ListaDepositi { get; set; }
		public ObservableCollection<LibreriaMagazzino.Model.GruppiMerceologici> ListaGruppiMerceologici { get; set; }
		public ObservableCollection<AcquisizioneFrontOffice.Model.Tipiincassi> ListaTipiIncassi { get; set; }
		public ObservableCollection<AcquisizioneFrontOffice.Model.Risorse> ListaRisorse { get; set; }
		/// <summary>
		/// Shares its element type with ListaRisorse but is a separate collection. Filling one does
		/// not fill the other.
		/// </summary>
		public ObservableCollection<AcquisizioneFrontOffice.Model.Risorse> ListaCamere { get; set; }
		public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTracciati { get; set; }
		public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoRicavo { get; set; }
		public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoPasti { get; set; }

		/// <summary>
		/// Single object, not a collection, exposed as an auto-property. Replacing it does not
		/// notify bindings.
		/// </summary>
		public AcquisizioneFrontOffice.Model.Obvitix ObviTix { get; set; }

		private string tipomovimentofiltro;
		/// <summary>
		/// A string filter value that is null until assigned. Code reading it must handle null as
		/// well as empty.
		/// </summary>
		public string TipoMovimentoFiltro
		{
			get
			{
				return tipomovimentofiltro;
			}
			set
			{
				tipomovimentofiltro = value;
				this.OnPropertyChanged("TipoMovimentoFiltro");
			}
		}

		private ObservableCollection<LibreriaMagazzino.Model.Articoliunitamisure> listaunitamisure;
		public ObservableCollection<LibreriaMagazzino.Model.Articoliunitamisure> ListaUnitaMisure
		{
			get { return listaunitamisure; }
			set { listaunitamisure = value; OnPropertyChanged("ListaUnitaMisure"); }
		}

		private DateTime datapassaggio;
		/// <summary>
		/// DataPassaggio is a non-nullable DateTime, so before any assignment it holds
		/// DateTime.MinValue rather than null. DataInizioControllo and DataFineControllo below are
		/// nullable, so their unset state is null.
		/// </summary>
		public DateTime DataPassaggio
		{
			get { return datapassaggio; }
			set { datapassaggio = value; OnPropertyChanged("DataPassaggio"); }
		}

		private string percorsofile;
		/// <summary>
		/// A file path held as a plain string. The setter does no checking, so an empty, relative
		/// or nonexistent path is stored as given.
		/// </summary>
		public string PercorsoFile
		{
			get { return percorsofile; }
			set { percorsofile = value; OnPropertyChanged("PercorsoFile"); }
		}

		private string erroriesporta;
		/// <summary>
		/// Text that collects export errors. Each assignment replaces the whole string and
		/// notifies, so appending requires reading the old value first.
		/// </summary>
		public string ErroriEsporta
		{
			get { return erroriesporta; }
			set { erroriesporta = value; OnPropertyChanged("ErroriEsporta"); }
		}

		private ObservableCollection<AcquisizioneFrontOffice.Model.Cassa> listacassa;
		/// <summary>
		/// ListaCassa and ListaAddebiti hold source rows, while ListaCassaEsporta and
		/// ListaAddebitiEsporta below hold rows of the separate export types CassaEsporta and
		/// AddebitiEsporta.
		/// </summary>
		public ObservableCollection<AcquisizioneFrontOffice.Model.Cassa> ListaCassa
		{
			get
			{
				return listacassa;
			}
			set
			{
				listacassa = value;
				this.OnPropertyChanged("ListaCassa");
			}
		}

		private ObservableCollection<AcquisizioneFrontOffice.Model.Addebiti> listaaddebiti;
		public ObservableCollection<AcquisizioneFrontOffice.Model.Addebiti> ListaAddebiti
		{
			get
			{
				return listaaddebiti;
			}
			set
			{
				listaaddebiti = value;
				this.OnPropertyChanged("ListaAddebiti");
			}
		}

		private ObservableCollection<AcquisizioneFrontOffice.Model.CassaEsporta> listacassaesporta;
		/// <summary>
		/// The setter is written on one line, but it still assigns first and then notifies, keeping
		/// the same order as the other properties.
		/// </summary>
		public ObservableCollection<AcquisizioneFrontOffice.Model.CassaEsporta> ListaCassaEsporta
		{
			get { return listacassaesporta; }
			set
			{
				listacassaesporta = value; OnPropertyChanged("ListaCassaEsporta");
			}
		}


		private ObservableCollection<AcquisizioneFrontOffice.Model.AddebitiEsporta> listaaddebitiesporta;
		public ObservableCollection<AcquisizioneFrontOffice.Model.AddebitiEsporta> ListaAddebitiEsporta
		{
			get { return listaaddebitiesporta; }
			set { listaaddebitiesporta = value; OnPropertyChanged("ListaAddebitiEsporta"); }
		}

		private bool swesci;
		/// <summary>
		/// A plain bool flag that notifies on change and starts as false.
		/// </summary>
		public bool swEsci
		{
			get { return swesci; }
			set { swesci = value; OnPropertyChanged("swEsci"); }
		}

		private string tempoesecuzione;
		/// <summary>
		/// Execution time is stored as a string, not a TimeSpan, so any formatting has to happen
		/// before assignment.
		/// </summary>
		public string TempoEsecuzione
		{
			get
			{
				return tempoesecuzione;
			}
			set
			{
				tempoesecuzione = value;
				this.OnPropertyChanged("TempoEsecuzione");
			}
		}

		private string tipooperazione;
		public string TipoOperazione
		{
			get
			{
				return tipooperazione;
			}
			set
			{
				tipooperazione = value;
				this.OnPropertyChanged("TipoOperazione");
			}
		}

		private AcquisizioneFrontOffice.Model.CassaEsporta esportacorrente;
		/// <summary>
		/// Holds one CassaEsporta row. ImportaCorrenteMagazzino below is typed as AddebitiEsporta,
		/// so each current-item slot matches the element type of one export list.
		/// </summary>
		public AcquisizioneFrontOffice.Model.CassaEsporta EsportaCorrente
		{
			get { return esportacorrente; }
			set { esportacorrente = value; OnPropertyChanged("EsportaCorrente"); }
		}

		private AcquisizioneFrontOffice.Model.AddebitiEsporta importacorrentemagazzino;
		public AcquisizioneFrontOffice.Model.AddebitiEsporta ImportaCorrenteMagazzino
		{
			get { return importacorrentemagazzino; }
			set { importacorrentemagazzino = value; OnPropertyChanged("ImportaCorrenteMagazzino"); }
		}

		private AcquisizioneFrontOffice.Model.Clifor cliforcorrente;
		/// <summary>
		/// CliforCorrente and AnagraficaCorrente use this project's Model types, not
		/// GestioneAnagrafica.Model.ClientiFornitori, which is the element type of
		/// ListaClientiFornitori.
		/// </summary>
		public AcquisizioneFrontOffice.Model.Clifor CliforCorrente
		{
			get
			{
				return cliforcorrente;
			}
			set
			{
				cliforcorrente = value;
				this.OnPropertyChanged("CliforCorrente");
			}
		}

		private AcquisizioneFrontOffice.Model.Anagrafica anagraficacorrente;
		public AcquisizioneFrontOffice.Model.Anagrafica AnagraficaCorrente
		{
			get
			{
				return anagraficacorrente;
			}
			set
			{
				anagraficacorrente = value;
				this.OnPropertyChanged("AnagraficaCorrente");
			}
		}

		private AcquisizioneFrontOffice.Model.Raccordihoteldocumenti documentocorrente;
		/// <summary>
		/// Independent of RaccordoDocumentoCorrente even though both hold Raccordihoteldocumenti.
		/// Changing either one raises only its own property name.
		/// </summary>
		public AcquisizioneFrontOffice.Model.Raccordihoteldocumenti DocumentoCorrente
		{
			get { return documentocorrente; }
			set { documentocorrente = value; OnPropertyChanged("DocumentoCorrente"); }
		}

		private AcquisizioneFrontOffice.Model.Cassa cassacorrente;
		public AcquisizioneFrontOffice.Model.Cassa CassaCorrente
		{
			get
			{
				return cassacorrente;
			}
			set
			{
				cassacorrente = value;
				this.OnPropertyChanged("CassaCorrente");
			}
		}

		private AcquisizioneFrontOffice.Model.Addebiti addebitocorrente;
		public AcquisizioneFrontOffice.Model.Addebiti AddebitoCorrente
		{
			get
			{
				return addebitocorrente;
			}
			set
			{
				addebitocorrente = value;
				this.OnPropertyChanged("AddebitoCorrente");
			}
		}

		private LibreriaContabilita.Model.Primanota primanotacorrente;
		/// <summary>
		/// Current journal entry, typed from LibreriaContabilita. It is separate from the ListaPN
		/// collection declared further down.
		/// </summary>
		public LibreriaContabilita.Model.Primanota PrimaNotaCorrente
		{
			get { return primanotacorrente; }
			set
			{
				primanotacorrente = value;
				this.OnPropertyChanged("PrimaNotaCorrente");
			}
		}

		private string segnopartita;

		/// <summary>
		/// The sign of the entry and of its counter-entry are free-form strings. The setters impose
		/// no allowed values, so whatever is assigned is stored.
		/// </summary>
		public string SegnoPartita
		{
			get { return segnopartita; }
			set
			{
				segnopartita = value;
				this.OnPropertyChanged("SegnoPartita");
			}
		}

		private string segnocontropartita;

		public string SegnoControPartita
		{
			get { return segnocontropartita; }
			set
			{
				segnocontropartita = value;
				this.OnPropertyChanged("SegnoControPartita");
			}
		}

		/// <summary>
		/// An int auto-property starting at 0, with no notification. Incrementing it does not
		/// update any binding.
		/// </summary>
		public int ProgressivoPN { get; set; }
		/// <summary>
		/// A collection of plain int values, an auto-property that is null until assigned.
		/// </summary>
		public ObservableCollection<int> ListaClientiBP { get; set; }

		private string nomefile;
		public string NomeFile
		{
			get { return nomefile; }
			set
			{
				nomefile = value;
				OnPropertyChanged("NomeFile");
			}
		}

		/// <summary>
		/// Non-nullable with no notification, so it reads DateTime.MinValue until set, and later
		/// changes are not seen by bindings.
		/// </summary>
		public DateTime DataAcquisizione { get; set; }

		/// <summary>
		/// Backing fields for ListaRaccordiMovimenti, ListaDocumentiMagazzino and ElencoServizi,
		/// declared after the properties that use them.
		/// </summary>
		private ObservableCollection<AcquisizioneFrontOffice.Model.Raccordihotelmovimenti> listaraccordimovimenti;
		private ObservableCollection<LibreriaMagazzino.Model.Documentimagazzino> listadocumentimagazzino;
		private ObservableCollection<LibreriaMagazzino.Model.Articoli> elencoservizi;

		/// <summary>
		/// Unlike the other sw flags, this is an auto-property, so setting it raises no
		/// PropertyChanged.
		/// </summary>
		public bool swComanda { get; set; }

		private DateTime? datainiziocontrollo;
		/// <summary>
		/// Nullable bound of the control range. A null value means the date was never set, which is
		/// distinct from DateTime.MinValue.
		/// </summary>
		public DateTime? DataInizioControllo
		{
			get { return datainiziocontrollo; }
			set { datainiziocontrollo = value; OnPropertyChanged("DataInizioControllo"); }
		}

		private DateTime? datafinecontrollo;
		public DateTime? DataFineControllo
		{
			get { return datafinecontrollo; }
			set { datafinecontrollo = value; OnPropertyChanged("DataFineControllo"); }
		}

		/// <summary>
		/// Plain string codes with no notification, null until assigned.
		/// </summary>
		public string CodiceAppalto { get; set; }
		public string CodiceCantiere { get; set; }
		public string CodiceCentroCosto { get; set; }

		/// <summary>
		/// Auto-property collection of LibreriaContabilita journal entries. Only changes to its
		/// items are observable, not reassignment of the collection.
		/// </summary>
		public ObservableCollection<LibreriaContabilita.Model.Primanota> ListaPN { get; set; }

		/// <summary>
		/// The commands have private setters, so only code inside this class can assign them.
		/// Because they do not notify, they must be assigned before any binding reads them, or the
		/// bound control keeps the earlier value.
		/// </summary>
		public DelegateCommand AggiornaRaccordoCommand { get; private set; }
		public DelegateCommand CancellaRaccordoCommand { get; private set; }
		public DelegateCommand DuplicaRaccordoCommand { get; private set; }
		public DelegateCommand AggiornaDocumentoCommand { get; private set; }
		public DelegateCommand CancellaDocumentoCommand { get; private set; }
		public DelegateCommand AggiornaMovimentoCommand { get; private set; }
		public DelegateCommand CancellaMovimentoCommand { get; private set; }
		public DelegateCommand EsportaContabilitaCommand { get; private set; }
		public DelegateCommand ImportaContabilitaCommand { get; private set; }
		public DelegateCommand AcquisizioneContabilitaCommand { get; private set; }
		public DelegateCommand TuttiContabilitaCommand { get; private set; }
		public DelegateCommand EsportaMagazzinoCommand { get; private set; }
		public DelegateCommand ImportaMagazzinoCommand { get; private set; }
		public DelegateCommand AcquisizioneMagazzinoCommand { get; private set; }
		public DelegateCommand CtrMagazzinoCommand { get; private set; }

		/// <summary>
		/// The INotifyPropertyChanged event that bound WPF controls subscribe to. It is null while
		/// there are no subscribers.
		/// </summary>
		public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
	}
}
