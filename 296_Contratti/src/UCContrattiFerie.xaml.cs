/*
 * Manages the extra-holiday rows of the shared view-model. Loading stores the control height and
 * loads the rows, and the new and double-click actions call add and edit. Exit uses the same leave
 * method as the amounts screen.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

using Contratti.VVModel;


namespace Contratti
{
	/// <summary>
	/// Logica di interazione per UCContrattiFerie.xaml
	/// </summary>
	public partial class UCContrattiFerie : UserControl
	{
		ContrattiVVM model = null;

		public UCContrattiFerie()
		{
		}

		public UCContrattiFerie(ContrattiVVM model)
		{
			InitializeComponent();

			this.model = model;
			this.DataContext = this.model;
		}

		private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{
			model.AltezzaPannello = this.Height;
			model.CaricaFerieAggiuntive();
		}

		private void btnEsci_Click(object sender, RoutedEventArgs e)
		{
			model.EsciPageGestione();
		}

		private void btnNuovo_Click(object sender, RoutedEventArgs e)
		{
			model.AggiungiFerieAggiuntive();
		}

		private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
		{
			// The direct cast expects a Contrattiferie row to be selected.
			model.ModificaFerieAggiuntive((Contratti.Model.Contrattiferie)listView1.SelectedItem);
		}
	}
}
