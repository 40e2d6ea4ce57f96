/*
 * Edits the pay amounts held by the shared contract view-model. On load it stores its height and
 * loads the amount data. A change in the filters reloads the list, and a double-click makes the
 * chosen row the current amount. Each button adds, saves, deletes, duplicates or opens the element
 * screen through the view-model. Picking a pay element turns the province and level pickers on or
 * off and fills them from the current filters. Saving is refused with a warning until value,
 * element and any needed province or level are set.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

using Contratti.VVModel;

namespace Contratti
{
	/// <summary>
	/// Logica di interazione per UCContrattiAltriImporti.xaml
	/// </summary>
	public partial class UCContrattiAltriImporti : UserControl
	{
		/// <summary>
		/// Set only by the constructor that takes a view-model; every handler calls through it.
		/// </summary>
		ContrattiVVM model = null;

		public UCContrattiAltriImporti()
		{
		}

		public UCContrattiAltriImporti(ContrattiVVM model)
		{
			InitializeComponent();

			this.model = model;
			this.DataContext = this.model;
		}

		private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{
			model.AltezzaPannello = this.Height;
			model.CaricaDatiImporti();
		}

		private void btnEsci_Click(object sender, RoutedEventArgs e)
		{
			model.EsciPageGestione();
		}

		private void btnNuovo_Click(object sender, RoutedEventArgs e)
		{
			model.AggiungiImporti();
			// Focus goes to the start-date box once the new amount exists, so typing begins there.
			txtDecorrenza.Focus();
		}

		private void Filtri_SelectionChanged(object sender, SelectionChangedEventArgs e)
		{
			model.CaricaImporti();
		}

		private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
		{
			ListView wrkListView = (ListView)sender;
			// With `as`, a missing selection or a row of another type sets the current amount to
			// null.
			model.ImportoCorrente = wrkListView.SelectedItem as Contratti.Model.ValoriPaga;
		}

		private void cmbElemento_SelectionChanged(object sender, SelectionChangedEventArgs e)
		{
			Contratti.Model.ElementiRetributivi wrkElemento = cmbElemento.SelectedItem as Contratti.Model.ElementiRetributivi;
			// The event also fires when the selection is cleared; nothing changes then.
			if (wrkElemento == null) return;

			// A non-provincial element disables the province picker and clears its id. A
			// provincial one enables it and copies the province filter's Id, but only when a
			// filter is set.
			if (!wrkElemento.swProvinciale) 
			{
				cmbProvincia.IsEnabled = false;
				model.ImportoCorrente.IdProvincia = null;
			}
			else 
			{ 
				cmbProvincia.IsEnabled = true;
				if (model.ProvinciaFiltro != null)
					model.ImportoCorrente.IdProvincia = model.ProvinciaFiltro.Id;
			}

			// An element with Tipo "L" disables the level picker and clears IdLivello. Any other
			// type enables it and copies the level filter's Id when one is chosen.
			if (wrkElemento.Tipo == "L") 
			{ 
				cmbLivello.IsEnabled = false;
				model.ImportoCorrente.IdLivello = null;
			}
			else 
			{
				cmbLivello.IsEnabled = true;
				if (model.LivelloFiltro != null)
					model.ImportoCorrente.IdLivello = model.LivelloFiltro.Id;
			}
		}

		private void btnAggiorna_Click(object sender, RoutedEventArgs e)
		{
			// Checks run in order and stop at the first failure. A value of 0 or an element id of
			// 0 both count as unset.
			if (model.ImportoCorrente.Valore == 0)
			{
				System.Windows.MessageBox.Show("Impostare il valore", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
				return;
			}

			if (model.ImportoCorrente.IdElemento == 0)
			{
				System.Windows.MessageBox.Show("Impostare l'elemento retributivo", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
				return;
			}

			Contratti.Model.ElementiRetributivi wrkElemento = cmbElemento.SelectedItem as Contratti.Model.ElementiRetributivi;
			// A provincial element needs a province id before it can be saved.
			if (wrkElemento.swProvinciale && model.ImportoCorrente.IdProvincia == null) 
			{ 
				System.Windows.MessageBox.Show("Impostare la provincia", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
				return;
			}

			if (wrkElemento.Tipo == "L" && model.ImportoCorrente.IdLivello == null)
			{
				System.Windows.MessageBox.Show("Impostare il livello", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
				return;
			}

			// Reached only when every check above has passed.
			model.AggiornaImporti();
		}

		private void btnCancella_Click(object sender, RoutedEventArgs e)
		{
			model.CancellaImporti();
		}

		private void btnDuplica_Click(object sender, RoutedEventArgs e)
		{
			model.DuplicaImporti();
		}

		private void btnElemento_Click(object sender, RoutedEventArgs e)
		{
			model.ElementoImporti();
		}
	}
}
