/*
 * Edits rows of the ST section. A double-click makes the selected Quadrost row the model's current
 * ST row and turns on ModificaST. The button then passes that row's DataVersamento to CambiaDate
 * with the tag "ST" and clears both. The model property has to be assigned from outside before
 * either handler fires.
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
	/// Logica di interazione per UCQuadroST.xaml
	/// </summary>
	public partial class UCQuadroST : UserControl {
		/// <summary>
		/// Incapsula il model
		/// </summary>
		public DichiarazioniAnnualiVVM model { get; set; }
		
		public Controlli.TextBox ToFocus {
			get { return tofocus; }
		}

		public UCQuadroST(DichiarazioniAnnualiVVM model) {
		}
		public UCQuadroST() {
			InitializeComponent();

            return;
        }

		/// <summary>
		/// With nothing selected, the as-cast yields null, so RigoSTCorrente is cleared while
		/// ModificaST still becomes true.
		/// </summary>
		private void ListView_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e) {
			Controlli.ListView lw = sender as Controlli.ListView;
			model.RigoSTCorrente = lw.SelectedItem as DichiarazioniAnnuali.Model.Quadrost;
			model.ModificaST = true;
        }

        /// <summary>
        /// Returns without change when no row is current or its DataVersamento is empty, so edit
        /// mode stays on until a dated row is confirmed.
        /// </summary>
        private void Button_Click(object sender, RoutedEventArgs e) {
			if (model.RigoSTCorrente == null) return;
			if (!model.RigoSTCorrente.DataVersamento.HasValue) return;
			model.CambiaDate(model.RigoSTCorrente.DataVersamento.Value, "ST");
			model.RigoSTCorrente = null;
			model.ModificaST = false;
        }
    }
}
