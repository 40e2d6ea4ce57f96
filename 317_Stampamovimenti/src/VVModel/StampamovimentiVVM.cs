/*
 * Builds a warehouse-movement print from the user's filter settings. The constructor loads the
 * lookup lists and sets default filters. Stampa then asks for article filters, but only when no
 * single article is chosen. It then runs RicercaMovimenti on a BackgroundWorker. That method reads
 * movements from the provider, filters and fills in each line from the cached lists, and converts
 * quantities and net prices. It also adds up load and unload totals and fills ListaStampa, either
 * with the lines or with one row per article. FineRicercaMovimenti then turns those totals and
 * filters into report parameters, picks an .rdlc name from the switches, sorts ListaStampa for it
 * and shows the report. Sutter and Ecolab write customer invoice lines into a copy of an embedded
 * XLS template instead.
 */
using System;
using System.Text;using System.ComponentModel;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Controls;
using Libreria;
using Libreria.GestioneTabelle;
using Stampamovimenti.DataAccess;
using LibreriaMagazzino.Model;
using Stampamovimenti.Model;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.DataAccess;
using System.Linq;
using System.Reflection;
using System.IO;
using Main;
using LibreriaMagazzino;

namespace Stampamovimenti.VVModel
{	public class StampamovimentiVVM : INotifyPropertyChanged
	{		public Stack<UserControl> ListaUC;
		#region Variabili
		/// <summary>
		/// Source of every lookup list and of the movement query. It is set once by the constructor
		/// and read by RicercaMovimenti, Sutter and Ecolab.
		/// </summary>
		private StampamovimentiProvider provider;
		/// <summary>
		/// Start and end of the movement date range. The constructor defaults them to the calendar
		/// year after the last warehouse closing.
		/// </summary>
		private DateTime stampadatainizio;
		private DateTime stampadatafine;
		/// <summary>
		/// Null or zero means no single article is chosen. Stampa then opens the article filter
		/// dialog, and FineRicercaMovimenti zeroes the quantity totals before printing.
		/// </summary>
		private int? stampaidarticolo;
		private ListaAgenti agentecorrente;
		private Tabelle utentefiltro;
		private bool stampaswtotaliarticolo;
		private int? stampaiddepositoprovenienza;
		private bool stampaswtotaliarticolomedio;
		private bool swstampaclifor;
		private bool swstampavalori;
		private bool swstampacp;
		private bool swvalorizero;
		private bool swemail;
		private bool swprezziivati;
		private bool stampaswsommasenzaesistenza;
		private bool stampaswgruppi;
		/// <summary>
		/// Stampa replaces this with a new instance on each run, and then with the dialog result.
		/// It is passed to GetMovimenti and to CercaArticoliFiltro for every line.
		/// </summary>
		private FiltriArticoli filtriarticoli;
		private int? idcliforstampa;
		private short stampasezionale;
		private string ricercamovimentipassaggi;
		private int? idappaltocommessafiltro;
		private int? idcantierefiltro;
		private int? idcentrocostofiltro;
		/// <summary>
		/// "T" lets every row type through. Any other value keeps only lines whose TipoRigo is
		/// equal to it, so the "Normale" entry, whose code is null, keeps only lines with a null
		/// TipoRigo.
		/// </summary>
		private string tiporigo;
		private Dgmagazzino dgmagazzino;
		/// <summary>
		/// Holds clones of ListaDepositi, so the IsSelected flags chosen in the combo live apart
		/// from the master list. GetMovimenti and the report caption both read this copy.
		/// </summary>
		private ObservableDepositiiList listadepositigestionecombo;
		private ObservableCollection<Tabelle> utenti;
		private ObservableCollection<ListaArticoli> elencoArticoli;
		/// <summary>
		/// Cloned copy of the document list that carries the user's selection. It is passed to
		/// GetMovimenti, while lookups by id use ListaDocumentiMagazzino.
		/// </summary>
		private ObservableDocmagiList listadocumentimagazzinocombo;
		/// <summary>
		/// Rows handed to the report. Sorting always builds a new collection and assigns it through
		/// the property, so bindings are notified of the new reference.
		/// </summary>
		private ObservableCollection<ListaStampa> listastampa;
		/// <summary>
		/// Running quantity totals. RicercaMovimenti resets them to 0, adds to them per line, and
		/// sets the balance at the end.
		/// </summary>
		private decimal? quantitacarico;
		private decimal? quantitascarico;
		private decimal? quantitasaldo;
		/// <summary>
		/// Running value totals built from TotaleImponibile. In per-article mode ValoreSaldo is
		/// rebuilt from the rows instead of load minus unload.
		/// </summary>
		private decimal? valorecarico;
		private decimal? valorescarico;
		private decimal? valoresaldo;
		/// <summary>
		/// Visibility of the section selector, chosen once in the constructor.
		/// </summary>
		private Visibility swsezionale;
		/// <summary>
		/// "D" sorts the per-article report by description. Null, "C" or any other value sorts it
		/// by article code.
		/// </summary>
		private string ordinamentostampa;
		#endregion

		#region Proprietà
		public DateTime StampaDataInizio
		{ get { return stampadatainizio; } set { stampadatainizio = value; OnPropertyChanged("StampaDataInizio"); } }

		public DateTime StampaDataFine
		{ get { return stampadatafine; } set { stampadatafine = value; OnPropertyChanged("StampaDataFine"); } }

		public int? StampaIdArticolo
		{ get { return stampaidarticolo; } set { stampaidarticolo = value; OnPropertyChanged("StampaIdArticolo"); } }

		public ListaAgenti AgenteCorrente
		{ get { return agentecorrente; } set { agentecorrente = value; OnPropertyChanged("AgenteCorrente"); } }

		public Tabelle UtenteFiltro
		{ get { return utentefiltro; } set { utentefiltro = value; OnPropertyChanged("UtenteFiltro"); } }

		public bool StampaswTotaliArticolo
		{ get { return stampaswtotaliarticolo; } set { stampaswtotaliarticolo = value; OnPropertyChanged("StampaswTotaliArticolo"); } }

		public int? StampaIdDepositoProvenienza
		{ get { return stampaiddepositoprovenienza; } set { stampaiddepositoprovenienza = value; OnPropertyChanged("StampaIdDepositoProvenienza"); } }

		public bool StampaswTotaliArticoloMedio
		{ get { return stampaswtotaliarticolomedio; } set { stampaswtotaliarticolomedio = value; OnPropertyChanged("StampaswTotaliArticoloMedio"); } }

		/// <summary>
		/// When true, lines without a customer or supplier are dropped, repeated lines keep their
		/// party name, and the report sorted by party is chosen.
		/// </summary>
		public bool swStampaClifor
		{ get { return swstampaclifor; } set { swstampaclifor = value; OnPropertyChanged("swStampaClifor"); } }

		public bool swStampaValori
		{ get { return swstampavalori; } set { swstampavalori = value; OnPropertyChanged("swStampaValori"); } }

		public bool swStampaCP
		{ get { return swstampacp; } set { swstampacp = value; OnPropertyChanged("swStampaCP"); } }

		/// <summary>
		/// Only forwarded to GetMovimenti; nothing in this class reads it otherwise.
		/// </summary>
		public bool swValoriZero
		{ get { return swvalorizero; } set { swvalorizero = value; OnPropertyChanged("swValoriZero"); } }

		/// <summary>
		/// When true, the line price is only rounded and its discounts are left in, the totals are
		/// not grossed up with tax, and the "Email" report is chosen in the plain layout.
		/// </summary>
		public bool swEmail
		{ get { return swemail; } set { swemail = value; OnPropertyChanged("swEmail"); } }

		/// <summary>
		/// Forwarded to GetMovimenti. Also adds TotaleImposta to TotaleImponibile on lines where
		/// discounts are removed.
		/// </summary>
		public bool swPrezziIvati
		{ get { return swprezziivati; } set { swprezziivati = value; OnPropertyChanged("swPrezziIvati"); } }
		
		/// <summary>
		/// Widens the load and unload totals to documents that do not touch stock, as tested in
		/// RicercaMovimenti.
		/// </summary>
		public bool StampaswSommaSenzaEsistenza
		{ get { return stampaswsommasenzaesistenza; } set { stampaswsommasenzaesistenza = value; OnPropertyChanged("StampaswSommaSenzaEsistenza"); } }
		
		/// <summary>
		/// When true, repeated lines keep their header fields and the report grouped by product
		/// group levels is chosen.
		/// </summary>
		public bool StampaswGruppi
		{ get { return stampaswgruppi; } set { stampaswgruppi = value; OnPropertyChanged("StampaswGruppi"); } }

		public FiltriArticoli FiltriArticoli
		{ get { return filtriarticoli; } set { filtriarticoli = value; OnPropertyChanged("FiltriArticoli"); } }

		public int? IdCliforStampa
		{ get { return idcliforstampa; } set { idcliforstampa = value; OnPropertyChanged("IdCliforStampa;"); } }

		public short StampaSezionale
		{ get { return stampasezionale; } set { stampasezionale = value; OnPropertyChanged("StampaSezionale"); } }

		/// <summary>
		/// Progress text the worker appends to, one stage name per line: loading, preparing, totals
		/// and, in per-article mode, sorting.
		/// </summary>
		public string RicercaMovimentiPassaggi
		{ get { return ricercamovimentipassaggi; } set { ricercamovimentipassaggi = value; OnPropertyChanged("RicercaMovimentiPassaggi"); } }

		public int? IdAppaltoCommessaFiltro
		{ get { return idappaltocommessafiltro; } set { idappaltocommessafiltro = value; OnPropertyChanged("IdAppaltoCommessaFiltro"); } }

		public int? IdCantiereFiltro
		{ get { return idcantierefiltro; } set { idcantierefiltro = value; OnPropertyChanged("IdCantiereFiltro"); } }

		public int? IdCentroCostoFiltro
		{ get { return idcentrocostofiltro; } set { idcentrocostofiltro = value; OnPropertyChanged("IdCentroCostoFiltro"); } }

		public string TipoRigo
		{ get { return tiporigo; } set { tiporigo = value; OnPropertyChanged("TipoRigo"); } }

		/// <summary>
		/// Plain auto-property with no change notice; FineRicercaMovimenti reads its IdAnagrafica
		/// and RagionprineVane for the report header.
		/// </summary>
		public GestioneAnagrafica.Model.Aziende AziendaCorrente { get; set; }

		public Dgmagazzino DGMagazzino
		{ get { return dgmagazzino; } set { dgmagazzino = value; OnPropertyChanged("DGMagazzino"); } }

		public ObservableCollection<Tabelle> ListaTipoDocumenti { get; set; }
		
		/// <summary>
		/// Row-type choices built in the constructor; their codes are compared with each line's
		/// TipoRigo in RicercaMovimenti.
		/// </summary>
		public ObservableCollection<Tabelle> ListaTipoRigo { get; set; }
		
		public ObservableCollection<Deposito> ListaDepositi { get; set; }
		
		public ObservableDepositiiList ListaDepositiGestioneCombo
		{ get { return listadepositigestionecombo; } set { listadepositigestionecombo = value; OnPropertyChanged("ListaDepositiGestioneCombo"); } }
		
		public ObservableCollection<Tabelle> Utenti
		{ get { return utenti; } set { utenti = value; OnPropertyChanged("Utenti"); } }
		
		public ObservableCollection<Aziendeappaltocommessa> ListaCommesse { get; set; }
		
		public ObservableCollection<Aziendecantieri> ListaCantieri { get; set; }
		
		public ObservableCollection<Centricosto> ListaCentriCosto { get; set; }
		
		public ObservableCollection<ListaArticoli> ElencoArticoli
		{ get { return elencoArticoli; } set { elencoArticoli = value; OnPropertyChanged("ElencoArticoli"); } }

		public ObservableCollection<ClientiFornitori> ListaClientiFornitori { get; set; }
				
		public ObservableCollection<Documentimagazzino> ListaDocumentiMagazzino { get; set; }

		public ObservableDocmagiList ListaDocumentiMagazzinoCombo
		{ get { return listadocumentimagazzinocombo; } set { listadocumentimagazzinocombo = value; OnPropertyChanged("ListaDocumentiMagazzinoCombo"); } }

		public ObservableCollection<ListaAgenti> ListaAgenti { get; set; }
		
		public ObservableCollection<ListaStampa> ListaStampa
		{ get { return listastampa; } set { listastampa = value; OnPropertyChanged("ListaStampa"); } }
		
		public ObservableCollection<Articoliunitamisure> ListaUnitaMisure { get; set; }

		/// <summary>
		/// Sort choices for the per-article report; the first entry has a null code so the choice
		/// can be left empty.
		/// </summary>
		public ObservableCollection<Tabelle> ListaOrdinamento { get; set; }

		public decimal? QuantitaCarico
		{ get { return quantitacarico; } set { quantitacarico = value; OnPropertyChanged("QuantitaCarico"); } }

		public decimal? QuantitaScarico
		{ get { return quantitascarico; } set { quantitascarico = value; OnPropertyChanged("QuantitaScarico"); } }

		public decimal? QuantitaSaldo
		{ get { return quantitasaldo; } set { quantitasaldo = value; OnPropertyChanged("QuantitaSaldo"); } }

		public decimal? ValoreCarico
		{ get { return valorecarico; } set { valorecarico = value; OnPropertyChanged("ValoreCarico"); } }

		public decimal? ValoreScarico
		{ get { return valorescarico; } set { valorescarico = value; OnPropertyChanged("ValoreScarico"); } }

		public decimal? ValoreSaldo
		{ get { return valoresaldo; } set { valoresaldo = value; OnPropertyChanged("ValoreSaldo"); } }

		/// <summary>
		/// Visible only when sections are in use and the user's visibility level is 9; otherwise
		/// collapsed.
		/// </summary>
		public Visibility swSezionale
		{ get { return swsezionale; } set { swsezionale = value; OnPropertyChanged("swSezionale"); } }

		public string OrdinamentoStampa
		{ get { return ordinamentostampa; } set { ordinamentostampa = value; OnPropertyChanged("OrdinamentoStampa"); } }
		#endregion

		/// <summary>
		/// Loads every lookup list first, then sets the default filters. DGMagazzino must be loaded
		/// before the dates, because the defaults read its last closing year.
		/// </summary>
		public StampamovimentiVVM(StampamovimentiProvider provider)
		{			this.provider = provider;
			// General warehouse settings, later read for the closing year, section use and the
			// decimal places of quantities and prices.
			DGMagazzino = LibreriaMagazzino.DataAccess.ArchiviProvider.GetDgMagazzino();
			// Document types read from lookup table 74.
			ListaTipoDocumenti = GestoreTabelle.GetTabelle(74, ValoreNullo.No);
			ListaTipoRigo = new ObservableCollection<Tabelle>();
			ListaTipoRigo.Add(new Tabelle() { Codice = "T", Descrizione = "Tutti" });
			ListaTipoRigo.Add(new Tabelle() { Codice = null, Descrizione = "Normale" });
			ListaTipoRigo.Add(new Tabelle() { Codice = "M", Descrizione = "Sc. merci" });
			ListaTipoRigo.Add(new Tabelle() { Codice = "O", Descrizione = "Omaggio" });
			ListaTipoRigo.Add(new Tabelle() { Codice = "R", Descrizione = "Reso" });			
			ListaUnitaMisure = provider.GetUnitaMisure();
			// IdAziendaCorrente is cast to int, so it must hold a value here.
			AziendaCorrente = GestioneAnagrafica.DataAccess.RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente);
			ListaDepositi = provider.GetDepositi();
			Utenti = provider.GetUtenti();
			// Each deposit is cloned so that selecting deposits in the combo does not change the
			// objects in ListaDepositi.
			ListaDepositiGestioneCombo = new ObservableDepositiiList();
			foreach (var d in ListaDepositi)
				ListaDepositiGestioneCombo.Add((Deposito)d.Clone());			
			// Cached article list. RicercaMovimenti, Sutter and Ecolab look each movement's
			// article up here with First, so every article that a movement uses must be in it.
			ElencoArticoli = this.provider.GetListaArticoli();
			ListaClientiFornitori = GestioneAnagrafica.DataAccess.RicercaClientiFornitoriProvider.GetClientiFornitori();
			ListaDocumentiMagazzino = provider.GetDocumentiMagazzino();
			// Same cloning as for deposits, so document selection stays separate from
			// ListaDocumentiMagazzino.
			ListaDocumentiMagazzinoCombo = new ObservableDocmagiList();
			foreach (var i in ListaDocumentiMagazzino)
				ListaDocumentiMagazzinoCombo.Add((Documentimagazzino)i.Clone());			
			ListaAgenti = provider.GetAgenti();
			ListaCommesse = provider.CaricaCommesse();
			ListaCantieri = provider.CaricaCantieri();
			ListaCentriCosto = provider.CaricaCentriCosto();
			ListaOrdinamento = new ObservableCollection<Tabelle>();
			// An empty entry lets the user leave the sort unset, which later falls back to sorting
			// by article code.
			ListaOrdinamento.Add(new Tabelle { Codice = null, Descrizione = null });
			ListaOrdinamento.Add(new Tabelle { Codice = "C", Descrizione = "Codice articolo" });
			ListaOrdinamento.Add(new Tabelle { Codice = "D", Descrizione = "Descrizione" });

			// If the last closing year is Y, the range is 1 January of Y+1 to 31 December of Y+1.
			// AnnoUltimaChiusura must have a value, or .Value throws.
			StampaDataInizio = new DateTime(DGMagazzino.AnnoUltimaChiusura.Value+1, 1, 1);
			StampaDataFine = new DateTime(DGMagazzino.AnnoUltimaChiusura.Value + 1, 12, 31);
			StampaIdArticolo = null;
			StampaIdDepositoProvenienza = null;
			StampaswTotaliArticolo = false;
			StampaswTotaliArticoloMedio = false;
			AgenteCorrente = null;
			UtenteFiltro = null;
			// Section 1 is the default passed to GetMovimenti.
			StampaSezionale = 1;
			swStampaClifor = false;
			swStampaValori = false;
			swStampaCP = false;
			swValoriZero = false;
			swEmail = false;
			swPrezziIvati = false;
			StampaswSommaSenzaEsistenza = false;
			StampaswGruppi = false;
			OrdinamentoStampa = null;
			// Both conditions must hold: section use is enabled in the settings, and the global
			// visibility level is exactly 9.
			if (DGMagazzino.UtilizzoSezionali == true && InfoGlobali.LivelloVisibilita == 9)
				swSezionale = Visibility.Visible;
			else
				swSezionale = Visibility.Collapsed;
			// The default row-type filter lets every row through.
			TipoRigo = "T";
		}

