using System.Windows;
using System.Windows.Controls;

using Contratti.VVModel;

namespace Contratti
{
	/// <summary>
	/// Logica di interazione per UCContrattiElementiCalcoli.xaml
	/// </summary>
	public partial class UCContrattiElementiCalcoli : UserControl
	{
		ContrattiVVM model = null;

		/// <summary>
		/// Unlike the other screens, the parameterless constructor still builds the UI, but the
		/// model stays null.
		/// </summary>
		public UCContrattiElementiCalcoli()
		{
			InitializeComponent();
		}

		public UCContrattiElementiCalcoli(ContrattiVVM model)
		{
			InitializeComponent();

			this.model = model;
			this.DataContext = this.model;
		}

		private void cmdEsci_Click(object sender, RoutedEventArgs e)
		{
			// Leaves through bridator own exit path, not the one shared by the amounts and holiday
			// screens.
			model.EsciPageElemento();
		}
	}
}
