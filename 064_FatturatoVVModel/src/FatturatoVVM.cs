/*
 * Builds a turnover report for customers or suppliers, or a list of customers whose last document
 * is too old, and opens it in a report window. The constructor loads lookup lists and default
 * choices, and the bound properties hold what the user picks. Stampa collects article and
 * customer/supplier filters through dialogs, then runs RicercaMovimenti on a BackgroundWorker.
 * That method either filters last documents per customer or calls CaricaDati once per year to fold
 * movement lines into ListaStampa rows. FineRicercaMovimenti builds the report parameters from the
 * same properties, so FiltriArticoli and FiltriClifor are state shared between the dialog step and
 * the background step.
 */
using Fatturato.Model;
using Fatturato.DataAccess;
using GestioneAnagrafica.Model;
using LibreriaMagazzino.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Diagnostics;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows;
using System.Windows.Documents;

namespace Fatturato.VVModel
{
	/// <summary>
	/// View model for the turnover print; it implements INotifyPropertyChanged so bound controls
	/// refresh when a property setter runs.
	/// </summary>
	public class FatturatoVVM : System.ComponentModel.INotifyPropertyChanged
	{
		#region "Definizioni variabili"
		public Stack<System.Windows.Controls.UserControl> ListaUC;
        #region "Proprieta"
        /// <summary>
        /// Loaded once in the constructor and used as lookup sources; ListaCommesse,
        /// ListaClientiFornitori and ListaAgenti are searched with First, which throws when no
        /// element matches.
        /// </summary>
        public Aziende AziendaCorrente { get; set; }
        /// <summary>
        /// Holds the two codes offered for StampaTipoFatturato: C for customers and F for
        /// suppliers.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoFatturato { get; set; }
        public ObservableCollection<ListaAgenti> ListaAgenti { get; set; }
        public ObservableCollection<ClientiFornitori> ListaClientiFornitori { get; set; }
        public ObservableCollection<Aziendeappaltocommessa> ListaCommesse { get; set; }
        public ObservableCollection<Aziendecantieri> ListaCantieri { get; set; }
        public ObservableCollection<Centricosto> ListaCentriCosto { get; set; }

        #endregion
        /// <summary>
        /// Single data source for agents, customers/suppliers, commesse, cantieri, cost centres and
        /// both movement queries.
        /// </summary>
        private Fatturato.DataAccess.FatturatoProvider provider;
		private DateTime stampadatainizio;
		private DateTime stampadatafine;
		private ListaAgenti agentecorrente;
		private string stampatipofatturato;
		private bool stampaswddt;
		private bool stampaswnonmovimentati;
		private int stampanumerogiorni;
		private int? idcliforstampa;
		private short stampasezionale;
		private string ricercamovimentipassaggi;
		private int? idappaltocommessafiltro;
		private int? idcantierefiltro;
		private int? idcentrocostofiltro;
		private bool swconfronto;
		private ObservableCollection<ListaStampa> listastampa;
		private ObservableCollection<ListaStampaUltimoDocumento> listanonmovimenti;
		private System.Windows.Visibility swsezionale;
		private Dgmagazzino dgmagazzino;
		private FiltriArticoli filtriarticoli;
		private GestioneAnagrafica.Model.FiltroClientiFornitori filtriclifor;

		public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;

		#region "Proprieta legate al binding"
		/// <summary>
		/// Each bound setter stores the value and raises PropertyChanged with its own name, even
		/// when the value has not changed.
		/// </summary>
		public DateTime StampaDataInizio
		{
			get { return stampadatainizio; }
			set
			{
				stampadatainizio = value;
				OnPropertyChanged("StampaDataInizio");
			}
		}

		public DateTime StampaDataFine
		{
			get { return stampadatafine; }
			set
			{
				stampadatafine = value;
				OnPropertyChanged("StampaDataFine");
			}
		}

		public ListaAgenti AgenteCorrente
		{
			get { return agentecorrente; }
			set
			{
				agentecorrente = value;
				OnPropertyChanged("AgenteCorrente");
			}
		}

		public string StampaTipoFatturato
		{
			get { return stampatipofatturato; }
			set
			{
				stampatipofatturato = value;
				OnPropertyChanged("StampaTipoFatturato");
			}
		}

		public bool StampaswDDT
		{
			get { return stampaswddt; }
			set
			{
				stampaswddt = value;
				OnPropertyChanged("StampaswDDT");
			}
		}

		public bool StampaswNonMovimentati
		{
			get { return stampaswnonmovimentati; }
			set
			{
				stampaswnonmovimentati = value;
				OnPropertyChanged("StampaswNonMovimentati");
			}
		}

