/*
 * Edits the SX section. Selecting a Dettagliosx row makes it the model's current SX row and sets
 * the shared ModificaST flag. The ricalcolatotali handler asks the model to recompute the SX
 * totals. The row is picked on every selection change, not on a double-click.
 */
using Main;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Threading;
using Controlli;
using Microsoft.Win32;
using LibretioDatabase;
using LibreriaPDF;
using DichiarazioniAnnuali.Exceptions;
using ControlliTelematici;
using LibreriaPaghe;
using DichiarazioniAnnuali.VVModel;

namespace DichiarazioniAnnuali.Anno2025 {
	/// <summary>
	/// Logica di interazione per UCQuadroSX.xaml
	/// </summary>
	public partial class UCQuadroSX : UserControl {
		/// <summary>
		/// Incapsula il model
		/// </summary>
		public DichiarazioniAnnualiVVM model { get; set; }
		
				public Controlli.TextBox ToFocus {
			get { return tofocus; }
		}

			public UCQuadroSX(DichiarazioniAnnualiVVM model) {
			}
		public UCQuadroSX() {
			InitializeComponent();

            return;
        }

		private void ricalcolatotali(object sender, RoutedEventArgs e) {
			model.RicalcolaTotaliSX();
		}

		/// <summary>
		/// This also fires when the selection is cleared; SelectedItem is then null, so
		/// RigoSXCorrente becomes null while ModificaST is still set to true.
		/// </summary>
		private void ListView_SelectionChanged(object sender, SelectionChangedEventArgs e) {
			Controlli.ListView lw = sender as Controlli.ListView;
			model.RigoSXCorrente = lw.SelectedItem as DichiarazioniAnnuali.Model.Dettagliosx;
			model.ModificaST	= true;
		}
	}
}
