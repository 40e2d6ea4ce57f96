using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

using Libreria;
using Contratti.VVModel;
using Contratti.Model;

namespace Contratti
{
	/// <summary>
	/// Logica di interazione per UCContratti.xaml
	/// </summary>
	public partial class UCContratti : UserControl
	{
		ContrattiVVM model = null;

		/// <summary>
		/// Binds to the page's shared view-model instead of creating bridator own, so edits here are
		/// seen by the other screens.
		/// </summary>
		public UCContratti(ContrattiVVM model)
		{
			InitializeComponent();

			this.model = model;
			this.DataContext = model;
		}

		private void btnEsci_Click(object sender, RoutedEventArgs e)
		{
			InfoGlobali.ChiudiPagina("Contratti");
		}

		private void btnNuovo_Click(object sender, RoutedEventArgs e)
		{
			model.Aggiungi();
		}

		private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
		{
			// Casts SelectedItem directly; a double-click with nothing selected passes null to
			// Modifica.
			model.Modifica((Contratti.Model.Contratti)listView1.SelectedItem); 
		}

		private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{
			// Records this control's height and hides the page's bottom button panel while the
			// list is showing.
			model.AltezzaPannello = this.Height;
			model.Pannello.Visibility = Visibility.Hidden;
		}

        private void btnImporta_Click(object sender, RoutedEventArgs e)
        {
			model.ImportaContratto();
        }

        private void btnEsporta_Click(object sender, RoutedEventArgs e)
        {
			// The Esporta button calls GestioneAggiornamenti rather than a method named for
			// export.
			model.GestioneAggiornamenti();
        }

		private void btnRiordinoProspetti_Click(object sender, RoutedEventArgs e)
		{
			model.RiordinoProspetti();
		}
	}
}
