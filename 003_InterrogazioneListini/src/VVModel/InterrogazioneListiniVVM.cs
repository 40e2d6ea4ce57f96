/*
 * Drives a WPF price-list query screen. The constructor loads depots, customers, price lists,
 * units and warehouse settings, then builds a filtered ICollectionView over the article list.
 * CalcoloPrezzoVendita prices one article for either a customer price list or a supplier: it gets
 * stock costs, calls the shared price engine, converts the result to the VAT basis the user chose,
 * then applies rounding, unit coefficients and cascading discounts. Printing runs in stages:
 * StampaListiniUC resets the print options, StampaListini takes article filters and starts a
 * BackgroundWorker, RicercaArticoli builds ListaStampa by calling CalcoloprezzoStampa for each
 * price-list column, and FineRicercaArticoli shows a report or labels. CalcoloPrezzi, Giacenza,
 * ItemArticolo and PrezzoNettoVendita are shared scratch results, and every pricing call
 * overwrites them.
 */
using Main;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using LibreriaMagazzino.DataAccess;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaMagazzino.Model;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using System.Collections.Generic;
using System.ComponentModel;
using InterrogazioneListini.Model;
using ListaArticoli = InterrogazioneListini.Model.ListaArticoli;
using Listinovendita = InterrogazioneListini.Model.Listinovendita;
using InterrogazioneListini.DataAccess;
using System.Collections.ObjectModel;
using LibreriaModelStampe.Model;
using LibreriaContabilita.PianoConti;
using Main;
using System.Windows.Data;

namespace InterrogazioneListini.VVModel
{
	public class InterrogazioneListiniVVM : INotifyPropertyChanged
	{
		#region Dichiarazioni

		/// <summary>
		/// Supplied from outside this class; StampaListiniUC passes it to
		/// Libreria.InfoPage.VediPage together with this view model.
		/// </summary>
		public Stack<UserControl> ListaUC;
		/// <summary>
		/// Default view of the current ListaArticoli instance, rebuilt by CaricaArticoli whenever
		/// the collection is replaced. Reassigning its Filter makes the view test every item again,
		/// which is how the search properties below refresh the grid.
		/// </summary>
		public ICollectionView ListaArticoliView;

		InterrogazioneListiniProvider provider;
		private ObservableCollection<ListaArticoli> listaArticoli;
		private Libreria.GestioneTabelle.Tabelle tipoRicercaAnagrafica;
		/// <summary>
		/// Null or empty means no text filtering: ListaArticoliViewFiltro then accepts every
		/// article.
		/// </summary>
		private string filtroArticolo = null;
		private int iddeposito;
		private bool swprezziivati;
		/// <summary>
		/// Holds a customer id or a supplier id depending on TipoSoggetto. In supplier mode
		/// CalcoloPrezzoVendita passes it to the engine as CalcoloPrezzi.IdCliente.
		/// </summary>
		private int? idcliente;
		private Listinovendita listinovendita;
		private LibreriaMagazzino.Model.Articoli itemarticolo;
		private CalcoloPrezzi calcoloprezzi;
		private GiacenzeCalcolo giacenza;
		private decimal prezzonettovendita;
		private Libreria.GestioneTabelle.Tabelle tiposoggetto;
		private int? iddepositostampa;
		private int? idclientestampa;
		/// <summary>
		/// The four price lists chosen for the printout, one per price column of ListaStampa;
		/// RicercaArticoli clears the last three in purchase-price or discount mode.
		/// </summary>
		private Listinovendita listinovendita01;
		private Listinovendita listinovendita02;
		private Listinovendita listinovendita03;
		private Listinovendita listinovendita04;
		private bool swstampaprezzoacquisto;
		private bool swstampaprezzozero;
		private bool swstampaprezzoivati;
		private bool swstampasconti;
		private bool swstampafineutilizzo;
		private Libreria.GestioneTabelle.Tabelle tipoordinamento;
		/// <summary>
		/// Filters returned by the WPFFiltriArticoli dialog and read by CercaArticoliFiltro on the
		/// worker thread.
		/// </summary>
		private FiltriArticoli filtriarticoli;

		#endregion

		#region Proprietà

		public Aziende AziendaCorrente { get; set; }

		public ObservableCollection<ListaArticoli> ListaArticoli
		{
			get { return this.listaArticoli; }
			set
			{
				this.listaArticoli = value;
				OnPropertyChanged("ListaArticoli");
			}
		}

		public string FiltroArticolo
		{
			get { return filtroArticolo; }
			set
			{
				filtroArticolo = value;
				// Storing the text alone would not refresh the grid. Reassigning the filter is
				// what re-runs ListaArticoliViewFiltro on every keystroke, so ListaArticoliView
				// must already exist before this setter runs.
				this.ListaArticoliView.Filter = ListaArticoliViewFiltro;
				OnPropertyChanged("FiltroArticolo");
			}
		}

		// Vale C = codice; D = descrizione; B = barcode
		public Libreria.GestioneTabelle.Tabelle TipoRicercaAnagrafica
		{
			get { return tipoRicercaAnagrafica; }
			set
			{
				tipoRicercaAnagrafica = value;
				// A change of search mode re-filters with the existing text, so switching from
				// description to barcode takes effect without retyping.
				this.ListaArticoliView.Filter = ListaArticoliViewFiltro;
				OnPropertyChanged("TipoRicercaAnagrafica");
			}
		}
		/// <summary>
		/// Filled by RicercaArticoli on the worker thread and replaced by a sorted copy at its end;
		/// it raises no change notification.
		/// </summary>
		public ObservableCollection<ListaStampa> ListaStampa { get; set; }

		public int IdDeposito
		{
			get { return iddeposito; }
			set
			{
				iddeposito = value;
				OnPropertyChanged("IdDeposito");
			}
		}

		public bool swPrezziIvati
		{
			get { return swprezziivati; }
			set
			{
				swprezziivati = value;
				OnPropertyChanged("swPrezziIvati");
			}
		}

		public int? IdCliente
		{
			get { return idcliente; }
			set
			{
				idcliente = value;
				OnPropertyChanged("IdCliente");
			}
		}

		public Listinovendita ListinoVendita
		{
			get { return listinovendita; }
			set
			{
				listinovendita = value;
				OnPropertyChanged("ListinoVendita");
			}
		}

		public LibreriaMagazzino.Model.Articoli ItemArticolo
		{
			get { return itemarticolo; }
			set
			{
				itemarticolo = value;
				OnPropertyChanged("ItemArticolo");
			}
		}

		public CalcoloPrezzi CalcoloPrezzi
		{
			get { return calcoloprezzi; }
			set
			{
				calcoloprezzi = value;
				OnPropertyChanged("CalcoloPrezzi");
			}
		}

		public GiacenzeCalcolo Giacenza
		{
			get { return giacenza; }
			set
			{
				giacenza = value;
				OnPropertyChanged("Giacenza");
			}
		}

		public decimal PrezzoNettoVendita
		{
			get { return prezzonettovendita; }
			set
			{
				prezzonettovendita = value;
				OnPropertyChanged("PrezzoNettoVendita");
			}
		}

