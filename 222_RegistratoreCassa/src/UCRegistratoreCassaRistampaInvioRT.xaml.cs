/*
 * Code-behind for the RT send reprint screen. It binds to the shared RegistratoreCassaVVM, stores
 * itself in model.UCSI, and forwards its two buttons to EseguiRistampaInvioRT and ChiudiPagina.
 */
using System.Windows;
using System.Windows.Controls;
using RegistratoreCassa.Model;
using RegistratoreCassa.VVModel;

namespace RegistratoreCassa
{
	/// <summary>
	/// Interaction logic for UCRegistratoreCassaRistampaInvioRT.xaml
	/// </summary>
	public partial class UCRegistratoreCassaRistampaInvioRT : UserControl
	{

		private RegistratoreCassaVVM model = null;

		public UCRegistratoreCassaRistampaInvioRT()
		{
		}

		/// <summary>
		/// Only this constructor calls InitializeComponent and sets model. The handlers rely on it
		/// having run.
		/// </summary>
		public UCRegistratoreCassaRistampaInvioRT(RegistratoreCassaVVM model)
		{
			this.InitializeComponent();
			this.model = model;
			this.DataContext = model;
			model.UCSI = this;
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
			model.EseguiRistampaInvioRT();
		}
	}
}
