/*
 * Lists the apprenticeship records of the shared view-model. Loading shows the button panel,
 * stores the height and loads the records. New, double-click and exit call the view-model's add,
 * edit and leave methods.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

using Contratti.VVModel;

namespace Contratti
{
	/// <summary>
	/// Logica di interazione per UCContrattiApprendistato.xaml
	/// </summary>
	public partial class UCContrattiApprendistato : UserControl
	{
		ContrattiVVM model = null;

		public UCContrattiApprendistato()
		{
			
		}

		public UCContrattiApprendistato(ContrattiVVM model)
		{
			InitializeComponent();

			this.model = model;
			this.DataContext = this.model;
		}

		private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{
			// The contract list hides this panel on load, so this screen makes it visible again.
			model.Pannello.Visibility = Visibility.Visible;
			model.AltezzaPannello = this.Height;
			model.CaricaApprendistato();
		}

		private void btnEsci_Click(object sender, RoutedEventArgs e)
		{
			model.EsciPageGestione();
		}

		private void btnNuovo_Click(object sender, RoutedEventArgs e)
		{
			model.AggiungiApprendistato();
		}

		private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
		{
			// The direct cast expects the selected item to be an Apprendistato.
			model.ModificaApprendistato((Contratti.Model.Apprendistato)listView1.SelectedItem);
		}
	}
}
