/*
 * A mouse-button event on the list makes a selected Quadrosyesteri item the view model's current
 * SY entry and sets NuovoSyEstero.
 */
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace DichiarazioniAnnuali.Anno2021 {
    /// <summary>
    /// Logica di interazione per UCQuadroSY.xaml
    /// </summary>
    public partial class UCQuadroSY : UserControl {
        public DichiarazioniAnnualiVVM model { get; set; }
        public UCQuadroSY() {
            InitializeComponent();
        }

        private void selezionaDato(object sender, MouseButtonEventArgs e) {
            // ListView resolves to the WPF type here, as Controlli is not imported.
            ListView lista = sender as ListView;
            if (lista != null) {
                // Items of any other type, or no selection, leave the model untouched.
                if (lista.SelectedItem is Quadrosyesteri quadrosy) {
                    model.QuadroSyEsteroCorrente = quadrosy;
                    model.NuovoSyEstero = true;
                }
            }
        }
    }
}
