/*
 * Window listing receipt records from the shared view model. Double-clicking a row hands that
 * record to VisualizzaRicevuta, and Riscarica closes the window, then calls RiscaricaRicevute with
 * true.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using FatturazioneElettronica.VVModel;
using Newtonsoft.Json.Linq;

namespace FatturazioneElettronica {
	/// <summary>
	/// Logica di interazione per WPFRicevute.xaml
	/// </summary>
	public partial class WPFRicevute : Window {
		private FatturazioneElettronicaVVM model;

		public WPFRicevute() {}

		public WPFRicevute(FatturazioneElettronicaVVM model) {
			InitializeComponent();

			this.model = model;
			DataContext = model;
			this.WindowStartupLocation = WindowStartupLocation.CenterScreen;
		}

		private void OK_Click(object sender, RoutedEventArgs e) {
			Close();
		}

		private void LstMovimenti_MouseDoubleClick(object sender, MouseButtonEventArgs e) {
			FatturazioneElettronica.Model.Tabellafericevute ricevuta = new Model.Tabellafericevute();
			// If no row is selected, the cast yields null, which is passed on to the model.
			ricevuta = (Model.Tabellafericevute)lstMovimenti.SelectedItem;
			model.VisualizzaRicevuta(ricevuta);
		}

		private void Riscarica_Click(object sender, RoutedEventArgs e) {
			// Closing comes first, so the model's follow-up work runs after this window is gone.
			Close();
			model.RiscaricaRicevute(true);
		}
	}
}
