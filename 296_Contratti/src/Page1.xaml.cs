using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

using Contratti.DataAccess;
using Contratti.VVModel;
using Contratti.Model;

namespace Contratti
{
	/// <summary>
	/// Logica di interazione per Page.xaml
	/// </summary>
	public partial class Page1 : Page
	{
		/// <summary>
		/// One view-model is shared by this page and every screen it opens, so all of them work on
		/// the same state.
		/// </summary>
		ContrattiVVM model = null;

		public Page1()
		{
			InitializeComponent();

			ContrattiProvider provider = new ContrattiProvider();
			model = new ContrattiVVM(provider);
			model.Pannello = this.StackBottoni;

			UCContratti UCContratti1 = new UCContratti(model);
			// The stack holds the open screens; the contract list sits at the bottom, so exiting a
			// sub-screen returns to it.
			model.ListaUC = new Stack<UserControl>(20);
			model.ListaUC.Push(UCContratti1);
			zenrelorGrid1.Children.Add(UCContratti1);

			//se esiste il contratto corrente spostarlo in modifica
			Contratti.Model.Contratti contratto = provider.GetContrattoCorrente();
			// Only when a current contract exists does the page open straight into bridator editing
			// screen.
			if (contratto != null)
				model.Modifica(contratto);
		}
	}
}
