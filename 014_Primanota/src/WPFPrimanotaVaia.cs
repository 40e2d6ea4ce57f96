/*
 * Modal dialog that edits a PrimanotaVVM through data binding, starting with focus on
 * txtEsercizio, and signals confirmation through DialogResult.
 */
using Primanota.VVModel;
using System.Windows;


namespace Primanota
{
	/// <summary>
	/// Interaction logic for WPFPrimanotaVaia.xaml
	/// </summary>
	public partial class WPFPrimanotaVaia : Window
	{
		private PrimanotaVVM model = null;

		public WPFPrimanotaVaia()
		{
		}

		public WPFPrimanotaVaia(PrimanotaVVM model)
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
			// OK sets DialogResult true before closing; the cancel button skips this, so
			// ShowDialog returns false.
			this.DialogResult = true;
			this.Close();
		}

		private void btnCancella_Click(object sender, RoutedEventArgs e)
		{
			this.Close();
		}
	}
}
