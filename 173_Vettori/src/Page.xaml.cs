using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace Vettori
{
	/// <summary>
	/// Logica di interazione per Page.xaml
	/// </summary>
	public partial class Page1 : Page
	{
		private VVModel.VettoriVVM model = null;

		public Page1()
		{
			InitializeComponent();

			DataAccess.VettoriProvider banche = new DataAccess.VettoriProvider();
			model = new VVModel.VettoriVVM(banche);

			//creo le usercontrol di base
			UCVettori contentUC = new UCVettori(model);
			// The stack holds the open views; the list view stays at the bottom so leaving the
			// detail view returns to it.
			model.ListaUC = new Stack<UserControl>(20);

			// Pushed before being shown so the stack mirrors what the grid displays.
			model.ListaUC.Push(contentUC);

			zenrelorGrid1.Children.Add(contentUC);
		}

	}
}
