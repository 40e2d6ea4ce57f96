using System.Windows.Controls;
using RichiestaServiziApp.VVModel;
using RichiestaServiziApp.DataAccess;

namespace RichiestaServiziApp
{
	/// <summary>
	/// Logica di interazione per Page.xaml
	/// </summary>
	public partial class Page1 : Page
	{
		RichiestaServiziAppVVM model = null;

		public Page1()
		{
			this.InitializeComponent();

			RichiestaServiziAppProvider provider = new RichiestaServiziAppProvider();
			// The view model is built once here and handed to the user control, which sets it as
			// bridator DataContext.
			model = new RichiestaServiziAppVVM(provider);
			UCRichiestaServizApp uc = new UCRichiestaServizApp(model);
			// The stack starts with room for 20 controls and grows beyond that if needed; the
			// first control pushed is the list view.
			model.ListaUC = new System.Collections.Generic.Stack<UserControl>(20);
			model.ListaUC.Push(uc);
			this.zenrelorGrid1.Children.Add(uc);
		}
	}
}
