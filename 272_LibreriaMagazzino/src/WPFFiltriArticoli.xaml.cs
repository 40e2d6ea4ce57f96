/*
 * Builds an article filter dialog. On load it fetches producers, discount categories, merchandise
 * groups, zones and suppliers through the data providers, adds fixed article-type choices, and
 * binds them to the combo boxes. The window is its own DataContext, so the list and filter setters
 * raise PropertyChanged for the XAML bindings. ShowDialog returns the FiltriArticoli instance
 * created during loading. The group tree picker writes its choice into that same instance and then
 * syncs the group combo.
 */
using Controlli;
using GestioneAnagrafica;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaContabilita;
using LibreriaContabilita.DataAccess;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using Produttori = LibreriaMagazzino.Model.Produttori;
using Zone = LibreriaMagazzino.Model.Zone;
using Microsoft.Data.SqlClient;
using Microsoft.EntityFrameworkCore;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows;
using Varie = Libreria.Varie;
using ArchiviProvider = LibreriaMagazzino.DataAccess.ArchiviProvider;

namespace LibreriaMagazzino
{
	/// <summary>
	/// Logica di interazione per WPFFiltriArticoli.xaml
	/// </summary>
	public partial class WPFFiltriArticoli : Window, INotifyPropertyChanged
	{

		#region Proprietà

		/// <summary>
		/// Backing fields for the notifying properties below. Assign through the properties so
		/// bound controls receive the change event.
		/// </summary>
		private ObservableCollection<Produttori> listaproduttori;
		private ObservableCollection<CategoriaSconto> listacategoria;
		private ObservableCollection<GruppiMerceologici> listagruppi;
		private ObservableCollection<Zone> listazone;
		private FiltriArticoli filtriarticoli;


		public ObservableCollection<Produttori> ListaProduttori
		{
			get { return listaproduttori; }
			set
			{
				listaproduttori = value;

				this.OnPropertyChanged("ListaProduttori");
			}
		}
		public ObservableCollection<CategoriaSconto> ListaCategorie
		{
			get { return listacategoria; }
			set
			{
				listacategoria = value;

				this.OnPropertyChanged("ListaCategorie");
			}
		}

		public ObservableCollection<GruppiMerceologici> ListaGruppi
		{
			get { return listagruppi; }
			set
			{
				listagruppi = value;

				this.OnPropertyChanged("ListaGruppi");
			}
		}
		public ObservableCollection<Zone> ListaZone
		{
			get { return listazone; }
			set
			{
				listazone = value;

				this.OnPropertyChanged("ListaZone");
			}
		}

		/// <summary>
		/// These two lists and ListaFornitori are plain auto-properties with no change event, so
		/// they are filled in CaricaTabelleFiltri before their ItemsSource is set in code.
		/// </summary>
		public ObservableCollection<Tabelle> ListaTipoArticolo { get; set; }
		public ObservableCollection<Tabelle> ListaTipoArticoloHotel { get; set; }
		public FiltriArticoli FiltriArticoli
		{
			get { return filtriarticoli; }
			set
			{
				filtriarticoli = value;

				this.OnPropertyChanged("FiltriArticoli");
			}
		}
		public ObservableCollection<ClientiFornitori> ListaFornitori { get; set; }
		#endregion

		public WPFFiltriArticoli()
		{
			InitializeComponent();
			this.DataContext = this;
		}
		/// <summary>
		/// Order matters here: the lists and a fresh FiltriArticoli are created first, and only
		/// then are the image and the hotel filter visibility set.
		/// </summary>
		private void Window_Loaded(object sender, RoutedEventArgs e)
		{

			CaricaTabelleFiltri();

			bmptreeview.Source = Varie.CaricaImmagine("view_tree.png");

			// The hotel article-type filter is shown only when the user module is 3 and module 6
			// is activated. Otherwise it is hidden and disabled, but it keeps bridator space in the
			// layout.
			if (InfoGlobali.ModuloUtente == 3 && Varie.controlloattivazionemodulo(6))
			{
				lblTipoArticoloHotel.Visibility = Visibility.Visible;
				cmbTipoArticoloHotel.Visibility = Visibility.Visible;
				cmbTipoArticoloHotel.IsEnabled = true;
			}
			else
			{
				lblTipoArticoloHotel.Visibility = Visibility.Hidden;
				cmbTipoArticoloHotel.Visibility = Visibility.Hidden;
				cmbTipoArticoloHotel.IsEnabled = false;
			}

		}

