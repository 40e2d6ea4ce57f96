/*
 * Code-behind for the printers screen. It binds to the shared RegistratoreCassaVVM, stores itself
 * in model.UCST, and forwards its buttons to AggiornaStampanti and ChiudiPagina.
 */
using System.Windows;
using System.Windows.Controls;
using RegistratoreCassa.Model;
using RegistratoreCassa.VVModel;

namespace RegistratoreCassa
{
	/// <summary>
	/// Interaction logic for UCRegistratoreCassaStampanti.xaml
	/// </summary>
	public partial class UCRegistratoreCassaStampanti : UserControl
	{

		private RegistratoreCassaVVM model = null;

		public UCRegistratoreCassaStampanti()
		{
		}

		/// <summary>
		/// Only this constructor loads the XAML and sets model. The handlers rely on it having run.
		/// </summary>
		public UCRegistratoreCassaStampanti(RegistratoreCassaVVM model)
		{
			this.InitializeComponent();
			this.model = model;
			this.DataContext = model;
			model.UCST = this;
		}

		private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{
		}

		private void btnEsci_Click(object sender, RoutedEventArgs e)
		{
			model.ChiudiPagina();
		}

		private void btnAggiorna_Click(object sender, RoutedEventArgs e)
		{
			model.AggiornaStampanti();
		}
	}
}
