/*
 * User control for the letter screen. The model constructor chains to the parameterless one, so
 * the XAML is loaded before DataContext is set. The exit button closes the page through
 * InfoGlobali.ChiudiPagina with the name LetteraAccompagnatoria.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli;
using LetteraAccompagnatoria.VVModel;

namespace LetteraAccompagnatoria
{
	public partial class UCLetteraAccompagnatoria : UserControl
	{
		LetteraAccompagnatoriaVVM model = null;

		public UCLetteraAccompagnatoria()
		{
			InitializeComponent();
		}

		public UCLetteraAccompagnatoria(LetteraAccompagnatoriaVVM model) : this()
		{
			this.model = model;
			this.DataContext = model;
		}

		private void btnEsci_Click(object sender, RoutedEventArgs e)
		{
			Libreria.InfoGlobali.ChiudiPagina("LetteraAccompagnatoria");
		}
	}
}
