/*
 * Builds a provider and view-model, then shows the list control in the grid as the first entry of
 * the model's control stack.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;



namespace CondizioniPagamento
{
	/// <summary>
	/// Logica di interazione per Page1.xaml
	/// </summary>
	public partial class Page1 : Page
	{

		private VVModel.CondizioniPagamentoVVM model = null;
		public Page1()
		{
			InitializeComponent();
			DataAccess.CondizioniPagamentoProvider p = new DataAccess.CondizioniPagamentoProvider();
			model = new VVModel.CondizioniPagamentoVVM(p);
			UCCondizioniPagamento page = new UCCondizioniPagamento(model);
			// The stack is created before the push, and 20 is only its initial capacity.
			model.ListaUC = new Stack<UserControl>(20);
			model.ListaUC.Push(page);
			zenrelorGrid1.Children.Add(page);
		}
	}
}
