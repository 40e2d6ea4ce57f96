/*
 * Code-behind for the receipt dematerialization screen. It lets the user tick or clear every row
 * of the model's ListaDatiRT, and hands PDF reading, deletion, download and email to
 * RegistratoreCassaVVM. Row buttons carry the record id in their Tag, which the handlers unbox
 * before calling the model. Reloading goes through CaricaDatiDematerializzazioneScontrino from two
 * overloads: one for selection changes and one for plain routed events.
 */
using System.Windows;
using System.Windows.Controls;
using RegistratoreCassa.Model;
using RegistratoreCassa.VVModel;

namespace RegistratoreCassa
{
	/// <summary>
	/// Interaction logic for UCRegistratoreCassaDematerializzazioneScontrino.xaml
	/// </summary>
	public partial class UCRegistratoreCassaDematerializzazioneScontrino : UserControl
	{

		private RegistratoreCassaVVM model = null;

		public UCRegistratoreCassaDematerializzazioneScontrino()
		{
		}

		public UCRegistratoreCassaDematerializzazioneScontrino(RegistratoreCassaVVM model)
		{
			this.InitializeComponent();
			this.model = model;
			this.DataContext = model;
			model.UCDS = this;
		}

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
        }

		private void btnEsci_Click(object sender, RoutedEventArgs e)
		{
			model.ChiudiPagina();
		}

		private void SelezionaTutto(object sender, RoutedEventArgs e)
		{
			// A null list is skipped, and an empty list changes nothing.
			if (model.ListaDatiRT != null)
			{
				foreach (Datirt riga in model.ListaDatiRT)
					riga.Selezione = true;
			}
		}

		private void DeselezionaTutto(object sender, RoutedEventArgs e)
		{
			if (model.ListaDatiRT != null)
			{
				foreach (Datirt riga in model.ListaDatiRT)
					riga.Selezione = false;
			}
		}

		private void btnPDF_Click(object sender, RoutedEventArgs e)
		{
			Button t = sender as Button;
			if (t != null)
			{
				// Tag must hold a boxed int. Any other value gives null here, and Value then
				// throws.
				int? iddatirt = t.Tag as int?;
				model.LeggiPDF(iddatirt.Value);
			}
		}

		private void btnCancellazionePDF_Click(object sender, RoutedEventArgs e)
		{
			Button t = sender as Button;
			if (t != null)
			{
				int? iddatirt = t.Tag as int?;
				model.CancellaPDF(iddatirt.Value);
			}
		}

		/// <summary>
		/// The two overloads share a name so XAML can wire both a selection-changed event and a
		/// routed event to the same reload.
		/// </summary>
		private void CaricaDati(object sender, SelectionChangedEventArgs e)
		{
			model.CaricaDatiDematerializzazioneScontrino();
		}

		private void CaricaDati(object sender, RoutedEventArgs e)
		{
			model.CaricaDatiDematerializzazioneScontrino();
		}

		private void btnScarica_Click(object sender, RoutedEventArgs e)
		{
			model.ScaricaPDF();
		}

		private void btnEmail_Click(object sender, RoutedEventArgs e)
		{
			model.InvioEmailPdf();
		}
	}
}
