/*
 * Manages agent commissions for a WPF front end. The constructor loads the company, agents,
 * customers and the sales document types that carry commissions. Page methods then push user
 * controls onto ListaUC, all bound to this same instance. The action methods read the filters the
 * pages set, call ProvvigioniProvider, and replace the bound collections so PropertyChanged
 * refreshes the views. Recalculation and printing run on BackgroundWorker threads. Printing builds
 * its rows in InizioStampa through PreparaRigo and SommaValore, and FineStampa then picks an RDLC
 * layout and shows it. Invoice linking keeps PartitaCorrente.Residuo, each commission's
 * ImportoFtAgente and ListaFtAgente in step with the provider's stored links.
 */
using System;
using System.Collections.Generic;
using Provvigioni.Model;
using System.ComponentModel;
using Provvigioni.DataAccess;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using Libreria;
using System.Windows.Controls;
using LibreriaMagazzino.Model;
using GestioneAnagrafica.DataAccess;
using Libreria.GestioneTabelle;
using GestioneAnagrafica.Model;
using Main;
using System.Reflection;
using Agenti = LibreriaMagazzino.Model.Agenti;

namespace Provvigioni.VVModel
{
    /// <summary>
    /// Properties with a backing field raise PropertyChanged with their own name when set. The
    /// auto-properties, such as ListaAgenti, ListaClienti and ElencoAgenti, raise nothing, so
    /// bindings to them only see the values set in the constructor.
    /// </summary>
    public class ProvvigioniVVM: INotifyPropertyChanged
    {
        /// <summary>
        /// Navigation stack handed to InfoPage on every page change. It is never assigned in this
        /// class, so the host must set it before any VediPage or ChiudiPagina call.
        /// </summary>
        public Stack<UserControl> ListaUC;

		/// <summary>
		/// Set once in the constructor. Every read and write of commissions, budgets, agent
		/// invoices, collections and agent changes goes through it.
		/// </summary>
		private ProvvigioniProvider provider;

		public event PropertyChangedEventHandler PropertyChanged;

		/// <summary>
		/// Loaded in the constructor from InfoGlobali.IdAziendaCorrente. Its EsercizioCorrente sets
		/// the default print period, and its name and address head every report.
		/// </summary>
		public GestioneAnagrafica.Model.Aziende AziendaCorrente { get; set; }

		/// <summary>
		/// Agents as Model.ListaAgenti, looked up by Id or by Codice in the print code. First
		/// throws when an agent's code or id is missing from this list.
		/// </summary>
		public ObservableCollection<Model.ListaAgenti> ListaAgenti { get; set; }
		/// <summary>
		/// Customers looked up by Id for movements and report rows. A commission whose IdCliente is
		/// not here makes PreparaRigo throw.
		/// </summary>
		public ObservableCollection<Model.Clienti> ListaClienti { get; set; }
		/// <summary>
		/// Holds only document types flagged for commission calculation with TipoRichiesta "C".
		/// Every lookup of a movement's document type uses First on this filtered list, so a
		/// movement of any other type throws.
		/// </summary>
		public ObservableCollection<Documentimagazzino> ListaDocumentiMagazzino { get; set; }
        /// <summary>
        /// Agents in the LibreriaMagazzino model. They are passed to clcProvvigioni whenever
        /// commissions are computed.
        /// </summary>
        public ObservableCollection<Agenti> ElencoAgenti { get; set; }

		/// <summary>
		/// Commission rows from the last VisualizzaProvvigioni. InputProvvigione,
		/// InputProvvigioneArticolo and BloccoProvvigione edit rows of this list in place before
		/// saving them.
		/// </summary>
		private ObservableCollection<Model.ElencoProvvigioni> elencoprovvigioni;
		public ObservableCollection<Model.ElencoProvvigioni> ElencoProvvigioni
		{
			get { return elencoprovvigioni; }

			set
			{
				elencoprovvigioni = value;
				OnPropertyChanged("ElencoProvvigioni");

			}
		}

		/// <summary>
		/// Print types offered to the user. Codice is the value stored in TipoStampa, and every
		/// print branch switches on it.
		/// </summary>
		public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoStampa { get; set; }

		/// <summary>
		/// Agent filter and selected agent. Null means all agents and becomes id 0 for the
		/// provider. The budget, agent-invoice and agent-change methods dereference it without a
		/// null check, so an agent must be chosen first.
		/// </summary>
		private ListaAgenti agentecorrente;
		public ListaAgenti AgenteCorrente
		{
			get { return agentecorrente; }

			set
			{
				agentecorrente = value;
				OnPropertyChanged("AgenteCorrente");

			}
		}

		/// <summary>
		/// Target agent for CambioAgente. VediPageCambioAgente resets it to a new empty instance.
		/// </summary>
		private Model.ListaAgenti agentenuovo;
		public Model.ListaAgenti AgenteNuovo
		{
			get { return agentenuovo; }

			set
			{
				agentenuovo = value;
				OnPropertyChanged("AgenteNuovo");

			}
		}

		/// <summary>
		/// Customer filter. Null becomes id 0. In Stampa a null customer opens the
		/// customer/supplier filter dialog, except for the comparative print.
		/// </summary>
		private Model.Clienti clientecorrente;
		public Model.Clienti ClienteCorrente
		{
			get { return clientecorrente; }

			set
			{
				clientecorrente = value;
				OnPropertyChanged("ClienteCorrente");

			}
		}

		/// <summary>
		/// Document-type filter for viewing and recalculating. Null becomes id 0.
		/// </summary>
		private Documentimagazzino documentomagazzinocorrente;
		public Documentimagazzino DocumentoMagazzinoCorrente
		{
			get { return documentomagazzinocorrente; }

			set
			{
				documentomagazzinocorrente = value;
				OnPropertyChanged("DocumentoMagazzinoCorrente");

			}
		}

		/// <summary>
		/// Start of the view and recalculation period. Null is passed to the provider unchanged.
		/// </summary>
		private DateTime? dalladataFiltro;
		public DateTime? DallaDataFiltro
		{
			get { return dalladataFiltro; }

			set
			{
				dalladataFiltro = value;
				OnPropertyChanged("DallaDataFiltro");

			}
		}

		/// <summary>
		/// End of the view and recalculation period. Null is passed to the provider unchanged.
		/// </summary>
		private DateTime? alladataFiltro;
		public DateTime? AllaDataFiltro
		{
			get { return alladataFiltro; }

			set
			{
				alladataFiltro = value;
				OnPropertyChanged("AllaDataFiltro");

			}
		}

		/// <summary>
		/// Movement shown on the movement pages. It is loaded with its article lines and its
		/// net-to-pay amount, and InputProvvigioneArticolo edits its lines.
		/// </summary>
		private Movimentimagazzino movimento;
		public Movimentimagazzino Movimento
		{
			get { return movimento; }

			set
			{
				movimento = value;
				OnPropertyChanged("Movimento");

			}
		}

		/// <summary>
		/// Customer of Movement, taken from ListaClienti by the movement's IdClifor.
		/// </summary>
		private Model.Clienti clientemovimento;
		public Model.Clienti ClienteMovimento
		{
			get { return clientemovimento; }

			set
			{
				clientemovimento = value;
				OnPropertyChanged("ClienteMovimento");

			}
		}

		/// <summary>
		/// Document type of Movement. The constructor sets it to an empty instance so bindings
		/// never see null before a movement is loaded.
		/// </summary>
		private Documentimagazzino documentomagazzino;
		public Documentimagazzino DocumentoMagazzino
		{
			get { return documentomagazzino; }

			set
			{
				documentomagazzino = value;
				OnPropertyChanged("DocumentoMagazzino");

			}
		}

		/// <summary>
		/// When true, background recalculation also recomputes movements that already have
		/// commission rows. VediPageRicalcolo resets it to false each time the page opens.
		/// </summary>
		private bool swcalcoloeffettuato;
		public bool swCalcoloEffettuato
		{
			get { return swcalcoloeffettuato; }

			set
			{
				swcalcoloeffettuato = value;
				OnPropertyChanged("swCalcoloEffettuato");

			}
		}

		/// <summary>
		/// Set from the worker thread for each movement the recalculation reaches, together with
		/// NumeroDocumento and CausaleDocumento. They reflect the movement currently being
		/// processed.
		/// </summary>
		private DateTime datadocumento;
		public DateTime DataDocumento
		{
			get { return datadocumento; }

			set
			{
				datadocumento = value;
				OnPropertyChanged("DataDocumento");

			}
		}

		private string numerodocumento;
		public string NumeroDocumento
		{
			get { return numerodocumento; }

			set
			{
				numerodocumento = value;
				OnPropertyChanged("NumeroDocumento");

			}
		}

		private string causaledocumento;
		public string CausaleDocumento
		{
			get { return causaledocumento; }

			set
			{
				causaledocumento = value;
				OnPropertyChanged("CausaleDocumento");

			}
		}

		/// <summary>
		/// Budget year. VediPageBudget sets it to the current calendar year. A value of 0 makes
		/// LeggiBudget do nothing.
		/// </summary>
		private int eserciziobudget;
		public int EsercizioBudget
		{
			get { return eserciziobudget; }

			set
			{
				eserciziobudget = value;
				OnPropertyChanged("EsercizioBudget");

			}
		}

		/// <summary>
		/// Budget rows for one agent and year, one per Mese. Mese 13 is the yearly total row that
		/// BudgetAP fills. BudgetAP and InputBudget look rows up with First, so every month they
		/// touch must already be present.
		/// </summary>
		private ObservableCollection<Agentibudget> listabudget;
		public ObservableCollection<Agentibudget> ListaBudget
		{
			get { return listabudget; }

			set
			{
				listabudget = value;
				OnPropertyChanged("ListaBudget");

			}
		}

		/// <summary>
		/// When true, VisualizzaFattureAgente keeps only invoices with a non-zero Residuo.
		/// </summary>
		private bool swfatturenocollegate;
		public bool swFattureNocollegate
		{
			get { return swfatturenocollegate; }

			set
			{
				swfatturenocollegate = value;
				OnPropertyChanged("swFattureNocollegate");

			}
		}

		/// <summary>
		/// The agent's own invoices (Partite) read by LeggiFattureAgente. The print summary reloads
		/// this list for each agent it processes.
		/// </summary>
		private ObservableCollection<Partite> elencofatture;

		public ObservableCollection<Partite> ElencoFatture
		{
			get { return elencofatture; }

			set
			{
				elencofatture = value;
				OnPropertyChanged("ElencoFatture");

			}
		}

