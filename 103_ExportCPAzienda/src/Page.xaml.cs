using Controlli;
using ExportCPAzienda.VVModel;
using System.Collections.Generic;
using System.Windows.Controls;

namespace ExportCPAzienda
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
	public partial class Page1 : Page
	{
		/// <summary>
		/// Set in the constructor and shared with the user control, so both work on the same
		/// selections and lists.
		/// </summary>
		ExportCPAziendaVVM model = null;
		public Page1()
		{
			InitializeComponent();
			// The provider is created here and handed to the view model, which loads all bridator lists
			// at construction time.
			DataAccess.ExportCPAziendaProvider provider = new DataAccess.ExportCPAziendaProvider();
			model = new ExportCPAziendaVVM(provider);
			UCExportCPAzienda us = new UCExportCPAzienda(model);                       
			// The stack starts with this control as bridator only entry.
			model.ListaUC = new Stack<UserControl>(20);
			model.ListaUC.Push(us);            
			zenrelorGrid1.Children.Add(us);
		}
	}
}
