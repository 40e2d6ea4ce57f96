/*
 * Code-behind for a panel bound to the shared ContrattiVVM: loading reports the panel height and
 * fills the data through CaricaMaggiorazioni, exit returns to the management page, and update
 * calls AggiornaMaggiorazioni.
 */
using System.Windows;
using System.Windows.Controls;
using Contratti.VVModel;
using Libreria.GestioneTabelle;


namespace Contratti
{
	public partial class UCContrattiMaggiorazioni : UserControl
	{
		private ContrattiVVM model = null;

		public UCContrattiMaggiorazioni()
		{
		}

		public UCContrattiMaggiorazioni(ContrattiVVM model)
		{
			this.InitializeComponent();
			this.model = model;
			this.DataContext = this.model;
		}

		private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{
			// The height is stored before loading, and the load is repeated on every Loaded event,
			// which WPF raises again when the control rejoins the visual tree.
			model.AltezzaPannello = this.Height;
			model.CaricaMaggiorazioni();
		}

		private void btnEsci_Click(object sender, RoutedEventArgs e)
		{
			model.EsciPageGestione();
		}

		private void btnAggiorna_Click(object sender, RoutedEventArgs e)
		{
			model.AggiornaMaggiorazioni();
		}
	}
}
