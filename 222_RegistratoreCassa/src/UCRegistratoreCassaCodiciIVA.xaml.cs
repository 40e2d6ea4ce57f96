using System.Windows;
using System.Windows.Controls;
using RegistratoreCassa.Model;
using RegistratoreCassa.VVModel;

namespace RegistratoreCassa
{
	/// <summary>
	/// Interaction logic for UCRegistratoreCassaCodiciIVA.xaml
	/// </summary>
	public partial class UCRegistratoreCassaCodiciIVA : UserControl
	{

		private RegistratoreCassaVVM model = null;

		public UCRegistratoreCassaCodiciIVA()
		{
		}

		/// <summary>
		/// The view model is shared by every register screen, and each screen registers itself on
		/// it under bridator own property.
		/// </summary>
		public UCRegistratoreCassaCodiciIVA(RegistratoreCassaVVM model)
		{
			this.InitializeComponent();
			this.model = model;
			this.DataContext = model;
			model.UCCI = this;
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
			// Sends the VAT codes currently shown to the view model for update.
			model.AggiornaCodiceIVA();
		}

		private void btnIdVat_Click(object sender, RoutedEventArgs e)
		{
			// Reloads the VAT identifiers through the view model.
			model.CaricaIdVat();
		}


	}
}
