/*
 * Code-behind for a panel bound to the shared ContrattiVVM; the exit button calls EsciPageScatti,
 * the update button calls AggiornaScatti, and loading reports the panel height.
 */
using System.Windows;
using System.Windows.Controls;
using Contratti.VVModel;


namespace Contratti
{
	public partial class UCContrattiLivelliGestioneScatti : UserControl
	{
		private ContrattiVVM model = null;

		public UCContrattiLivelliGestioneScatti()
		{
		}

		public UCContrattiLivelliGestioneScatti(ContrattiVVM model)
		{
			this.InitializeComponent();
			this.model = model;
			this.DataContext = this.model;
		}
		private void btnEsci_Click(object sender, RoutedEventArgs e)
		{
			model.EsciPageScatti();
		}

		private void btnAggiorna_Click(object sender, RoutedEventArgs e)
		{
			model.AggiornaScatti();
		}

		private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{
			// Copies the declared Height, which is NaN when none was set, into the shared view
			// model.
			model.AltezzaPannello = this.Height;
		}
	}
}
