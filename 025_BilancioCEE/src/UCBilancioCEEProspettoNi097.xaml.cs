/*
 * Lists the model's prospectus rows in lstProspetto, forwards new, update, delete and double-click
 * edit requests to the view model, and keeps the header scroll viewer lined up horizontally with
 * the list.
 */
using BilancioCEE.Model;
using BilancioCEE.VVModel;
using Controlli;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace BilancioCEE
{
	/// <summary>
	/// Logica di interazione per UCBilancioCEEProspettoNi097.xaml
	/// </summary>
	public partial class UCBilancioCEEProspettoNi097 : UserControl
	{
		BilancioCEEVVM model = null;
		public UCBilancioCEEProspettoNi097()
		{
		}
		public UCBilancioCEEProspettoNi097(BilancioCEEVVM model)
		{
			InitializeComponent();
			this.model = model;
			this.DataContext = model;

		}
		private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{
			// Hides four elements reached through the model's UCBLNI member.
			model.UCBLNI.lblQuadratura.Visibility = Visibility.Hidden;
			model.UCBLNI.lblQuadraProspetto.Visibility = Visibility.Hidden;
			model.UCBLNI.txtBilancio.Visibility = Visibility.Hidden;
			model.UCBLNI.txtValoreNota.Visibility = Visibility.Hidden;
		}
		private void scrLista_ScrollChanged(object sender, ScrollChangedEventArgs e)
		{
			// Vertical scrolling is not mirrored; only a horizontal change moves scrIntesta to the
			// list's offset.
			if (e.HorizontalChange != 0)
				scrIntesta.ScrollToHorizontalOffset(scrLista.HorizontalOffset);
		}

		private void btnNuovo_Click(object sender, RoutedEventArgs e)
		{
			model.NuovoProspetto();
		}

		private void btnAggiorna_Click(object sender, RoutedEventArgs e)
		{
			model.AggiornaProspetto();
		}

		private void btnCancella_Click(object sender, RoutedEventArgs e)
		{
			model.CancellaProspetto();
		}
		private void lstProspetto_MouseDoubleClick(object sender, MouseButtonEventArgs e)
		{
			// A null selection is passed through as null, while a selected item of any other type
			// makes the cast throw.
			model.ModificaProspetto((Ceebilancionivalori)lstProspetto.SelectedItem);
		}
	}
}
