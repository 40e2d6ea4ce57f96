/*
 * Lets the user pick a Quadrosyesteri row of the SY section. A mouse handler on the list stores
 * the selected row as QuadroSyEsteroCorrente and sets NuovoSyEstero on the model, which must be
 * assigned from outside.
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
	/// Logica di interazione per UCQuadroSY.xaml
	/// </summary>
	public partial class UCQuadroSY : UserControl { 
		/// <summary>
		/// Incapsula il model
		/// </summary>
		public DichiarazioniAnnualiVVM model { get; set; }

		public UCQuadroSY () {
			InitializeComponent();

            return;
        }

        /// <summary>
        /// Both as-casts are null-checked, so the model changes only when the sender is a WPF
        /// ListView and a Quadrosyesteri row is selected.
        /// </summary>
        private void selezionaDato(object sender, MouseButtonEventArgs e) {
			System.Windows.Controls.ListView lw = sender as System.Windows.Controls.ListView;
			if(lw != null) {
                DichiarazioniAnnuali.Model.Quadrosyesteri qe = lw.SelectedItem as DichiarazioniAnnuali.Model.Quadrosyesteri;
				if (qe != null) { 
					model.QuadroSyEsteroCorrente = qe;
					model.NuovoSyEstero = true;
				}
            }
        }

	}
}
