/*
 * Binds the view to the shared view model and, on load, hides four elements reached through its
 * UCBLNI member; it has no editing or scrolling logic.
 */
using BilancioCEE.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace BilancioCEE
{
	/// <summary>
	/// Logica di interazione per UCBilancioCEEProspettoNi099.xaml
	/// </summary>
	public partial class UCBilancioCEEProspettoNi099 : UserControl
	{
		BilancioCEEVVM model = null;
		public UCBilancioCEEProspettoNi099()
		{
		}
		public UCBilancioCEEProspettoNi099(BilancioCEEVVM model)
		{
			InitializeComponent();
			this.model = model;
			this.DataContext = model;
		}
		private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{
			// The same four elements are hidden by the document's other prospectus controls.
			model.UCBLNI.lblQuadratura.Visibility = Visibility.Hidden;
			model.UCBLNI.lblQuadraProspetto.Visibility = Visibility.Hidden;
			model.UCBLNI.txtBilancio.Visibility = Visibility.Hidden;
			model.UCBLNI.txtValoreNota.Visibility = Visibility.Hidden;
		}
	}
}
