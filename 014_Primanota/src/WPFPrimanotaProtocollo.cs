/*
 * Modal dialog bound to a PrimanotaVVM that puts focus on txtEsercizio once loaded and tells the
 * caller whether the user confirmed.
 */
using Primanota.VVModel;
using System.Windows;


namespace Primanota
{
	/// <summary>
	/// Interaction logic for WPFPrimanotaProtocollo.xaml
	/// </summary>
	public partial class WPFPrimanotaProtocollo : Window
	{
		private PrimanotaVVM model = null;

		public WPFPrimanotaProtocollo()
		{
		}

		public WPFPrimanotaProtocollo(PrimanotaVVM model)
		{
			InitializeComponent();

			this.model = model;
			this.DataContext = model;
		}

		private void Window_Loaded(object sender, RoutedEventArgs e)
		{
			txtEsercizio.Focus();
		}

		private void btnOk_Click(object sender, RoutedEventArgs e)
		{
			// A true DialogResult makes ShowDialog return true to the caller; cancel only closes,
			// so ShowDialog returns false.
			this.DialogResult = true;
			this.Close();
		}

		private void btnCancella_Click(object sender, RoutedEventArgs e)
		{
			this.Close();
		}
	}
}
