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
	/// Logica di interazione per UCQuadroST2.xaml
	/// </summary>
	public partial class UCQuadroST2 :  UserControl{

		/// <summary>
		/// Incapsula il model
		/// </summary>
		public DichiarazioniAnnualiVVM model { get; set; }
		
				/// <summary>
				/// Read-only access to the XAML text box, so the host can move focus to it.
				/// </summary>
				public Controlli.TextBox ToFocus {
			get { return tofocus; }
		}

			public UCQuadroST2(DichiarazioniAnnualiVVM model) {
			}
		public UCQuadroST2() {
			InitializeComponent();

            return;
        }

		/// <summary>
		/// Puts the selected row into edit mode. This shares the ModificaST flag with the ST
		/// section rather than having one of bridator own.
		/// </summary>
		private void ListView_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e) {
			Controlli.ListView lw = sender as Controlli.ListView;
			model.RigoST2Corrente = lw.SelectedItem as DichiarazioniAnnuali.Model.Quadrost2;
			model.ModificaST	= true;
        }

        /// <summary>
        /// Without a current row or a payment date the handler does nothing and edit mode stays on.
        /// </summary>
        private void Button_Click(object sender, RoutedEventArgs e) {
			if (model.RigoST2Corrente == null) return;
			if (!model.RigoST2Corrente.DataVersamento.HasValue) return;
			// Applies the date under the "ST2" key before the selection is cleared and the shared
			// flag reset.
			model.CambiaDate(model.RigoST2Corrente.DataVersamento.Value, "ST2");
			model.RigoST2Corrente = null;
			model.ModificaST = false;
        }
    }
}