		/// <summary>
		/// Chooses the output of the print path: true gives labels in FineRicercaArticoli, and in
		/// CalcoloprezzoStampa it zeroes prices whose TipoCalcolo is "Articolo".
		/// </summary>
		public bool swStampaEtichette { get; set; }

		// Vale C = cliente; F = fornitore
		public Libreria.GestioneTabelle.Tabelle TipoSoggetto
		{
			get { return tiposoggetto; }
			set
			{
				tiposoggetto = value;
				OnPropertyChanged("TipoSoggetto");
			}
		}

		public int? IdDepositoStampa
		{
			get { return iddepositostampa; }
			set
			{
				iddepositostampa = value;
				OnPropertyChanged("IdDepositoStampa");
			}
		}

		public int? IdClienteStampa
		{
			get { return idclientestampa; }
			set
			{
				idclientestampa = value;
				OnPropertyChanged("IdClienteStampa");
			}
		}

		public Listinovendita ListinoVendita01
		{
			get { return listinovendita01; }
			set
			{
				listinovendita01 = value;
				OnPropertyChanged("ListinoVendita01");
			}
		}

		public Listinovendita ListinoVendita02
		{
			get { return listinovendita02; }
			set
			{
				listinovendita02 = value;
				OnPropertyChanged("ListinoVendita02");
			}
		}

		public Listinovendita ListinoVendita03
		{
			get { return listinovendita03; }
			set
			{
				listinovendita03 = value;
				OnPropertyChanged("ListinoVendita03");
			}
		}

		public Listinovendita ListinoVendita04
		{
			get { return listinovendita04; }
			set
			{
				listinovendita04 = value;
				OnPropertyChanged("ListinoVendita04");
			}
		}

		public bool swStampaPrezzoAcquisto
		{
			get { return swstampaprezzoacquisto; }
			set
			{
				swstampaprezzoacquisto = value;
				OnPropertyChanged("swStampaPrezzoAcquisto");
			}
		}

		public bool swStampaPrezzoZero
		{
			get { return swstampaprezzozero; }
			set
			{
				swstampaprezzozero = value;
				OnPropertyChanged("swStampaPrezzoZero");
			}
		}

		public bool swStampaPrezzoIvati
		{
			get { return swstampaprezzoivati; }
			set
			{
				swstampaprezzoivati = value;
				OnPropertyChanged("swStampaPrezzoIvati");
			}
		}

		public bool swStampaSconti
		{
			get { return swstampasconti; }
			set
			{
				swstampasconti = value;
				OnPropertyChanged("swStampaSconti");
			}
		}

		public bool swStampaFineUtilizzo
		{
			get { return swstampafineutilizzo; }
			set
			{
				swstampafineutilizzo = value;
				OnPropertyChanged("swStampaFineUtilizzo");
			}
		}

