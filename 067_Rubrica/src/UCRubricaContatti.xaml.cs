using System.Windows;
using System.Windows.Controls;

using Rubrica.Model;
using Rubrica.VVModel;
using Libreria;
using Controlli;
using System.Windows.Controls.Primitives;
using GestioneAnagrafica.DataAccess;
namespace Rubrica
{
	/// <summary>
	/// Interaction logic for UCRubricaContatti.xaml
	/// </summary>
	public partial class UCRubricaContatti : UserControl
	{
		RubricaVVM model = null;

		public UCRubricaContatti()
		{
		}

		public UCRubricaContatti(RubricaVVM model)
		{
			InitializeComponent();
			this.model = model;
			this.DataContext = this.model;
			// The embedded control binds to the current record rather than to the view model.
			UCAnagrafica.DataContext = model.ItemCorrente;
		}
		private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{
			// The panel must be assigned before CreaPannello, which builds bridator buttons into it;
			// this happens on Loaded, once the named child exists.
			model.Pannello = this.StackBottoni;
			model.CreaPannello("Contatti");
			UCAnagrafica.Focus();
		}
		private void btnEsci_Click(object sender, RoutedEventArgs e)
		{
			model.EsciPageGestione();
		}

	}
}