		/// <summary>
		/// Commissions that can be linked to PartitaCorrente. CollegaTotale and SbloccoCollegamento
		/// iterate over this list.
		/// </summary>
		private ObservableCollection<ElencoProvvigioni> elencoftprovvigioni;

		public ObservableCollection<ElencoProvvigioni> ElencoFtProvvigioni
		{
			get { return elencoftprovvigioni; }

			set
			{
				elencoftprovvigioni = value;
				OnPropertyChanged("ElencoFtProvvigioni");

			}
		}

		/// <summary>
		/// Agent invoice currently being linked. Its Residuo is adjusted in memory every time a
		/// link is added or removed.
		/// </summary>
		private Partite partitacorrente;
		public Partite PartitaCorrente
		{
			get { return partitacorrente; }

			set
			{
				partitacorrente = value;
				OnPropertyChanged("PartitaCorrente");

			}
		}

		/// <summary>
		/// Start of the print period. CambioAgente also uses it. The comparative print uses only
		/// its year and reads .Value, so it must be set for that type.
		/// </summary>
		private DateTime? dalladatastampa;
		public DateTime? DallaDataStampa
		{
			get { return dalladatastampa; }

			set
			{
				dalladatastampa = value;
				OnPropertyChanged("DallaDataStampa");

			}
		}

		/// <summary>
		/// End of the print period. The comparative print ignores it.
		/// </summary>
		private DateTime? alladatastampa;
		public DateTime? AllaDataStampa
		{
			get { return alladatastampa; }

			set
			{
				alladatastampa = value;
				OnPropertyChanged("AllaDataStampa");

			}
		}

		/// <summary>
		/// When set, the agent summary includes agent invoices dated on or after it, regardless of
		/// the print period.
		/// </summary>
		private DateTime? datafatturaagente;
		public DateTime? DataFatturaAgente
		{
			get { return datafatturaagente; }

			set
			{
				datafatturaagente = value;
				OnPropertyChanged("DataFatturaAgente");

			}
		}

		/// <summary>
		/// One of the codes in ListaTipoStampa. VediPageStampa defaults it to "D".
		/// </summary>
		private string tipostampa;
		public string TipoStampa
		{
			get { return tipostampa; }

			set
			{
				tipostampa = value;
				OnPropertyChanged("TipoStampa");

			}
		}

		/// <summary>
		/// Together with swSoloFtSaldateParziale, filters PreparaRigo rows by the payment state of
		/// the customer's open item.
		/// </summary>
		private bool swsoloftsaldate;
		public bool swSoloFtSaldate
		{
			get { return swsoloftsaldate; }

			set
			{
				swsoloftsaldate = value;
				OnPropertyChanged("swSoloFtSaldate");

			}
		}

		private bool swsoloftsaldateparziale;
		public bool swSoloFtSaldateParziale
		{
			get { return swsoloftsaldateparziale; }

			set
			{
				swsoloftsaldateparziale = value;
				OnPropertyChanged("swSoloFtSaldateParziale");

			}
		}

		/// <summary>
		/// Adds the per-agent invoice summary to the print. InizioStampa clears it for types R and
		/// A.
		/// </summary>
		private bool swriepilogoftagente;
		public bool swRiepilogoFtAgente
		{
			get { return swriepilogoftagente; }

			set
			{
				swriepilogoftagente = value;
				OnPropertyChanged("swRiepilogoFtAgente");

			}
		}

		/// <summary>
		/// When true, a commission fully matched by agent invoices is left out, and the others
		/// print net of the invoiced amount.
		/// </summary>
		private bool swescludiftagente;
		public bool swEscludiFtAgente
		{
			get { return swescludiftagente; }

			set
			{
				swescludiftagente = value;
				OnPropertyChanged("swEscludiFtAgente");

			}
		}

		/// <summary>
		/// Reset to a new instance on every Stampa, then replaced by the dialog result when the
		/// dialog is shown.
		/// </summary>
		private FiltroClientiFornitori filtriclifor;
		public FiltroClientiFornitori FiltriClifor
		{
			get { return filtriclifor; }

			set
			{
				filtriclifor = value;
				OnPropertyChanged("FiltriClifor");

			}
		}

		/// <summary>
		/// Progress log. InizioStampa clears it and then appends one line per phase.
		/// </summary>
		private string stampamessaggi;
		public string StampaMessaggi
		{
			get { return stampamessaggi; }

			set
			{
				stampamessaggi = value;
				OnPropertyChanged("StampaMessaggi");

			}
		}

		/// <summary>
		/// Main report data set. InizioStampa rebuilds it and PreparaRigo fills it.
		/// </summary>
		private ObservableCollection<Provvigioni.Model.ProvvigioniStampa> elencoprovvigionistampa;
		public ObservableCollection<Provvigioni.Model.ProvvigioniStampa> ElencoProvvigioniStampa
		{
			get { return elencoprovvigionistampa; }

			set
			{
				elencoprovvigionistampa = value;
				OnPropertyChanged("ElencoProvvigioniStampa");

			}
		}

		/// <summary>
		/// Agent-invoice summary data set. It is filled only when swRiepilogoFtAgente is on.
		/// </summary>
		private ObservableCollection<Provvigioni.Model.FattureAgente> elencofattureagente;
		public ObservableCollection<Provvigioni.Model.FattureAgente> ElencoFattureAgente
		{
			get { return elencofattureagente; }

			set
			{
				elencofattureagente = value;
				OnPropertyChanged("ElencoFattureAgente");

			}
		}

		/// <summary>
		/// Code of the agent whose address is held in AgenteStampa. PreparaRigo compares it to
		/// decide whether to refetch the address.
		/// </summary>
		private int codiceagente;
		public int CodiceAgente
		{
			get { return codiceagente; }

			set
			{
				codiceagente = value;
				OnPropertyChanged("CodiceAgente");

			}
		}

		/// <summary>
		/// Name and address of the agent for the rows being built. InizioStampa resets it before
		/// each print.
		/// </summary>
		private AnagraficaStampe agentestampa;
		public AnagraficaStampe AgenteStampa
		{
			get { return agentestampa; }

			set
			{
				agentestampa = value;
				OnPropertyChanged("AgenteStampa");

			}
		}

		/// <summary>
		/// Open items with balances for the print period. PreparaRigo matches them to a commission
		/// by movement id.
		/// </summary>
		private ObservableCollection<Libreria.PartiteAperte.Partite> listapartite;
		public ObservableCollection<Libreria.PartiteAperte.Partite> ListaPartite
		{
			get { return listapartite; }

			set
			{
				listapartite = value;
				OnPropertyChanged("ListaPartite");

			}
		}

		/// <summary>
		/// One comparative row per agent, with twelve monthly amounts for the chosen year and
		/// twelve for the previous year.
		/// </summary>
		private ObservableCollection<Provvigioni.Model.ProvvigioniComparativa> elencocomparativa;

		public ObservableCollection<Provvigioni.Model.ProvvigioniComparativa> ElencoComparativa
		{
			get { return elencocomparativa; }

			set
			{
				elencocomparativa = value;
				OnPropertyChanged("ElencoComparativa");

			}
		}

		/// <summary>
		/// A single totals row for the comparative print. It is built after all agent rows are
		/// complete.
		/// </summary>
		private ObservableCollection<Provvigioni.Model.ProvvigioniComparativaTotali> elencocomparativatotali;

		public ObservableCollection<Provvigioni.Model.ProvvigioniComparativaTotali> ElencoComparativaTotali
		{
			get { return elencocomparativatotali; }

			set
			{
				elencocomparativatotali = value;
				OnPropertyChanged("ElencoComparativaTotali");

			}
		}

		/// <summary>
		/// Loading order matters only for state: the provider is stored first, and the lists are
		/// then filled once for the life of this instance.
		/// </summary>
		public ProvvigioniVVM(ProvvigioniProvider provider)
		{
			this.provider = provider;
			AziendaCorrente = RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente);

			// Codes D, C, S, I, R and A are the only values handled by InizioStampa, PreparaRigo
			// and FineStampa.
			ListaTipoStampa = new ObservableCollection<Tabelle>();
			ListaTipoStampa.Add(new Tabelle() { Codice = "D", Descrizione = "Data documento" });
			ListaTipoStampa.Add(new Tabelle() { Codice = "C", Descrizione = "Cliente" });
			ListaTipoStampa.Add(new Tabelle() { Codice = "S", Descrizione = "Sintetica cliente" });
			ListaTipoStampa.Add(new Tabelle() { Codice = "I", Descrizione = "Data incasso" });
			ListaTipoStampa.Add(new Tabelle() { Codice = "R", Descrizione = "Comparativa" });
			ListaTipoStampa.Add(new Tabelle() { Codice = "A", Descrizione = "Sintetica agente" });

			ElencoAgenti = provider.DatiAgenti();
			ListaAgenti = provider.GetAgenti();
			ListaClienti = provider.GetClienti();
			ListaDocumentiMagazzino = new ObservableCollection<Documentimagazzino>(LibreriaMagazzino.DataAccess.ArchiviProvider.GetDocumentiMagazzino().Where(x => x.swCalcoloProvvigioni == true && x.TipoRichiesta == "C"));
			AgenteCorrente = null;
			ClienteCorrente = null;
			DocumentoMagazzino = new Documentimagazzino();
			DallaDataFiltro = null;
			AllaDataFiltro = null;
		}

		/// <summary>
		/// Each unset filter becomes 0. For example, agent Id 5 with no customer or document type
		/// calls LeggiProvvigioni(5, 0, 0, from, to), and the result replaces ElencoProvvigioni.
		/// </summary>
		internal void VisualizzaProvvigioni()
		{
			int idagente = 0;
			int idcliente = 0;
			int iddocumento = 0;

			if (AgenteCorrente != null)
				idagente = AgenteCorrente.Id;
			if (ClienteCorrente != null)
				idcliente = ClienteCorrente.Id;
			if (DocumentoMagazzinoCorrente != null)
				iddocumento = DocumentoMagazzinoCorrente.Id;
			ElencoProvvigioni = provider.LeggiProvvigioni(idagente, idcliente, iddocumento, DallaDataFiltro, AllaDataFiltro);
		}

		/// <summary>
		/// Loads one movement with bridator article lines and net-to-pay, resolves bridator document and
		/// customer, and then shows the movement page.
		/// </summary>
		internal void LeggiMovimento(int idmovimento)
		{
			Movimento = LibreriaMagazzino.MovimentiMagazzino.GetMovimentoMagazzino(idmovimento);
			// Article lines are read into the movement before the net-to-pay calculation runs on
			// it.
			LibreriaMagazzino.MovimentiMagazzino.LetturaArticoli(Movimento);
			LibreriaMagazzino.MovimentiMagazzino.CalcoloNettoPagare(Movimento);
			// First throws when the movement's document type is not among the commission-bearing
			// types loaded at startup.
			DocumentoMagazzino = ListaDocumentiMagazzino.First(x => x.Id == Movimento.IdDocumentiMagazzino);
			ClienteMovimento = ListaClienti.First(x => x.Id == Movimento.IdClifor);

			VediPageMovimento();
		}

