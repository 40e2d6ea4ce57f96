/*
 * List screen for carriers that uses the shared view model as its data context and forwards its
 * buttons and double-click to it. Print passes the current ListaVettori to a report window with
 * the Vettori.rdlc layout, and exit closes the page by the name Vettori.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Vettori
{
	/// <summary>
	/// Logica di interazione per UCVettori.xaml
	/// </summary>
	public partial class UCVettori : UserControl
	{
		private VVModel.VettoriVVM model = null;
		public UCVettori(VVModel.VettoriVVM model)
		{
			InitializeComponent();
			this.model = model;
			this.DataContext = model;
		}

		private void btnEsci_Click(object sender, RoutedEventArgs e)
		{
			Libreria.InfoGlobali.ChiudiPagina("Vettori");
		}

		private void btnStampa_Click(object sender, RoutedEventArgs e)
		{
			Main.ElsatixRepo repo = new Main.ElsatixRepo(model.ListaVettori, "Vettori.rdlc");
			repo.ShowDialog();
		}

		private void btnNuovo_Click(object sender, RoutedEventArgs e)
		{
			model.Aggiungi();
		}

		private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
		{
			// A double-click on empty space leaves nothing selected, so no edit screen opens.
			if (listView1.SelectedItem == null)
				return;

			model.Modifica((Model.Vettori)listView1.SelectedItem);
		}
	}
}
