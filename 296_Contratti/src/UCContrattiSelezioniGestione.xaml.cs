/*
 * Editor for a selection structure and its items, bound to the shared ContrattiVVM. The
 * constructor attaches the view model's context menu to listViewvoci. Opening that menu records
 * the selected item and rebuilds it via CreaPopup, and closing empties it. Changing the type
 * toggles the month box and the standard checkbox. Adding an item numbers it one past the last
 * item in the list.
 */
using Contratti.Model;
using Contratti.VVModel;
using Libreria.GestioneTabelle;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;

namespace Contratti
{
	public partial class UCContrattiSelezioniGestione : UserControl
	{
		private ContrattiVVM model = null;
		/// <summary>
		/// Starts as the view model's menu; popupMenu_Opened replaces it with the CreaPopup result,
		/// so Closed clears whichever menu was assigned last.
		/// </summary>
		private ContextMenu popupMenu;

		public UCContrattiSelezioniGestione()
		{
		}

		public UCContrattiSelezioniGestione(ContrattiVVM model)
		{
			InitializeComponent();
			this.model = model;
			this.DataContext = this.model;

			// The context menu belongs to the view model; bridator open and close handlers are attached
			// once, here.
			popupMenu = model.PopupMenu;
			listViewvoci.ContextMenu = popupMenu;
			popupMenu.Opened += popupMenu_Opened;
			popupMenu.Closed += popupMenu_Closed;

		}



		private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{
			model.AltezzaPannello = this.Height;
		}

		private void btnEsci_Click(object sender, RoutedEventArgs e)
		{
			model.EsciPageSelezioniGestione();
		}

		private void btnNuovo_Click(object sender, RoutedEventArgs e)
		{
			model.AggiungiSelezioni();
			// Focus moves to the description box so the new selection can be named straight away.
			txtDescrizioneSelezione.Focus();
		}
		private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
		{
			if (model.SelezioneCorrente == null) return;
			// The month box is enabled only for types "A" and "M".
			if (model.SelezioneCorrente.Tipo == "A" || model.SelezioneCorrente.Tipo == "M")
				txtMese.IsEnabled = true;
			else
				txtMese.IsEnabled = false;
			// The standard checkbox is unchecked on every type change and enabled only for type
			// "O".
			cbStandard.IsChecked = false;
			if (model.SelezioneCorrente.Tipo == "O")
				cbStandard.IsEnabled = true;
			else
				cbStandard.IsEnabled = false;
		}
		private void popupMenu_Opened(object sender, RoutedEventArgs e)
		{
			// The selected item is stored before CreaPopup runs, so the menu is built for that
			// item. With no selection the menu is closed as soon as it opens.
			if (listViewvoci.SelectedItem != null)
			{
				model.VoceSelezioneCorrente = (Vocipagaselezionivoci)listViewvoci.SelectedItem;
				popupMenu = model.CreaPopup();
			}
			else
			{
				popupMenu.IsOpen = false;
			}

		}

		private void popupMenu_Closed(object sender, RoutedEventArgs e)
		{
			// Emptying the items here means each opening starts from a menu without entries.
			popupMenu.Items.Clear();
		}
		private void listView2_SelectionChanged(object sender, SelectionChangedEventArgs e)
		{
			// Passes listView2's current item, which is null when the selection is cleared.
			model.ModificaSelezione((Vocipagaselezioni)listView2.SelectedItem);

		}

		private void AggiungiVoce_Click(object sender, RoutedEventArgs e)
		{
			// The next Progressivo is the last list item's value plus one, or 1 for an empty list;
			// for example, last 4 gives 5. The last item is taken in list order, not as the
			// maximum.
			short Progressivo = 0;

			if (model.SelezioneCorrente.ListaVoci.Count != 0)
				Progressivo = model.SelezioneCorrente.ListaVoci.Last().Progressivo;

			Progressivo++;
			model.AggiungiVoceSelezione(Progressivo);

		}



		private void btnStandard_Click(object sender, RoutedEventArgs e)
		{
			model.ScegliSelezioneStandard();
		}
		private void ModificaDescrizione_Click(object sender, RoutedEventArgs e)
		{
			model.ModificaDescrizioneStruttura();
		}

		private void CancellaStruttura_Click(object sender, RoutedEventArgs e)
		{
			model.CancellaStruttura();
		}

		private void DuplicaStruttura_Click(object sender, RoutedEventArgs e)
		{
			model.DuplicaStruttura();
		}

		private void btnDuplicaParziale_Click(object sender, RoutedEventArgs e)
		{
			model.DuplicaStrutturaParziale();
		}
	}
}
