/*
 * Opens a test window for the payment terms. On load it seeds a sample document total, tax and
 * today's date, and the calculate button asks the model to compute the due dates from them.
 */
using Controlli;
using Libreria;
using System;
using System.Windows;
using System.Windows.Controls;

namespace CondizioniPagamento
{
	/// <summary>
	/// Logica di interazione per WPFCondizioniPagamentoVerifica.xaml
	/// </summary>
	public partial class WPFCondizioniPagamentoVerifica : Window
	{
		VVModel.CondizioniPagamentoVVM model = null;
		public WPFCondizioniPagamentoVerifica()
		{
		}

		public WPFCondizioniPagamentoVerifica(VVModel.CondizioniPagamentoVVM model)
		{
			InitializeComponent();
			this.model = model;
			DataContext = model;
		}

		private void Window_Loaded(object sender, RoutedEventArgs e)
		{
			// The sample figures are a total of 1200, of which 200 is tax.
			model.TotaleDocumento = 1200M;
			model.TotaleImposta = 200M;
			model.DataDocumento = DateTime.Today;
			txtTotale.Focus();
		}

		private void btnOk_Click(object sender, RoutedEventArgs e)
		{
			this.Close();
		}

		private void btnCalcola_Click(object sender, RoutedEventArgs e)
		{
			model.CalcoloScadenze();
		}
	}
}