		/// <summary>
		/// Hides the base ShowDialog and blocks until the window closes. The filter object comes
		/// back however the window was closed, since DialogResult is not checked.
		/// </summary>
		public FiltriArticoli ShowDialog()
		{

			base.ShowDialog();

			return FiltriArticoli;
		}

		#region Gestione funzioni
		private void btnEsci_Click(object sender, RoutedEventArgs e)
		{
			DialogResult = true;
			Close();
		}

		#endregion

		#region Gestione DataGridGrigliaDati

		/// <summary>
		/// Runs from Window_Loaded and replaces FiltriArticoli each time, so any filter set on this
		/// window before it loaded is lost.
		/// </summary>
		public void CaricaTabelleFiltri()
		{
			FiltriArticoli = new FiltriArticoli();

			ListaProduttori = ArchiviProvider.GetProduttori();
			ListaCategorie = ArchiviProvider.GetCategoriaSconto();
			ListaGruppi = ArchiviProvider.GetGruppiMerceologici();
			ListaZone = ArchiviProvider.GetZone();
			ListaFornitori = RicercaClientiFornitoriProvider.GetClientiFornitoriRidotta();

			ListaTipoArticolo = new ObservableCollection<Tabelle>();
			// The "Tutti" entry has a null Codice. "K" and "k" are separate choices that differ
			// only by case.
			ListaTipoArticolo.Add(new Tabelle() { Codice = null, Descrizione = "Tutti" });
			ListaTipoArticolo.Add(new Tabelle() { Codice = "M", Descrizione = "Merce" });
			ListaTipoArticolo.Add(new Tabelle() { Codice = "S", Descrizione = "Servizi" });
			ListaTipoArticolo.Add(new Tabelle() { Codice = "K", Descrizione = "Kit con esistenza" });
			ListaTipoArticolo.Add(new Tabelle() { Codice = "k", Descrizione = "Kit senza esistenza" });

			ListaTipoArticoloHotel = new ObservableCollection<Tabelle>();
			ListaTipoArticoloHotel.Add(new Tabelle() { Codice = null, Descrizione = "Tutti" });
			ListaTipoArticoloHotel.Add(new Tabelle() { Codice = "S", Descrizione = "Servizi" });
			ListaTipoArticoloHotel.Add(new Tabelle() { Codice = "M", Descrizione = "Solo magazzino" });

			// Both category combos share the same ListaCategorie collection.
			cboProduttori.ItemsSource = ListaProduttori;
			cboGruppi.ItemsSource = ListaGruppi;
			cmbCategoriaVendita.ItemsSource = ListaCategorie;
			cmbCategoriaAcquisti.ItemsSource = ListaCategorie;
			cbofornitore.ItemsSource = ListaFornitori;
			cmbTipoArticolo.ItemsSource = ListaTipoArticolo;
			cmbTipoArticoloHotel.ItemsSource = ListaTipoArticoloHotel;
		}
		#endregion

		#region Gestione GridTree

		/// <summary>
		/// Opens the tree picker on the same group list. If the picker is closed without a
		/// double-click it returns null, which clears the group filter and the combo selection.
		/// </summary>
		private void VisualizzaTreeView(object sender, RoutedEventArgs e)
		{

			WPFFiltriArticoliGruppiMerceologici treegruppi = new WPFFiltriArticoliGruppiMerceologici();

			treegruppi.ListaGruppi = ListaGruppi;

			FiltriArticoli.IdGruppoMerceologico = treegruppi.ShowDialog();
			cboGruppi.SelectedValue = FiltriArticoli.IdGruppoMerceologico;


		}
		#endregion



		#region eventi maschera
		public event PropertyChangedEventHandler PropertyChanged;
		/// <summary>
		/// Does nothing when no handler is attached.
		/// </summary>
		protected void OnPropertyChanged(string propertyName)
		{
			if (this.PropertyChanged != null)
				this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
		}
		#endregion

	}
}