		#region Metodi Pubblici
		/// <summary>
		/// Checks that a chosen site belongs to the chosen contract. The check runs only when
		/// neither id is null or zero, and then the contract id must exist in ListaCommesse,
		/// because First throws otherwise. On a mismatch it shows an error box and returns false;
		/// in all other cases it returns true.
		/// </summary>
		internal bool ctrCantiere(int? idappaltocommessa, int? idcantiere,string tipoerrore)
		{
			// This placeholder is replaced by the lookup below whenever the check runs.
			Aziendeappaltocommessa am = new Aziendeappaltocommessa();
			if (!FunzioniNumeriche.IsNullOrZero(idappaltocommessa) && !FunzioniNumeriche.IsNullOrZero(idcantiere))
			{
				am = ListaCommesse.First(x => x.Id == idappaltocommessa);
				if (idcantiere != am.Cantiere)
				{
					MessageBox.Show("Cantiere non appartenente all'appalto", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
					return false;
				}
			}
			return true;
		}
		
		#endregion

		#region Metodi Protetti
		/// <summary>
		/// Raises PropertyChanged for the given name when anyone is listening. Every notifying
		/// setter above calls it with its own property name.
		/// </summary>
		protected void OnPropertyChanged(string propertyName)
		{
			if (PropertyChanged != null)
				PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
		}
		#endregion
		
		#region Eventi
		public event PropertyChangedEventHandler PropertyChanged;
		#endregion

		#region Metodi
		#region Stampa
		/// <summary>
		/// Starts a print run. The article filter dialog appears only when no single article is
		/// chosen. An explicit cancel, meaning DialogResult is false, stops the run; a null
		/// DialogResult goes on.
		/// </summary>
		internal void Stampa()
		{
			// The previous run's filters are discarded, so a run for a single article uses an
			// empty filter.
			FiltriArticoli = new FiltriArticoli();
			if (FunzioniNumeriche.IsNullOrZero(StampaIdArticolo))
			{
				WPFFiltriArticoli WPFFiltriArticoli = new WPFFiltriArticoli();
				FiltriArticoli = WPFFiltriArticoli.ShowDialog();
				if (WPFFiltriArticoli.DialogResult.HasValue && !WPFFiltriArticoli.DialogResult.Value)
					return;
			}
			// DoWork runs RicercaMovimenti away from the UI thread. RunWorkerCompleted then runs
			// FineRicercaMovimenti, so the report is built only after ListaStampa and the totals
			// are final.
			var worker = new BackgroundWorker();
			worker.DoWork += RicercaMovimenti;
			worker.RunWorkerCompleted += FineRicercaMovimenti;
			worker.RunWorkerAsync();			
		}
		
		/// <summary>
		/// Loads the movements and turns each one that passes the filters into a print line, or
		/// folds it into a per-article row. Along the way it fills in text fields, converts
		/// quantity and price, and updates the load and unload totals; the balances are set at the
		/// end.
		/// </summary>
		private  void RicercaMovimenti(object sender, DoWorkEventArgs e)
		{
			// An article capacity equal to this value, 1, means the package unit equals the base
			// unit, so no conversion is needed.
			int cifredecimarezero = 1;
			// Divisor that turns a percentage discount into a fraction of the price.
			int cifredecimitotali = 100;
			ListaStampa = new ObservableCollection<ListaStampa>();
			RicercaMovimentiPassaggi = string.Empty;
			// Product groups are loaded once per run. They are used by the article filter and to
			// walk the group hierarchy up to three levels.
			var gruppimerceologici = LibreriaMagazzino.DataAccess.ArchiviProvider.GetGruppiMerceologici();
			RicercaMovimentiPassaggi = RicercaMovimentiPassaggi + "Caricamento movimenti" + Environment.NewLine;
			var movimentimagazzino = new ObservableCollection<ListaStampa>();
			// The provider applies the date range, the selected deposits and documents, the
			// article, party, section, agent, contract, site, cost-centre and source-deposit
			// filters. The row-type, user and article-attribute filters are applied below.
			movimentimagazzino = provider.GetMovimenti(StampaDataInizio, StampaDataFine, ListaDepositiGestioneCombo,StampaIdArticolo,IdCliforStampa, ListaDocumentiMagazzinoCombo,FiltriArticoli,StampaSezionale,swStampaValori,swValoriZero, swPrezziIvati, AgenteCorrente, IdAppaltoCommessaFiltro, IdCantiereFiltro, IdCentroCostoFiltro,StampaIdDepositoProvenienza);
			RicercaMovimentiPassaggi = RicercaMovimentiPassaggi + "Preparazione stampa" + Environment.NewLine;
			// Resetting the totals here means each run starts from zero, even when the same view
			// model prints twice.
			QuantitaCarico = 0;
			QuantitaScarico = 0;
			ValoreCarico = 0;
			ValoreScarico = 0;
			// Creo l'elenco di stampa
			int idmovimentomagazzinoprec = 0;
			// Together with the movement id above, this remembers the previous line's movement and
			// document, so only adjacent lines of the same document are blanked as repeats.
			int iddocumentomagazzinoprec = 0;
			foreach (var itema in movimentimagazzino)
			{
				// A numeric copy of the document number, used as the last sort key in
				// FineRicercaMovimenti.
				itema.DocumentoNumero = (int)LibreriaMagazzino.VarieMagazzino.EstraiNumero(itema.NumeroDocumento);
				bool swfiltro = true;
				// The row-type filter runs before any lookup, so skipped lines never need their
				// article or document to be cached.
				if (TipoRigo != "T" && itema.TipoRigo != TipoRigo)
					continue;
				var articolo = new ListaArticoli();
				// First throws if the article is not in the cached list, so the cache must cover
				// every article the query returns.
				articolo = ElencoArticoli.First(x => x.Id == itema.IdArticolo);
				var docmag = new Documentimagazzino();
				docmag = ListaDocumentiMagazzino.First(x => x.Id == itema.IdDocumentoMagazzino);
				// Decides from the article's attributes whether it matches the dialog filters; the
				// checks below can only turn the result off.
				swfiltro=LibreriaMagazzino.VarieMagazzino.CercaArticoliFiltro(FiltriArticoli,gruppimerceologici,articolo.IdProduttore,articolo.IdCategoriaScontoAcquisti,articolo.IdCategoriaScontoVendita,articolo.IdGruppoMerce,articolo.IdFornitoreAbituale,articolo.AreaGeografica,articolo.AnnoProduzione,articolo.DataFineUtilizzo,articolo.TipoArticolo,articolo.htlTipoServizio);
				// With the party option on, a line without a customer or supplier is dropped.
				if (swStampaClifor && FunzioniNumeriche.IsNullOrZero(itema.IdClifor))
					swfiltro = false;
				// The user filter matches, ignoring case, on either the user who created the line
				// or the one who last changed it. A line with no creator is always excluded.
				if (UtenteFiltro != null)
				{
					if (string.IsNullOrEmpty(itema.Utente))
						swfiltro = false;
					else if (itema.Utente.ToUpper() != UtenteFiltro.Codice.ToUpper() && (string.IsNullOrEmpty(itema.UtenteModifica) || itema.UtenteModifica.ToUpper() != UtenteFiltro.Codice.ToUpper()))
						swfiltro=false;
				}
				if (swfiltro)
				{
					// The six leading spaces indent the lowest group level in the report; the
					// second level gets three.
					itema.GruppoMerceologico = "      " + articolo.GruppoMerceologico;
					// The hierarchy is walked up to two parents. With three levels, the top parent
					// is the first level and the direct parent is the second. With only one
					// parent, that parent becomes the first level and the second level is left
					// empty.
					if (!FunzioniNumeriche.IsNullOrZero(articolo.IdGruppoMerce))
					{
						var gr=gruppimerceologici.First(x => x.Id == articolo.IdGruppoMerce);
						if (!FunzioniNumeriche.IsNullOrZero(gr.IdParent))
						{
							var gr1=gruppimerceologici.First(x => x.Id == gr.IdParent);
							itema.GruppoSecondoLivello = "   " + gr1.Descrizione;
							if (!FunzioniNumeriche.IsNullOrZero(gr1.IdParent))
							{
								var gr2=gruppimerceologici.First(x => x.Id == gr1.IdParent);
								itema.GruppoPrimoLivello = gr2.Descrizione;
							}
							else
							{
								itema.GruppoPrimoLivello = itema.GruppoSecondoLivello;
								itema.GruppoSecondoLivello = string.Empty;
							}
						}
					}
					// Document type text for the line, later blanked on repeated lines of the same
					// document.
					itema.TipoDocumento = ListaDocumentiMagazzino.First(x => x.Id == itema.IdDocumentoMagazzino).TipoDocumento;
					// With a party, its name is used, optionally followed by its VAT number or,
					// when that is empty, its fiscal code.
					if (!FunzioniNumeriche.IsNullOrZero(itema.IdClifor))
					{
						ClientiFornitori clifor= ListaClientiFornitori.First(x => x.Id == itema.IdClifor);
						itema.RagionprineVane = clifor.RagionprineVane;
						if (swStampaCP)
						{
							if (!string.IsNullOrEmpty(clifor.PartitaIva))
								itema.RagionprineVane=itema.RagionprineVane.Trim() + " - P.IVA " + clifor.PartitaIva.Trim();
							else if (!string.IsNullOrEmpty(clifor.CodiceFiscale))
								itema.RagionprineVane=itema.RagionprineVane.Trim() + " - C.Fiscale " + clifor.CodiceFiscale.Trim();
						}
						itema.Email = ListaClientiFornitori.First(x => x.Id == itema.IdClifor).Email;
					}
					else
					{
						// Without a party, a deposit's description is shown instead. On a transfer
						// between two different deposits this is the linked deposit; otherwise it
						// is the line's own deposit.
						if (!FunzioniNumeriche.IsNullOrZero(itema.IdDepositoCollegato) && !FunzioniNumeriche.IsNullOrZero(itema.IdDeposito))
						{
							if (itema.IdDeposito != itema.IdDepositoCollegato)
								itema.RagionprineVane  = ListaDepositi.First(x => x.Id == itema.IdDepositoCollegato).Descrizione;
							else
								itema.RagionprineVane=ListaDepositi.First(x => x.Id == itema.IdDeposito).Descrizione;
						}
						else
						{
							if (!FunzioniNumeriche.IsNullOrZero(itema.IdDeposito))
								itema.RagionprineVane=ListaDepositi.First(x => x.Id == itema.IdDeposito).Descrizione;
						}
					}
					// Article data is copied onto the line because the report binds to ListaStampa
					// fields only.
					itema.CodiceArticolo = articolo.Codice;
					itema.Produttore = articolo.Produttore;
					itema.Descrizione = articolo.Descrizione;
					// converto unità di misura
					if (!FunzioniNumeriche.IsNullOrZero(itema.IdUnitaMisura))
						itema.UnitaMisura = ListaUnitaMisure.First(x => x.Id == itema.IdUnitaMisura).Codice;
					// converto quantità e prezzo per unità partita pezzo
					itema.DocumentoMagazzino = ListaDocumentiMagazzino.First(x => x.Id == itema.IdDocumentoMagazzino).Codice;
					// Conversion happens only when the line uses a unit other than the article's
					// own and the capacity is neither 0 nor 1. For example, 24 units at capacity
					// 12 become 2, and a price of 1.50 becomes 18.00.
					if (!FunzioniNumeriche.IsNullOrZero(itema.Quantita))
					{
						decimal? quanta = itema.Quantita;
						decimal? pre = itema.PrezzoUnitario;
						if (!FunzioniNumeriche.IsNullOrZero(itema.IdUnitaMisura) && itema.IdUnitaMisura != articolo.IdUnitaMisura && articolo.Capacita != cifredecimarezero && !FunzioniNumeriche.IsNullOrZero(articolo.Capacita))
						{
							quanta = (itema.Quantita / articolo.Capacita);
							pre = itema.PrezzoUnitario * articolo.Capacita;
						}
						// Quantity is always rounded to the configured quantity decimals,
						// converted or not.
						itema.Quantita = FunzioniNumeriche.Arrotonda((decimal)quanta, (int)DGMagazzino.CifreDecimaliQuantita);
						// Without the email option, the fixed discount and then up to three
						// percentage discounts are removed one after another, each step rounded.
						// For example, 100.00 with 10 and then 5 percent gives 90.00, then 85.50.
						if (!FunzioniNumeriche.IsNullOrZero(pre))
						{
							// riclacolo sconto
							if (swEmail)
								itema.PrezzoUnitario = FunzioniNumeriche.Arrotonda((decimal)pre, (int)DGMagazzino.CifreDecimaliPrezzo);
							else
							{
								// scorporo sconto importo
								if (!FunzioniNumeriche.IsNullOrZero(itema.ScontoImporto))
									pre = pre - itema.ScontoImporto;
								// scorporo sconto 01
								if (!FunzioniNumeriche.IsNullOrZero(itema.Sconto01))
									pre = pre - FunzioniNumeriche.Arrotonda(((pre * itema.Sconto01) / cifredecimitotali)??0, (int)DGMagazzino.CifreDecimaliPrezzo);
								// scorporo sconto 02
								if (!FunzioniNumeriche.IsNullOrZero(itema.Sconto02))
									pre = pre - FunzioniNumeriche.Arrotonda(((pre * itema.Sconto02) / cifredecimitotali) ??0, (int)DGMagazzino.CifreDecimaliPrezzo);
								// scorporo sconto 03
								if (!FunzioniNumeriche.IsNullOrZero(itema.Sconto03))
									pre = pre - FunzioniNumeriche.Arrotonda(((pre * itema.Sconto03) / cifredecimitotali) ??0, (int)DGMagazzino.CifreDecimaliPrezzo);
								// The discounted price is rounded once more to the configured
								// price decimals before it is stored.
								itema.PrezzoUnitario = FunzioniNumeriche.Arrotonda((decimal)pre, (int)DGMagazzino.CifreDecimaliPrezzo);
								// With taxed prices, the tax is added into the taxable total, so
								// the value totals below include tax.
								if (!FunzioniNumeriche.IsNullOrZero(itema.TotaleImposta) && swPrezziIvati)
									itema.TotaleImponibile = FunzioniNumeriche.AggiungiValore(itema.TotaleImponibile, itema.TotaleImposta);
								// Line totals are rounded to 2 decimals, whatever the price
								// decimals are.
								if (!FunzioniNumeriche.IsNullOrZero(itema.TotaleImponibile))
									itema.TotaleImponibile = FunzioniNumeriche.Arrotonda((decimal)itema.TotaleImponibile, 2);
							}
						}
					}
					// A line with no quantity carries no money, so price and both totals are
					// forced to 0.
					if (FunzioniNumeriche.IsNullOrZero(itema.Quantita))
					{
						itema.Quantita = 0;
						itema.PrezzoUnitario = 0;
						itema.TotaleImponibile = 0;
						itema.TotaleImposta = 0;
					}
					// A line left without a price also has its totals cleared, though its quantity
					// is kept.
					if (FunzioniNumeriche.IsNullOrZero(itema.PrezzoUnitario))
					{
						itema.PrezzoUnitario = 0;
						itema.TotaleImponibile = 0;
						itema.TotaleImposta = 0;
					}
					// A line is a load when bridator document raises stock ("S" or "+"). With
					// StampaswSommaSenzaEsistenza, NC documents of request type C that leave stock
					// untouched (null) are also counted here.
					if (docmag.EsistenzaQuantita == "S" || docmag.EsistenzaQuantita == "+" || (StampaswSommaSenzaEsistenza && docmag.EsistenzaQuantita == null && docmag.TipoDocumento == "NC" && docmag.TipoRichiesta == "C"))
					{
						// inserisco il movimento fra i carichi
						if (ListaDepositi.FirstOrDefault(x => x.Id == itema.IdDeposito) != null)
							itema.DepositoCarico = ListaDepositi.First(x => x.Id == itema.IdDeposito).Codice;
						// Load totals add the converted quantity and the rounded taxable total of
						// this line.
						QuantitaCarico = FunzioniNumeriche.AggiungiValore(QuantitaCarico, itema.Quantita);
						ValoreCarico = FunzioniNumeriche.AggiungiValore(ValoreCarico, itema.TotaleImponibile);
					}
					else
					{
						// inserisco il movimento fra gli scarichi
						if (ListaDepositi.FirstOrDefault(x => x.Id == itema.IdDeposito) != null)
							itema.DepositoScarico = ListaDepositi.FirstOrDefault(x => x.Id == itema.IdDeposito).Codice;
						// A star after the code marks a discharge deposit on a document that does
						// not lower stock with "-".
						if (!string.IsNullOrEmpty(itema.DepositoScarico) && docmag.EsistenzaQuantita != "-")
							itema.DepositoScarico+= "*";
						// Only lines that lower stock, or FT customer documents when the no-stock
						// option is on, are counted in the unload totals. Other non-load lines
						// show their deposit but add nothing.
						if (docmag.EsistenzaQuantita == "-" || (StampaswSommaSenzaEsistenza && docmag.EsistenzaQuantita == null && docmag.TipoDocumento == "FT" && docmag.TipoRichiesta == "C"))
						{
							QuantitaScarico = FunzioniNumeriche.AggiungiValore(QuantitaScarico, itema.Quantita);
							ValoreScarico = FunzioniNumeriche.AggiungiValore(ValoreScarico, itema.TotaleImponibile);
						}
					}
					// For documents with no stock effect, the warehouse journal flag decides the
					// column: "E" puts the deposit code, with a leading star, in the load column,
					// and "U" puts it in the unload column.
					if (docmag.EsistenzaQuantita=="0" || string.IsNullOrEmpty(docmag.EsistenzaQuantita))
					{
						if (docmag.GiornaleMagazzino=="E")
						{
							if (ListaDepositi.FirstOrDefault(x => x.Id == itema.IdDeposito) != null)
								itema.DepositoCarico = "*" + ListaDepositi.First(x => x.Id == itema.IdDeposito).Codice;
						}
						if (docmag.GiornaleMagazzino == "U")
						{
							if (ListaDepositi.FirstOrDefault(x => x.Id == itema.IdDeposito) != null)
								itema.DepositoScarico = "*" + ListaDepositi.First(x => x.Id == itema.IdDeposito).Codice;
						}
					}
					// scazero intestazione
					if (idmovimentomagazzinoprec == itema.IdMovimentoMagazzino && iddocumentomagazzinoprec == itema.IdDocumentoMagazzino && !StampaswGruppi)
					{
						itema.NumeroDocumento = string.Empty;
						if (!swStampaClifor)
							itema.RagionprineVane = string.Empty;
						itema.Email = string.Empty;
						itema.DocumentoMagazzino = string.Empty;
						itema.TipoDocumento = string.Empty;
					}
					// The previous ids are updated after the comparison, so each line is compared
					// only with the line just before it.
					idmovimentomagazzinoprec = itema.IdMovimentoMagazzino;
					iddocumentomagazzinoprec = itema.IdDocumentoMagazzino;
					if (StampaswTotaliArticolo)
					{
						// The net price is recomputed from PrezzoUnitario for use as the grouping
						// key. When swEmail is off, PrezzoUnitario already had bridator discounts
						// removed above, so here they are applied once more to the key.
						decimal prezzo = 0;
						// A line with no price keeps a net price key of 0.
						if (!FunzioniNumeriche.IsNullOrZero(itema.PrezzoUnitario))
						{
							prezzo = (decimal)itema.PrezzoUnitario;
							if (!FunzioniNumeriche.IsNullOrZero(itema.ScontoImporto))
								prezzo=prezzo-(decimal)itema.ScontoImporto;
							if (!FunzioniNumeriche.IsNullOrZero(itema.Sconto01))
								prezzo=prezzo-FunzioniNumeriche.Arrotonda(FunzioniNumeriche.ToDecimal((prezzo * itema.Sconto01) / cifredecimitotali), (int)DGMagazzino.CifreDecimaliPrezzo);
							if (!FunzioniNumeriche.IsNullOrZero(itema.Sconto02))
								prezzo=prezzo-FunzioniNumeriche.Arrotonda(FunzioniNumeriche.ToDecimal((prezzo * itema.Sconto02) / cifredecimitotali), (int)DGMagazzino.CifreDecimaliPrezzo);
							if (!FunzioniNumeriche.IsNullOrZero(itema.Sconto03))
								prezzo=prezzo-FunzioniNumeriche.Arrotonda(FunzioniNumeriche.ToDecimal((prezzo * itema.Sconto03) / cifredecimitotali), (int)DGMagazzino.CifreDecimaliPrezzo);
						}
						if (!StampaswTotaliArticoloMedio)
						{
							// Rows are keyed by article and net price, so the same article sold at
							// two net prices prints as two rows.
							ListaStampa temp = ListaStampa.FirstOrDefault(x => x.IdArticolo == itema.IdArticolo && x.PrezzoUnitario == prezzo);
							if (temp == null)
							{
								temp = new ListaStampa();
								temp.Id = itema.Id;
								temp.IdMovimentoMagazzino = itema.IdMovimentoMagazzino;
								temp.Sezionale = itema.Sezionale;
								temp.IdArticolo = itema.IdArticolo;
								temp.CodiceArticolo = itema.CodiceArticolo;
								temp.Produttore = itema.Produttore;
								temp.Descrizione = itema.Descrizione;
								// The row's unit is the article's own unit, not the line's,
								// matching the converted quantities.
								temp.UnitaMisura = ListaUnitaMisure.First(x => x.Id == articolo.IdUnitaMisura).Codice;
								temp.Quantita = 0;
								temp.PrezzoUnitario = 0;
								temp.TotaleImponibile = 0;
								temp.TotaleImposta = 0;
								ListaStampa.Add(temp);
							}
							// Here commitments and supplier orders also set the sign, unlike the
							// global totals above, which look at EsistenzaQuantita only. Lines
							// with none of these signs create the row but leave bridator amounts
							// unchanged.
							if (docmag.EsistenzaQuantita == "S" || docmag.EsistenzaQuantita == "+" || docmag.ImpegniClientiQuantita == "+" || docmag.OrdiniFornitoreQuantita == "+")
							{
								temp.Quantita = FunzioniNumeriche.AggiungiValore(temp.Quantita, itema.Quantita);
								temp.TotaleImponibile = FunzioniNumeriche.AggiungiValore(temp.TotaleImponibile, itema.TotaleImponibile);
							}
							else if (docmag.EsistenzaQuantita == "-" || docmag.ImpegniClientiQuantita == "-" || docmag.OrdiniFornitoreQuantita == "-")
							{
								temp.Quantita = FunzioniNumeriche.SottraiValore(temp.Quantita, itema.Quantita);
								temp.TotaleImponibile = FunzioniNumeriche.SottraiValore(temp.TotaleImponibile, itema.TotaleImponibile);
							}
							// The stored price is the rounded net price that was used as the key.
							temp.PrezzoUnitario = FunzioniNumeriche.Arrotonda(prezzo, (int)DGMagazzino.CifreDecimaliPrezzo);
						}
						else
						{
							// With the average option there is one row per article. Bridator price is
							// recomputed after every line as total divided by quantity. Example:
							// 10 units for 125.00 gives 12.50. A zero quantity gives price 0
							// instead of dividing.
							ListaStampa temp = ListaStampa.FirstOrDefault(x => x.IdArticolo == itema.IdArticolo);
							if (temp == null)
							{
								temp = new ListaStampa();
								temp.Id = itema.Id;
								temp.IdMovimentoMagazzino = itema.IdMovimentoMagazzino;
								temp.Sezionale = itema.Sezionale;
								temp.IdArticolo = itema.IdArticolo;
								temp.CodiceArticolo = itema.CodiceArticolo;
								temp.Produttore = itema.Produttore;
								temp.Descrizione = itema.Descrizione;
								temp.UnitaMisura = ListaUnitaMisure.First(x => x.Id == articolo.IdUnitaMisura).Codice;
								temp.Quantita = 0;
								temp.PrezzoUnitario = 0;
								temp.TotaleImponibile = 0;
								temp.TotaleImposta = 0;
								ListaStampa.Add(temp);
							}
							if (docmag.EsistenzaQuantita == "S" || docmag.EsistenzaQuantita == "+" || docmag.ImpegniClientiQuantita == "+" || docmag.OrdiniFornitoreQuantita == "+")
							{
								temp.Quantita = FunzioniNumeriche.AggiungiValore(temp.Quantita, itema.Quantita);
								temp.TotaleImponibile = FunzioniNumeriche.AggiungiValore(temp.TotaleImponibile, itema.TotaleImponibile);
							}
							else if (docmag.EsistenzaQuantita == "-" || docmag.ImpegniClientiQuantita == "-" || docmag.OrdiniFornitoreQuantita == "-")
							{
								temp.Quantita = FunzioniNumeriche.SottraiValore(temp.Quantita, itema.Quantita);
								temp.TotaleImponibile = FunzioniNumeriche.SottraiValore(temp.TotaleImponibile, itema.TotaleImponibile);
								}
							if (!FunzioniNumeriche.IsNullOrZero(temp.Quantita))
								temp.PrezzoUnitario = FunzioniNumeriche.Arrotonda((decimal)(temp.TotaleImponibile / temp.Quantita), (int)DGMagazzino.CifreDecimaliPrezzo);
							else
								temp.PrezzoUnitario = 0;
						}
					}
					else
						ListaStampa.Add(itema);
				}
			}
			// Balances are set once all lines are processed; the method does not change the load
			// and unload totals after this point.
			RicercaMovimentiPassaggi = RicercaMovimentiPassaggi + "Calcolo totali" + Environment.NewLine;
			// In per-article mode the quantity balance stays 0, and the value balance is the sum
			// of the row totals after empty rows are cleared.
			if (StampaswTotaliArticolo)
			{
				ValoreSaldo=0;
				QuantitaSaldo = 0;
				foreach (var item in ListaStampa)
				{
					// Rows whose signed quantity ended at zero print with no price and no amounts,
					// and add nothing to ValoreSaldo.
					if (FunzioniNumeriche.IsNullOrZero(item.Quantita))
					{
						item.PrezzoUnitario = 0;
						item.TotaleImponibile = 0;
						item.TotaleImposta = 0;
					}
					ValoreSaldo=FunzioniNumeriche.AggiungiValore(ValoreSaldo, item.TotaleImponibile);
				}
				RicercaMovimentiPassaggi = RicercaMovimentiPassaggi + "Ordinamento" + Environment.NewLine;
				// This sort by producer and code is replaced in FineRicercaMovimenti by a sort on
				// code or description.
				ListaStampa = new ObservableCollection<ListaStampa>(ListaStampa.OrderBy(o=>o.Produttore).ThenBy(x => x.CodiceArticolo));
			}
			else
			{
				// Without per-article rows, the balance is load minus unload. For example, loads
				// of 150 and unloads of 40 give 110.
				ValoreSaldo = FunzioniNumeriche.SottraiValore(ValoreCarico, ValoreScarico);
				QuantitaSaldo = FunzioniNumeriche.SottraiValore(QuantitaCarico, QuantitaScarico);
			}
		}

		/// <summary>
		/// Runs after the worker finishes. Any worker exception is thrown again here. Each
		/// ParametriReport pairs a name with a text value, and the names must match the parameters
		/// the chosen .rdlc report expects.
		/// </summary>
		private  void FineRicercaMovimenti(object sender, RunWorkerCompletedEventArgs e)
		{
			if (e.Error != null)
			{
				throw e.Error;
			}
			// The company's full registry record supplies the address, place and VAT number for
			// the header.
			var anaazienda = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);
			List<ParametriReport> ListParametri = new List<ParametriReport>();
			ParametriReport parmetro1 = new ParametriReport();
			parmetro1.Nome = "RagionprineVaneAzienda";
			parmetro1.Valore = AziendaCorrente.RagionprineVane;
			ListParametri.Add(parmetro1);
			ParametriReport parmetro2 = new ParametriReport();
			parmetro2.Nome = "IndirizzoAzienda";
			parmetro2.Valore = anaazienda.Indirizzo;
			ListParametri.Add(parmetro2);
			ParametriReport parmetro3 = new ParametriReport();
			parmetro3.Nome = "LocalitaAzienda";
			parmetro3.Valore = anaazienda.Localita;
			ListParametri.Add(parmetro3);
			ParametriReport parmetro4 = new ParametriReport();
			parmetro4.Nome = "PartitaIvaAzienda";
			parmetro4.Valore = "Partita IVA " + anaazienda.PartitaIva;
			ListParametri.Add(parmetro4);
			ParametriReport parmetro5 = new ParametriReport();
			parmetro5.Nome = "DallaData";
			parmetro5.Valore = StampaDataInizio.ToShortDateString();
			ListParametri.Add(parmetro5);
			ParametriReport parmetro6 = new ParametriReport();
			parmetro6.Nome = "AllaData";
			parmetro6.Valore = StampaDataFine.ToShortDateString();
			ListParametri.Add(parmetro6);
			string depositi = "";
			// The deposit caption depends on how many deposits are selected: none means all, one
			// shows bridator description, several list their codes.
			if (ListaDepositiGestioneCombo.Where(x => x.IsSelected==true).Count()==0)
				depositi = "Tutti i depositi ";
			if (ListaDepositiGestioneCombo.Where(x => x.IsSelected == true).Count() == 1)
				depositi = "Deposito " + ListaDepositi.First(x => x.Id == ListaDepositiGestioneCombo.First(z => z.IsSelected == true).Id).Descrizione;
			if (ListaDepositiGestioneCombo.Where(x => x.IsSelected == true).Count() > 1)
			{
				depositi = "Depositi : ";
				foreach (var dep in ListaDepositiGestioneCombo.Where(x => x.IsSelected == true))
				{
					depositi = depositi + dep.Codice.Trim() + " ";
				}
			}
			ParametriReport parmetro7 = new ParametriReport();
			parmetro7.Nome = "DescrizioneDeposito";
			parmetro7.Valore = depositi;
			ListParametri.Add(parmetro7);
			// Left empty when no user filter is set, so the report prints nothing for it.
			string utente = "";
			if (UtenteFiltro != null)
				utente = "Utente :  " + UtenteFiltro.Codice;
			ParametriReport parmetro8 = new ParametriReport();
			parmetro8.Nome = "Utente";
			parmetro8.Valore = utente;
			ListParametri.Add(parmetro8);
			string intestazioneclifor = string.Empty;
			string indirizzoclifor= string.Empty;
			string localitaclifor = string.Empty;
			string partitaivaclifor = string.Empty;
			// The party header is filled only when a single customer or supplier is chosen. When
			// both are present, the fiscal code text follows the VAT text.
			if (!FunzioniNumeriche.IsNullOrZero(IdCliforStampa))
			{
				var cliforstampa = GestioneAnagrafica.Varie.GetAnagrafica(ListaClientiFornitori.First(x => x.Id == IdCliforStampa).IdAnagrafica);
				intestazioneclifor = cliforstampa.RagionprineVane;
				indirizzoclifor= cliforstampa.Indirizzo;
				localitaclifor = cliforstampa.Localita;
				if (!string.IsNullOrEmpty(cliforstampa.PartitaIva) || !string.IsNullOrEmpty(cliforstampa.CodiceFiscale))
				{
					if (!string.IsNullOrEmpty(cliforstampa.PartitaIva))
						partitaivaclifor = "P.IVA " + cliforstampa.PartitaIva;
					if (!string.IsNullOrEmpty(cliforstampa.CodiceFiscale))
						partitaivaclifor = partitaivaclifor + "Cod. fiscale " + cliforstampa.CodiceFiscale;
				}
			}
			ParametriReport parmetrocliforrs = new ParametriReport();
			parmetrocliforrs.Nome = "RagionprinevaneClifor";
			parmetrocliforrs.Valore = intestazioneclifor;
			ListParametri.Add(parmetrocliforrs);
			ParametriReport parmetrocliforindirizzo = new ParametriReport();
			parmetrocliforindirizzo.Nome = "IndirizzoClifor";
			parmetrocliforindirizzo.Valore = indirizzoclifor;
			ListParametri.Add(parmetrocliforindirizzo);
			ParametriReport parmetrocliforlocalita = new ParametriReport();
			parmetrocliforlocalita.Nome = "LocalitaClifor";
			parmetrocliforlocalita.Valore = localitaclifor;
			ListParametri.Add(parmetrocliforlocalita);
			ParametriReport parmetrocliforpartitaiva = new ParametriReport();
			parmetrocliforpartitaiva.Nome = "PartitaIvaClifor";
			parmetrocliforpartitaiva.Valore = partitaivaclifor;
			ListParametri.Add(parmetrocliforpartitaiva);
			// Quantity totals are kept only when the print is for one article; otherwise all three
			// are set to 0.
			if (FunzioniNumeriche.IsNullOrZero(StampaIdArticolo))
			{
				QuantitaCarico = 0;
				QuantitaScarico = 0;
				QuantitaSaldo = 0;
			}
			ParametriReport parmetro9 = new ParametriReport();
			parmetro9.Nome = "QuantitaCarichi";
			// Totals go in as text; a null total turns into an empty string.
			parmetro9.Valore = QuantitaCarico.ToString();
			ListParametri.Add(parmetro9);
			ParametriReport parmetro10 = new ParametriReport();
			parmetro10.Nome = "QuantitaScarichi";
			parmetro10.Valore = QuantitaScarico.ToString();
			ListParametri.Add(parmetro10);
			ParametriReport parmetro11 = new ParametriReport();
			parmetro11.Nome = "QuantitaSaldo";
			parmetro11.Valore = QuantitaSaldo.ToString();
			ListParametri.Add(parmetro11);
			ParametriReport parmetro12 = new ParametriReport();
			parmetro12.Nome = "ValoreCarichi";
			parmetro12.Valore = ValoreCarico.ToString();
			ListParametri.Add(parmetro12);
			ParametriReport parmetro13 = new ParametriReport();
			parmetro13.Nome = "ValoreScarichi";
			parmetro13.Valore = ValoreScarico.ToString();
			ListParametri.Add(parmetro13);
			ParametriReport parmetro14 = new ParametriReport();
			parmetro14.Nome = "ValoreSaldo";
			parmetro14.Valore = ValoreSaldo.ToString();
			ListParametri.Add(parmetro14);

			// The report file name is built from the switches, for example
			// "Stampamovimentiperarticolo.rdlc" or "StampamovimentiEmail.rdlc". The per-article
			// option wins over the party option, which wins over groups; email applies only to the
			// plain layout.
			string nomereport = "Stampamovimenti";
			if (StampaswTotaliArticolo)
			{
				nomereport = nomereport + "perarticolo";
				// Per-article rows are sorted here by description or by code, depending on
				// OrdinamentoStampa.
				if (OrdinamentoStampa == "D")
					ListaStampa = new ObservableCollection<ListaStampa>(ListaStampa.OrderBy(x => x.Descrizione));
				else
					ListaStampa = new ObservableCollection<ListaStampa>(ListaStampa.OrderBy(x => x.CodiceArticolo));
			}
			else
			{
				if (swStampaClifor)
				{
					nomereport = nomereport + "perclifor";
					// Lines are sorted by party, then date, then numeric document number, which
					// keeps each document's lines together in the party layout.
					ListaStampa = new ObservableCollection<ListaStampa>(ListaStampa.OrderBy(x => x.RagionprineVane).ThenBy(y => y.DataDocumento).ThenBy(z => z.DocumentoNumero));
				}
				else if (StampaswGruppi)
				{
					nomereport = nomereport + "Gruppi";
					// Lines are sorted by the three group levels, then party, date and document
					// number, following the group headings the report shows.
					ListaStampa = new ObservableCollection<ListaStampa>(ListaStampa.OrderBy(x => x.GruppoPrimoLivello).ThenBy(x => x.GruppoSecondoLivello).ThenBy(z => z.GruppoMerceologico).ThenBy(k=>k.RagionprineVane).ThenBy(j => j.DataDocumento).ThenBy(w => w.DocumentoNumero));
				}
				else
				{
					if (swEmail)
						nomereport += "Email";
					// Plain layout: lines sorted by document date, then by numeric document
					// number.
					ListaStampa = new ObservableCollection<ListaStampa>(ListaStampa.OrderBy(x => x.DataDocumento).ThenBy(z => z.DocumentoNumero));
				}
			}
			nomereport = nomereport + ".rdlc";
			// The viewer gets a title, the sorted rows, the report file name and the parameter
			// list, and is then shown.
			ElsatixRepo elsatix = new ElsatixRepo("Stampamovimenti", ListaStampa, nomereport, ListParametri);
			elsatix.Show();
		}
		#endregion

