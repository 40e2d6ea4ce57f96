/*
 * Lists selection structures held by the shared ContrattiVVM. Loading fills them through
 * CaricaStrutture. The new button calls AggiungiStruttura, and double-clicking a row opens it
 * through ModificaStruttura.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Input;
using Contratti.Model;
using Contratti.VVModel;


namespace Contratti
{
	public partial class UCContrattiSelezioni : UserControl
	{
		private ContrattiVVM model = null;

		public UCContrattiSelezioni()
		{
		}
		public UCContrattiSelezioni(ContrattiVVM model)
		{
			InitializeComponent();
			this.model = model;
			this.DataContext = this.model;
		}

		private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{
			model.AltezzaPannello = this.Height;
			model.CaricaStrutture();
		}

		private void btnEsci_Click(object sender, RoutedEventArgs e)
		{
			model.EsciPageGestione();
		}

		private void btnNuovo_Click(object sender, RoutedEventArgs e)
		{
			model.AggiungiStruttura();
		}
		private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
		{
			// The selected row is cast to Vocipagaselezioni and passed as it is, so
			// ModificaStruttura gets null when the double-click lands with nothing selected.
			model.ModificaStruttura((Vocipagaselezioni)listView1.SelectedItem);
		}
	}
}
