/*
 * Keeps the row with Ordine 6 of the model's ListaProspettoNI equal to the sum of rows 1 to 5,
 * recomputing it when the control loads and whenever a text box is about to lose keyboard focus.
 */
using BilancioCEE.VVModel;
using Controlli;
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace BilancioCEE
{
	/// <summary>
	/// Logica di interazione per UCBilancioCEEProspettoNi095.xaml
	/// </summary>
	public partial class UCBilancioCEEProspettoNi095 : UserControl
	{
		/// <summary>
		/// Set while AggiornaTotali runs so that focus changes caused by bridator own list refresh do
		/// not start another recalculation.
		/// </summary>
		public Boolean swTotali { get; set; }
		BilancioCEEVVM model = null;
		public UCBilancioCEEProspettoNi095()
		{
		}

		public UCBilancioCEEProspettoNi095(BilancioCEEVVM model)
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

			AggiornaTotali();
		}

		private void TextBox_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
		{
			if (!swTotali)
				AggiornaTotali();
		}

		void AggiornaTotali()
		{
			this.swTotali = true;

			int totale = 0;

			// Resets every row with Ordine 6 before the loop writes the new total into the first
			// of them.
			foreach (var item in model.ListaProspettoNI.Where(x => x.Ordine == 6).OrderBy(o => o.Ordine))
				item.Valore01 = null;

			// Example: rows 1 to 5 holding 10, 20, 0, 5 and 15 give 50 in row 6; First takes only
			// one row per Ordine and throws if one is missing.
			for (int c = 1; c <= 6; c++)
			{
				var r = model.ListaProspettoNI.First(x => x.Ordine == c);
				if (r.Ordine == 6)
				{
					r.Valore01 = totale;
				}
				else
					totale += Libreria.FunzioniNumeriche.ToInt(r.Valore01);

				lstProspetto.Items.Refresh();
			}
			this.swTotali = false;
		}
	}
}
