/*
 * Modal dialog bound to the shared view model that is passed in. On load it puts focus on
 * cmbStampante, and OK confirms through DialogResult.
 */
using System.Windows;
using System.Windows.Controls;
using FatturazioneElettronica.VVModel;
using Newtonsoft.Json.Linq;

namespace FatturazioneElettronica {
	/// <summary>
	/// Logica di interazione per WPFSelezioneStampante.xaml
	/// </summary>
	public partial class WPFSelezioneStampante : Window {
		private FatturazioneElettronicaVVM model;

		public WPFSelezioneStampante() {}
		
		public WPFSelezioneStampante(FatturazioneElettronicaVVM model) {
			InitializeComponent();

			this.model = model;
			DataContext = model;
			this.WindowStartupLocation = WindowStartupLocation.CenterScreen;
		}

		private void Window_Loaded(object sender, RoutedEventArgs e) {
			cmbStampante.Focus();
		}

		private void btnOk_Click(object sender, RoutedEventArgs e) {
			// This setter is valid only when the window was opened with ShowDialog. The value true
			// lets the caller read the choice as confirmed.
			DialogResult = true;
			this.Close();
		}
	}
}
