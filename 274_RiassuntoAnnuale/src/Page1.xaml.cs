using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using RiassuntoAnnuale.VVModel;

namespace RiassuntoAnnuale {
	/// <summary>
	/// Logica di interazione per Page.xaml
	/// </summary>
	public partial class Page1 : Page {

		RiassuntoAnnualeVVM model = null;


		public Page1() {
			InitializeComponent( );

			RiassuntoAnnuale.DataAccess.RiassuntoAnnualeProvider provider = new DataAccess.RiassuntoAnnualeProvider( );
			model = new RiassuntoAnnuale.VVModel.RiassuntoAnnualeVVM(provider);  

			//passo dalla prima pagina alla seconda tramite la creazione di un nuovo usercontrol
			UCRiassuntoAnnuale uc = new UCRiassuntoAnnuale(model);
			// The stack is created before the first control is pushed; the view model uses it to
			// track which user control is showing, with this summary view at the bottom.
			model.ListaUC = new Stack<UserControl>(20);
			model.ListaUC.Push(uc);
			// The summary view is the page's only child until navigation replaces it.
			this.zenrelorGrid1.Children.Add(uc);						//aggiungo alla grid UCRiassuntoAnnuale

		}
	}
}
