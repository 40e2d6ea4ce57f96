/*
 * Document viewer on the shared view model that reports back through swRegistraPN. Registra is
 * shown only when swRichiamoEsterno is set, and clicking it sets the flag before closing.
 */
using System.Windows;
using System.Windows.Controls;
using FatturazioneElettronica.VVModel;
using Newtonsoft.Json.Linq;

namespace FatturazioneElettronica {
	/// <summary>
	/// Logica di interazione per WPFVisualizzaDocumento.xaml
	/// </summary>
	public partial class WPFVisualizzaDocumento : Window {
		private FatturazioneElettronicaVVM model;
		/// <summary>
		/// This field is public so the opener can assign it. Allegati passes it to ScaricaAttach
		/// unchanged, which is 0 if it was never set.
		/// </summary>
		public int idfe=0;

		public WPFVisualizzaDocumento() {}

		public WPFVisualizzaDocumento(FatturazioneElettronicaVVM model) {
			InitializeComponent();
			this.model = model;
			DataContext = model;
			this.WindowStartupLocation = WindowStartupLocation.CenterScreen;
			if (model.swRichiamoEsterno) btnRegistra.Visibility = Visibility.Visible;
			else btnRegistra.Visibility = Visibility.Hidden;
			// The flag is cleared on every open, so a true left over from an earlier viewing isn't
			// read as a new request to register.
			model.swRegistraPN = false;
		}

		private void OK_Click(object sender, RoutedEventArgs e) {
			Close();
		}

		private void Registra_Click(object sender, RoutedEventArgs e) {
			model.swRegistraPN = true;
			Close();
		}

		private void Allegati_Click(object sender, RoutedEventArgs e) {
			model.ScaricaAttach(idfe);
		}
	}
}
