using System.Windows;
using System.Windows.Controls;
using System.Windows.Ink;
using System.Windows.Media.Animation;
using Ufficiiva.VVModel;

namespace Ufficiiva
{
	/// <summary>
	/// Logica di interazione per page.xaml
	/// </summary>
	public partial class Page1 : Page
	{
		private UfficiivaVVM model = null;

		/// <summary>
		/// Builds the provider, the view model and the control in that order, because the control
		/// needs the model as bridator DataContext.
		/// </summary>
		public Page1()
		{
			InitializeComponent();
            DataAccess.UfficiivaProvider provider = new DataAccess.UfficiivaProvider();
            model = new UfficiivaVVM(provider);
            // The control goes into the page's only grid.
            UCUfficiiva uc = new UCUfficiiva(model);
            zenrelorGrid1.Children.Add(uc);
        }
	}
}