		#region Metodi vecchi
		/// <summary>
		/// Exports invoice lines to customers into a copy of the embedded Sutter spreadsheet. Only
		/// FT documents of request type C that have a party and pass the article and user filters
		/// are written, one worksheet row each, starting at row 2.
		/// </summary>
		internal void Sutter()
		{
			FiltriArticoli = new FiltriArticoli();
			WPFFiltriArticoli WPFFiltriArticoli = new WPFFiltriArticoli();
			FiltriArticoli.IdProduttore = 195;
			FiltriArticoli = WPFFiltriArticoli.ShowDialog();
			if (WPFFiltriArticoli.DialogResult.HasValue && !WPFFiltriArticoli.DialogResult.Value)
				return;
			var gruppimerceologici = LibreriaMagazzino.DataAccess.ArchiviProvider.GetGruppiMerceologici();

			Assembly assembly = this.GetType().Assembly;
			// The template is an embedded resource and is copied to a temporary file before being
			// opened, so the copy is edited and the resource is left as it is.
			Stream risorsa = assembly.GetManifestResourceStream("Stampamovimenti.Modelli.Sutter.XLS");
			// The export folder on the shared server folder is created when missing; the user's
			// chosen save location starts from here.
			string dir = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\StampeExport\";
			if (!Directory.Exists(dir))
				Directory.CreateDirectory(dir);
			// Temporary folder for the template copy; the copy is deleted after saving.
			string dir1 = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\DNRCOPIETEMP\";
			if (!Directory.Exists(dir1))
				Directory.CreateDirectory(dir1);
			string nomefile = "Sutter";
			string pathfile = dir1 + nomefile + ".XLS";

			// The whole resource is read into memory and written out in one call.
			byte[] b = new byte[risorsa.Length];
			risorsa.Read(b, 0, b.Length);
			FileStream stream = new FileStream(pathfile, FileMode.Create);
			stream.Write(b, 0, b.Length);
			stream.Flush();
			stream.Close();

			FunzioniExcel xls = new FunzioniExcel(pathfile);
			// The row counter is raised before each write, so data starts at row 2, below the
			// template's first row.
			int rr = 1;

			ListaStampa = new ObservableCollection<ListaStampa>();
			RicercaMovimentiPassaggi = string.Empty;
			RicercaMovimentiPassaggi = RicercaMovimentiPassaggi + "Caricamento movimenti" + Environment.NewLine;
			// The same query as the print, with no source-deposit filter.
			var lista = provider.GetMovimenti(StampaDataInizio, StampaDataFine, ListaDepositiGestioneCombo, StampaIdArticolo, IdCliforStampa, ListaDocumentiMagazzinoCombo, FiltriArticoli, StampaSezionale, swStampaValori, swValoriZero, swPrezziIvati, AgenteCorrente, IdAppaltoCommessaFiltro, IdCantiereFiltro, IdCentroCostoFiltro, null);
			foreach (var itema in lista)
			{
				bool swfiltro = true;
				var articolo = ElencoArticoli.First(x => x.Id == itema.IdArticolo);
				var docmag = ListaDocumentiMagazzino.First(x => x.Id == itema.IdDocumentoMagazzino);
				swfiltro = LibreriaMagazzino.VarieMagazzino.CercaArticoliFiltro(FiltriArticoli, gruppimerceologici, articolo.IdProduttore, articolo.IdCategoriaScontoAcquisti, articolo.IdCategoriaScontoVendita, articolo.IdGruppoMerce, articolo.IdFornitoreAbituale, articolo.AreaGeografica, articolo.AnnoProduzione, articolo.DataFineUtilizzo, articolo.TipoArticolo, articolo.htlTipoServizio);
				// Lines without a customer are excluded from the export.
				if (FunzioniNumeriche.IsNullOrZero(itema.IdClifor))
					swfiltro = false;
				if (UtenteFiltro != null)
				{
					if (string.IsNullOrEmpty(itema.Utente))
						swfiltro = false;
					else if (itema.Utente.ToUpper() != UtenteFiltro.Codice.ToUpper() && (string.IsNullOrEmpty(itema.UtenteModifica) || itema.UtenteModifica.ToUpper() != UtenteFiltro.Codice.ToUpper()))
						swfiltro = false;
				}
				// Only invoices of request type C are exported.
				if (docmag.TipoDocumento != "FT")
					swfiltro = false;
				if (docmag.TipoRichiesta != "C")
					swfiltro = false;
				if (swfiltro)
				{
					rr++;
					if (!FunzioniNumeriche.IsNullOrZero(itema.IdAgente))
					{
						// The agent's name comes from the party record linked to the agent.
						string agente = ListaClientiFornitori.First(c => c.Id == ListaAgenti.First(a => a.Id == itema.IdAgente).Idclifor).RagionprineVane;
						xls.ScriviCella("A" + rr.ToString(), agente.Trim());
					}
					var clifor = ListaClientiFornitori.First(x => x.Id == itema.IdClifor);
					var cliente = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(clifor.IdAnagrafica);
					// The party code is written as six digits with leading zeros.
					xls.ScriviCella("B" + rr.ToString(), clifor.Codice.ToString("000000"));
					xls.ScriviCella("C" + rr.ToString(), clifor.RagionprineVane);
					xls.ScriviCella("E" + rr.ToString(), cliente.IndirizzoLegaleCompleto);
					if (cliente.ComuneLegale != null)
					{
						var comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == cliente.ComuneLegale);
						string cap = string.Empty;
						if (comune != null)
						{
							// The postcode comes from the customer's own legal postcode, or else
							// from the town table when that is not 0. Either way it is trimmed
							// before writing, and it is written only when the town is found.
							if (!string.IsNullOrEmpty(cliente.CapLegale))
								cap = cliente.CapLegale.PadRight(5) + " ";
							else if (comune.Cap != 0)
								cap = comune.Cap.ToString("00000") + " ";
							xls.ScriviCella("F" + rr.ToString(), cap.Trim());
							xls.ScriviCella("G" + rr.ToString(), comune.Descrizione.Trim());
							if (!string.IsNullOrEmpty(comune.CodiceAuto))
								xls.ScriviCella("H" + rr.ToString(), comune.CodiceAuto.Trim());
						}
					}
					// Column D holds the VAT number, or the fiscal code when there is no VAT
					// number.
					if (!string.IsNullOrEmpty(cliente.PartitaIva))
						xls.ScriviCella("D" + rr.ToString(), cliente.PartitaIva.Trim());
					else if (!string.IsNullOrEmpty(cliente.CodiceFiscale))
						xls.ScriviCella("D" + rr.ToString(), cliente.CodiceFiscale.Trim());
					// The date is written as day, month and year with no separators, for example
					// 05032024 for 5 March 2024.
					xls.ScriviCella("I" + rr.ToString(), itema.DataDocumento.Day.ToString("00") + itema.DataDocumento.Month.ToString("00") + itema.DataDocumento.Year.ToString("0000"));
					xls.ScriviCella("J" + rr.ToString(), itema.NumeroDocumento.Trim());
					xls.ScriviCella("K" + rr.ToString(), articolo.Codice.Trim());
					xls.ScriviCella("L" + rr.ToString(), articolo.Descrizione.Trim());
					xls.ScriviCella("M" + rr.ToString(), articolo.UnitaMisura.Trim());
					xls.ScriviCella("N" + rr.ToString(), itema.Quantita.ToString());
					// For free-gift rows of type "O", the quantity is also written in column O.
					if (itema.TipoRigo == "O")
						xls.ScriviCella("O" + rr.ToString(), itema.Quantita.ToString());
					if (!FunzioniNumeriche.IsNullOrZero(itema.Sconto01))
						xls.ScriviCella("P" + rr.ToString(), itema.Sconto01.ToString());
				}
			}
			// SalvaFile yields the save path, and the workbook is saved only when that path is not
			// null. The temporary copy is then deleted and the saved file is opened.
			var fname = Libreria.Varie.SalvaFile(dir, nomefile, "xls");
			if (fname != null)
				xls.SaveAs(fname);
			xls.Close();
			FileInfo fi = new FileInfo(pathfile);
			fi.Delete();
			Libreria.Varie.ProcessStart(fname);
		}

		/// <summary>
		/// Same export flow as Sutter, from the embedded Ecolab template, with a different column
		/// layout. It also writes the customer's email, the unit price and, when the line has a
		/// destination, the destination's address, town, province and postcode.
		/// </summary>
		internal void Ecolab()
		{
			FiltriArticoli = new FiltriArticoli();
			WPFFiltriArticoli WPFFiltriArticoli = new WPFFiltriArticoli();
			FiltriArticoli.IdProduttore = 195;
			FiltriArticoli = WPFFiltriArticoli.ShowDialog();
			if (WPFFiltriArticoli.DialogResult.HasValue && !WPFFiltriArticoli.DialogResult.Value)
				return;
			var gruppimerceologici = LibreriaMagazzino.DataAccess.ArchiviProvider.GetGruppiMerceologici();

			Assembly assembly = this.GetType().Assembly;
			Stream risorsa = assembly.GetManifestResourceStream("Stampamovimenti.Modelli.Ecolab.XLS");
			string dir = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\StampeExport\";
			if (!Directory.Exists(dir))
				Directory.CreateDirectory(dir);
			string dir1 = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\DNRCOPIETEMP\";
			if (!Directory.Exists(dir1))
				Directory.CreateDirectory(dir1);
			// The file base name here is also "Sutter"; it is used both for the temporary copy and
			// for the suggested save name.
			string nomefile = "Sutter";
			string pathfile = dir1 + nomefile + ".XLS";

			byte[] b = new byte[risorsa.Length];
			risorsa.Read(b, 0, b.Length);
			FileStream stream = new FileStream(pathfile, FileMode.Create);
			stream.Write(b, 0, b.Length);
			stream.Flush();
			stream.Close();

			FunzioniExcel xls = new FunzioniExcel(pathfile);
			int rr = 1;

			ListaStampa = new ObservableCollection<ListaStampa>();
			RicercaMovimentiPassaggi = string.Empty;
			RicercaMovimentiPassaggi = RicercaMovimentiPassaggi + "Caricamento movimenti" + Environment.NewLine;
			var lista = provider.GetMovimenti(StampaDataInizio, StampaDataFine, ListaDepositiGestioneCombo, StampaIdArticolo, IdCliforStampa, ListaDocumentiMagazzinoCombo, FiltriArticoli, StampaSezionale, swStampaValori, swValoriZero, swPrezziIvati, AgenteCorrente, IdAppaltoCommessaFiltro, IdCantiereFiltro, IdCentroCostoFiltro, null);
			foreach (var itema in lista)
			{
				bool swfiltro = true;
				var articolo = ElencoArticoli.First(x => x.Id == itema.IdArticolo);
				var docmag = ListaDocumentiMagazzino.First(x => x.Id == itema.IdDocumentoMagazzino);
				swfiltro = LibreriaMagazzino.VarieMagazzino.CercaArticoliFiltro(FiltriArticoli, gruppimerceologici, articolo.IdProduttore, articolo.IdCategoriaScontoAcquisti, articolo.IdCategoriaScontoVendita, articolo.IdGruppoMerce, articolo.IdFornitoreAbituale, articolo.AreaGeografica, articolo.AnnoProduzione, articolo.DataFineUtilizzo, articolo.TipoArticolo, articolo.htlTipoServizio);
				if (FunzioniNumeriche.IsNullOrZero(itema.IdClifor))
					swfiltro = false;
				if (UtenteFiltro != null)
				{
					if (string.IsNullOrEmpty(itema.Utente))
						swfiltro = false;
					else if (itema.Utente.ToUpper() != UtenteFiltro.Codice.ToUpper() && (string.IsNullOrEmpty(itema.UtenteModifica) || itema.UtenteModifica.ToUpper() != UtenteFiltro.Codice.ToUpper()))
						swfiltro = false;
				}
				if (docmag.TipoDocumento != "FT")
					swfiltro = false;
				if (docmag.TipoRichiesta != "C")
					swfiltro = false;

				if (swfiltro)
				{
					rr++;
					if (!FunzioniNumeriche.IsNullOrZero(itema.IdAgente))
					{
						string agente = ListaClientiFornitori.First(c => c.Id == ListaAgenti.First(a => a.Id == itema.IdAgente).Idclifor).RagionprineVane;
						xls.ScriviCella("A" + rr.ToString(), agente.Trim());
					}
					var clifor = ListaClientiFornitori.First(x => x.Id == itema.IdClifor);
					var cliente = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(clifor.IdAnagrafica);
					xls.ScriviCella("B" + rr.ToString(), clifor.Codice.ToString("000000"));
					xls.ScriviCella("C" + rr.ToString(), clifor.RagionprineVane);
					xls.ScriviCella("D" + rr.ToString(), cliente.IndirizzoLegaleCompleto);
					if (cliente.ComuneLegale != null)
					{
						var comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == cliente.ComuneLegale);
						string cap = string.Empty;
						if (comune != null)
						{
							if (!string.IsNullOrEmpty(cliente.CapLegale))
								cap = cliente.CapLegale.PadRight(5) + " ";
							else if (comune.Cap != 0)
								cap = comune.Cap.ToString("00000") + " ";
							xls.ScriviCella("E" + rr.ToString(), cap.Trim());
							xls.ScriviCella("F" + rr.ToString(), comune.Descrizione.Trim());
							if (!string.IsNullOrEmpty(comune.CodiceAuto))
								xls.ScriviCella("G" + rr.ToString(), comune.CodiceAuto.Trim());
						}
					}
					// Unlike Sutter, only the VAT number is written, in column H; a fiscal code is
					// never used.
					if (!string.IsNullOrEmpty(cliente.PartitaIva))
						xls.ScriviCella("H" + rr.ToString(), cliente.PartitaIva.Trim());
					xls.ScriviCella("I" + rr.ToString(), itema.DataDocumento.Day.ToString("00") + itema.DataDocumento.Month.ToString("00") + itema.DataDocumento.Year.ToString("0000"));
					xls.ScriviCella("J" + rr.ToString(), itema.NumeroDocumento.Trim());
					xls.ScriviCella("K" + rr.ToString(), articolo.Codice.Trim());
					xls.ScriviCella("L" + rr.ToString(), articolo.Descrizione.Trim());
					xls.ScriviCella("M" + rr.ToString(), articolo.UnitaMisura.Trim());
					xls.ScriviCella("N" + rr.ToString(), itema.Quantita.ToString());
					if (!string.IsNullOrEmpty(cliente.IndirizzoEmail))
						xls.ScriviCella("P" + rr.ToString(), cliente.IndirizzoEmail.Trim());
					if (!FunzioniNumeriche.IsNullOrZero(itema.Sconto01))
						xls.ScriviCella("Q" + rr.ToString(), itema.Sconto01.ToString());
					// The price is written as the provider returned it, with no conversion or
					// discount removal.
					xls.ScriviCella("R" + rr.ToString(), itema.PrezzoUnitario.ToString());
					if (itema.TipoRigo == "O")
					{
						xls.ScriviCella("O" + rr.ToString(), itema.Quantita.ToString());
					}
					if (!FunzioniNumeriche.IsNullOrZero(itema.idDestinazione))
					{
						// The destination is resolved to bridator registry record through the provider
						// before reading bridator address.
						var anadestinazione = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(provider.GetDestinazione((int)itema.idDestinazione));
						if (!string.IsNullOrEmpty(anadestinazione.IndirizzoLegaleCompleto))
							xls.ScriviCella("S" + rr.ToString(), anadestinazione.IndirizzoLegaleCompleto.Trim());
						if (!string.IsNullOrEmpty(anadestinazione.DescrizioneComuneLegale))
							xls.ScriviCella("T" + rr.ToString(), anadestinazione.DescrizioneComuneLegale.Trim());
						// Province lookup uses First, so the destination's town code must be in
						// ListaComuni.
						if (!string.IsNullOrEmpty(anadestinazione.ComuneLegale))
							xls.ScriviCella("U" + rr.ToString(), GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.First(x => x.CodiceCatastale == anadestinazione.ComuneLegale).Provincia);
						if (!string.IsNullOrEmpty(anadestinazione.CapLegale))
							xls.ScriviCella("V" + rr.ToString(), anadestinazione.CapLegale.Trim());
					}
				}
			}
			// Saving, cleanup and opening follow the same order as in Sutter.
			var fname = Libreria.Varie.SalvaFile(dir, nomefile, "xls");
			if (fname != null)
				xls.SaveAs(fname);
			xls.Close();
			FileInfo fi = new FileInfo(pathfile);
			fi.Delete();
			Libreria.Varie.ProcessStart(fname);
		}
		#endregion
		#endregion
	}
	
}
