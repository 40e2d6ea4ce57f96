/*
 * Demo licence panel on the shared AttivazioniVVM: it loads the demo licences on Loaded and from
 * Carica, adds a new one with Nuovo, and edits the double-clicked row through AggiornaDemo. Esci
 * closes the Attivazioni page.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Controlli;
using Libreria;
using Attivazioni.VVModel;

namespace Attivazioni
{
	/// <summary>
	/// Interaction logic for UCLicenzeDemo.xaml
	/// </summary>

	public partial class UCLicenzeDemo : UserControl
	{
		AttivazioniVVM model = null;
		public UCLicenzeDemo()
		{
			
		}

		public UCLicenzeDemo(AttivazioniVVM model)
		{
			InitializeComponent();
			this.model = model;
			this.DataContext = this.model;
			model.PannelloAttivo = "Licenze DEMO";
		}

		private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{
			model.CaricaLicenzeDemo();
		}

		private void btnCarica_Click(object sender, RoutedEventArgs e)
		{
			model.CaricaLicenzeDemo();
		}

		private void btnEsci_Click(object sender, RoutedEventArgs e)
		{
			InfoGlobali.ChiudiPagina("Attivazioni");
		}

		private void btnNuovo_Click(object sender, RoutedEventArgs e)
		{
			model.AggiungiDemo();
		}

		private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
		{
			if (listView1.SelectedItem == null) return;
			// The row is passed as it is, not cloned as in UCAttivazioniVisualizza, and the
			// as-cast yields null if the row is not a LicenzeDemo.
			model.AggiornaDemo(listView1.SelectedItem as Attivazioni.Model.LicenzeDemo);
		}
	}
}
