/*
 * Window bound to a PrimanotaVVM that closes itself as soon as it has loaded.
 */
using Primanota.VVModel;
using System.Windows;


namespace Primanota
{
	/// <summary>
	/// Interaction logic for WPFPrimanotaVuoto.xaml
	/// </summary>
	public partial class WPFPrimanotaVuoto : Window
	{
		private PrimanotaVVM model = null;

		public WPFPrimanotaVuoto()
		{
		}

		public WPFPrimanotaVuoto(PrimanotaVVM model)
		{
			InitializeComponent();

			this.model = model;
			this.DataContext = model;
		}

		private void Window_Loaded(object sender, RoutedEventArgs e)
		{
			// DialogResult is never set, so a ShowDialog call on this window returns false.
			this.Close();
		}
	}
}
