/*
 * Binds the view to the shared view model, hides four elements reached through UCBLNI on load, and
 * keeps the header and row-label scroll viewers in step with the list.
 */
using BilancioCEE.VVModel;
using Controlli;
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace BilancioCEE
{
	/// <summary>
	/// Logica di interazione per UCBilancioCEEProspettoNi100.xaml
	/// </summary>
	public partial class UCBilancioCEEProspettoNi100 : UserControl
	{
		public Boolean swTotali { get; set; }
		BilancioCEEVVM model = null;

		public UCBilancioCEEProspettoNi100()
		{
		}

		public UCBilancioCEEProspettoNi100(BilancioCEEVVM model)
		{
			InitializeComponent();
			this.model = model;
			this.DataContext = model;
		}

		private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{
			model.UCBLNI.lblQuadratura.Visibility = Visibility.Hidden;
			model.UCBLNI.lblQuadraProspetto.Visibility = Visibility.Hidden;
			model.UCBLNI.txtBilancio.Visibility = Visibility.Hidden;
			model.UCBLNI.txtValoreNota.Visibility = Visibility.Hidden;
		}

		private void scrLista_ScrollChanged(object sender, ScrollChangedEventArgs e)
		{
			// A scroll event with any horizontal change moves only scrIntesta; otherwise scrRighi
			// follows the list's vertical offset, so a combined scroll updates just the header.
			if (e.HorizontalChange != 0)
				scrIntesta.ScrollToHorizontalOffset(scrLista.HorizontalOffset);
			else
				scrRighi.ScrollToVerticalOffset(scrLista.VerticalOffset);
		}

		/// <summary>
		/// Empty, so losing focus changes nothing.
		/// </summary>
		private void TextBox_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
		{
		}
	}
}
