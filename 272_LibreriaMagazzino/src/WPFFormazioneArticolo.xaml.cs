/*
 * Lets the user pick a producer and a merchandise group and turns their Sigla codes into an
 * article-code prefix. On load it reads the warehouse settings from GetDgMagazzino and keeps only
 * the producers and groups that have a Sigla. It also hides each combo whose counter setting is
 * not on. Pressing Esci joins the chosen codes into FiltriFormazione.Sigla before closing, and
 * ShowDialog returns that object.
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
using Microsoft.Data.SqlClient;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data;
using System.Linq;
using System.Windows;
using System.Windows.Threading;
using ArchiviProvider = LibreriaMagazzino.DataAccess.ArchiviProvider;

namespace LibreriaMagazzino
{
	/// <summary>
	/// Logica di interazione per WPFFormazioneArticolo.xaml
	/// </summary>
	public partial class WPFFormazioneArticolo : Window, INotifyPropertyChanged
	{

		#region Proprietà

		private ObservableCollection<Produttori> listaproduttori;
		private ObservableCollection<GruppiMerceologici> listagruppi;
		
		private FormazioneCodiceArticolo filtriformazione;


		public ObservableCollection<Produttori> ListaProduttori
		{
			get { return listaproduttori; }
			set
			{
				listaproduttori = value;

				this.OnPropertyChanged("ListaProduttori");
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
	
		public string Sigla { get; set; }
		public FormazioneCodiceArticolo FiltriFormazione
		{
			get { return filtriformazione; }
			set
			{
				filtriformazione = value;

				this.OnPropertyChanged("FiltriFormazione");
			}
		}

		#endregion

		public WPFFormazioneArticolo()
		{
			InitializeComponent();
			this.DataContext = this;
		}
		private void Window_Loaded(object sender, RoutedEventArgs e)
		{

			CaricaTabelleFiltri();

		}

		/// <summary>
		/// Loaded fires inside base.ShowDialog, and CaricaTabelleFiltri then replaces this
		/// initialised object with a new one. The returned instance is therefore the one created
		/// during loading.
		/// </summary>
		public FormazioneCodiceArticolo ShowDialog()
		{
			FiltriFormazione = new()
			{
				Sigla = string.Empty,
				IdProduttore = null,
				IdGruppoMerceologico = null
			};

			base.ShowDialog();

			return FiltriFormazione;
		}

		#region Gestione funzioni
		/// <summary>
		/// The producer code comes first, then the group code, each trimmed: producer "AB " with
		/// group "12" gives "AB12". With neither selected, Sigla stays empty. Closing the window
		/// any other way skips this step.
		/// </summary>
		private void btnEsci_Click(object sender, RoutedEventArgs e)
		{
			FiltriFormazione.Sigla = string.Empty;
			if(FiltriFormazione.IdProduttore.HasValue)
			FiltriFormazione.Sigla=ListaProduttori.First(x => x.Id == FiltriFormazione.IdProduttore).Sigla.Trim();
			if (FiltriFormazione.IdGruppoMerceologico.HasValue) FiltriFormazione.Sigla += ListaGruppi.First(x => x.Id == FiltriFormazione.IdGruppoMerceologico).Sigla.Trim();

			Close();
		}

		#endregion

		#region Gestione DataGridGrigliaDati

		public void CaricaTabelleFiltri()
		{
			var DgMagazzino = ArchiviProvider.GetDgMagazzino();
			FiltriFormazione = new FormazioneCodiceArticolo();


			ListaProduttori = ArchiviProvider.GetProduttori();
			ListaGruppi = ArchiviProvider.GetGruppiMerceologici();

			// Dropping entries with a null or empty Sigla keeps the Trim calls in btnEsci_Click
			// from meeting a null code.
			ListaProduttori = new ObservableCollection<Produttori>(ListaProduttori.Where(x => !string.IsNullOrEmpty(x.Sigla)));
			ListaGruppi = new ObservableCollection<GruppiMerceologici>(ListaGruppi.Where(x => !string.IsNullOrEmpty(x.Sigla)));

			cboProduttori.ItemsSource = ListaProduttori;
			cboGruppi.ItemsSource = ListaGruppi;

			// The "!= true" test also treats a null setting as off. A hidden combo leaves bridator Id
			// null, so that part is left out of the prefix.
			if (DgMagazzino.swProduttoreContatoreArticoli != true)
			{
				cboProduttori.IsEnabled = false;
				cboProduttori.Visibility = Visibility.Hidden;
			}

			if (DgMagazzino.swGruppoMerceContatoreArticoli != true)
			{
				cboGruppi.IsEnabled = false;
				cboGruppi.Visibility = Visibility.Hidden;
			}
		}

		#endregion

		#region eventi maschera
		public event PropertyChangedEventHandler PropertyChanged;
		protected void OnPropertyChanged(string propertyName)
		{
			if (this.PropertyChanged != null)
				this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
		}
		#endregion

	}
}
