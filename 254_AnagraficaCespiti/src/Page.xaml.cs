/*
 * Builds the page around one AnagraficaCespitiVVM over a new AnagraficaCespitiProvider; each user
 * control shown here receives that same model, so the StackBottoni panel and the ListaUC stack set
 * here are shared state.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

using AnagraficaCespiti.VVModel;
using AnagraficaCespiti.Model;
using AnagraficaCespiti;
using AnagraficaCespiti.DataAccess;
using System.Collections;
using ControlliWPF = Controlli;

namespace AnagraficaCespiti
{
	/// <summary>
	/// Interaction logic for Page.xaml
	/// </summary>
	public partial class Page1 : Page
	{
        AnagraficaCespitiVVM model = null;

		public Page1()
		{
			this.InitializeComponent();
            // Insert code required on object creation below this point
            AnagraficaCespitiProvider ACP = new AnagraficaCespitiProvider();
            model = new AnagraficaCespitiVVM(ACP);
            // Pannello must be set before the control loads, because the UCAnagraficaCespiti
            // Loaded handler reads model.Pannello to collapse it.
            model.Pannello = StackBottoni;
            model.CreaPannello();
            model.Pannello.BottoneAttivo = "Anagrafica";

            UCAnagraficaCespiti ucAC = new UCAnagraficaCespiti(model);
            // 20 is only the starting capacity; the stack grows if more controls are pushed.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push((UserControl)ucAC);
            this.zenrelorGrid1.Children.Add(ucAC);
		}
	}
}
