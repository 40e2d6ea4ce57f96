/*
 * Hosts an editor bound to the shared RubricaVVM. On Loaded it hands StackBottoni to the model,
 * lets CreaPannello fill it under the "Fatt. elettronica" label and focuses txtCodiceUnivoco. Esci
 * calls EsciPageGestione.
 */
using System.Windows;
using System.Windows.Controls;

using Rubrica.Model;
using Rubrica.VVModel;
using Libreria;
using Controlli;
using System.Windows.Controls.Primitives;

namespace Rubrica
{
	/// <summary>
	/// Interaction logic for UCRubricaFE.xaml
	/// </summary>
	public partial class UCRubricaFE : UserControl
	{
		RubricaVVM model = null;

		/// <summary>
		/// This constructor skips InitializeComponent and leaves model null.
		/// </summary>
		public UCRubricaFE()
		{
		}

		public UCRubricaFE(RubricaVVM model)
		{
			InitializeComponent();
			this.model = model;
			this.DataContext = this.model;
		}
		private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{
			model.Pannello = this.StackBottoni;
			model.CreaPannello("Fatt. elettronica");
			txtCodiceUnivoco.Focus();
		}
		private void btnEsci_Click(object sender, RoutedEventArgs e)
		{
			model.EsciPageGestione();
		}
	}
}
