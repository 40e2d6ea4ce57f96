/*
 * Edits rows of the SV section. A double-click copies the selected Quadrosv row into
 * RigoSVCorrente and sets ModificaST, the same edit flag the ST section uses. The button passes
 * that row's DataVersamento to CambiaDate with the tag "SV", then clears the row and the flag. The
 * model must be assigned from outside first.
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
using System.Windows.Input;

namespace DichiarazioniAnnuali.Anno2025 {
	/// <summary>
	/// Logica di interazione per UCQuadroSV.xaml
	/// </summary>
	public partial class UCQuadroSV : UserControl {
		/// <summary>
		/// Incapsula il model
		/// </summary>
		public DichiarazioniAnnualiVVM model { get; set; }
		
				public Controlli.TextBox ToFocus {
			get { return tofocus; }
		}

			public UCQuadroSV(DichiarazioniAnnualiVVM model) {
			}
		public UCQuadroSV() {
			InitializeComponent();

            return;
        }

		/// <summary>
		/// An empty selection stores null as the current SV row but still turns edit mode on.
		/// </summary>
		private void ListView_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e) {
			Controlli.ListView lw = sender as Controlli.ListView;
			model.RigoSVCorrente = lw.SelectedItem as DichiarazioniAnnuali.Model.Quadrosv;
			model.ModificaST	= true;
        }

        /// <summary>
        /// Stops early when no row is current or it has no DataVersamento. The row and the flag are
        /// reset only after CambiaDate has received its date.
        /// </summary>
        private void Button_Click(object sender, RoutedEventArgs e) {
			if (model.RigoSVCorrente == null) return;
			if (!model.RigoSVCorrente.DataVersamento.HasValue) return;
			model.CambiaDate(model.RigoSVCorrente.DataVersamento.Value, "SV");
			model.RigoSVCorrente = null;
			model.ModificaST = false;
        }
    }
}
