/*
 * Code-behind for the closure reprint screen. It binds to the shared RegistratoreCassaVVM, stores
 * itself in model.UCSC, and forwards its two buttons to EseguiRistampaChiusura and ChiudiPagina.
 */
using System.Windows;
using System.Windows.Controls;
using RegistratoreCassa.Model;
using RegistratoreCassa.VVModel;

namespace RegistratoreCassa
{
	/// <summary>
	/// Interaction logic for UCRegistratoreCassaRistampaChiusura.xaml
	/// </summary>
	public partial class UCRegistratoreCassaRistampaChiusura : UserControl
	{

		private RegistratoreCassaVVM model = null;

		public UCRegistratoreCassaRistampaChiusura()
		{
		}

		/// <summary>
		/// Only this constructor calls InitializeComponent and sets model. The handlers rely on it
		/// having run.
		/// </summary>
		public UCRegistratoreCassaRistampaChiusura(RegistratoreCassaVVM model)
		{
			this.InitializeComponent();
			this.model = model;
			this.DataContext = model;
			model.UCSC = this;
		}

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
        }

		private void btnEsci_Click(object sender, RoutedEventArgs e)
		{
			model.ChiudiPagina();
		}

		private void btnEsegui_Click(object sender, RoutedEventArgs e)
		{
			model.EseguiRistampaChiusura();
		}
	}
}
