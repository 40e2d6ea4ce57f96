/*
 * Hides four elements reached through the model's UCBLNI member on load and clears swTotali; the
 * text-box focus handler is empty, so nothing here recalculates totals.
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
	/// Logica di interazione per UCBilancioCEEProspettoNi098.xaml
	/// </summary>
	public partial class UCBilancioCEEProspettoNi098 : UserControl
	{
		/// <summary>
		/// Only cleared on load; no code in this control sets it.
		/// </summary>
		public Boolean swTotali { get; set; }
		BilancioCEEVVM model = null;
		public UCBilancioCEEProspettoNi098()
		{
		}

		public UCBilancioCEEProspettoNi098(BilancioCEEVVM model)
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

			swTotali = false;
		}

		/// <summary>
		/// Wired for text boxes but does nothing, so leaving a field triggers no recalculation.
		/// </summary>
		private void TextBox_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
		{
		}
	}
}