		public Libreria.GestioneTabelle.Tabelle TipoOrdinamento
		{
			get { return tipoordinamento; }
			set
			{
				tipoordinamento = value;
				// The on-screen filter does not read this value. It only decides the sort order of
				// ListaStampa at the end of RicercaArticoli.
				this.ListaArticoliView.Filter = ListaArticoliViewFiltro;
				OnPropertyChanged("TipoOrdinamento");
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
		#endregion

		#region Liste Dipendenti

		public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiRicerca { get; set; }

		public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiOrdinamento { get; set; }

		public ObservableCollection<Deposito> ListaDepositi { get; set; }
		public ObservableCollection<Clienti> ListaClienti { get; set; }
		public ObservableCollection<Listinovendita> ListaListiniVendita { get; set; }
		public ObservableCollection<LibreriaContabilita.Model.Pianoconti> ListaSottoconti { get; set; }
		public ObservableCollection<Unitamisure> ListaUnitaMisure { get; set; }
		public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoCaricoScarico { get; set; }
		public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoSoggetto { get; set; }

		/// <summary>
		/// Warehouse settings read by every pricing and stock step: price decimals, the
		/// VAT-inclusive rounding switch and AnnoUltimaChiusura.
		/// </summary>
		public Dgmagazzino DGMagazzino { get; set; }

		#endregion

		#region Costruttori

		/// <summary>
		/// Loads every lookup list up front. CaricaArticoli must run before TipoRicercaAnagrafica
		/// is assigned, because that setter dereferences ListaArticoliView, which CaricaArticoli
		/// creates.
		/// </summary>
		public InterrogazioneListiniVVM(InterrogazioneListiniProvider provider)
		{
			this.provider = provider;

			AziendaCorrente = RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente);
		
			// Predefinisco Descrizione come filtro
			string tiporicercaanagrafica = "D";
			// Only the global value "C" overrides the default. Any other value, including "B",
			// keeps description order for the article list.
			if (InfoGlobali.TipoRicercaAnagrafica == "C")
				tiporicercaanagrafica = InfoGlobali.TipoRicercaAnagrafica;

			#region Lista Depositi

			ListaDepositi = ArchiviProvider.GetDepositi();
			#endregion

			#region Lista Clienti

			ListaClienti = provider.GetClienti();

			#endregion

			#region Lista listini vendita

			ListaListiniVendita = provider.GetListiniVendita();

			#endregion

			#region Lista Sottoconti
			
			ListaSottoconti = GestorePianoConti.GetSottocontiPco(null, null, "S", null);

			#endregion 

			#region Lista Unità Misura

			ListaUnitaMisure = ArchiviProvider.GetUnitaMisure();

			#endregion 

			#region Dati DGMagazzino

			DGMagazzino = ArchiviProvider.GetDgMagazzino();
			#endregion

			#region Tipo Ricerca

			// These codes are the cases matched in ListaArticoliViewFiltro; a new entry needs a
			// matching case or its filter accepts every article.
			ListaTipiRicerca = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
			ListaTipiRicerca.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "C", Descrizione = "Codice" });
			ListaTipiRicerca.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "D", Descrizione = "Descrizione" });
			ListaTipiRicerca.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "B", Descrizione = "BarCode" });

			#endregion

			#region Lista Tipo Carico/Scarico  - Anche se si potrebbe usare la lista Tipo Ricerca

			ListaTipoCaricoScarico = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
			ListaTipoCaricoScarico.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "P", Descrizione = "Pezzi" });
			ListaTipoCaricoScarico.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "C", Descrizione = "Confezioni" });

			#endregion

			#region Lista Tipi Ordinamento

			ListaTipiOrdinamento = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
			ListaTipiOrdinamento.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "C", Descrizione = "Codice" });
			ListaTipiOrdinamento.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "D", Descrizione = "Descrizione" });

			#endregion

			#region Tipo Soggetto

			ListaTipoSoggetto = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
			ListaTipoSoggetto.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "C", Descrizione = "Cliente" });
			ListaTipoSoggetto.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "F", Descrizione = "Fornit." });

			#endregion 

			// The same code chooses the order of the loaded articles and the initial search mode
			// below, so code search starts on a list sorted by code.
			CaricaArticoli(tiporicercaanagrafica);
			ListaArticoliView = CollectionViewSource.GetDefaultView(this.ListaArticoli);
			// Index 1 is the "D" entry added above. It is replaced by the "C" entry when the
			// global search type is "C".
			this.TipoRicercaAnagrafica = ListaTipiRicerca[1];
			if (InfoGlobali.TipoRicercaAnagrafica == "C")
				this.TipoRicercaAnagrafica = ListaTipiRicerca.First(x => x.Codice == "C");

			// First throws if no depot has swDepositoPrincipale set, so the screen cannot be built
			// without a principal depot.
			this.IdDeposito = ListaDepositi.First(x => x.swDepositoPrincipale == true).Id;

			// Prices start net of VAT, and no customer is selected.
			swPrezziIvati = false;
			this.IdCliente = null;

			// Starting in customer mode means CalcoloPrezzoVendita asks for a price list until one
			// is chosen, either directly or through LeggiCliente.
			this.TipoSoggetto = ListaTipoSoggetto.First(x => x.Codice == "C");
		}
		#endregion

		#region Metodi

		// Filtro listview
		public void CaricaArticoli(string ordine)
		{
			// A collection view is tied to one collection instance. After the list is replaced,
			// the view must be fetched again and the filter reattached, or the grid would keep
			// showing the old list.
			ListaArticoli = new ObservableCollection<ListaArticoli>(provider.GetListaArticoli(ordine));
			ListaArticoliView = CollectionViewSource.GetDefaultView(this.ListaArticoli);
			this.ListaArticoliView.Filter = ListaArticoliViewFiltro;
		}

		
		/// <summary>
		/// Predicate for ListaArticoliView. Codice is compared as stored against the upper-cased
		/// text, while Descrizione and CodiceBarre are upper-cased on both sides. For example, text
		/// "vit" in mode "D" keeps "Vite M6" because "VITE M6" contains "VIT".
		/// </summary>
		private bool ListaArticoliViewFiltro(object item)
		{
			ListaArticoli c = (ListaArticoli)item;
			// A cast null item is rejected rather than passed to the switch.
			if (c == null) return false;

			if (!string.IsNullOrEmpty(this.FiltroArticolo))
			{
				// TipoRicercaAnagrafica must be set whenever text is present. An unknown code
				// falls to default and keeps the item.
				switch (this.TipoRicercaAnagrafica.Codice)
				{
					case "C":
						if (!c.Codice.Contains(this.FiltroArticolo.ToUpper()))
							return false;
						break;
					case "D":
						if (!c.Descrizione.ToUpper().Contains(this.FiltroArticolo.ToUpper()))
							return false;
						break;
					case "B":
						// Articles with no barcode never match a barcode search.
						if (c.CodiceBarre == null || !c.CodiceBarre.ToUpper().Contains(this.FiltroArticolo.ToUpper()))
							return false;
						break;
					default:
						break;
				}
			}

			return true;
		}


		public void LeggiCliente()
		{
			// IsNullOrZero treats 0 the same as no selection, so nothing changes until a real
			// customer is chosen.
			if (IdCliente.IsNullOrZero() == false)
			{
				// First throws if IdCliente is not in ListaClienti. A customer with no default
				// list leaves the previous ListinoVendita in place.
				var idlistino = ListaClienti.First(x => x.Id == IdCliente).IdListinoVendita;
				if (idlistino.IsNullOrZero() == false)
					ListinoVendita = ListaListiniVendita.First(x => x.Id == idlistino);
			}
		}


		/// <summary>
		/// Reached with the selected grid row. The result ends in PrezzoNettoVendita, with engine
		/// details left in CalcoloPrezzi and stock in Giacenza. The order is engine price, VAT
		/// basis conversion, optional 5-cent rounding, per-unit split, discounts, sales
		/// coefficient, then VAT added back when the user works gross.
		/// </summary>
		public void CalcoloPrezzoVendita(ListaArticoli item)
		{
			int int100 = 100;
			int int1 = 1;

			if (TipoSoggetto.Codice == "C")
			{
				// A missing list or supplier shows a message and returns early, so the previous
				// results stay on screen.
				if (ListinoVendita == null)
				{
					MessageBox.Show("Impostare una fascia di sconto", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
					return;
				}
			}

			if (TipoSoggetto.Codice == "F")
			{
				if (IdCliente == null)
				{
					MessageBox.Show("Impostare un fornitore", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
					return;
				}
			}

			// The full article record is needed for VAT code, coefficients and discount category,
			// which the grid row does not carry.
			ItemArticolo = ArchiviProvider.GetArticolo(item.Id);

			// Stock is computed for the current year in the selected depot; its cost figures feed
			// the price engine below.
			Giacenza = LibreriaMagazzino.Giacenze.CalcoloGiacenze(ItemArticolo.Id, IdDeposito, DateTime.Now.Year, 1, new DateTime(DateTime.Now.Year, 12, 31), DateTime.Now, DGMagazzino);

			switch (TipoSoggetto.Codice)
			{
				case "C":
					CalcoloPrezzi = new CalcoloPrezzi();
					// Customer mode uses IdCliente 0, so the engine prices from the chosen list,
					// category and producer, not from a specific customer.
					CalcoloPrezzi.IdCliente = 0;
					CalcoloPrezzi.Listino = ListinoVendita.Id;
					CalcoloPrezzi.IdArticolo = ItemArticolo.Id;
					CalcoloPrezzi.DataDocumento = DateTime.Now;
					CalcoloPrezzi.Quantita = 1;
					CalcoloPrezzi.IdCategoria = ItemArticolo.IdCategoriaScontoVendita;
					CalcoloPrezzi.IdProduttore = ItemArticolo.IdProduttore == null ? null : (int)ItemArticolo.IdProduttore;
					CalcoloPrezzi.IdUnitaMisura = ItemArticolo.IdUnitaMisura;
					CalcoloPrezzi.CostoUltimo = Giacenza.CostoUltimo;
					CalcoloPrezzi.CostoAlto = Giacenza.CostoAlto;
					CalcoloPrezzi.TipoCalcolo = string.Empty;
					CalcoloPrezzi.Prezzo = 0.0m;
					CalcoloPrezzi.Sconto01 = null;
					CalcoloPrezzi.Sconto02 = null;
					CalcoloPrezzi.Sconto03 = null;
					CalcoloPrezzi.ScontoImporto = null;
					CalcoloPrezzi.QuantitaPromozione = 0.0m;
					CalcoloPrezzi.QuantitaSconto = 0.0m;
					CalcoloPrezzi.TipoSconto = null;
					// The engine returns a new CalcoloPrezzi holding Prezzo, swPrezzoIvato and up
					// to three discount percentages.
					CalcoloPrezzi = LibreriaMagazzino.Prezzi.CalcoloPrezzoCLiente(CalcoloPrezzi, DGMagazzino);
					break;
				case "F":
					CalcoloPrezzi = new CalcoloPrezzi();
					// Supplier mode passes the selected supplier id and no list, together with the
					// average cost figures from Giacenza.
					CalcoloPrezzi.IdCliente = (int)IdCliente;
					CalcoloPrezzi.Listino = null;
					CalcoloPrezzi.IdArticolo = ItemArticolo.Id;
					CalcoloPrezzi.DataDocumento = DateTime.Now;
					CalcoloPrezzi.Quantita = 1;
					CalcoloPrezzi.IdCategoria = ItemArticolo.IdCategoriaScontoVendita;
					CalcoloPrezzi.IdProduttore = ItemArticolo.IdProduttore == null ? null : (int)ItemArticolo.IdProduttore;
					CalcoloPrezzi.IdUnitaMisura = ItemArticolo.IdUnitaMisura;
					CalcoloPrezzi.CostoUltimo = Giacenza.CostoUltimo;
					CalcoloPrezzi.CostoMedio = Giacenza.CarichiMedia;
					CalcoloPrezzi.CostoMedioInterno = Giacenza.CarichiPassaggiMedia;
					CalcoloPrezzi.CostoMedioIniziale = Giacenza.InizialeMedia;
					CalcoloPrezzi.CostoMedioPonderato = Giacenza.Cmp;
					CalcoloPrezzi.TipoCalcolo = string.Empty;
					CalcoloPrezzi.Prezzo = 0.0m;
					CalcoloPrezzi.Sconto01 = null;
					CalcoloPrezzi.Sconto02 = null;
					CalcoloPrezzi.Sconto03 = null;
					CalcoloPrezzi.ScontoImporto = null;
					CalcoloPrezzi.QuantitaPromozione = 0.0m;
					CalcoloPrezzi.QuantitaSconto = 0.0m;
					CalcoloPrezzi.TipoSconto = null;
					CalcoloPrezzi.OrdineCalcoloPrezzo = "1";
					CalcoloPrezzi = LibreriaMagazzino.Prezzi.CalcoloPrezzoFornitore(CalcoloPrezzi, DGMagazzino);
					break;
				default:
					break;
			}

			// The price engine reports whether bridator result already includes VAT. This block
			// converts it to the basis the user asked for, so that the steps below always start
			// from the same basis. The true flag removes tax from a gross amount, and the false
			// flag adds tax to a net amount.
			if (CalcoloPrezzi.swPrezzoIvato == true)
			{
				if (swPrezziIvati == false)
				{
					CalcoloPrezzi.Prezzo = CalcoloPrezzi.Prezzo - Varie.CalcoloImposta(CalcoloPrezzi.Prezzo, ItemArticolo.CodiceIva, true);
				}
			}
			else
			{
				if (swPrezziIvati == true)
				{
					CalcoloPrezzi.Prezzo = CalcoloPrezzi.Prezzo + Varie.CalcoloImposta(CalcoloPrezzi.Prezzo, ItemArticolo.CodiceIva, false);
				}
			}

			// Applies only when the engine price is VAT-inclusive and the setting is on. It rounds
			// the cents up to the next 5 or 10. For 12.43, ncent is 43, modulo is 3 and becomes 5,
			// giving 12.45. For 12.47 the result is 12.50, for 12.99 it is 13.00, and for 12.40 it
			// is 12.45.
			if (CalcoloPrezzi.swPrezzoIvato == true && DGMagazzino.swArrotondamentoPrezzoIvato == true)
			{
				decimal prezzo = CalcoloPrezzi.Prezzo;
				int ncent = (int)(CalcoloPrezzi.Prezzo * 100 % 100);
				prezzo = prezzo - (decimal)ncent / 100;
				int modulo = ncent % 10;
				ncent = ncent - modulo;
				if (modulo >= 0 && modulo <= 5)
					modulo = 5;
				if (modulo >= 6 && modulo <= 9)
					modulo = 10;

				ncent = ncent + modulo;

				CalcoloPrezzi.Prezzo = prezzo + (decimal)ncent / 100;
			}

			PrezzoNettoVendita = 0.0m;
			decimal prezzosconti = 0.0m;
			decimal coef = 1.0m;
			// CoefficienteScarico turns a package price into a unit price unless swPrezzoPezzi
			// says the price is already per piece. Null or zero keeps the divisor at 1.
			if (!ItemArticolo.CoefficienteScarico.IsNullOrZero())
				coef = (decimal)ItemArticolo.CoefficienteScarico;

			if (itemarticolo.swPrezzoPezzi == true)
				coef = 1;
			prezzosconti = CalcoloPrezzi.Prezzo;

			// Discounts are always applied to a net amount, so a gross working price has its tax
			// removed first, rounded to CifreDecimaliPrezzo.
			if (swPrezziIvati == true)
			{
				prezzosconti = CalcoloPrezzi.Prezzo - Varie.CalcoloImposta(CalcoloPrezzi.Prezzo, ItemArticolo.CodiceIva, true, (int)DGMagazzino.CifreDecimaliPrezzo);
			}

			// Example: 24.00 with coefficient 12 gives 2.00.
			prezzosconti = prezzosconti / coef;
			prezzosconti = FunzioniNumeriche.Arrotonda(prezzosconti, (int)DGMagazzino.CifreDecimaliPrezzo);

			// Discounts cascade, each on the amount left by the previous one, and each deduction
			// is rounded. With 2.00, Sconto01 10 removes 0.20 to give 1.80, then Sconto02 5
			// removes 0.09 to give 1.71.
			if (CalcoloPrezzi.Sconto01 != null)
			{
				prezzosconti = prezzosconti - FunzioniNumeriche.Arrotonda(FunzioniNumeriche.ToDecimal(prezzosconti * CalcoloPrezzi.Sconto01 / int100), (int)DGMagazzino.CifreDecimaliPrezzo);
			}
			if (CalcoloPrezzi.Sconto02 != null)
			{
				prezzosconti = prezzosconti - FunzioniNumeriche.Arrotonda(FunzioniNumeriche.ToDecimal(prezzosconti * CalcoloPrezzi.Sconto02 / int100), (int)DGMagazzino.CifreDecimaliPrezzo);
			}
			if (CalcoloPrezzi.Sconto03 != null)
			{
				prezzosconti = prezzosconti - FunzioniNumeriche.Arrotonda(FunzioniNumeriche.ToDecimal(prezzosconti * CalcoloPrezzi.Sconto03 / int100), (int)DGMagazzino.CifreDecimaliPrezzo);
			}
			// A sales coefficient of null, zero or one leaves the price as it is; any other value
			// multiplies it.
			if (!ItemArticolo.CoefficienteVendita.IsNullOrZero() && ItemArticolo.CoefficienteVendita != int1)
				prezzosconti = FunzioniNumeriche.ToDecimal(prezzosconti * ItemArticolo.CoefficienteVendita);

			prezzosconti = FunzioniNumeriche.Arrotonda(prezzosconti, 2);

			PrezzoNettoVendita = prezzosconti;
			// In gross mode the tax removed earlier is added back on the discounted amount. The
			// final rounding then uses the VAT-inclusive decimal setting.
			if (swPrezziIvati == true)
				PrezzoNettoVendita = prezzosconti + Varie.CalcoloImposta(prezzosconti, ItemArticolo.CodiceIva, false);

			PrezzoNettoVendita = FunzioniNumeriche.Arrotonda(PrezzoNettoVendita, (int)DGMagazzino.CifreDecimaliPrezzoIvato);
		}


		/// <summary>
		/// Prints a single label for ItemArticolo, so CalcoloPrezzoVendita must have run first to
		/// set ItemArticolo and PrezzoNettoVendita.
		/// </summary>
		public void StampaEtichetta()
		{
			ObservableCollection<ListaBarCode> listabarcode = ArchiviProvider.GetBarCode();
			ObservableCollection<Etichette> listaetichette = new ObservableCollection<Etichette>();

			InterrogazioneListini.Model.Articoli articolo = provider.GetArticolo(ItemArticolo.Id);
			// The first barcode found for the article is used; with none, the label has no
			// barcode.
			ListaBarCode rigobarcode = listabarcode.FirstOrDefault(x => x.Idarticolo == ItemArticolo.Id);
			Etichette rigo = new Etichette();
			if (rigobarcode != null)
			{
				rigo.CodiceBarra = rigobarcode.BarCode;
				rigo.TipoCodiceBarra = rigobarcode.TipoBarCode;
			}
			rigo.Articolo = articolo.Codice;
			rigo.Produttore = articolo.Produttore;
			rigo.Descrizione = articolo.Descrizione;
			if (!articolo.CoefficienteCarico.IsNullOrZero())
				rigo.CoefficienteCarico = articolo.CoefficienteCarico.ToString();
			rigo.CodiceIva = articolo.CodiceIva;
			// The image and logo are built as network paths from the server and share names in
			// InfoGlobali.
			if (string.IsNullOrEmpty(articolo.Immagine) == false)
				rigo.Immagine = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\articoli\\allegati\\" + articolo.Immagine;
			string logo = provider.GetLogoAzienda(this.AziendaCorrente.Id);
			rigo.Logo = @"\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\Immagini\\" + logo;

			// The label shows both prices. The one not held in PrezzoNettoVendita is derived from
			// it, rounded to two decimals and formatted with "##0.00", so 5 prints as 5.00 in the
			// current culture's notation.
			if (swPrezziIvati == true)
			{
				rigo.PrezzoVendita = PrezzoNettoVendita.ToString("##0.00");
				rigo.PrezzoNonIvato = FunzioniNumeriche.Arrotonda(PrezzoNettoVendita - Varie.CalcoloImposta(FunzioniNumeriche.ToDecimal(PrezzoNettoVendita), articolo.CodiceIva, true), 2).ToString("##0.00");
			}
			else
			{
				rigo.PrezzoNonIvato = PrezzoNettoVendita.ToString("##0.00");
				rigo.PrezzoVendita = FunzioniNumeriche.Arrotonda(PrezzoNettoVendita + Varie.CalcoloImposta(FunzioniNumeriche.ToDecimal(PrezzoNettoVendita), articolo.CodiceIva, false), 2).ToString("##0.00");
			}

			if (!articolo.PrezzoAcquisto.IsNullOrZero())
			{
				// This branch follows the print option swStampaPrezzoIvati, not the screen's
				// swPrezziIvati.
				if (swStampaPrezzoIvati == false)
					rigo.PrezzoAcquisto = (FunzioniNumeriche.ToDecimal(articolo.PrezzoAcquisto) + Varie.CalcoloImposta(FunzioniNumeriche.ToDecimal(articolo.PrezzoAcquisto), articolo.CodiceIva, true)).ToString();
				else
					rigo.PrezzoAcquisto = (FunzioniNumeriche.ToDecimal(articolo.PrezzoAcquisto)).ToString();

				// The string written just above is parsed back with Convert.ToDecimal under the
				// current culture before it is encoded.
				rigo.PrezzoAcquistoCodifica = LibreriaMagazzino.VarieMagazzino.CalcoloCostoLettere(DGMagazzino, Convert.ToDecimal(rigo.PrezzoAcquisto));
			}

			rigo.Catalogo = articolo.CodiceCatalogo;
			listaetichette.Add(rigo);

			WPFStampaEtichette w = new WPFStampaEtichette(listaetichette);
			w.ShowDialog();
		}

		
		public void StampaListiniUC()
		{
			// Each time the print panel opens, all options return to defaults. The prices follow
			// the screen's VAT choice and the sort is by description.
			IdDepositoStampa = ListaDepositi.First(x => x.swDepositoPrincipale == true).Id;
			IdClienteStampa = null;
			ListinoVendita01 = null;
			ListinoVendita02 = null;
			ListinoVendita03 = null;
			ListinoVendita04 = null;
			swStampaPrezzoAcquisto = false;
			swStampaPrezzoZero = false;
			swStampaPrezzoIvati = this.swPrezziIvati;
			swStampaSconti = false;
			swStampaFineUtilizzo = false;
			TipoOrdinamento= ListaTipiOrdinamento.First(x=>x.Codice=="D");

			// The print panel works on this same view model, so the options it sets are the fields
			// RicercaArticoli reads.
			Libreria.InfoPage.VediPage<UCInterrogazioneListiniStampa>(this.ListaUC, this);
		}


		/// <summary>
		/// The dialog returns the chosen filters. An explicit cancel stops here, while closing with
		/// no result still starts the search. The search runs on a background worker, and the
		/// report is built in bridator completion handler.
		/// </summary>
		public void StampaListini()
		{
			// This instance is replaced at once by whatever the dialog returns.
			FiltriArticoli = new FiltriArticoli(); 
			LibreriaMagazzino.WPFFiltriArticoli w = new LibreriaMagazzino.WPFFiltriArticoli();
			FiltriArticoli = w.ShowDialog();
			if (((Window)w).DialogResult.HasValue && ((Window)w).DialogResult.Value == false)
				return;

			// DoWork runs off the UI thread. RunWorkerCompleted is raised on the thread that
			// started the worker, which is why the report and label windows are opened there.
			BackgroundWorker bw1 = new BackgroundWorker();
			bw1.DoWork += RicercaArticoli;
			bw1.RunWorkerCompleted += FineRicercaArticoli;
			bw1.RunWorkerAsync();
		}


		/// <summary>
		/// First pass: collects the ids of articles that pass the dialog filters. Second pass:
		/// prices each kept article for the chosen lists and adds the rows that qualify to
		/// ListaStampa. Finally the rows are sorted.
		/// </summary>
		private void RicercaArticoli(object sender, DoWorkEventArgs e)
		{
			ListaStampa = new ObservableCollection<ListaStampa>();

			ObservableCollection<ArticoliGiacenze> listagiacenze = new ObservableCollection<ArticoliGiacenze>();
			ObservableCollection<DepositiGiacenze> listadepositi = new ObservableCollection<DepositiGiacenze>();
			
			ObservableCollection<GruppiMerceologici> listagruppimerce = ArchiviProvider.GetGruppiMerceologici();

			foreach (ListaArticoli articolo in this.ListaArticoli)
			{
				bool swfind = true;
				// Every attribute the dialog can filter on is passed explicitly from the grid row,
				// because FiltriArticoli is matched against these values.
				swfind = LibreriaMagazzino.VarieMagazzino.CercaArticoliFiltro(FiltriArticoli, listagruppimerce, articolo.IdProduttore, articolo.IdCategoriaScontoAcquisti, articolo.IdCategoriaScontoVendita, articolo.IdGruppoMerce, articolo.IdFornitoreAbituale, articolo.AreaGeografica, articolo.AnnoProduzione, articolo.DataFineUtilizzo, articolo.TipoArticolo, articolo.htlTipoServizio);
                if (swfind == true)
				{
					ArticoliGiacenze rigogiacenze = new ArticoliGiacenze();
					rigogiacenze.Id = articolo.Id;
					listagiacenze.Add(rigogiacenze);
				}
			}

			DepositiGiacenze rigodeposito = new DepositiGiacenze();
			// Stock is computed for the single print depot; the cast throws if IdDepositoStampa is
			// null.
			rigodeposito.Id = (int)IdDepositoStampa;
			listadepositi.Add(rigodeposito);

			// Stock covers the year after the last closing, up to its 31 December. With
			// AnnoUltimaChiusura N, the year is N+1.
			ObservableCollection<GiacenzeCalcolo> listagiacenzecalcolo = LibreriaMagazzino.Giacenze.CalcoloGiacenze(listagiacenze, listadepositi, (int)(DGMagazzino.AnnoUltimaChiusura + 1), 1, new DateTime((int)DGMagazzino.AnnoUltimaChiusura + 1, 12, 31), new DateTime((int)DGMagazzino.AnnoUltimaChiusura + 1, 12, 31), DGMagazzino);

			// Purchase-price mode and discount mode cannot both be on; purchase price wins.
			if (swStampaPrezzoAcquisto == true)
				swStampaSconti = false;

			// Both modes fill columns 2 to 4 with other values, so the extra price lists are
			// dropped to keep them from overwriting those columns.
			if (swStampaSconti == true || swStampaPrezzoAcquisto == true)
			{
				ListinoVendita02 = null;
				ListinoVendita03 = null;
				ListinoVendita04 = null;
			}

			foreach (ListaArticoli articolo in ListaArticoli)
			{
				// swStampaFineUtilizzo true leaves out articles that have an end-of-use date.
				if (articolo.DataFineUtilizzo != null && swStampaFineUtilizzo == true)
					continue;
				if (listagiacenze.FirstOrDefault<ArticoliGiacenze>(x => x.Id == articolo.Id) == null)
					continue;
				// An article with no stock row gets an empty GiacenzeCalcolo, so
				// CalcoloprezzoStampa can still read its cost fields.
				Giacenza = listagiacenzecalcolo.FirstOrDefault<GiacenzeCalcolo>(z => z.IdArticolo == articolo.Id);
				if (Giacenza == null)
					Giacenza = new GiacenzeCalcolo();

				ListaStampa rigostampa = new ListaStampa();
				rigostampa.IdArticolo = articolo.Id;
				rigostampa.Codice = articolo.Codice;
				rigostampa.Produttore = articolo.Produttore;
				rigostampa.Descrizione = articolo.Descrizione;
				// First throws if the article's unit of measure is missing from ListaUnitaMisure.
				rigostampa.UnitaMisura = (ListaUnitaMisure.First(x => x.Id == articolo.IdUnitaMisura)).Codice;
				// Column layout: normally Prezzo01 to 04 hold lists 1 to 4. In purchase mode
				// Prezzo01 is the last cost and Prezzo02 the list 1 price. In discount mode
				// Prezzo02 to 04 hold list 1's three discount percentages.
				if (ListinoVendita01 != null)
				{
					CalcoloprezzoStampa(ListinoVendita01.Id, articolo);
					if (swStampaPrezzoAcquisto == true)
					{
						rigostampa.Prezzo01 = Giacenza.CostoUltimo;
						rigostampa.Prezzo02 = CalcoloPrezzi.Prezzo;
					}
					else
						rigostampa.Prezzo01 = CalcoloPrezzi.Prezzo;

					if (swStampaSconti == true)
					{
						rigostampa.Prezzo02 = CalcoloPrezzi.Sconto01;
						rigostampa.Prezzo03 = CalcoloPrezzi.Sconto02;
						rigostampa.Prezzo04 = CalcoloPrezzi.Sconto03;
					}
				}
				if (ListinoVendita02 != null)
				{
					CalcoloprezzoStampa(ListinoVendita02.Id, articolo);
					rigostampa.Prezzo02 = CalcoloPrezzi.Prezzo;
				}
				if (ListinoVendita03 != null)
				{
					CalcoloprezzoStampa(ListinoVendita03.Id, articolo);
					rigostampa.Prezzo03 = CalcoloPrezzi.Prezzo;
				}
				if (ListinoVendita04 != null)
				{
					CalcoloprezzoStampa(ListinoVendita04.Id, articolo);
					rigostampa.Prezzo04 = CalcoloPrezzi.Prezzo;
				}

				// The condition reduces to this: keep the row when zero prices are wanted, or when
				// any column is non-zero.
				if (swStampaPrezzoZero == true ||
					(
					 swStampaPrezzoZero == false &&
					 (rigostampa.Prezzo01.IsNullOrZero() == false || rigostampa.Prezzo02.IsNullOrZero() == false || rigostampa.Prezzo03.IsNullOrZero() == false || rigostampa.Prezzo04.IsNullOrZero() == false)
					))
				{
					// An article id already in ListaStampa is not added a second time.
					if (ListaStampa.FirstOrDefault(x => x.IdArticolo == rigostampa.IdArticolo) == null)
						ListaStampa.Add(rigostampa);
				}

			}

			// The sort builds a new collection, so ListaStampa ends up as a different instance
			// from the one filled above.
			if (TipoOrdinamento.Codice == "C")
				ListaStampa = new ObservableCollection<ListaStampa>(ListaStampa.OrderBy(c => c.Codice));
			else
				ListaStampa = new ObservableCollection<ListaStampa>(ListaStampa.OrderBy(d => d.Descrizione));
		}

		/// <summary>
		/// Runs the same pricing steps as CalcoloPrezzoVendita, always in customer price-list mode
		/// for the given list. It follows swStampaPrezzoIvati and depends on Giacenza being set by
		/// the caller for the current article. The result is written back into CalcoloPrezzi.Prezzo
		/// for RicercaArticoli to read.
		/// </summary>
		private void CalcoloprezzoStampa(int? idlistino, ListaArticoli articolo)
		{
			int int100 = 100;
			int int1 = 1;

			ItemArticolo = ArchiviProvider.GetArticolo(articolo.Id);

					CalcoloPrezzi = new CalcoloPrezzi();
					CalcoloPrezzi.IdCliente = 0;
					CalcoloPrezzi.Listino = idlistino;
					CalcoloPrezzi.IdArticolo = ItemArticolo.Id;
					CalcoloPrezzi.DataDocumento = DateTime.Now;
					CalcoloPrezzi.Quantita = 1;
					CalcoloPrezzi.IdCategoria = ItemArticolo.IdCategoriaScontoVendita;
					CalcoloPrezzi.IdProduttore = ItemArticolo.IdProduttore == null ? null : (int)ItemArticolo.IdProduttore;
					CalcoloPrezzi.IdUnitaMisura = ItemArticolo.IdUnitaMisura;
					CalcoloPrezzi.CostoUltimo = Giacenza.CostoUltimo;
					CalcoloPrezzi.CostoAlto = Giacenza.CostoAlto;
					CalcoloPrezzi.TipoCalcolo = string.Empty;
					CalcoloPrezzi.Prezzo = 0.0m;
					CalcoloPrezzi.Sconto01 = null;
					CalcoloPrezzi.Sconto02 = null;
					CalcoloPrezzi.Sconto03 = null;
					CalcoloPrezzi.ScontoImporto = null;
					CalcoloPrezzi.QuantitaPromozione = 0.0m;
					CalcoloPrezzi.QuantitaSconto = 0.0m;
					CalcoloPrezzi.TipoSconto = null;
					CalcoloPrezzi = LibreriaMagazzino.Prezzi.CalcoloPrezzoCLiente(CalcoloPrezzi, DGMagazzino);

            // When labels are printed, a price whose TipoCalcolo is "Articolo" is zeroed before
            // any conversion.
            if (swStampaEtichette == true && CalcoloPrezzi.TipoCalcolo == "Articolo")
                CalcoloPrezzi.Prezzo = 0.0m;

            if (CalcoloPrezzi.swPrezzoIvato == true)
			{
				if (swStampaPrezzoIvati == false)
				{
					CalcoloPrezzi.Prezzo = CalcoloPrezzi.Prezzo - Varie.CalcoloImposta(CalcoloPrezzi.Prezzo, ItemArticolo.CodiceIva, true);
				}
			}
			else
			{
				if (swStampaPrezzoIvati == true)
				{
					CalcoloPrezzi.Prezzo = CalcoloPrezzi.Prezzo + Varie.CalcoloImposta(CalcoloPrezzi.Prezzo, ItemArticolo.CodiceIva, false);
				}
			}

			if (CalcoloPrezzi.swPrezzoIvato == true && DGMagazzino.swArrotondamentoPrezzoIvato == true)
			{
				decimal prezzo = CalcoloPrezzi.Prezzo;
				int ncent = (int)(CalcoloPrezzi.Prezzo * 100 % 100);
				prezzo = prezzo - (decimal)ncent / 100;
				int modulo = ncent % 10;
				ncent = ncent - modulo;
				if (modulo >= 0 && modulo <= 5)
					modulo = 5;
				if (modulo >= 6 && modulo <= 9)
					modulo = 10;

				ncent = ncent + modulo;

				CalcoloPrezzi.Prezzo = prezzo + (decimal)ncent / 100;
			}

			PrezzoNettoVendita = 0.0m;
			decimal prezzosconti = 0.0m;
			decimal coef = 1.0m;
			if (!ItemArticolo.CoefficienteScarico.IsNullOrZero())
				coef = (decimal)ItemArticolo.CoefficienteScarico;


			// itemarticolo is the backing field of ItemArticolo, so this reads the article just
			// loaded above.
			if (itemarticolo.swPrezzoPezzi == true)
				coef = 1;
			prezzosconti = CalcoloPrezzi.Prezzo;
			if (swStampaPrezzoIvati == true)
			{
				prezzosconti = CalcoloPrezzi.Prezzo - Varie.CalcoloImposta(CalcoloPrezzi.Prezzo, ItemArticolo.CodiceIva, true, (int)DGMagazzino.CifreDecimaliPrezzo);
			}

			prezzosconti = prezzosconti / coef;
			prezzosconti = FunzioniNumeriche.Arrotonda(prezzosconti, (int)DGMagazzino.CifreDecimaliPrezzo);
			if (CalcoloPrezzi.Sconto01 != null)
			{
				prezzosconti = prezzosconti - FunzioniNumeriche.Arrotonda(FunzioniNumeriche.ToDecimal(prezzosconti * CalcoloPrezzi.Sconto01 / int100), (int)DGMagazzino.CifreDecimaliPrezzo);
			}
			if (CalcoloPrezzi.Sconto02 != null)
			{
				prezzosconti = prezzosconti - FunzioniNumeriche.Arrotonda(FunzioniNumeriche.ToDecimal(prezzosconti * CalcoloPrezzi.Sconto02 / int100), (int)DGMagazzino.CifreDecimaliPrezzo);
			}
			if (CalcoloPrezzi.Sconto03 != null)
			{
				prezzosconti = prezzosconti - FunzioniNumeriche.Arrotonda(FunzioniNumeriche.ToDecimal(prezzosconti * CalcoloPrezzi.Sconto03 / int100), (int)DGMagazzino.CifreDecimaliPrezzo);
			}
			if (!ItemArticolo.CoefficienteVendita.IsNullOrZero() && ItemArticolo.CoefficienteVendita != int1)
				prezzosconti = FunzioniNumeriche.ToDecimal(prezzosconti * ItemArticolo.CoefficienteVendita);

			prezzosconti = FunzioniNumeriche.Arrotonda(prezzosconti, 2);

			PrezzoNettoVendita = prezzosconti;
			if (swStampaPrezzoIvati == true)
				PrezzoNettoVendita = prezzosconti + Varie.CalcoloImposta(prezzosconti, ItemArticolo.CodiceIva, false);

			PrezzoNettoVendita = FunzioniNumeriche.Arrotonda(PrezzoNettoVendita, (int)DGMagazzino.CifreDecimaliPrezzoIvato);

			// In most cases Prezzo becomes the final net price and the discounts are cleared. The
			// one exception is a net-of-VAT print with discounts shown and purchase mode off:
			// there Prezzo stays the converted list price, and the percentages remain for the
			// discount columns.
			if (!(swStampaPrezzoIvati == false && swStampaSconti == true) || swStampaPrezzoAcquisto == true)
			{
				CalcoloPrezzi.Prezzo = PrezzoNettoVendita;
				CalcoloPrezzi.Sconto01 = null;
				CalcoloPrezzi.Sconto02 = null;
				CalcoloPrezzi.Sconto03 = null;
				CalcoloPrezzi.ScontoImporto = null;
			}


		}

		private void FineRicercaArticoli(object sender, RunWorkerCompletedEventArgs e)
		{
			// Rethrowing here moves a failure from the worker onto the UI thread; nothing is
			// printed in that case.
			if (e.Error != null)
			{
				throw e.Error;
			}
			// Report path; the else branch prints labels instead.
			if (swStampaEtichette == false)
			{
				GestioneAnagrafica.Model.AnagraficaStampe anagrafica_rec = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);
				#region Imposto Parametri

				// Each ParametriReport pairs a name the report looks up with its text value.
				List<ParametriReport> parametri = new List<ParametriReport>();

				ParametriReport itemparam;
				itemparam = new ParametriReport();
				itemparam.Nome = "RagionprineVaneAzienda";
				itemparam.Valore = AziendaCorrente.RagionprineVane;
				parametri.Add(itemparam);
				itemparam = new ParametriReport();
				itemparam.Nome = "IndirizzoAzienda";
				itemparam.Valore = anagrafica_rec.Indirizzo;
				parametri.Add(itemparam);
				itemparam = new ParametriReport();
				itemparam.Nome = "LocalitaAzienda";
				itemparam.Valore = anagrafica_rec.Localita;
				parametri.Add(itemparam);
				itemparam = new ParametriReport();
				itemparam.Nome = "PartitaIvaAzienda";
				itemparam.Valore = "Partita IVA " + anagrafica_rec.PartitaIva;
				parametri.Add(itemparam);

				string ragsoc = string.Empty;
				string ind = string.Empty;
				string loc = string.Empty;
				string cfpi = string.Empty;
				// With no print customer the four customer parameters are still added, as empty
				// strings.
				if (IdClienteStampa.IsNullOrZero() == false)
				{
					GestioneAnagrafica.Model.AnagraficaStampe clienti = GestioneAnagrafica.Varie.GetAnagrafica((ListaClienti.First(x => x.Id == IdClienteStampa)).IdAnagrafica);

					ragsoc = clienti.RagionprineVane;
					ind = clienti.Indirizzo;
					loc = clienti.Localita;

					// When both identifiers exist, the fiscal code is appended after the VAT
					// number in the same string.
					if (string.IsNullOrEmpty(clienti.PartitaIva) == false || string.IsNullOrEmpty(clienti.CodiceFiscale) == false)
					{
						if (string.IsNullOrEmpty(clienti.PartitaIva) == false)
							cfpi = "P.IVA " + clienti.PartitaIva;
						if (string.IsNullOrEmpty(clienti.CodiceFiscale) == false)
							cfpi = cfpi + "Cod. fiscale " + clienti.CodiceFiscale;
					}
				}
				itemparam = new ParametriReport();
				itemparam.Nome = "RagionprinevaneClifor";
				itemparam.Valore = ragsoc;
				parametri.Add(itemparam);
				itemparam = new ParametriReport();
				itemparam.Nome = "IndirizzoClifor";
				itemparam.Valore = ind;
				parametri.Add(itemparam);
				itemparam = new ParametriReport();
				itemparam.Nome = "LocalitaClifor";
				itemparam.Valore = loc;
				parametri.Add(itemparam);
				itemparam = new ParametriReport();
				itemparam.Nome = "PartitaIvaClifor";
				itemparam.Valore = cfpi;
				parametri.Add(itemparam);
				#endregion Imposto Parametri

				// The report receives the sorted ListaStampa rows and the parameters built above.
				ElsatixRepo report = new ElsatixRepo("InterrogazioneListini", ListaStampa, "InterrogazioneListini.rdlc", parametri);
				report.Show();
			}
			else
			{
				ObservableCollection<ListaBarCode> listabarcode = ArchiviProvider.GetBarCode();
				ObservableCollection<Etichette> listaetichette = new ObservableCollection<Etichette>();

				foreach (ListaStampa item in ListaStampa)
				{
					InterrogazioneListini.Model.Articoli articolo = provider.GetArticolo(item.IdArticolo);
					// Only articles with an image get a label; all others in ListaStampa are
					// skipped.
					if (string.IsNullOrEmpty(articolo.Immagine) == false)
					{
						ListaBarCode listabarcodeEccezione = listabarcode.FirstOrDefault(x => x.Idarticolo == item.IdArticolo);
						Etichette rigo = new Etichette();
						if (listabarcodeEccezione != null)
						{
							rigo.CodiceBarra = listabarcodeEccezione.BarCode;
							rigo.TipoCodiceBarra = listabarcodeEccezione.TipoBarCode;
						}
						rigo.Articolo = articolo.Codice;
						rigo.Produttore = articolo.Produttore;
						rigo.Descrizione = articolo.Descrizione;
						if (!articolo.CoefficienteCarico.IsNullOrZero())
							rigo.CoefficienteCarico = articolo.CoefficienteCarico.ToString();
						rigo.CodiceIva = articolo.CodiceIva;
						if (string.IsNullOrEmpty(articolo.Immagine) == false)
							rigo.Immagine = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\articoli\\allegati\\" + articolo.Immagine;
						string logo = provider.GetLogoAzienda(this.AziendaCorrente.Id);
						rigo.Logo = @"\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\Immagini\\" + logo;

						decimal prezzo = 0.0m;
						decimal prezzosenzaiva = 0.0m;

						// Prezzo01 is gross or net according to swStampaPrezzoIvati, and the other
						// figure is derived from it. For example, a net 10.00 whose CalcoloImposta
						// tax is 2.20 prints 12.20 as PrezzoVendita.
						if (swStampaPrezzoIvati == false)
							prezzo = FunzioniNumeriche.Arrotonda((item.Prezzo01 + Varie.CalcoloImposta(FunzioniNumeriche.ToDecimal(item.Prezzo01), articolo.CodiceIva, false)).Value, 2);
						else
							prezzo = FunzioniNumeriche.Arrotonda(FunzioniNumeriche.ToDecimal(item.Prezzo01), 2);
						rigo.PrezzoVendita = prezzo.ToString("##0.00");

						if (swStampaPrezzoIvati == true)
							prezzosenzaiva = FunzioniNumeriche.Arrotonda((item.Prezzo01 - Varie.CalcoloImposta(FunzioniNumeriche.ToDecimal(item.Prezzo01), articolo.CodiceIva, true)).Value, 2);
						else
							prezzosenzaiva = FunzioniNumeriche.Arrotonda(FunzioniNumeriche.ToDecimal(item.Prezzo01), 2);
						rigo.PrezzoNonIvato = prezzosenzaiva.ToString("##0.00");

						// Same purchase-price handling as StampaEtichetta, driven by the print VAT
						// option.
						if (!articolo.PrezzoAcquisto.IsNullOrZero())
						{
							if (swStampaPrezzoIvati == false)
								rigo.PrezzoAcquisto = (FunzioniNumeriche.ToDecimal(articolo.PrezzoAcquisto) + Varie.CalcoloImposta(FunzioniNumeriche.ToDecimal(articolo.PrezzoAcquisto), articolo.CodiceIva, true)).ToString();
							else
								rigo.PrezzoAcquisto = (FunzioniNumeriche.ToDecimal(articolo.PrezzoAcquisto)).ToString();

							rigo.PrezzoAcquistoCodifica = LibreriaMagazzino.VarieMagazzino.CalcoloCostoLettere(DGMagazzino, Convert.ToDecimal(rigo.PrezzoAcquisto));
						}

						rigo.Catalogo = articolo.CodiceCatalogo;
						listaetichette.Add(rigo);
					}
				}

				WPFStampaEtichette w = new WPFStampaEtichette(listaetichette);
				w.ShowDialog();
			}
		}
		#endregion Metodi

		#region INotifyPropertyChanged members

		public event PropertyChangedEventHandler PropertyChanged;

		/// <summary>
		/// Property names are passed as string literals, so renaming a property also requires
		/// changing its string, or bindings stop updating.
		/// </summary>
		protected void OnPropertyChanged(string propertyName)
		{
			if (this.PropertyChanged != null)
				this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
		}
		#endregion INotifyPropertyChanged members
	}
}