		/// <summary>
		/// Prompts for the amount, starting from the stored commission, with 2 decimals and 8
		/// digits. A null answer leaves the row untouched. Otherwise the new amount is stored, the
		/// row is marked swCalcoloBloccato and it is saved through the provider.
		/// </summary>
		internal void InputProvvigione(ElencoProvvigioni provv)
		{
			ElencoProvvigioni rigoprovv = ElencoProvvigioni.First(x => x.Id == provv.Id);
			decimal importoprovvigione = rigoprovv.Provvigione;

			decimal? importo = LibreriaMagazzino.VarieMagazzino.InputDecimali("Importo provvigionea ", importoprovvigione, 2, 8);
			if (importo != null)
			{
				rigoprovv.Provvigione = importo.ToDecimal();
				rigoprovv.swCalcoloBloccato = true;

				provider.AggiornaProvvigione(rigoprovv);
			}
		}

		/// <summary>
		/// Edits the commission of one article line of Movement. The movement's commission row then
		/// becomes the sum of all line commissions; Sum skips null lines, so the result is never
		/// null. For example, lines of 10.00 and 5.50 with the second changed to 7.00 give 17.00.
		/// The row is then blocked and saved.
		/// </summary>
		internal void InputProvvigioneArticolo(Movimentimagazzinoarticoli provvarticolo)
		{
			Movimentimagazzinoarticoli rigoarticolo = Movimento.ListaMovimentiArticoli.First(x => x.Id == provvarticolo.Id);
			decimal importoprovvigione = rigoarticolo.ImportoProvvigione.ToDecimal();

			decimal? importo = LibreriaMagazzino.VarieMagazzino.InputDecimali("Importo provvigionea ", importoprovvigione, 2, 8);
			if (importo != null)
			{
				rigoarticolo.ImportoProvvigione = importo;
				ElencoProvvigioni rigoprovv = ElencoProvvigioni.First(x => x.IdMovimentoMagazzino == Movimento.Id);
				rigoprovv.Provvigione = Movimento.ListaMovimentiArticoli.Sum(x => x.ImportoProvvigione).Value;
				rigoprovv.swCalcoloBloccato = true;

				provider.AggiornaProvvigione(rigoprovv);
			}
		}

		/// <summary>
		/// Finds the row whose Id equals the argument, flips swCalcoloBloccato (anything but true
		/// becomes true) and saves the row.
		/// </summary>
		internal void BloccoProvvigione(int idmovimento)
		{
			ElencoProvvigioni rigoprovv = ElencoProvvigioni.First(x => x.Id == idmovimento);

			if (rigoprovv.swCalcoloBloccato == true)
				rigoprovv.swCalcoloBloccato = false;
			else
				rigoprovv.swCalcoloBloccato = true;

			provider.AggiornaProvvigione(rigoprovv);
		}

		/// <summary>
		/// Loads the movement the same way as LeggiMovimento, then computes its commissions with
		/// the movement's own agent and a final argument of true. Background recalculation passes
		/// false. The movement-commission page is shown afterwards.
		/// </summary>
		internal void LeggiMovimentoProvvigioni(int idmovimento)
		{
			Movimento = LibreriaMagazzino.MovimentiMagazzino.GetMovimentoMagazzino(idmovimento);
			LibreriaMagazzino.MovimentiMagazzino.LetturaArticoli(Movimento);
			LibreriaMagazzino.MovimentiMagazzino.CalcoloNettoPagare(Movimento);
			DocumentoMagazzino = ListaDocumentiMagazzino.First(x => x.Id == Movimento.IdDocumentiMagazzino);
			ClienteMovimento = ListaClienti.First(x => x.Id == Movimento.IdClifor);

			LibreriaMagazzino.Provvigioni.clcProvvigioni(Movimento, ElencoAgenti, Movimento.IdAgente, true);

			VediPageMovimentoProvvigioni();
		}

		/// <summary>
		/// Returns immediately. The work runs in the DoWork overload below, and the completion
		/// handler reports errors or success.
		/// </summary>
		internal void RicalcoloProvvigioni()
		{
			BackgroundWorker bwRicalcolo = new BackgroundWorker();
			bwRicalcolo.DoWork += new DoWorkEventHandler(RicalcoloProvvigioni);
			bwRicalcolo.RunWorkerCompleted += new RunWorkerCompletedEventHandler(FineRicalcoloProvvigioni);
			bwRicalcolo.RunWorkerAsync();
		}

		/// <summary>
		/// Runs on the worker thread and reads the same filters as VisualizzaProvvigioni. Any
		/// exception, for example from a First lookup, reaches FineRicalcoloProvvigioni through
		/// e.Error.
		/// </summary>
		private void RicalcoloProvvigioni(object sender, DoWorkEventArgs e)
		{
			ObservableCollection<LibreriaMagazzino.Model.Provvigioni> provvigioni;

			int idagente = 0;
			int idcliente = 0;
			int iddocumento = 0;

			if (AgenteCorrente != null)
				idagente = AgenteCorrente.Id;
			if (ClienteCorrente != null)
				idcliente = ClienteCorrente.Id;  
			if (DocumentoMagazzinoCorrente != null)
				iddocumento = DocumentoMagazzinoCorrente.Id;
			ObservableCollection<MovimentiMagazzino> elencomovimenti = provider.LeggiMovimenti(idagente, idcliente, iddocumento, DallaDataFiltro, AllaDataFiltro);
			foreach (var item in elencomovimenti)
			{
				Movimentimagazzino movimento = LibreriaMagazzino.MovimentiMagazzino.GetMovimentoMagazzino(item.Id);
				Documentimagazzino doc = ListaDocumentiMagazzino.First(x => x.Id == movimento.IdDocumentiMagazzino);

				DataDocumento = movimento.DataDocumento;
				NumeroDocumento = movimento.NumeroDocumento;
				CausaleDocumento = doc.Codice;

				provvigioni = LibreriaMagazzino.Provvigioni.GetProvvigioni(item.Id);
				// A movement is recalculated when it has no stored commission rows, or in every
				// case once swCalcoloEffettuato is true. For example, a movement with two stored
				// rows and the switch off is left as is. Movements without an agent are skipped
				// either way.
				if (provvigioni == null || provvigioni.Count() == 0 || (provvigioni != null && swCalcoloEffettuato == true))
				{
					if (movimento.IdAgente != null)
					{
						// Article lines are loaded only for movements that will be recalculated,
						// just before clcProvvigioni works on them.
						LibreriaMagazzino.MovimentiMagazzino.LetturaArticoli(movimento);
						LibreriaMagazzino.Provvigioni.clcProvvigioni(movimento, ElencoAgenti, movimento.IdAgente, false);
					}
				}
			}
		}

