/*
 * Builds the hosting page: it creates one AttivazioniVVM over an AttivazioniProvider, gives it
 * stackPanel1 as its panel, and shows a UCAttivazioniVisualizza as both the first entry of the
 * model's ListaUC stack and a child of grid1.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using Attivazioni.VVModel;
using Controlli;
using Libreria;
using Page = System.Windows.Controls.Page;

namespace Attivazioni
{
	/// <summary>
	/// Interaction logic for Page.xaml
	/// </summary>
	public partial class Page1 : Page
	{
		AttivazioniVVM model = null;

		public Page1()
		{
			InitializeComponent();

			var dp= new DataAccess.AttivazioniProvider();
			model = new AttivazioniVVM(dp);
			model.Pannello = stackPanel1;
			var uc = new UCAttivazioniVisualizza(model);
			// The 20 is only the initial capacity, so the stack still grows if more than 20
			// controls are pushed.
			model.ListaUC = new Stack<UserControl>(20);
			model.ListaUC.Push(uc);
			this.grid1.Children.Add(uc);
		}
	}
}
