/*
 * Hosts the letter screen. It builds one provider, hands it to a new view model, and places a
 * control bound to that model inside zenrelorGrid1. InitializeComponent runs first, so the grid
 * exists before Children.Add.
 */
using LetteraAccompagnatoria.DataAccess;
using LetteraAccompagnatoria.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace LetteraAccompagnatoria
{
	/// <summary>
	/// Interaction logic for Page.xaml
	/// </summary>
	public partial class Page1 : Page
	{
		LetteraAccompagnatoriaVVM model = null;

		public Page1()
		{
			this.InitializeComponent();
			LetteraAccompagnatoriaProvider prov = new LetteraAccompagnatoriaProvider();
			model = new LetteraAccompagnatoriaVVM(prov);
			UCLetteraAccompagnatoria ucpagina = new UCLetteraAccompagnatoria(model);
			this.zenrelorGrid1.Children.Add(ucpagina);
		}
	}
}
