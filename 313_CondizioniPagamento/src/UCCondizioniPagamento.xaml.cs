/*
 * Shows the list of payment terms, bound to a view-model shared with the page that creates it. The
 * buttons close the page, print the list in a report dialog or start a new item, and a
 * double-click asks the model to edit the selected one.
 */
using Controlli;
using Libreria;
using Main;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace CondizioniPagamento
{
	/// <summary>
	/// Logica di interazione per UCCondizioniPagamento.xaml
	/// </summary>
	public partial class UCCondizioniPagamento : UserControl
	{
		VVModel.CondizioniPagamentoVVM model = null;
		public UCCondizioniPagamento(VVModel.CondizioniPagamentoVVM model)
		{
			InitializeComponent();
			this.model = model;
			DataContext = model;
		}

		private void btnEsci_Click(object sender, RoutedEventArgs e)
		{
			Libreria.InfoGlobali.ChiudiPagina("CondizioniPagamento");
		}

		private void btnStampa_Click(object sender, RoutedEventArgs e)
		{
			// Prints the model's current list through the rdlc report, and ShowDialog blocks until
			// that window is closed.
			ElsatixRepo WpfElsatixRepo = new ElsatixRepo(model.ListaCondizioniPagamento, "CondizioniPagamento.rdlc");
			WpfElsatixRepo.ShowDialog();
		}

		private void btnNuovo_Click(object sender, RoutedEventArgs e)
		{
			model.Aggiungi();
		}

		private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
		{
			model.Modifica();
		}
	}
}
