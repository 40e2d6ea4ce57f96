/*
 * Modal picker that lists Pianoconti entries, narrows them by a case-insensitive substring match
 * on Descrizione, and returns the chosen entry from its own ShowDialog. The caller must fill
 * ListaSottoconti before showing the window. Window_Loaded then binds the list, creates the
 * default collection view and installs the filter predicate. The window is its own DataContext and
 * raises PropertyChanged for its properties, so bindings see their changes.
 */
using LibreriaContabilita.Model;
using Primanota.VVModel;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows;
using System.Windows.Data;
using System.Windows.Input;


namespace Primanota
{
	/// <summary>
	/// Interaction logic for WPFRicercaSottoconti.xaml
	/// </summary>
	public partial class WPFRicercaSottoconti : Window, INotifyPropertyChanged
	{
		private PrimanotaVVM model;

		public ICollectionView ListaSottocontiView;

		private Pianoconti sottocontocorrente;
		public Pianoconti SottocontoCorrente
		{
			get { return sottocontocorrente; }
			set 
			{ 
				sottocontocorrente = value;
				OnPropertyChanged("SottocontoCorrente");
			}
		}

		private ObservableCollection<Pianoconti> listasottoconti;
		public ObservableCollection<Pianoconti> ListaSottoconti
		{
			get { return listasottoconti; }
			set 
			{ 
				listasottoconti = value;
				OnPropertyChanged("ListaSottoconti");
			}
		}

		private string filtrosottoconto;
		public string FiltroSottoconto
		{
			get { return filtrosottoconto; }
			set
			{
				filtrosottoconto = value;
				// Reassigning Filter makes the view re-run the predicate on every item, which
				// applies the new text. ListaSottocontiView must already exist, as Window_Loaded
				// ensures.
				ListaSottocontiView.Filter = ListaSottocontiViewFiltro;
				OnPropertyChanged("FiltroSottoconto");
			}
		}

		public event PropertyChangedEventHandler PropertyChanged;

		public WPFRicercaSottoconti()
		{
			InitializeComponent();

			this.DataContext = this;
		}

		/// <summary>
		/// Hides Window.ShowDialog. It blocks until the window closes, then returns the entry
		/// chosen with OK or double-click, or null if the user left without choosing.
		/// </summary>
		public Pianoconti ShowDialog()
		{
			base.ShowDialog();

			return SottocontoCorrente;
		}

		private void Window_Loaded(object sender, RoutedEventArgs e)
		{
			lstSottoconti.ItemsSource = ListaSottoconti;

			ListaSottocontiView = CollectionViewSource.GetDefaultView(ListaSottoconti);

			// Setting the empty filter also installs the predicate on the new view, so every
			// non-null item shows at first.
			FiltroSottoconto = string.Empty;

			// Clears any earlier choice so that exiting returns null.
			SottocontoCorrente = null;

			lstSottoconti.Focus();
		}

		private void btnEsci_Click(object sender, RoutedEventArgs e)
		{
			this.Close();
		}

		private void btnOk_Click(object sender, RoutedEventArgs e)
		{
			// With nothing selected, OK does nothing and the window stays open.
			if (lstSottoconti.SelectedItem == null) return;

			SottocontoCorrente = lstSottoconti.SelectedItem as Pianoconti;

			this.DialogResult = true;

			this.Close();
		}

		private void lstSottoconti_MouseDoubleClick(object sender, MouseButtonEventArgs e)
		{
			if (lstSottoconti.SelectedItem == null) return;

			SottocontoCorrente = lstSottoconti.SelectedItem as Pianoconti;

			this.DialogResult = true;

			this.Close();
		}

		private bool ListaSottocontiViewFiltro(object item)
		{
			Pianoconti e = (Pianoconti)item;
			if (e == null) return false;

			// Both sides are upper-cased, so the filter "abc" keeps the description "xABCy"; an
			// empty filter keeps every item.
			if (!string.IsNullOrEmpty(FiltroSottoconto))
				if (!e.Descrizione.ToUpper().Contains(FiltroSottoconto.ToUpper())) return false;

			return true;
		}

		protected void OnPropertyChanged(string propertyName)
		{
			PropertyChanged?.Invoke(this, new PropertyChangedEventArgs(propertyName));
		}
	}
}
