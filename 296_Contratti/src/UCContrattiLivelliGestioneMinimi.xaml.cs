/*
 * Code-behind for a minimum-pay editing panel: the constructor binds the shared ContrattiVVM as
 * DataContext, and the exit and modify buttons hand their work to that view model.
 */
using System.Windows;
using System.Windows.Controls;
using Contratti.VVModel;
using Libreria.GestioneTabelle;

namespace Contratti
{
	public partial class UCContrattiLivelliGestioneMinimi : UserControl
	{
		private ContrattiVVM model = null;

		public UCContrattiLivelliGestioneMinimi()
		{
		}

		public UCContrattiLivelliGestioneMinimi(ContrattiVVM model)
		{
			this.InitializeComponent();
			this.model = model;
			this.DataContext = this.model;
		}

		private void btnEsci_Click(object sender, RoutedEventArgs e)
		{
			model.EsciPageMinimi();
		}

		private void btnModifica_Click(object sender, RoutedEventArgs e)
		{
			model.ModificaMinimi();
		}

		private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{
			// If no Height was set on the control, WPF leaves it as NaN, and that is the value the
			// view model receives.
			model.AltezzaPannello = this.Height;
		}

	}


}
