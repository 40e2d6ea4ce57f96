namespace Cmp
{
	using Cmp.DataAccess;
	using Cmp.VVModel;
	using System.Collections.Generic;
	using System.Windows;
	using System.Windows.Controls;

	/// <summary>
	/// Logica di interazione per Page.xaml
	/// </summary>
	public partial class Page1 : Page
	{
		private CmpVVM model = null;

		/// <summary>
		/// Builds the view model and bridator user control, and puts the control first on the model's
		/// stack of user controls before adding it to the grid.
		/// </summary>
		public Page1()
		{
			InitializeComponent();
			CmpProvider provider = new CmpProvider();
			model = new CmpVVM(provider);
			UCCmp ci = new UCCmp(model);
			model.ListaUC = new Stack<UserControl>(20);
			model.ListaUC.Push(ci);
			zenrelorGrid1.Children.Add(ci);
		}
	}
}