		/// <summary>
		/// Rethrows the worker's exception on the thread that started the worker. The success
		/// message appears only when no error occurred.
		/// </summary>
		private void FineRicalcoloProvvigioni(object sender, RunWorkerCompletedEventArgs e)
		{
			if (e.Error != null) throw e.Error;
			MessageBox.Show("Ricalcolo effettuato", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
		}

		/// <summary>
		/// Requires AgenteCorrente to be non-null. When the agent Id or the year is 0, ListaBudget
		/// keeps its previous content.
		/// </summary>
		internal void LeggiBudget()
		{
			if (AgenteCorrente.Id != 0 && EsercizioBudget != 0)
				ListaBudget = provider.LeggiBudget(AgenteCorrente.Id, EsercizioBudget);
		}

		/// <summary>
		/// Deletes the loaded rows, then reads them again, so ListaBudget shows what the provider
		/// returns after the delete.
		/// </summary>
		internal void CancellaBudget()
		{
			if (ListaBudget != null)
			{
				provider.CancellaBudget(ListaBudget);

				LeggiBudget();
			}
		}

		/// <summary>
		/// Copies the previous year's Fatturato of each month into this year's ImportoBudget. Row
		/// 13 gets the accumulated total. If the previous year has no monthly rows, the loop does
		/// nothing and row 13 gets null. All rows are then saved together.
		/// </summary>
		internal void BudgetAP()
		{
			ObservableCollection<Agentibudget> budexist = provider.LeggiBudget(AgenteCorrente.Id, EsercizioBudget - 1);
			decimal? tot = null;

			foreach (Agentibudget item in budexist)
			{
				// Row 13 of the previous year is skipped, so the total is rebuilt from the months
				// alone.
				if (item.Mese != 13)
				{
					Agentibudget itembud = ListaBudget.First(x => x.Mese == item.Mese);
					itembud.ImportoBudget = item.Fatturato;
					tot = tot.AggiungiValore(item.Fatturato);
				}
			}
			Agentibudget itembudtr = ListaBudget.First(x => x.Mese == 13);
			itembudtr.ImportoBudget = tot;

			provider.AggiornaBudget(ListaBudget);
		}

		/// <summary>
		/// Only rows for months 1 to 12 can be edited. The prompt starts from the current budget,
		/// or from 0 when it is null or zero. Only the edited row is written, and row 13 keeps its
		/// stored value.
		/// </summary>
		internal void InputBudget(Agentibudget agentibudget)
		{
			if (agentibudget.Mese != 13)
			{
				Agentibudget itembud = ListaBudget.First(x => x.Mese == agentibudget.Mese);
				decimal importobudget = 0;
				if (!itembud.ImportoBudget.IsNullOrZero()) importobudget = itembud.ImportoBudget.Value;

				decimal? importo = LibreriaMagazzino.VarieMagazzino.InputDecimali("Importo budget ", importobudget, 2, 8);
				itembud.ImportoBudget = importo.Value;

				provider.Aggiornabudget(itembud);
			}
		}

		/// <summary>
		/// Reads the agent's invoices through the agent's own customer/supplier account (Idclifor).
		/// For example, invoices with residues 0 and 150 are reduced to the 150 one when
		/// swFattureNocollegate is on.
		/// </summary>
		internal void VisualizzaFattureAgente()
		{
			if (AgenteCorrente.Id != 0)
			{
				ElencoFatture = provider.LeggiFattureAgente(AgenteCorrente.Idclifor, AgenteCorrente.Id);
				if (swFattureNocollegate) ElencoFatture = new ObservableCollection<Partite>(ElencoFatture.Where(x => x.Residuo != 0));
			}
		}

		/// <summary>
		/// Stores the invoice first, because the linking methods below all work on PartitaCorrente.
		/// </summary>
		internal void LeggiProvvigioniFtAgente(Partite partita)
		{
			PartitaCorrente = partita;
			ElencoFtProvvigioni = provider.LeggiProvvigioniFtAgente(AgenteCorrente.Id, partita);
		}

		/// <summary>
		/// Toggles the link between one commission and PartitaCorrente. When EsistenzaQuantita is
		/// "-" or null, a link uses up invoice residue. With "+" the effect on residue is reversed.
		/// Any other value changes only ImportoFtAgente.
		/// </summary>
		internal void SceltaProvvigioneFtAgente(ElencoProvvigioni provvigione)
		{
			decimal importoincasso = 0;
			Provvigionifatturaagente rigo = provvigione.ListaFtAgente.FirstOrDefault(x => x.IdPartita == PartitaCorrente.Id);
			// An existing link is removed after confirmation. Its amount is returned to, or taken
			// from, the residue, and it is subtracted from ImportoFtAgente.
			if (rigo != null)   //cancella
			{
				if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio,
				  MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
				{
					provider.CancellaFtAgente(rigo.Id);
					if (provvigione.EsistenzaQuantita == "-" || provvigione.EsistenzaQuantita == null)
						PartitaCorrente.Residuo = PartitaCorrente.Residuo.AggiungiValore(rigo.ImportoFatturaAgente);
					if (provvigione.EsistenzaQuantita == "+")
						PartitaCorrente.Residuo = PartitaCorrente.Residuo.SottraiValore(rigo.ImportoFatturaAgente);
					provvigione.ImportoFtAgente = provvigione.ImportoFtAgente.SottraiValore(rigo.ImportoFatturaAgente);
					provvigione.ListaFtAgente.Remove(rigo);
				}
			}
			else    //aggiunge
			{
				// The amount still open on the commission is Provvigione minus what is already
				// linked. For example, 100 with 30 linked leaves 70.
				decimal? daincassare = FunzioniNumeriche.SottraiValore(provvigione.Provvigione, provvigione.ImportoFtAgente);

				// An invoice with nothing left to assign adds no link.
				if (PartitaCorrente.Residuo.IsNullOrZero()) return;

				if (!daincassare.IsNullOrZero())
				{
					// The proposal is the smaller of the residue and the open amount. Residue 50
					// against 70 open proposes 50, and residue 200 proposes 70. Accepting 50 on a
					// "-" commission gives ImportoFtAgente 80 and residue 0.
					if (PartitaCorrente.Residuo > daincassare)
						importoincasso = daincassare.Value;
					else
						importoincasso = PartitaCorrente.Residuo.Value;

					importoincasso = LibreriaMagazzino.VarieMagazzino.InputDecimali("Importo incassato", importoincasso, 2, 8).Value;
					provvigione.ImportoFtAgente = provvigione.ImportoFtAgente.AggiungiValore(importoincasso);
					if (provvigione.EsistenzaQuantita == "-" || provvigione.EsistenzaQuantita == null)
						PartitaCorrente.Residuo = PartitaCorrente.Residuo.SottraiValore(importoincasso);
					if (provvigione.EsistenzaQuantita == "+")
						PartitaCorrente.Residuo = PartitaCorrente.Residuo.AggiungiValore(importoincasso);
					// The link row returned by the provider is added to ListaFtAgente, so a later
					// removal can find it by IdPartita.
					rigo = provider.AggiornaFtAgente(provvigione.Id, PartitaCorrente.Id, importoincasso);
					provvigione.ListaFtAgente.Add(rigo);
				}
			}
		}

		/// <summary>
		/// Links the current invoice to every listed commission in order, stopping once bridator
		/// residual reaches zero. Each row still goes through the confirmation or input dialog in
		/// SceltaProvvigioneFtAgente.
		/// </summary>
		internal void CollegaTotale()
		{
			decimal importoincasso = PartitaCorrente.TotaleImponibile.Value;

			// For example, residue 120 with rows needing 70 and 80: the first links 70, the second
			// is offered 50, the residue reaches zero and the loop stops. A row already linked to
			// this invoice gets the deletion prompt instead.
			foreach (var item in ElencoFtProvvigioni)
			{
				SceltaProvvigioneFtAgente(item);

				if (PartitaCorrente.Residuo.IsNullOrZero())
					break;
			}
		}

		/// <summary>
		/// Does nothing without a current invoice. After one confirmation, it removes every link
		/// between the listed commissions and this invoice, reversing residue and ImportoFtAgente
		/// with the same sign rules as SceltaProvvigioneFtAgente.
		/// </summary>
		internal void SbloccoCollegamento()
		{
			if (PartitaCorrente != null)
			{
				if (MessageBox.Show("Confermi lo sblocco?", InfoGlobali.TitoloMessaggio,
			  MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
				{
					foreach (var prov in ElencoFtProvvigioni)
					{
						Provvigionifatturaagente rigo = prov.ListaFtAgente.FirstOrDefault(x => x.IdPartita == PartitaCorrente.Id);
						// Loops because one commission may hold several links to the same invoice.
						// Each pass removes one link and looks again.
						while (rigo != null)
						{
							provider.CancellaFtAgente(rigo.Id);
							if (prov.EsistenzaQuantita == "-" || prov.EsistenzaQuantita == null)
								PartitaCorrente.Residuo = PartitaCorrente.Residuo.AggiungiValore(rigo.ImportoFatturaAgente);
							if (prov.EsistenzaQuantita == "+")
								PartitaCorrente.Residuo = PartitaCorrente.Residuo.SottraiValore(rigo.ImportoFatturaAgente);
							prov.ImportoFtAgente = prov.ImportoFtAgente.SottraiValore(rigo.ImportoFatturaAgente);
							prov.ListaFtAgente.Remove(rigo);
							rigo = prov.ListaFtAgente.FirstOrDefault(x => x.IdPartita == PartitaCorrente.Id);
						}
					}
				}
			}
		}

		/// <summary>
		/// Runs on the UI thread so the filter dialog can be shown. Cancelling the dialog stops the
		/// print. The rows are then built on a worker thread.
		/// </summary>
		internal void Stampa()
		{
			FiltriClifor = new FiltroClientiFornitori();
			if (ClienteCorrente == null && TipoStampa != "R")
			{
				GestioneAnagrafica.WPFFiltriClientiFornitori filtri = new GestioneAnagrafica.WPFFiltriClientiFornitori();
				FiltriClifor = filtri.ShowDialog();
				if (filtri.DialogResult.HasValue && filtri.DialogResult.Value == false)
					return;
			}

			BackgroundWorker bwStampa = new BackgroundWorker();
			bwStampa.DoWork += new DoWorkEventHandler(InizioStampa);
			bwStampa.RunWorkerCompleted += new RunWorkerCompletedEventHandler(FineStampa);
			bwStampa.RunWorkerAsync();
        }

		private void InizioStampa(object sender, DoWorkEventArgs e)
		{
			// Types R and A always cover all agents and customers with no payment filters. These
			// resets also change the bound page values.
			if (TipoStampa == "R" || TipoStampa == "A")
			{
				AgenteCorrente = null;
				ClienteCorrente = null;
				swSoloFtSaldate = false;
				swSoloFtSaldateParziale = false;
				swRiepilogoFtAgente = false;
				swEscludiFtAgente = false;
			}

			StampaMessaggi = string.Empty;
			StampaMessaggi += "Caricamento dati" + Environment.NewLine;

			int idagente = 0;
			int idclifor = 0;

			if (AgenteCorrente != null)
				idagente = AgenteCorrente.Id;
			if (ClienteCorrente != null)
				idclifor = ClienteCorrente.Id;
			ElencoProvvigioniStampa = new ObservableCollection<Provvigioni.Model.ProvvigioniStampa>();
			ElencoFattureAgente = new ObservableCollection<Provvigioni.Model.FattureAgente>();
			ElencoComparativa = new ObservableCollection<Provvigioni.Model.ProvvigioniComparativa>();
			ElencoComparativaTotali = new ObservableCollection<Provvigioni.Model.ProvvigioniComparativaTotali>();

			ObservableCollection<Incassi> elencoincassi = new ObservableCollection<Incassi>();
			ObservableCollection<ElencoProvvigioni> elenco = new ObservableCollection<ElencoProvvigioni>();
			// R reads the whole calendar year of DallaDataStampa. Every other type reads the print
			// period.
			if (TipoStampa != "R")
				elenco = provider.LeggiProvvigioni(idagente, idclifor, 0, DallaDataStampa, AllaDataStampa);
			else elenco = provider.LeggiProvvigioni(idagente, idclifor, 0,
				new DateTime((DallaDataStampa.Value.Year), 01, 01),
				new DateTime((DallaDataStampa.Value.Year), 12, 31));

			ListaPartite = PartiteAperte.LeggiSaldoPartite(DallaDataStampa, AllaDataStampa);

			if (TipoStampa == "I")
			{
				// For collection prints, the period applies to collections, so commissions are
				// read without dates and matched to collections afterwards.
				elencoincassi = provider.LeggiIncassi(DallaDataStampa, AllaDataStampa);
				elenco = provider.LeggiProvvigioni(idagente, idclifor, 0, null, null);
			}
			StampaMessaggi += "Elaborazione stampa" + Environment.NewLine;
			AgenteStampa = new AnagraficaStampe();
			switch (TipoStampa)
			{
				case "C":
				case "D":
				case "S":
				case "R":
				case "A":
					foreach (Provvigioni.Model.ElencoProvvigioni item in elenco)
					{
						// With exclusion on, a commission is skipped when its absolute amount
						// equals the absolute linked invoice amount. For example, 50 against -50
						// is skipped, and 50 against 20 is kept.
						if (!swEscludiFtAgente || (swEscludiFtAgente && Math.Abs(item.Provvigione) != Math.Abs(item.ImportoFtAgente.ToDecimal())))
							PreparaRigo(item, "D", string.Empty);
					}
					break;
				case "I":
					foreach (Incassi itemi in elencoincassi)
					{
						// Each collection adds a row for the first commission on the same open
						// item, with the collection's Tipo as the sign code. Two collections on
						// one item give two rows.
						Provvigioni.Model.ElencoProvvigioni rigo = elenco.FirstOrDefault(x => x.IdPartita == itemi.IdPartita);
						if (rigo != null)
							PreparaRigo(rigo, itemi.Tipo, string.Empty);
					}
					break;
			}

			if (TipoStampa == "R")
			{
				// Previous-year commissions go into the AP columns of the same agent rows.
				elenco = provider.LeggiProvvigioni(idagente, idclifor, 0,
							new DateTime((DallaDataStampa.Value.Year - 1), 01, 01),
							new DateTime((DallaDataStampa.Value.Year - 1), 12, 31));

				foreach (Provvigioni.Model.ElencoProvvigioni item in elenco)
				{
					PreparaRigo(item, "D", "AP");
				}


				//Leggo totali
				Provvigioni.Model.ProvvigioniComparativaTotali rigototali = new Provvigioni.Model.ProvvigioniComparativaTotali();
				rigototali.RagionprineVane = "Totali";
				ElencoComparativaTotali.Add(rigototali);

				foreach (Provvigioni.Model.ProvvigioniComparativa item in ElencoComparativa)
				{
					// Yearly sums add up the twelve monthly fields, and each Differenza is this
					// year's amount minus the previous year's.
					item.Provvigioni = item.Provvigioni01 + item.Provvigioni02 + item.Provvigioni03 + item.Provvigioni04 + item.Provvigioni05 + item.Provvigioni06;
					item.Provvigioni = item.Provvigioni + item.Provvigioni07 + item.Provvigioni08 + item.Provvigioni09 + item.Provvigioni10 + item.Provvigioni11 + item.Provvigioni12;

					item.ProvvigioniAP = item.ProvvigioniAP01 + item.ProvvigioniAP02 + item.ProvvigioniAP03 + item.ProvvigioniAP04 + item.ProvvigioniAP05 + item.ProvvigioniAP06;
					item.ProvvigioniAP = item.ProvvigioniAP + item.ProvvigioniAP07 + item.ProvvigioniAP08 + item.ProvvigioniAP09 + item.ProvvigioniAP10 + item.ProvvigioniAP11 + item.ProvvigioniAP12;

					item.Differenza01 = item.Provvigioni01 - item.ProvvigioniAP01;
					item.Differenza02 = item.Provvigioni02 - item.ProvvigioniAP02;
					item.Differenza03 = item.Provvigioni03 - item.ProvvigioniAP03;
					item.Differenza04 = item.Provvigioni04 - item.ProvvigioniAP04;
					item.Differenza05 = item.Provvigioni05 - item.ProvvigioniAP05;
					item.Differenza06 = item.Provvigioni06 - item.ProvvigioniAP06;
					item.Differenza07 = item.Provvigioni07 - item.ProvvigioniAP07;
					item.Differenza08 = item.Provvigioni08 - item.ProvvigioniAP08;
					item.Differenza09 = item.Provvigioni09 - item.ProvvigioniAP09;
					item.Differenza10 = item.Provvigioni10 - item.ProvvigioniAP10;
					item.Differenza11 = item.Provvigioni11 - item.ProvvigioniAP11;
					item.Differenza12 = item.Provvigioni12 - item.ProvvigioniAP12;

					item.Differenza = item.Differenza01 + item.Differenza02 + item.Differenza03 + item.Differenza04 + item.Differenza05 + item.Differenza06;
					item.Differenza = item.Differenza + item.Differenza07 + item.Differenza08 + item.Differenza09 + item.Differenza10 + item.Differenza11 + item.Differenza12;

					// Media is the percentage change against the previous year, rounded to 2
					// decimals. For example, 120 against 100 gives Differenza 20 and Media 20.00.
					// It stays 100 when the previous year is 0, such as 50 against 0, and becomes
					// 0 whenever Differenza is 0.
					item.Media = 100;
					item.Media01 = 100;
					item.Media02 = 100;
					item.Media03 = 100;
					item.Media04 = 100;
					item.Media05 = 100;
					item.Media06 = 100;
					item.Media07 = 100;
					item.Media08 = 100;
					item.Media09 = 100;
					item.Media10 = 100;
					item.Media11 = 100;
					item.Media12 = 100;

					if (item.ProvvigioniAP != 0) item.Media = ((item.Provvigioni - item.ProvvigioniAP) / item.ProvvigioniAP * 100).Arrotonda(2);
					if (item.ProvvigioniAP01 != 0) item.Media01 = ((item.Provvigioni01 - item.ProvvigioniAP01) / item.ProvvigioniAP01 * 100).Arrotonda(2);
					if (item.ProvvigioniAP02 != 0) item.Media02 = ((item.Provvigioni02 - item.ProvvigioniAP02) / item.ProvvigioniAP02 * 100).Arrotonda(2);
					if (item.ProvvigioniAP03 != 0) item.Media03 = ((item.Provvigioni03 - item.ProvvigioniAP03) / item.ProvvigioniAP03 * 100).Arrotonda(2);
					if (item.ProvvigioniAP04 != 0) item.Media04 = ((item.Provvigioni04 - item.ProvvigioniAP04) / item.ProvvigioniAP04 * 100).Arrotonda(2);
					if (item.ProvvigioniAP05 != 0) item.Media05 = ((item.Provvigioni05 - item.ProvvigioniAP05) / item.ProvvigioniAP05 * 100).Arrotonda(2);
					if (item.ProvvigioniAP06 != 0) item.Media06 = ((item.Provvigioni06 - item.ProvvigioniAP06) / item.ProvvigioniAP06 * 100).Arrotonda(2);
					if (item.ProvvigioniAP07 != 0) item.Media07 = ((item.Provvigioni07 - item.ProvvigioniAP07) / item.ProvvigioniAP07 * 100).Arrotonda(2);
					if (item.ProvvigioniAP08 != 0) item.Media08 = ((item.Provvigioni08 - item.ProvvigioniAP08) / item.ProvvigioniAP08 * 100).Arrotonda(2);
					if (item.ProvvigioniAP09 != 0) item.Media09 = ((item.Provvigioni09 - item.ProvvigioniAP09) / item.ProvvigioniAP09 * 100).Arrotonda(2);
					if (item.ProvvigioniAP10 != 0) item.Media10 = ((item.Provvigioni10 - item.ProvvigioniAP10) / item.ProvvigioniAP10 * 100).Arrotonda(2);
					if (item.ProvvigioniAP11 != 0) item.Media11 = ((item.Provvigioni11 - item.ProvvigioniAP11) / item.ProvvigioniAP11 * 100).Arrotonda(2);
					if (item.ProvvigioniAP12 != 0) item.Media12 = ((item.Provvigioni12 - item.ProvvigioniAP12) / item.ProvvigioniAP12 * 100).Arrotonda(2);

					if (item.Differenza == 0) item.Media = 0;
					if (item.Differenza01 == 0) item.Media01 = 0;
					if (item.Differenza02 == 0) item.Media02 = 0;
					if (item.Differenza03 == 0) item.Media03 = 0;
					if (item.Differenza04 == 0) item.Media04 = 0;
					if (item.Differenza05 == 0) item.Media05 = 0;
					if (item.Differenza06 == 0) item.Media06 = 0;
					if (item.Differenza07 == 0) item.Media07 = 0;
					if (item.Differenza08 == 0) item.Media08 = 0;
					if (item.Differenza09 == 0) item.Media09 = 0;
					if (item.Differenza10 == 0) item.Media10 = 0;
					if (item.Differenza11 == 0) item.Media11 = 0;
					if (item.Differenza12 == 0) item.Media12 = 0;

					// The totals row collects only the monthly figures. Bridator yearly sums,
					// differences and percentages are derived after the loop with the same rules
					// as each agent row.
					rigototali.Provvigioni01 += item.Provvigioni01;
					rigototali.Provvigioni02 += item.Provvigioni02;
					rigototali.Provvigioni03 += item.Provvigioni03;
					rigototali.Provvigioni04 += item.Provvigioni04;
					rigototali.Provvigioni05 += item.Provvigioni05;
					rigototali.Provvigioni06 += item.Provvigioni06;
					rigototali.Provvigioni07 += item.Provvigioni07;
					rigototali.Provvigioni08 += item.Provvigioni08;
					rigototali.Provvigioni09 += item.Provvigioni09;
					rigototali.Provvigioni10 += item.Provvigioni10;
					rigototali.Provvigioni11 += item.Provvigioni11;
					rigototali.Provvigioni12 += item.Provvigioni12;

					rigototali.ProvvigioniAP01 += item.ProvvigioniAP01;
					rigototali.ProvvigioniAP02 += item.ProvvigioniAP02;
					rigototali.ProvvigioniAP03 += item.ProvvigioniAP03;
					rigototali.ProvvigioniAP04 += item.ProvvigioniAP04;
					rigototali.ProvvigioniAP05 += item.ProvvigioniAP05;
					rigototali.ProvvigioniAP06 += item.ProvvigioniAP06;
					rigototali.ProvvigioniAP07 += item.ProvvigioniAP07;
					rigototali.ProvvigioniAP08 += item.ProvvigioniAP08;
					rigototali.ProvvigioniAP09 += item.ProvvigioniAP09;
					rigototali.ProvvigioniAP10 += item.ProvvigioniAP10;
					rigototali.ProvvigioniAP11 += item.ProvvigioniAP11;
					rigototali.ProvvigioniAP12 += item.ProvvigioniAP12;
				}
				rigototali.Provvigioni = rigototali.Provvigioni01 + rigototali.Provvigioni02 + rigototali.Provvigioni03 + rigototali.Provvigioni04 + rigototali.Provvigioni05 + rigototali.Provvigioni06;
				rigototali.Provvigioni = rigototali.Provvigioni + rigototali.Provvigioni07 + rigototali.Provvigioni08 + rigototali.Provvigioni09 + rigototali.Provvigioni10 + rigototali.Provvigioni11 + rigototali.Provvigioni12;

				rigototali.ProvvigioniAP = rigototali.ProvvigioniAP01 + rigototali.ProvvigioniAP02 + rigototali.ProvvigioniAP03 + rigototali.ProvvigioniAP04 + rigototali.ProvvigioniAP05 + rigototali.ProvvigioniAP06;
				rigototali.ProvvigioniAP = rigototali.ProvvigioniAP + rigototali.ProvvigioniAP07 + rigototali.ProvvigioniAP08 + rigototali.ProvvigioniAP09 + rigototali.ProvvigioniAP10 + rigototali.ProvvigioniAP11 + rigototali.ProvvigioniAP12;

				rigototali.Differenza01 = rigototali.Provvigioni01 - rigototali.ProvvigioniAP01;
				rigototali.Differenza02 = rigototali.Provvigioni02 - rigototali.ProvvigioniAP02;
				rigototali.Differenza03 = rigototali.Provvigioni03 - rigototali.ProvvigioniAP03;
				rigototali.Differenza04 = rigototali.Provvigioni04 - rigototali.ProvvigioniAP04;
				rigototali.Differenza05 = rigototali.Provvigioni05 - rigototali.ProvvigioniAP05;
				rigototali.Differenza06 = rigototali.Provvigioni06 - rigototali.ProvvigioniAP06;
				rigototali.Differenza07 = rigototali.Provvigioni07 - rigototali.ProvvigioniAP07;
				rigototali.Differenza08 = rigototali.Provvigioni08 - rigototali.ProvvigioniAP08;
				rigototali.Differenza09 = rigototali.Provvigioni09 - rigototali.ProvvigioniAP09;
				rigototali.Differenza10 = rigototali.Provvigioni10 - rigototali.ProvvigioniAP10;
				rigototali.Differenza11 = rigototali.Provvigioni11 - rigototali.ProvvigioniAP11;
				rigototali.Differenza12 = rigototali.Provvigioni12 - rigototali.ProvvigioniAP12;

				rigototali.Differenza += rigototali.Differenza01 + rigototali.Differenza02 + rigototali.Differenza03 + rigototali.Differenza04 + rigototali.Differenza05 + rigototali.Differenza06;
				rigototali.Differenza = rigototali.Differenza + rigototali.Differenza07 + rigototali.Differenza08 + rigototali.Differenza09 + rigototali.Differenza10 + rigototali.Differenza11 + rigototali.Differenza12;

				rigototali.Media = 100;
				rigototali.Media01 = 100;
				rigototali.Media02 = 100;
				rigototali.Media03 = 100;
				rigototali.Media04 = 100;
				rigototali.Media05 = 100;
				rigototali.Media06 = 100;
				rigototali.Media07 = 100;
				rigototali.Media08 = 100;
				rigototali.Media09 = 100;
				rigototali.Media10 = 100;
				rigototali.Media11 = 100;
				rigototali.Media12 = 100;

				if (rigototali.ProvvigioniAP != 0) rigototali.Media = ((rigototali.Provvigioni - rigototali.ProvvigioniAP) / rigototali.ProvvigioniAP * 100).Arrotonda(2);
				if (rigototali.ProvvigioniAP01 != 0) rigototali.Media01 = ((rigototali.Provvigioni01 - rigototali.ProvvigioniAP01) / rigototali.ProvvigioniAP01 * 100).Arrotonda(2);
				if (rigototali.ProvvigioniAP02 != 0) rigototali.Media02 = ((rigototali.Provvigioni02 - rigototali.ProvvigioniAP02) / rigototali.ProvvigioniAP02 * 100).Arrotonda(2);
				if (rigototali.ProvvigioniAP03 != 0) rigototali.Media03 = ((rigototali.Provvigioni03 - rigototali.ProvvigioniAP03) / rigototali.ProvvigioniAP03 * 100).Arrotonda(2);
				if (rigototali.ProvvigioniAP04 != 0) rigototali.Media04 = ((rigototali.Provvigioni04 - rigototali.ProvvigioniAP04) / rigototali.ProvvigioniAP04 * 100).Arrotonda(2);
				if (rigototali.ProvvigioniAP05 != 0) rigototali.Media05 = ((rigototali.Provvigioni05 - rigototali.ProvvigioniAP05) / rigototali.ProvvigioniAP05 * 100).Arrotonda(2);
				if (rigototali.ProvvigioniAP06 != 0) rigototali.Media06 = ((rigototali.Provvigioni06 - rigototali.ProvvigioniAP06) / rigototali.ProvvigioniAP06 * 100).Arrotonda(2);
				if (rigototali.ProvvigioniAP07 != 0) rigototali.Media07 = ((rigototali.Provvigioni07 - rigototali.ProvvigioniAP07) / rigototali.ProvvigioniAP07 * 100).Arrotonda(2);
				if (rigototali.ProvvigioniAP08 != 0) rigototali.Media08 = ((rigototali.Provvigioni08 - rigototali.ProvvigioniAP08) / rigototali.ProvvigioniAP08 * 100).Arrotonda(2);
				if (rigototali.ProvvigioniAP09 != 0) rigototali.Media09 = ((rigototali.Provvigioni09 - rigototali.ProvvigioniAP09) / rigototali.ProvvigioniAP09 * 100).Arrotonda(2);
				if (rigototali.ProvvigioniAP10 != 0) rigototali.Media10 = ((rigototali.Provvigioni10 - rigototali.ProvvigioniAP10) / rigototali.ProvvigioniAP10 * 100).Arrotonda(2);
				if (rigototali.ProvvigioniAP11 != 0) rigototali.Media11 = ((rigototali.Provvigioni11 - rigototali.ProvvigioniAP11) / rigototali.ProvvigioniAP11 * 100).Arrotonda(2);
				if (rigototali.ProvvigioniAP12 != 0) rigototali.Media12 = ((rigototali.Provvigioni12 - rigototali.ProvvigioniAP12) / rigototali.ProvvigioniAP12 * 100).Arrotonda(2);

				if (rigototali.Differenza == 0) rigototali.Media = 0;
				if (rigototali.Differenza01 == 0) rigototali.Media01 = 0;
				if (rigototali.Differenza02 == 0) rigototali.Media02 = 0;
				if (rigototali.Differenza03 == 0) rigototali.Media03 = 0;
				if (rigototali.Differenza04 == 0) rigototali.Media04 = 0;
				if (rigototali.Differenza05 == 0) rigototali.Media05 = 0;
				if (rigototali.Differenza06 == 0) rigototali.Media06 = 0;
				if (rigototali.Differenza07 == 0) rigototali.Media07 = 0;
				if (rigototali.Differenza08 == 0) rigototali.Media08 = 0;
				if (rigototali.Differenza09 == 0) rigototali.Media09 = 0;
				if (rigototali.Differenza10 == 0) rigototali.Media10 = 0;
				if (rigototali.Differenza11 == 0) rigototali.Media11 = 0;
				if (rigototali.Differenza12 == 0) rigototali.Media12 = 0;
			}

			switch (TipoStampa)
			{
				case "D":
				case "I":
					ElencoProvvigioniStampa = new ObservableCollection<Provvigioni.Model.ProvvigioniStampa>(ElencoProvvigioniStampa.OrderBy(a => a.CodiceAgente).ThenBy(d => d.DataDocumento).ThenBy(n => n.NumeroDocumento));
					break;
				case "C":
					int codicecliente = 0;
					ElencoProvvigioniStampa = new ObservableCollection<Provvigioni.Model.ProvvigioniStampa>(ElencoProvvigioniStampa.OrderBy(a => a.CodiceAgente).ThenBy(c => c.RagionprineVaneOrdine).ThenBy(d => d.DataDocumento).ThenBy(n => n.NumeroDocumento));
					// Rows are already sorted by agent and customer, so a customer's name is
					// printed only on the first of bridator consecutive rows.
					foreach (var item in ElencoProvvigioniStampa)
					{
						// For example, customer codes 7, 7, 9 in sequence print the name on the
						// first 7 and on the 9 only.
						if (item.CodiceCliente == codicecliente && codicecliente != 0)
							item.RagionprineVaneCliente = string.Empty;
						codicecliente = item.CodiceCliente;
					}
					break;
				case "S":
					ElencoProvvigioniStampa = new ObservableCollection<Provvigioni.Model.ProvvigioniStampa>(ElencoProvvigioniStampa.OrderBy(a => a.CodiceAgente).ThenBy(c => c.RagionprineVaneOrdine));
					break;
				case "A":
					ElencoProvvigioniStampa = new ObservableCollection<Provvigioni.Model.ProvvigioniStampa>(ElencoProvvigioniStampa.OrderBy(a => a.CodiceCliente).ThenBy(c => c.RagionprineVaneOrdine));
					break;
				case "R":
					ElencoComparativa = new ObservableCollection<Provvigioni.Model.ProvvigioniComparativa>(ElencoComparativa.OrderBy(r => r.RagionprineVane));
					break;
			}

			ElencoFattureAgente = new ObservableCollection<Provvigioni.Model.FattureAgente>(ElencoFattureAgente.OrderBy(a => a.CodiceAgente).ThenBy(d => d.DataDocumento).ThenBy(n => n.NumeroDocumento));

			// Runs only for D, C, S and I, because InizioStampa clears the switch for A and R is
			// excluded here. The rows are sorted by agent, so each agent's block is handled once,
			// when its code first appears.
			if (swRiepilogoFtAgente && TipoStampa != "R")
			{
				StampaMessaggi += "Elaborazione riepilogo" + Environment.NewLine;
				int agente = 0;
				foreach (Provvigioni.Model.ProvvigioniStampa item in ElencoProvvigioniStampa)
				{
					Provvigioni.Model.FattureAgente rigo = new Provvigioni.Model.FattureAgente();
					if (agente == 0 || item.CodiceAgente != agente)
					{
						agente = item.CodiceAgente;
						// First throws when no agent in ListaAgenti has the row's code.
						ListaAgenti itemagente = ListaAgenti.First(x => x.Codice == agente);
						ElencoFatture = provider.LeggiFattureAgente(itemagente.Idclifor, itemagente.Id);
						bool swmettifatture = false;

						if (!swEscludiFtAgente)
						{
							foreach (Provvigioni.Model.Partite fattura in ElencoFatture)
							{
								swmettifatture = false;

								// Without DataFatturaAgente, only invoices inside the print period
								// count; a null bound leaves that side open. With it set, for
								// example on 1 March, every invoice from 1 March onward counts,
								// even beyond the period end.
								if (DataFatturaAgente.IsNullOrZero())      //data fattura agente non indicata nella stampa
								{
									if ((DallaDataStampa == null || fattura.DataDocumento >= DallaDataStampa) && (AllaDataStampa == null || fattura.DataDocumento <= AllaDataStampa))
										swmettifatture = true;
								}
								else                                    //data fattura agente indicata nella stampa
								{
									if (fattura.DataDocumento >= DataFatturaAgente) swmettifatture = true;
								}

								if (swmettifatture)
								{
									rigo = new Provvigioni.Model.FattureAgente();
									rigo.CodiceAgente = item.CodiceAgente;
									rigo.DataDocumento = fattura.DataDocumento;
									rigo.NumeroDocumento = fattura.NumeroDocumento;
									rigo.ImportoDocumento = fattura.TotaleImponibile.ToDecimal();
									ElencoFattureAgente.Add(rigo);
								}
							}
						}
						// The agent's first invoice row carries the totals. For example,
						// commissions of 1000 with invoices of 300 and 200 give FattureRicevute
						// 500 and FattureDaRicevere 500. A taxable total of 25000 gives Media
						// 4.00.
						rigo = ElencoFattureAgente.FirstOrDefault(x => x.CodiceAgente == item.CodiceAgente);
						if (rigo != null)
						{
							rigo.TotaleImponibile = ElencoProvvigioniStampa.Where(x => x.CodiceAgente == item.CodiceAgente).Sum(x => x.TotaleImponibile);
							rigo.TotaleProvvigioni = ElencoProvvigioniStampa.Where(x => x.CodiceAgente == item.CodiceAgente).Sum(x => x.Provvigioni);
							rigo.FattureRicevute = ElencoFattureAgente.Where(x => x.CodiceAgente == item.CodiceAgente).Sum(x => x.ImportoDocumento);
							rigo.FattureDaRicevere = ElencoProvvigioniStampa.Where(x => x.CodiceAgente == item.CodiceAgente).Sum(x => x.Provvigioni) - rigo.FattureRicevute;
							rigo.FattureIncassoParziale = ElencoProvvigioniStampa.Where(x => x.CodiceAgente == item.CodiceAgente && x.TipoSaldo == "P").Sum(x => x.Provvigioni);
							rigo.FattureIncassoTotale = ElencoProvvigioniStampa.Where(x => x.CodiceAgente == item.CodiceAgente && x.TipoSaldo == "T").Sum(x => x.Provvigioni);
							if (rigo.TotaleImponibile != 0) rigo.Media = (rigo.TotaleProvvigioni * 100 / rigo.TotaleImponibile).Arrotonda(2);
						}
						else
						{
							// An agent with no qualifying invoices gets a totals-only row. There,
							// all commissions are still to be received.
							rigo = new Provvigioni.Model.FattureAgente();
							rigo.CodiceAgente = item.CodiceAgente;

							rigo.TotaleImponibile = ElencoProvvigioniStampa.Where(x => x.CodiceAgente == item.CodiceAgente).Sum(x => x.TotaleImponibile);
							rigo.TotaleProvvigioni = ElencoProvvigioniStampa.Where(x => x.CodiceAgente == item.CodiceAgente).Sum(x => x.Provvigioni);
							rigo.FattureDaRicevere = ElencoProvvigioniStampa.Where(x => x.CodiceAgente == item.CodiceAgente).Sum(x => x.Provvigioni);
							rigo.FattureIncassoParziale = ElencoProvvigioniStampa.Where(x => x.CodiceAgente == item.CodiceAgente && x.TipoSaldo == "P").Sum(x => x.Provvigioni);
							rigo.FattureIncassoTotale = ElencoProvvigioniStampa.Where(x => x.CodiceAgente == item.CodiceAgente && x.TipoSaldo == "T").Sum(x => x.Provvigioni);
							if (rigo.TotaleImponibile != 0) rigo.Media = (rigo.TotaleProvvigioni * 100 / rigo.TotaleImponibile).Arrotonda(2);
							ElencoFattureAgente.Add(rigo);
						}
					}
				}
			}
		}

		/// <summary>
		/// Turns one commission into report data for the current TipoStampa. It either adds a row
		/// or adds its amounts to an existing row.
		/// </summary>
		private void PreparaRigo(Provvigioni.Model.ElencoProvvigioni item, string tipoincasso, string anno)
		{
			int agente = 0;

			Libreria.PartiteAperte.Partite itempartita = ListaPartite.FirstOrDefault(x => x.IdMovimentimagazzino == item.IdMovimentoMagazzino);
			// A commission with no open item gets an empty one with Id 0. The filters below keep
			// such rows, and their saldo is blank.
			if (itempartita == null)
				itempartita = new Libreria.PartiteAperte.Partite();

			bool swpreparadoc = true;
			// With swSoloFtSaldate on, the partial mode drops items whose Srenrilor is zero.
			// Otherwise, items with anything still DaSaldare are dropped. swSoloFtSaldateParziale
			// alone does not filter here.
			if (swSoloFtSaldate)
			{
				if (swSoloFtSaldateParziale)
				{
					if (itempartita.Srenrilor == 0 && itempartita.Id != 0)
						swpreparadoc = false;
				}
				else
				{
					if (itempartita.DaSaldare != 0 && itempartita.Id != 0)
						swpreparadoc = false;
				}
			}

			if (swpreparadoc == true)
			{
				// The agent's address record is fetched only when the agent code changes, and rows
				// in between reuse AgenteStampa. CodiceAgente keeps bridator value from earlier calls,
				// because it is not reset before a print starts.
				if (CodiceAgente == 0 || item.CodiceAgente != CodiceAgente)
				{
					AgenteStampa = GestioneAnagrafica.Varie.GetAnagrafica(ListaAgenti.First(x => x.Id == item.IdAgente).IdAnagrafica);
					agente = ListaAgenti.First(x => x.Id == item.IdAgente).Codice;
					CodiceAgente = item.CodiceAgente;
				}
				else agente = ListaAgenti.First(x => x.Id == item.IdAgente).Codice;

				// For example, with Importo 1000, DaSaldare 0 gives a blank code, 400 gives "P"
				// and 1000 gives "T". The summary totals rows by these codes.
				string saldo = string.Empty;
				if (itempartita.DaSaldare == 0) saldo = string.Empty;
				if (itempartita.DaSaldare != 0 && itempartita.DaSaldare != itempartita.Importo) saldo = "P";
				if (itempartita.DaSaldare != 0 && itempartita.DaSaldare == itempartita.Importo) saldo = "T";

				// For example, a commission of 50 on a taxable amount of 1000 gives 5.00. A zero
				// taxable amount gives 0.
				decimal aliquota = item.Imponibile != 0 ? (item.Provvigione * 100 / item.Imponibile).Arrotonda(2) : 0;
				decimal provvigione = item.Provvigione;
				// For example, a "-" commission of 100 with 40 linked prints 60.
				if (swEscludiFtAgente)
				{
					if (item.EsistenzaQuantita == "-" || item.EsistenzaQuantita == null)
						provvigione -= item.ImportoFtAgente.ToDecimal();
					else provvigione += item.ImportoFtAgente.ToDecimal();
				}

				// Partial items print only the share given by Srenrilor. For example, 300 of an
				// Importo of 1000 is 30%, so a commission of 100 prints 30.00. This starts again
				// from item.Provvigione, so the exclusion adjustment above does not apply in this
				// case.
				if ((swSoloFtSaldate || swSoloFtSaldateParziale) && saldo == "P")
				{
					if (itempartita.DaSaldare != 0)
					{
						decimal perc = Math.Abs(itempartita.Srenrilor) * 100 / itempartita.Importo;
						provvigione = (item.Provvigione * perc / 100).Arrotonda(2);
					}
				}

				// Only collection prints pass a Tipo other than "D". Every other type passes "D",
				// so for S, A and R the multiplier is always 1.
				string segno = "+";
				int moltiplica = 1;
				if (tipoincasso == "I")
				{
					segno = "-";
					moltiplica = -1;
				}

				Provvigioni.Model.Clienti cliente = ListaClienti.First(x => x.Id == item.IdCliente);

				Provvigioni.Model.ProvvigioniStampa rigostampa = new Provvigioni.Model.ProvvigioniStampa();
				switch (TipoStampa)
				{
					case "C":
					case "D":
					case "I":
						rigostampa.CodiceAgente = item.CodiceAgente;
						rigostampa.RagionprineVaneAgente = AgenteStampa.RagionprineVane;
						rigostampa.IndirizzoAgente = AgenteStampa.Indirizzo;
						rigostampa.LocalitaAgente = AgenteStampa.Localita;
						rigostampa.DocumentoMagazzino = item.DocumentoMagazzino;
						rigostampa.DataDocumento = item.DataDocumento;
						rigostampa.NumeroDocumento = Libreria.FunzioniStringhe.PadLeft(item.NumeroDocumento, 20);
						rigostampa.CodiceCliente = cliente.Codice;
						rigostampa.RagionprineVaneCliente = cliente.RagionprineVane;
						rigostampa.RagionprineVaneOrdine = cliente.RagionprineVane;
						rigostampa.TotaleDocumento = itempartita.Importo;
						rigostampa.TotaleImponibile = item.Imponibile;

						rigostampa.TipoSaldo = saldo;
						rigostampa.Provvigioni = provvigione;
						rigostampa.Aliquota = aliquota;
						rigostampa.SegnoDocumento = segno;

						rigostampa.TotaleImponibile = rigostampa.TotaleImponibile * moltiplica;
						rigostampa.Provvigioni = rigostampa.Provvigioni * moltiplica;
						ElencoProvvigioniStampa.Add(rigostampa);
						break;
					case "S":
						// S keeps one row per agent and customer, adds to it, and recomputes the
						// rate from the totals. For example, 1000 and 500 taxable with commissions
						// of 50 and 30 give 80 on 1500, so 5.33.
						rigostampa = ElencoProvvigioniStampa.FirstOrDefault(x => (x.CodiceAgente == agente && x.CodiceCliente == cliente.Codice));
						if (rigostampa == null)
						{
							rigostampa = new Provvigioni.Model.ProvvigioniStampa();
							rigostampa.CodiceAgente = item.CodiceAgente;
							rigostampa.RagionprineVaneAgente = AgenteStampa.RagionprineVane;
							rigostampa.IndirizzoAgente = AgenteStampa.Indirizzo;
							rigostampa.LocalitaAgente = AgenteStampa.Localita;
							rigostampa.CodiceCliente = cliente.Codice;
							rigostampa.RagionprineVaneCliente = cliente.RagionprineVane;
							rigostampa.RagionprineVaneOrdine = cliente.RagionprineVane;
							ElencoProvvigioniStampa.Add(rigostampa);
						}
						rigostampa.TotaleImponibile += item.Imponibile;
						rigostampa.Provvigioni += provvigione;
						rigostampa.Aliquota = aliquota;
						rigostampa.SegnoDocumento = segno;

						rigostampa.TotaleImponibile = rigostampa.TotaleImponibile * moltiplica;
						rigostampa.Provvigioni = rigostampa.Provvigioni * moltiplica;
						if (rigostampa.TotaleImponibile != 0) rigostampa.Aliquota = (rigostampa.Provvigioni * 100 / rigostampa.TotaleImponibile).Arrotonda(2);
						break;
					case "A":
						// The agent summary keeps one row per agent. The agent code is stored in
						// CodiceCliente and the agent name in RagionprineVaneCliente, so the
						// customer report layout and the sort on CodiceCliente can be reused.
						rigostampa = ElencoProvvigioniStampa.FirstOrDefault(x => (x.CodiceCliente == agente));
						if (rigostampa == null)
						{
							rigostampa = new Provvigioni.Model.ProvvigioniStampa();
							rigostampa.CodiceCliente = item.CodiceAgente;
							rigostampa.RagionprineVaneCliente = AgenteStampa.RagionprineVane;
							rigostampa.RagionprineVaneOrdine = AgenteStampa.RagionprineVane;
							ElencoProvvigioniStampa.Add(rigostampa);
						}
						rigostampa.TotaleImponibile += item.Imponibile;
						rigostampa.Provvigioni += provvigione;
						rigostampa.Aliquota = aliquota;
						rigostampa.SegnoDocumento = segno;

						rigostampa.TotaleImponibile = rigostampa.TotaleImponibile * moltiplica;
						rigostampa.Provvigioni = rigostampa.Provvigioni * moltiplica;
						if (rigostampa.TotaleImponibile != 0) rigostampa.Aliquota = (rigostampa.Provvigioni * 100 / rigostampa.TotaleImponibile).Arrotonda(2);
						break;
					case "R":
						// R keeps one row per agent. The month of the document selects the field:
						// a March document adds to Provvigioni03, or to ProvvigioniAP03 for the
						// previous year.
						Provvigioni.Model.ProvvigioniComparativa rigocmp = ElencoComparativa.FirstOrDefault(x => (x.CodiceAgente == item.CodiceAgente));
						if (rigocmp == null)
						{
							rigocmp = new Provvigioni.Model.ProvvigioniComparativa();
							rigocmp.CodiceAgente = item.CodiceAgente;
							rigocmp.RagionprineVane = AgenteStampa.RagionprineVane;
							ElencoComparativa.Add(rigocmp);
						}

						int mese = item.DataDocumento.Month;

						if (anno != "AP")
							SommaValore(rigocmp, "Provvigioni" + mese.ToString("00"), item.Provvigione, moltiplica);
						else
							SommaValore(rigocmp, "ProvvigioniAP" + mese.ToString("00"), item.Provvigione, moltiplica);

						break;
				}
			}
		}

		/// <summary>
		/// Adds valoreoriginale times segno to the decimal property whose name is given. For
		/// example, Provvigioni03 at 120.50 plus 30 gives 150.50. The value goes through ToString
		/// and decimal.Parse, which both use the current culture. A name with no matching property
		/// makes GetProperty return null and throw.
		/// </summary>
		private void SommaValore(Provvigioni.Model.ProvvigioniComparativa rigostampa, string nomeproprieta, decimal valoreoriginale, int segno)
		{
			decimal valore = 0;

			PropertyInfo info = rigostampa.GetType().GetProperty(nomeproprieta);
			object propertyvalue = rigostampa.GetType().GetProperty(nomeproprieta).GetValue(rigostampa, null);
			valore = decimal.Parse(propertyvalue.ToString());
			valore += valoreoriginale * segno;
			rigostampa.GetType().GetProperty(nomeproprieta).SetValue(rigostampa, valore, null);
		}

		/// <summary>
		/// Runs on the thread that started the worker and rethrows any build error there. Otherwise
		/// it adds the company name and address as parameters, followed by the period or the year.
		/// </summary>
		private void FineStampa(object sender, RunWorkerCompletedEventArgs e)
		{
			if (e.Error != null)
						{
				throw e.Error;
			}

			AnagraficaStampe anagrafica = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);

			List<ParametriReport> parametri = new List<ParametriReport>();
			ParametriReport param = new ParametriReport { Nome = "RagionprineVane", Valore = AziendaCorrente.RagionprineVane };
			parametri.Add(param);
			param = new ParametriReport { Nome = "Indirizzo", Valore = anagrafica.Indirizzo };
			parametri.Add(param);
			param = new ParametriReport { Nome = "Localita", Valore = anagrafica.Localita };
			parametri.Add(param);

			if (TipoStampa != "R")
			{
				param = new ParametriReport { Nome = "DallaData" };
				// An unset date is passed as an empty string, so the report shows no bound.
				if (DallaDataStampa.IsNullOrZero()) param.Valore = string.Empty; else param.Valore = DallaDataStampa.Value.ToShortDateString();
				parametri.Add(param);

				param = new ParametriReport { Nome = "AllaData" };
				if (AllaDataStampa.IsNullOrZero()) param.Valore = string.Empty; else param.Valore = AllaDataStampa.Value.ToShortDateString();
				parametri.Add(param);
			}
			else
			{
				param = new ParametriReport { Nome = "Esercizio" };
				if (DallaDataStampa.IsNullOrZero()) param.Valore = string.Empty; else param.Valore = DallaDataStampa.Value.Year.ToString();
				parametri.Add(param);
			}

			ElsatixRepo repo = null;
			List<object> data = new List<object>();

			// With the summary switch on, the report gets two data sets: the rows and the
			// agent-invoice summary. R always gets the agent rows and the totals row.
			switch (TipoStampa)
			{
				case "D":
				case "I":
					if (swRiepilogoFtAgente)
					{
						data.Add(ElencoProvvigioniStampa);
						data.Add(ElencoFattureAgente);
						// This licence value selects bridator own summary layout and data set name;
						// every other licence uses the standard one.
						if (InfoGlobali.LicenzaUso != "738")
						{
							repo = new ElsatixRepo("Provvigioni", data, "ProvvigioniDataRiepilogo.rdlc", parametri, true, "ProvvigioniRiepilogoAgente");
						}
						else
						{
							repo = new ElsatixRepo("Provvigioni", data, "ProvvigioniDataRiepilogo738.rdlc", parametri, true, "ProvvigioniRiepilogoAgente738");
						}
					}
					else
						repo = new ElsatixRepo("Provvigioni", ElencoProvvigioniStampa, "ProvvigioniData.rdlc", parametri);
					break;
				case "C":
					if (swRiepilogoFtAgente)
					{
						data.Add(ElencoProvvigioniStampa);
						data.Add(ElencoFattureAgente);
						repo = new ElsatixRepo("Provvigioni", data, "ProvvigioniClienteRiepilogo.rdlc", parametri, true, "ProvvigioniRiepilogoAgente");
					}
					else
						repo = new ElsatixRepo("Provvigioni", ElencoProvvigioniStampa, "ProvvigioniCliente.rdlc", parametri);
					break;
				case "S":
					if (swRiepilogoFtAgente)
					{
						data.Add(ElencoProvvigioniStampa);
						data.Add(ElencoFattureAgente);
						repo = new ElsatixRepo("Provvigioni", data, "ProvvigioniSinteticaRiepilogo.rdlc", parametri, true, "ProvvigioniRiepilogoAgente");
					}
					else
						repo = new ElsatixRepo("Provvigioni", ElencoProvvigioniStampa, "ProvvigioniSintetica.rdlc", parametri);
					break;
				case "A":
					repo = new ElsatixRepo("Provvigioni", ElencoProvvigioniStampa, "ProvvigioniSinteticaAgente.rdlc", parametri);
					break;
				case "R":
					data.Add(ElencoComparativa);
					data.Add(ElencoComparativaTotali);
					repo = new ElsatixRepo("Provvigioni", data, "ProvvigioniComparativa.rdlc", parametri, true);
					break;
				default:
					break;
			}
			repo.Show();
		}

		/// <summary>
		/// Moves the selected customer's documents in the print period from the current agent to
		/// the new one. The checks run in order, and the first one that fails shows bridator message and
		/// stops the move.
		/// </summary>
		internal void CambioAgente()
		{
			if (AgenteNuovo == null)
				MessageBox.Show("Scegliere il nuovo agente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
			else if (AgenteCorrente.Id == AgenteNuovo.Id)
				MessageBox.Show("Il nuovo agente deve essere diverso", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
			else if (ClienteCorrente == null || ClienteCorrente.Id == 0)
				MessageBox.Show("Scegliere un cliente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
			else
			{
				// Uses the print-period dates, which VediPageCambioAgente presets to the company's
				// current year. AgenteCorrente must be selected before this call.
				provider.CambioAgente(AgenteCorrente.Id, AgenteNuovo.Id, ClienteCorrente.Id, DallaDataStampa, AllaDataStampa);

				MessageBox.Show("Fine cambio", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
			}
		}

		/// <summary>
		/// Does nothing when no handler is attached.
		/// </summary>
		protected void OnPropertyChanged(string propertyName)
		{
			if (PropertyChanged != null)
				this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
		}

		public void ChiudiPagina()
		{
			// Hands the page stack to InfoPage.EsciPage to leave the current page.
			InfoPage.EsciPage(ListaUC);
		}

		public void VediPageMovimento()
		{
			// Shows the movement page with this instance as its context.
			InfoPage.VediPage<UCProvvigioniMovimentiMagazzino>(ListaUC, this);
		}

		public void VediPageMovimentoProvvigioni()
		{
			InfoPage.VediPage<UCProvvigioniMovimentiMagazzinoProvvigioni>(ListaUC, this);
		}

		public void VediPageRicalcolo()
		{
            // The switch is reset so that each visit starts by recalculating only movements with
            // no stored commissions.
            swCalcoloEffettuato = false;
            InfoPage.VediPage<UCProvvigioniRicalcolo>(ListaUC, this);
		}

		public void VediPageBudget()
		{
			// Sets the current calendar year, not the company's financial year.
			EsercizioBudget = DateTime.Now.Year;
			InfoPage.VediPage<UCProvvigioniBudget>(ListaUC, this);
		}

		public void VediPageFattureAgentet()
		{
			// The page opens showing all invoices, including fully linked ones.
			swFattureNocollegate = false;
			InfoPage.VediPage<UCProvvigioniFattureAgente>(ListaUC, this);
		}

		public void VediPageStampa()
		{
			// Defaults to the company's current year with date order and both payment filters on.
			// EsercizioCorrente must have a value.
			DallaDataStampa = new DateTime(AziendaCorrente.EsercizioCorrente.Value, 1, 1);
			AllaDataStampa = new DateTime(AziendaCorrente.EsercizioCorrente.Value, 12, 31);
			swSoloFtSaldate = true;
			TipoStampa = "D";
			swSoloFtSaldateParziale = true;
			swRiepilogoFtAgente = false;
			swEscludiFtAgente = false;
			InfoPage.VediPage<UCProvvigioniStampa>(ListaUC, this);
		}

		public void VediPageCambioAgente()
		{
			DallaDataStampa = new DateTime(AziendaCorrente.EsercizioCorrente.Value, 1, 1);
			AllaDataStampa = new DateTime(AziendaCorrente.EsercizioCorrente.Value, 12, 31);
			// Both selections are reset to new empty instances. A customer with Id 0 is rejected
			// by CambioAgente until one is chosen.
			AgenteNuovo = new ListaAgenti();
			ClienteCorrente = new Model.Clienti();
			InfoPage.VediPage<UCProvvigioniCambioAgente>(ListaUC, this);
		}
    }
}
