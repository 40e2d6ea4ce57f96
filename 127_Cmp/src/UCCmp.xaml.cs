/*
 * Code-behind for the printout form. It binds to the shared CmpVVM, focuses the year field on
 * load, closes the Cmp page on exit and hands printing to the view model.
 */
namespace Cmp
{
	using Cmp.VVModel;
	using System.Windows;
	using System.Windows.Controls;

	/// <summary>
	/// Logica di interazione per UCCmp.xaml
	/// </summary>
	public partial class UCCmp : UserControl
	{
		private CmpVVM model = null;

		public UCCmp(CmpVVM model)
		{
			InitializeComponent();
			this.model = model;
			DataContext = model;
		}

		private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{
			txtEsercizio.Focus();
		}

		private void btnEsci_Click(object sender, RoutedEventArgs e)
		{
			Libreria.InfoGlobali.ChiudiPagina("Cmp");
		}

		private void btnStampa_Click(object sender, RoutedEventArgs e)
		{
			model.Stampa();
		}
	}
}