		/// <summary>
		/// Zero means each customer's own GiorniUltimaConsegna decides the not-moved listing; any
		/// other value is one cutoff in days for all customers.
		/// </summary>
		public int StampaNumeroGiorni
		{
			get { return stampanumerogiorni; }
			set
			{
				stampanumerogiorni = value;
				OnPropertyChanged("StampaNumeroGiorni");
			}
		}

		/// <summary>
		/// When set, the dialog for customer/supplier filters is skipped and the id is passed to
		/// the movement query.
		/// </summary>
		public int? IdCliforStampa
		{
			get { return idcliforstampa; }
			set
			{
				idcliforstampa = value;
				OnPropertyChanged("IdCliforStampa");
			}
		}

		public short StampaSezionale
		{
			get { return stampasezionale; }
			set
			{
				stampasezionale = value;
				OnPropertyChanged("StampaSezionale");
			}
		}

		/// <summary>
		/// Progress log written by the worker: cleared at each run, then one line per phase and
		/// finally the elapsed time.
		/// </summary>
		public string RicercaMovimentiPassaggi
		{
			get { return ricercamovimentipassaggi; }
			set
			{
				ricercamovimentipassaggi = value;
				OnPropertyChanged("RicercaMovimentiPassaggi");
			}
		}

		public int? IdAppaltoCommessaFiltro
		{
			get { return idappaltocommessafiltro; }
			set
			{
				idappaltocommessafiltro = value;
				OnPropertyChanged("IdAppaltoCommessaFiltro");
			}
		}

		public int? IdCantiereFiltro
		{
			get { return idcantierefiltro; }
			set
			{
				idcantierefiltro = value;
				OnPropertyChanged("IdCantiereFiltro");
			}
		}

		public int? IdCentroCostoFiltro
		{
			get { return idcentrocostofiltro; }
			set
			{
				idcentrocostofiltro = value;
				OnPropertyChanged("IdCentroCostoFiltro");
			}
		}

		/// <summary>
		/// When true, CaricaDati also runs for the previous year and builds a DIFF row per
		/// customer.
		/// </summary>
		public bool swConfronto
		{
			get { return swconfronto; }
			set
			{
				swconfronto = value;
				OnPropertyChanged("swConfronto");
			}
		}

		public Dgmagazzino DGMagazzino
		{
			get { return dgmagazzino; }
			set
			{
				dgmagazzino = value;
				OnPropertyChanged("DGMagazzino");
			}
		}

		public ObservableCollection<ListaStampa> ListaStampa
		{
			get { return listastampa; }
			set
			{
				listastampa = value;
				OnPropertyChanged("ListaStampa");
			}
		}

		public ObservableCollection<ListaStampaUltimoDocumento> ListaNonMovimenti
		{
			get { return listanonmovimenti; }
			set
			{
				listanonmovimenti = value;
				OnPropertyChanged("ListaNonMovimenti");
			}
		}

		/// <summary>
		/// Visible only when sezionali are in use and the visibility level is 9; set once in the
		/// constructor.
		/// </summary>
		public System.Windows.Visibility swSezionale
		{
			get { return swsezionale; }
			set
			{
				swsezionale = value;
				OnPropertyChanged("swSezionale");
			}
		}

		public FiltriArticoli FiltriArticoli
		{
			get { return filtriarticoli; }
			set
			{
				filtriarticoli = value;
				OnPropertyChanged("FiltriArticoli");
			}
		}

		public GestioneAnagrafica.Model.FiltroClientiFornitori FiltriClifor
		{
			get { return filtriclifor; }
			set
			{
				filtriclifor = value;
				OnPropertyChanged("FiltriClifor");
			}
		}
		#endregion
		#endregion

