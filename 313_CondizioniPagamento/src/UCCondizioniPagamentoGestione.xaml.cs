/*
 * Provides the edit form for one payment-terms item, bound to the same view-model as the list. The
 * handlers on the installment-start, first-installment VAT and VAT-start combos enable or lock the
 * fields that depend on them. After a confirmation, they also clear values that no longer apply.
 * Leaving the fixed-installments box switches the model between fixed and per-installment modes.
 * The combo and text handlers read model.ItemCorrente and return early when it is null.
 */
using Controlli;
using Libreria;
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace CondizioniPagamento
{
	/// <summary>
	/// Logica di interazione per UCCondizioniPagamentoGestione.xaml
	/// </summary>
	public partial class UCCondizioniPagamentoGestione : UserControl
	{
		private VVModel.CondizioniPagamentoVVM model = null;
		public UCCondizioniPagamentoGestione(VVModel.CondizioniPagamentoVVM model)
		{
			InitializeComponent();
			this.model = model;
			this.DataContext = this.model;
		}
		// per progettazione
		public UCCondizioniPagamentoGestione()
		{

		}
		private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{
			// A new item starts on the code; an existing one keeps bridator code locked and starts on
			// the description.
			if (model.NuovoItem)
				txtCodice.Focus();
			else
			{
				txtCodice.IsEnabled = false;
				txtDescrizione.Focus();
			}
		}

		private void btnEsci_Click(object sender, RoutedEventArgs e)
		{
			model.EsciPageGestione();
		}

		private void cmbPartenzarate_SelectionChanged(object sender, SelectionChangedEventArgs e)
		{
			if (model.ItemCorrente == null)
				return;
			bool stato = false;
			if (!String.IsNullOrEmpty(model.ItemCorrente.InizioScadenza))
				if (model.ItemCorrente.InizioScadenza == "G")
					stato = true;
			// Only code "G" lets the fixed-day box take focus, and an empty or any other code
			// locks it.
			this.txtGiornofisso.Focusable = stato;
			if (!stato)
			{
				// Answering No keeps an existing fixed day even though bridator box can no longer take
				// focus.
				if (!model.ItemCorrente.GiornoFisso.IsNullOrZero())
					if (MessageBox.Show("Azzero il valore del giorno fisso?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question) == MessageBoxResult.Yes)
						model.ItemCorrente.GiornoFisso = null;
			}
		}

		private void cmbPrimarata_SelectionChanged(object sender, SelectionChangedEventArgs e)
		{
			if (model.ItemCorrente == null)
				return;
			bool stato = false;
			if (!String.IsNullOrEmpty(model.ItemCorrente.IvaPrimaRata))
				if (model.ItemCorrente.IvaPrimaRata == "P")
					stato = true;
			// With code "P" the VAT start combo and the VAT day box become usable, otherwise both
			// are locked.
			this.cmbPartenzaiva.IsEnabled = stato;
			this.txtGiornoscadenzaiva.Focusable = stato;
			if (stato == false)
			{
				if (!model.ItemCorrente.GiornoScadenzaIva.IsNullOrZero())
					if (MessageBox.Show("Azzero i valori scadenza IVA?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question) == MessageBoxResult.Yes)
					{
						// Clearing resets the VAT start to "N" as well, not only the VAT day.
						model.ItemCorrente.InizioScadenzaIva = "N";
						model.ItemCorrente.GiornoScadenzaIva = null;
					}

			}
		}

		private void cmbPartenzaiva_SelectionChanged(object sender, SelectionChangedEventArgs e)
		{
			if (model.ItemCorrente == null)
				return;
			bool stato = false;
			if (!String.IsNullOrEmpty(model.ItemCorrente.InizioScadenzaIva))
				if (model.ItemCorrente.InizioScadenzaIva == "G")
					stato = true;
			this.txtGiornoscadenzaiva.Focusable = stato;
			if (!stato)
			{
				if (!model.ItemCorrente.GiornoScadenzaIva.IsNullOrZero())
					if (MessageBox.Show("Azzero il valore del giorno scadenza IVA?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question) == MessageBoxResult.Yes)
						model.ItemCorrente.GiornoScadenzaIva = null;
			}
		}

		private void txtRateFisse_LostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
		{
			if (model == null)
				return;
			if (model.ItemCorrente == null)
				return;
			// A null or zero count of fixed installments means the per-installment fields are
			// used, so StatoRate is turned on and StatoRateFisse off.
			if (model.ItemCorrente.RateFisse == null || model.ItemCorrente.RateFisse == 0)
			{
				model.StatoRate = true;
				model.StatoRateFisse = false;
			}
			else
			{
				model.StatoRate = false;
				model.StatoRateFisse = true;
				// Any non-zero count wipes the twelve day and percentage pairs. They are found by
				// reflection from the names GiorniScadenza01 to 12 and PercentualeScadenza01 to
				// 12, and t.ToString("00") pads 1 to "01".
				for (int t = 1; t <= 12; t++)
				{
					model.ItemCorrente.GetType().GetProperty("GiorniScadenza" + t.ToString("00")).SetValue(model.ItemCorrente, null, null);
					model.ItemCorrente.GetType().GetProperty("PercentualeScadenza" + t.ToString("00")).SetValue(model.ItemCorrente, null, null);
				}
			}
		}
	}
}
