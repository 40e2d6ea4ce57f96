/*
 * Modal prompt for a decimal value with set integer and decimal digit counts, which Window_Loaded
 * passes to the txtValore control. ShowDialog returns Valore, or null after Annulla. Margini
 * copies the window's Left and Top into MarginLeft and MarginTop, so a caller can read where the
 * window was left and pass those values back through ImpostaMargini next time.
 */
using Controlli;
using LibreriaMagazzino;
using System.ComponentModel;
using System.Windows;


namespace LibreriaMagazzino
{
	/// <summary>
	/// Logica di interazione per WPFInputDecimali.xaml
	/// </summary>
	public partial class WPFInputDecimali : Window, INotifyPropertyChanged
	{
		private string desvalore;
		private decimal? valore;
		private int cifredecimali;
		private int cifreintere;

		public string desValore
		{
			get { return desvalore; }
			set
			{
				desvalore = value;

				this.OnPropertyChanged("desValore");
			}
		}
		public decimal? Valore
		{
			get { return valore; }
			set
			{
				valore = value;

				this.OnPropertyChanged("Valore");
			}
		}

		public int CifreDecimali
		{
			get { return cifredecimali; }
			set
			{
				cifredecimali = value;

				this.OnPropertyChanged("CifreDecimali");
			}
		}
		public int CifreIntere
		{
			get { return cifreintere; }
			set
			{
				cifreintere = value;

				this.OnPropertyChanged("CifreIntere");
			}
		}
		public double MarginLeft { get; set; }
		public double MarginTop { get; set; }

		public WPFInputDecimali()
		{
			

			InitializeComponent();

			DataContext = this;

		}
		private void Window_Loaded(object sender, RoutedEventArgs e)
		{
			txtValore.CifreIntere = CifreIntere;
			txtValore.CifreDecimali = CifreDecimali;
			Margini();
			txtValore.Focus();
		}
		void Margini()
		{
			MarginLeft = (double)this.Left;
			MarginTop = (double)this.Top;
		}
		/// <summary>
		/// Margini runs again after the window has closed, so MarginLeft and MarginTop hold its
		/// last position.
		/// </summary>
		public decimal? ShowDialog()
		{

			base.ShowDialog();

			Margini();

			return Valore;
		}
		private void btnAnnulla_Click(object sender, RoutedEventArgs e)
		{
			Valore = null;
			Margini();
			Close();
		}
		/// <summary>
		/// Unlike Annulla, this leaves Valore as bound, so the typed value is returned.
		/// </summary>
		private void btnEsci_Click(object sender, RoutedEventArgs e)
		{
			Margini();
			Close();
		}


		/// <summary>
		/// Call this before ShowDialog so the manual startup location applies. If either coordinate
		/// is 0 the call is ignored and the default placement stays.
		/// </summary>
		public void ImpostaMargini(double left, double top)
		{
			if (left != 0 && top != 0)
			{
				this.WindowStartupLocation = WindowStartupLocation.Manual;
				this.MarginLeft = left;
				this.MarginTop = top;
				this.Left = this.MarginLeft;
				this.Top = this.MarginTop;
			}
		}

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