		#region "Costruttore"
		/// <summary>
		/// Loads every lookup list from the provider before setting defaults, so the lists exist
		/// before Stampa reads them.
		/// </summary>
		public FatturatoVVM(FatturatoProvider provider)
		{
			//Passi la connessione corrente
			this.provider = provider;

			//Dati generali magazzino
			DGMagazzino = LibreriaMagazzino.DataAccess.ArchiviProvider.GetDgMagazzino();

			//Dettagli azienda
			AziendaCorrente = GestioneAnagrafica.DataAccess.RicercaAziendaProvider.GetAzienda((int)Libreria.InfoGlobali.IdAziendaCorrente.Value);
			ListaAgenti = provider.GetAgenti();
			ListaTipoFatturato = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
			ListaTipoFatturato.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "C", Descrizione = "Clienti" });
			ListaTipoFatturato.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "F", Descrizione = "Fornitori" });
			ListaClientiFornitori = provider.GetClientiFornitori();
			ListaCommesse = provider.CaricaCommesse();
			ListaCantieri = provider.CaricaCantieri();
			ListaCentriCosto = provider.CaricaCentriCosto();
			// The default period is the whole year after the last closure: AnnoUltimaChiusura Y
			// gives 1 January to 31 December of Y+1; .Value throws if the year has no value.
			StampaDataInizio = new DateTime(DGMagazzino.AnnoUltimaChiusura.Value + 1, 1, 1);
			StampaDataFine = new DateTime(DGMagazzino.AnnoUltimaChiusura.Value + 1, 12, 31);
			AgenteCorrente = null;
			StampaTipoFatturato = "C";
			// A true result from the activation check for module 6 makes F the default instead of
			// C.
			if (Libreria.Varie.controlloattivazionemodulo(6, DateTime.Today) == true)
				StampaTipoFatturato = "F";
			StampaSezionale = 1;
			StampaswDDT = false;
			StampaswNonMovimentati = false;
			swConfronto = false;
			StampaNumeroGiorni = 0;

			// Verifica sezionale
			if (DGMagazzino.UtilizzoSezionali == true && Libreria.InfoGlobali.LivelloVisibilita == 9)
				swSezionale = System.Windows.Visibility.Visible;
			else
				swSezionale = System.Windows.Visibility.Hidden;

		}
		#endregion

		//Funzioni
		#region "Funzioni"
		internal bool ctrCantiere(int? idappaltocommessa, int? idcantiere, string tipoerrore)
		{
			Aziendeappaltocommessa he = new Aziendeappaltocommessa();
			// Returns true when either id is null or zero; otherwise the commessa must exist in
			// ListaCommesse and its Cantiere must equal idcantiere, else a message is shown and
			// false returned.
			if (!Libreria.FunzioniNumeriche.IsNullOrZero(idappaltocommessa) && !Libreria.FunzioniNumeriche.IsNullOrZero(idcantiere))
			{
				he = ListaCommesse.First(x => x.Id == idappaltocommessa);
				if (idcantiere != he.Cantiere)
				{
					MessageBox.Show("Cantiere non appartenente all'appalto", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Hand);
					return false;
				}
			}
			return true;
		}

		protected void OnPropertyChanged(string propertyName)
		{
			// No event is raised when nothing has subscribed.
			if (PropertyChanged != null)
				PropertyChanged(this, new PropertyChangedEventArgs(propertyName));

		}

		/// <summary>
		/// Starts a print: asks for filters on the UI thread, then hands the search to a background
		/// worker; a dialog closed with a false result stops the run before any search.
		/// </summary>
		internal void Stampa()
		{
			//Gestione filtro articoli
			if (StampaTipoFatturato != "C" || StampaswNonMovimentati == false)
			{
				// Article filters are asked for in every mode except the customer not-moved
				// listing, which never reads them.
				FiltriArticoli = new FiltriArticoli();
				LibreriaMagazzino.WPFFiltriArticoli wpffiltriarticoli = new LibreriaMagazzino.WPFFiltriArticoli();
				FiltriArticoli = wpffiltriarticoli.ShowDialog();
				if (wpffiltriarticoli.DialogResult.HasValue && wpffiltriarticoli.DialogResult.Value == false)
					return;
			}

			// Gestione filtro clienti fornitori
			FiltriClifor = new GestioneAnagrafica.Model.FiltroClientiFornitori();
			// With a single customer/supplier chosen, the dialog is skipped and the freshly
			// created FiltriClifor is what CaricaDati reads.
			if (IdCliforStampa == null)
			{
				GestioneAnagrafica.WPFFiltriClientiFornitori wpffiltriclifor = new GestioneAnagrafica.WPFFiltriClientiFornitori();
				FiltriClifor = wpffiltriclifor.ShowDialog();
				if (wpffiltriclifor.DialogResult.HasValue && wpffiltriclifor.DialogResult.Value == false)
					return;
			}

			// RicercaMovimenti runs off the UI thread; FineRicercaMovimenti runs when it ends and
			// receives any exception it threw.
			var bw = new BackgroundWorker();
			bw.DoWork += new DoWorkEventHandler(RicercaMovimenti);
			bw.RunWorkerCompleted += new RunWorkerCompletedEventHandler(FineRicercaMovimenti);
			bw.RunWorkerAsync();
		}

		/// <summary>
		/// Fills ListaNonMovimenti in the customer not-moved mode, otherwise ListaStampa, logging
		/// each phase in RicercaMovimentiPassaggi.
		/// </summary>
		private void RicercaMovimenti(object sender, DoWorkEventArgs e)
		{
			System.Diagnostics.Stopwatch stopwatch = new Stopwatch();
			stopwatch.Start();

			// This test matches the one in Stampa that skipped the article filter dialog, so this
			// branch never reads FiltriArticoli.
			if (StampaTipoFatturato == "C" && StampaswNonMovimentati == true)
			{
				ListaNonMovimenti = new ObservableCollection<ListaStampaUltimoDocumento>();
				RicercaMovimentiPassaggi = string.Empty;

				RicercaMovimentiPassaggi += "Caricamento movimenti" + Environment.NewLine;
				ListaNonMovimenti = provider.GetMovimenti(StampaDataInizio, StampaDataFine, StampaSezionale, AgenteCorrente, StampaswDDT, IdAppaltoCommessaFiltro, IdCantiereFiltro, IdCentroCostoFiltro);
				// With a non-zero StampaNumeroGiorni, one cutoff applies to everyone: a customer
				// is listed when bridator last document is older than that many days before now.
				DateTime dataodierna = DateTime.Now.AddDays(StampaNumeroGiorni * -1);
				if (StampaNumeroGiorni != 0)
				{
					ListaNonMovimenti = new ObservableCollection<ListaStampaUltimoDocumento>(ListaNonMovimenti.Where(x => x.DataDocumento < dataodierna));
				}
				else
				{
					// Per-customer rule: a customer with GiorniUltimaConsegna 30 whose last
					// document is 45 days old is marked; a customer with null or zero days is
					// never marked.
					foreach (var item in ListaNonMovimenti)
					{
						// The customer code must be present in ListaClientiFornitori, or First
						// throws and the error reaches FineRicercaMovimenti.
						var clifor = ListaClientiFornitori.First(x => x.Codice == item.Codice);
						if (Libreria.FunzioniNumeriche.IsNullOrZero(clifor.GiorniUltimaConsegna) == false)
						{
							dataodierna = DateTime.Now.AddDays(clifor.GiorniUltimaConsegna.Value * -1);
							if (item.DataDocumento < dataodierna)
								item.swSelezione = true;
						}
					}
					// Only marked rows are kept, so the list shrinks to customers past their own
					// delivery interval.
					ListaNonMovimenti = new ObservableCollection<ListaStampaUltimoDocumento>(ListaNonMovimenti.Where(x => x.swSelezione == true));
				}
			}
			else
			{
				ListaStampa = new ObservableCollection<ListaStampa>();
				RicercaMovimentiPassaggi = string.Empty;
				// Loaded once here and passed to each CaricaDati call for the article filter
				// checks.
				ObservableCollection<GruppiMerceologici> listagruppi = LibreriaMagazzino.DataAccess.ArchiviProvider.GetGruppiMerceologici();
				RicercaMovimentiPassaggi += "Caricamento movimenti" + Environment.NewLine;
				RicercaMovimentiPassaggi += "Preparazione stampa " + StampaDataInizio.Year + Environment.NewLine;
				// CaricaDati adds to ListaStampa, so the list is reset just above and then filled
				// year by year.
				CaricaDati(StampaDataInizio, StampaDataFine, listagruppi);
				if (swConfronto)
				{
					RicercaMovimentiPassaggi += "Preparazione stampa " + (StampaDataInizio.Year - 1) + Environment.NewLine;
					// The same period shifted back one year; rows for that year get Esercizio Y-1
					// and also feed the DIFF row with the opposite sign.
					CaricaDati(StampaDataInizio.AddYears(-1), StampaDataFine.AddYears(-1), listagruppi);
				}
				// Sorting by RagionprineVane below replaces this ordering. Since RagionprineVane
				// ends with the padded code, rows of one customer stay together, ordered by
				// Esercizio.
				ListaStampa = new ObservableCollection<ListaStampa>(ListaStampa.OrderBy(c => c.Codice).ThenBy(z => z.Esercizio));
				// Done after both CaricaDati calls, so the provider queries used the earlier
				// AgenteCorrente; this value only sets the agent shown in the report header.
				if (FiltriClifor.IdAgente != null)
					AgenteCorrente = ListaAgenti.First(x => x.Id == FiltriClifor.IdAgente);
				// Final order: customer by name key, then Esercizio as a string, so the year rows
				// and the DIFF row of one customer appear together.
				ListaStampa = new ObservableCollection<ListaStampa>(ListaStampa.OrderBy(r => r.RagionprineVane).ThenBy(x => x.Esercizio));

			}

			stopwatch.Stop();
			// Elapsed time of the whole search, in TimeSpan text form.
			RicercaMovimentiPassaggi += stopwatch.Elapsed.ToString() + Environment.NewLine;
		}

		/// <summary>
		/// Queries movement lines for one period, drops lines rejected by article, customer and
		/// agent filters, and adds each kept line to the ListaStampa row keyed by customer code and
		/// year. With swConfronto, each kept line also goes into the DIFF row of that customer.
		/// </summary>
		private void CaricaDati(DateTime stampaDataInizio, DateTime stampaDataFine, ObservableCollection<GruppiMerceologici> listagruppi)
		{
			ObservableCollection<ListaMovimenti> listamovimenti;
			listamovimenti = provider.GetMovimenti(stampaDataInizio, stampaDataFine, StampaTipoFatturato, IdCliforStampa, StampaSezionale, AgenteCorrente, StampaswDDT, IdAppaltoCommessaFiltro, IdCantiereFiltro, IdCentroCostoFiltro);
			// Sorting by IdMovimento puts the lines of each document next to each other, which the
			// document count below relies on.
			listamovimenti = new ObservableCollection<ListaMovimenti>(listamovimenti.OrderBy(t => t.IdMovimento));
			// Listaclienti stays null unless an agent filter is set, in which case the agent's
			// customer list is passed to ControlloFiltriClifor.
			GestioneAnagrafica.Model.Agenti agente = new GestioneAnagrafica.Model.Agenti();
			agente.Listaclienti = null;
			if (FiltriClifor.IdAgente != null)
				agente = GestioneAnagrafica.DataAccess.RicercaAgentiProvider.GetAgente(FiltriClifor.IdAgente);
			// Holds the id of the last counted document; a new id in the sorted list means a new
			// document.
			int idmovimento = 0;
			var listaarticoli = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticoloFiltro();
			foreach (var articolo in listamovimenti)
			{
				//Filtro su articolo
				bool swanalisi = true;
				// Lines with an article are checked against the article filters only when at least
				// one of them is set, and the article must be found in listaarticoli.
				if (Libreria.FunzioniNumeriche.IsNullOrZero(articolo.IdArticolo) == false)
				{
					if (Libreria.FunzioniNumeriche.IsNullOrZero(FiltriArticoli.IdProduttore) == false ||
						Libreria.FunzioniNumeriche.IsNullOrZero(FiltriArticoli.IdCategoriaScontoAcquisti) == false ||
						Libreria.FunzioniNumeriche.IsNullOrZero(FiltriArticoli.IdCategoriaScontoVendite) == false ||
						Libreria.FunzioniNumeriche.IsNullOrZero(FiltriArticoli.IdGruppoMerceologico) == false ||
						Libreria.FunzioniNumeriche.IsNullOrZero(FiltriArticoli.IdFornitoreAbituale) == false ||
						string.IsNullOrEmpty(FiltriArticoli.AreaGeografica) == false ||
						Libreria.FunzioniNumeriche.IsNullOrZero(FiltriArticoli.AnnoProduzione) == false ||
						Libreria.FunzioniNumeriche.IsNullOrZero(FiltriArticoli.DataFineUtilizzo) == false ||
						string.IsNullOrEmpty(FiltriArticoli.TipoArticolo) == false ||
						string.IsNullOrEmpty(FiltriArticoli.TipoArticoloHotel) == false)
					{
						var rigoart = listaarticoli.First(x => x.Id == articolo.IdArticolo);
						swanalisi = LibreriaMagazzino.VarieMagazzino.CercaArticoliFiltro(FiltriArticoli, listagruppi, rigoart.IdProduttore, rigoart.IdCategoriaScontoAcquisti, rigoart.IdCategoriaScontoVendita, rigoart.IdGruppoMerce, rigoart.IdFornitoreAbituale, rigoart.AreaGeografica, rigoart.AnnoProduzione, rigoart.DataFineUtilizzo, rigoart.TipoArticolo, rigoart.htlTipoServizio);
					}
				}
				else
				{
					// Lines without an article are dropped whenever a zone, nation, region,
					// province or sector filter is set.
					if ((string.IsNullOrEmpty(FiltriClifor.Zona) == false ||
					string.IsNullOrEmpty(FiltriClifor.Nazione) == false ||
					FiltriClifor.IdRegione != null ||
					FiltriClifor.IdProvincia != null ||
					FiltriClifor.IdSettoreAttivita != null))
						swanalisi = false;
				}

				//Filtro su cliente fornitore
				if (swanalisi == true)
				{
					// The customer/supplier is looked up by code and checked with the filter only
					// when some customer filter or the agent filter is set.
					if (string.IsNullOrEmpty(FiltriClifor.Zona) == false ||
						string.IsNullOrEmpty(FiltriClifor.Nazione) == false ||
						Libreria.FunzioniNumeriche.IsNullOrZero(FiltriClifor.IdRegione) == false ||
						Libreria.FunzioniNumeriche.IsNullOrZero(FiltriClifor.IdProvincia) == false ||
						Libreria.FunzioniNumeriche.IsNullOrZero(FiltriClifor.IdSettoreAttivita) == false ||
						Libreria.FunzioniNumeriche.IsNullOrZero(FiltriClifor.IdAgente) == false)
					{
						var clifor = ListaClientiFornitori.First(x => x.Codice == articolo.Codice);
						swanalisi = GestioneAnagrafica.Varie.ControlloFiltriClifor(FiltriClifor, clifor.Zona, clifor.Nazione, clifor.IdRegione, clifor.IdProvincia, clifor.IdSettoreAttivita, clifor.Id, agente.Listaclienti);
					}
				}

				//Filtro agente
				if (FiltriClifor.IdAgente != null && articolo.IdAgente != FiltriClifor.IdAgente)
					swanalisi = false;

				// Aggiornamento record da stampare
				if (swanalisi == true)
				{
					// At most one row per customer code and year string; a second line for the
					// same customer and year adds to the existing row.
					var stampa = ListaStampa.FirstOrDefault(x => x.Codice == articolo.Codice && x.Esercizio == stampaDataInizio.Year.ToString());
					if (stampa == null)
					{
						stampa = new Model.ListaStampa();
						stampa.Codice = articolo.Codice;
						// The name key is the trimmed name, a dash and the code padded to six
						// digits: code 42 gives a key ending in -000042, so namesakes stay apart.
						if (StampaTipoFatturato == "C" && StampaswNonMovimentati == true)
							stampa.RagionprineVane = articolo.RagionprineVane;
						else
							stampa.RagionprineVane = articolo.RagionprineVane.Trim() + "-" + articolo.Codice.ToString("000000");
						stampa.Esercizio = stampaDataInizio.Year.ToString();
						ListaStampa.Add(stampa);
					}

					// Counts a document once per run of lines with the same IdMovimento; only kept
					// lines move idmovimento, and the DIFF row never counts documents.
					if (articolo.IdMovimento != idmovimento)
					{
						idmovimento = articolo.IdMovimento;
						stampa.NumeroDocumenti = stampa.NumeroDocumenti + 1;
					}

					// Credit notes (NC) subtract from every bucket and from Totale.
					int segno = 1;
					if (articolo.TipoDocumento == "NC")
						segno = -1;

					// Each line adds bridator imponibile to one bucket chosen by TipoRigo and, after
					// the switch, to Totale. "O" and "R" rows use CalcoloImponibile (price less
					// discounts, times quantity) for their bucket, but TotaleImponibile for
					// Totale, so the buckets need not add up to Totale.
					switch (articolo.TipoRigo)
					{
						case "E":
							stampa.Extempor += Libreria.FunzioniNumeriche.ToDecimal(articolo.TotaleImponibile) * segno;
							break;

						case "M":
							stampa.ScontoMerci += Libreria.FunzioniNumeriche.ToDecimal(articolo.TotaleImponibile) * segno;
							break;

						case "O":
							stampa.Omaggio += Libreria.FunzioniNumeriche.ToDecimal(CalcoloImponibile(articolo)) * segno;
							break;

						case "S":
							stampa.Spese += Libreria.FunzioniNumeriche.ToDecimal(articolo.TotaleImponibile) * segno;
							break;

						case "T":
							stampa.Trasporto += Libreria.FunzioniNumeriche.ToDecimal(articolo.TotaleImponibile) * segno;
							break;

						case "I":
							stampa.Imballo += Libreria.FunzioniNumeriche.ToDecimal(articolo.TotaleImponibile) * segno;
							break;

						case "R":
							// A return line has bridator sign inverted on top of the credit-note sign,
							// and the flipped value is also what goes into Totale. A return on an
							// invoice lowers Reso and Totale, while a return on a credit note
							// ("NC") raises them.
							segno = segno * -1;
							stampa.Reso += Libreria.FunzioniNumeriche.ToDecimal(CalcoloImponibile(articolo)) * segno;
							break;

						default:
							if (articolo.TipoArticolo == "S")
								stampa.Servizi += Libreria.FunzioniNumeriche.ToDecimal(articolo.TotaleImponibile) * segno;
							else
								stampa.Prodotti += Libreria.FunzioniNumeriche.ToDecimal(articolo.TotaleImponibile) * segno;
							break;
					}
					stampa.Totale += Libreria.FunzioniNumeriche.ToDecimal(articolo.TotaleImponibile) * segno;

					// The DIFF row holds current year minus previous year: 1000 in year Y and 800
					// in Y-1 give 200.
					if (swConfronto)
					{
						var stampa1 = ListaStampa.FirstOrDefault(x => x.Codice == articolo.Codice && x.Esercizio == "DIFF");
						if (stampa1 == null)
						{
							stampa1 = new Model.ListaStampa();
							stampa1.Codice = articolo.Codice;
							if (StampaTipoFatturato == "C" && StampaswNonMovimentati == true)
								stampa1.RagionprineVane = articolo.RagionprineVane;
							else
								stampa1.RagionprineVane = articolo.RagionprineVane.Trim() + "-" + articolo.Codice.ToString("000000");
							stampa1.Esercizio = "DIFF";
							ListaStampa.Add(stampa1);
						}

						// The sign is recomputed because the R case above may have flipped it.
						segno = 1;
						if (articolo.TipoDocumento == "NC")
							segno = -1;

						// StampaDataInizio is the chosen period and stampaDataInizio the one being
						// loaded; they differ only in the previous-year call, whose amounts are
						// then subtracted.
						if (StampaDataInizio.Year != stampaDataInizio.Year)
							segno = segno * -1;

						switch (articolo.TipoRigo)
						{
							case "E":
								stampa1.Extempor += Libreria.FunzioniNumeriche.ToDecimal(articolo.TotaleImponibile) * segno;
								break;

							case "M":
								stampa1.ScontoMerci += Libreria.FunzioniNumeriche.ToDecimal(articolo.TotaleImponibile) * segno;
								break;

							case "O":
								stampa1.Omaggio += Libreria.FunzioniNumeriche.ToDecimal(CalcoloImponibile(articolo)) * segno;
								break;

							case "S":
								stampa1.Spese += Libreria.FunzioniNumeriche.ToDecimal(articolo.TotaleImponibile) * segno;
								break;

							case "T":
								stampa1.Trasporto += Libreria.FunzioniNumeriche.ToDecimal(articolo.TotaleImponibile) * segno;
								break;

							case "I":
								stampa1.Imballo += Libreria.FunzioniNumeriche.ToDecimal(articolo.TotaleImponibile) * segno;
								break;

							case "R":
								segno = segno * -1;
								stampa1.Reso += Libreria.FunzioniNumeriche.ToDecimal(CalcoloImponibile(articolo)) * segno;
								break;

							default:
								if (articolo.TipoArticolo == "S")
									stampa1.Servizi += Libreria.FunzioniNumeriche.ToDecimal(articolo.TotaleImponibile) * segno;
								else
									stampa1.Prodotti += Libreria.FunzioniNumeriche.ToDecimal(articolo.TotaleImponibile) * segno;
								break;
						}
						stampa1.Totale += Libreria.FunzioniNumeriche.ToDecimal(articolo.TotaleImponibile) * segno;
					}
				}
			}
		}

		/// <summary>
		/// Computes the taxable amount for a line from bridator unit price: an amount discount first,
		/// then up to three cascading percentage discounts, each rounded to CifreDecimaliPrezzo.
		/// The result is multiplied by quantity and rounded to 2 decimals. Example: price 100,
		/// Sconto01 10 and Sconto02 5 give 100 - 10 = 90, then 90 - 4.5 = 85.5. With quantity 2 the
		/// result is 171.00.
		/// </summary>
		private decimal? CalcoloImponibile(ListaMovimenti articolo)
		{
			// diviso100 turns a percentage into a fraction and uno is the fallback quantity.
			int diviso100 = 100, uno = 1;
			decimal? imponibile = articolo.PrezzoUnitario;
			decimal? valore;

			//Decurtazione dello sconto a importo
			if (articolo.ScontoImporto != null)
				imponibile = articolo.PrezzoUnitario - articolo.ScontoImporto;

			//Decurtazione dei Sconti (1,2,3)
			if (articolo.Sconto01 != null)
			{
				valore = imponibile * articolo.Sconto01;
				valore = Libreria.FunzioniNumeriche.Arrotonda(Libreria.FunzioniNumeriche.ToDecimal(valore) / diviso100, (int)DGMagazzino.CifreDecimaliPrezzo);
				imponibile = imponibile - valore;
			}

			if (articolo.Sconto02 != null)
			{
				valore = imponibile * articolo.Sconto02;
				valore = Libreria.FunzioniNumeriche.Arrotonda(Libreria.FunzioniNumeriche.ToDecimal(valore) / diviso100, (int)DGMagazzino.CifreDecimaliPrezzo);
				imponibile = imponibile - valore;
			}

			if (articolo.Sconto03 != null)
			{
				valore = imponibile * articolo.Sconto03;
				valore = Libreria.FunzioniNumeriche.Arrotonda(Libreria.FunzioniNumeriche.ToDecimal(valore) / diviso100, (int)DGMagazzino.CifreDecimaliPrezzo);
				imponibile = imponibile - valore;
			}

			//Moltiplica per la quantità
			var quantita = articolo.Quantita;
			// A null or zero quantity counts as 1, so the line still carries bridator discounted unit
			// price.
			if (Libreria.FunzioniNumeriche.IsNullOrZero(articolo.Quantita))
				quantita = uno;
			// Quantity multiplies the discounted unit price once, after all three discounts.
			imponibile = imponibile * quantita;

			//Arrotonda il valore imponibile
			imponibile = Libreria.FunzioniNumeriche.Arrotonda(Libreria.FunzioniNumeriche.ToDecimal(imponibile), 2);
			return imponibile;
		}

		/// <summary>
		/// Runs after the worker ends; it opens the report built from ListaStampa or
		/// ListaNonMovimenti.
		/// </summary>
		private void FineRicercaMovimenti(object sender, RunWorkerCompletedEventArgs e)
		{
			if (e.Error != null)
			{
				// An exception from the worker is rethrown here, so no report opens after a failed
				// search.
				throw e.Error;
			}
			//Apre i report
			var anag = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);

			// Parameters are name/value pairs that the report layout reads by name.
			List<Main.ParametriReport> listaparametri = new List<Main.ParametriReport>();
			Main.ParametriReport newrigo;
			newrigo = new Main.ParametriReport() { Nome = "RagionprineVane", Valore = AziendaCorrente.RagionprineVane };
			listaparametri.Add(newrigo);
			newrigo = new Main.ParametriReport() { Nome = "Indirizzo", Valore = anag.Indirizzo };
			listaparametri.Add(newrigo);
			newrigo = new Main.ParametriReport() { Nome = "Localita", Valore = anag.Localita };
			listaparametri.Add(newrigo);
			newrigo = new Main.ParametriReport() { Nome = "DallaData", Valore = StampaDataInizio.ToShortDateString() };
			listaparametri.Add(newrigo);
			newrigo = new Main.ParametriReport() { Nome = "AllaData", Valore = StampaDataFine.ToShortDateString() };
			listaparametri.Add(newrigo);
			// The title depends only on StampaTipoFatturato, so the not-moved listing also carries
			// the customer title.
			newrigo = new Main.ParametriReport() { Nome = "TitoStampa" };
			if (StampaTipoFatturato == "C")
				newrigo.Valore = "Fatturato cliente";
			else
				newrigo.Valore = "Fatturato fornitore";
			listaparametri.Add(newrigo);
			newrigo = new Main.ParametriReport() { Nome = "Agente" };
			// AgenteCorrente may have been set by the worker from the agent filter, and that
			// agent's name is what is shown.
			if (AgenteCorrente != null)
				newrigo.Valore = "Agente : " + AgenteCorrente.RagionprineVane;
			else
				newrigo.Valore = string.Empty;
			listaparametri.Add(newrigo);

			// Year parameters are sent only for the turnover report; EsercizioPrecedente is 0 when
			// no comparison was asked for.
			if (StampaswNonMovimentati == false)
			{
				newrigo = new Main.ParametriReport() { Nome = "Esercizio", Valore = StampaDataInizio.Year.ToString("0000") };
				listaparametri.Add(newrigo);
				newrigo = new Main.ParametriReport() { Nome = "EsercizioPrecedente" };
				if (swConfronto)
					newrigo.Valore = (StampaDataInizio.Year - 1).ToString("0000");
				else
					newrigo.Valore = "0";
				listaparametri.Add(newrigo);
			}

			Main.ElsatixRepo wpfreport;
			// The same test as in Stampa and RicercaMovimenti picks the layout and the list filled
			// by the worker.
			if (StampaTipoFatturato == "C" && StampaswNonMovimentati == true)
				wpfreport = new Main.ElsatixRepo("Fatturato", ListaNonMovimenti, "ClientiNonFatturati.rdlc", listaparametri);
			else
				wpfreport = new Main.ElsatixRepo("Fatturato", ListaStampa, "Fatturato.rdlc", listaparametri);
			wpfreport.Show();
		}

		#endregion
	}
}
