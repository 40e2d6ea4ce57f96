/*
 * Modal dialog bound to the shared view model that is passed in. On load it puts focus on
 * cmbRegime, and OK confirms the choice through DialogResult.
 */
using System.Windows;
using System.Windows.Controls;
using FatturazioneElettronica.VVModel;
using Newtonsoft.Json.Linq;

namespace FatturazioneElettronica {
	/// <summary>
	/// Logica di interazione per WPFRegimeFiscale.xaml
	/// </summary>
	public partial class WPFRegimeFiscale : Window {
		private FatturazioneElettronicaVVM model;

		public WPFRegimeFiscale() {}

		public WPFRegimeFiscale(FatturazioneElettronicaVVM model) {
			InitializeComponent();

			this.model = model;
			DataContext = model;
			this.WindowStartupLocation = WindowStartupLocation.CenterScreen;
		}

		private void Window_Loaded(object sender, RoutedEventArgs e) {
			cmbRegime.Focus();
		}

		private void btnOk_Click(object sender, RoutedEventArgs e) {
			// Setting DialogResult works only when the window was opened with ShowDialog. The
			// value true tells the caller that the choice was confirmed.
			DialogResult = true;
			this.Close();
		}
	}
}
