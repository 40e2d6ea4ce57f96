/*
 * Code-behind for the storno screen, which edits storno lines held by RegistratoreCassaVVM and
 * stores itself in model.UCRTS. The new, edit, delete and execute actions each call one model
 * method, and leaving a text box saves the current line.
 */
using System.Windows;
using System.Windows.Controls;
using RegistratoreCassa.Model;
using RegistratoreCassa.VVModel;
using System.Windows.Input;

namespace RegistratoreCassa
{
	/// <summary>
	/// Interaction logic for UCRegistratoreCassaStorno.xaml
	/// </summary>
	public partial class UCRegistratoreCassaStorno : UserControl
	{

		private RegistratoreCassaVVM model = null;

		public UCRegistratoreCassaStorno()
		{
		}

		public UCRegistratoreCassaStorno(RegistratoreCassaVVM model)
		{
			this.InitializeComponent();
			this.model = model;
			this.DataContext = model;
			model.UCRTS = this;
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
			model.EseguiStorno();
		}

		private void btnNuovoStorno_Click(object sender, RoutedEventArgs e)
		{
			model.NuovoRigoStorno();
		}

		/// <summary>
		/// The preview event fires before focus moves. SalvaStorno therefore runs ahead of whatever
		/// the user clicks next, such as the execute button.
		/// </summary>
		private void TextBox_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
		{
			model.SalvaStorno();
		}


		/// <summary>
		/// SelectedItem is null when no row is selected, and it is passed to ModificaStorno
		/// unchanged.
		/// </summary>
		private void lstFE_MouseDoubleClick(object sender, MouseButtonEventArgs e)
		{
			model.ModificaStorno(lstStorno.SelectedItem);
		}

		private void btnCancellaStorno_Click(object sender, RoutedEventArgs e)
		{
			model.CancellaStorno();
		}
	}
}
