/*
 * Main list of activations on the shared AttivazioniVVM: on Loaded it marks itself as the Generale
 * panel and has the model build the activations panel. A double-click opens the selected
 * activation, and Esci closes the Attivazioni page.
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
	/// Interaction logic for UCAttivazioniVisualizza.xaml
	/// </summary>

	public partial class UCAttivazioniVisualizza : UserControl
	{
		AttivazioniVVM model = null;
		public UCAttivazioniVisualizza()
		{
			InitializeComponent();
		}

		public UCAttivazioniVisualizza(AttivazioniVVM model)
		{
			InitializeComponent();
			this.model = model;
			this.DataContext = model;
		}

		private void btnEsci_Click(object sender, RoutedEventArgs e)
		{
			InfoGlobali.ChiudiPagina("Attivazioni");
		}

		private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
		{
			if (listView1.SelectedItem == null) return;
			// VediAttivazione receives the result of Clone, not the list item itself.
			var att = ((Attivazioni.Model.Attivazioni)listView1.SelectedItem).Clone() as Attivazioni.Model.Attivazioni;
			model.VediAttivazione(att);
		}

		private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{
			// Unlike the other panels, this one sets PannelloAttivo on Loaded rather than in the
			// constructor, so each time it is loaded again it marks itself active once more.
			model.PannelloAttivo = "Generale";
			model.CreaPannelloAttivazioni();
		}
	}
}
