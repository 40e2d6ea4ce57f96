/*
 * Code-behind for a selection list bound to a shared RapportiLavoroVVM. The select-all checkbox is
 * passed to SelezionaTuttiANF, and the Seleziona button marks only the employees who have an
 * employment relationship whose hiring date equals the model's DataAssunzioneFiltro.
 */
using Controlli;
using Libreria;
using RapportiLavoro.Model;
using RapportiLavoro.VVModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using static LibreriaPDF.stampaPDF;

namespace RapportiLavoro {
    /// <summary>
    /// Logica di interazione per UCStampaANF.xaml
    /// </summary>
    public partial class UCStampaANF : UserControl {
        RapportiLavoroVVM model = null;
        public UCStampaANF(RapportiLavoroVVM model) {
            InitializeComponent();
            this.model = model;
            DataContext = model;

        }

        public UCStampaANF() {
            InitializeComponent();
        }

        private void chseltutti_Checked(object sender, RoutedEventArgs e) {
            model.SelezionaTuttiANF(chseltutti.IsChecked);
        }

        private void Seleziona_Click(object sender, RoutedEventArgs e) {
            // A null or zero filter date leaves every current selection as it is.
            if (model.DataAssunzioneFiltro.IsNullOrZero())
                return;
            foreach (DipendenteANF dipendente in model.ListaDipendentiANF) {
                dipendente.Selezionato = false;
                // Each employee is cleared before the test. A second click with another date
                // therefore replaces the earlier selection instead of adding to it.
                if (dipendente.Dipendente.RapportiLavoro.FirstOrDefault(x => x.DataAssunzione == model.DataAssunzioneFiltro) != null)
                    dipendente.Selezionato = true;
            }

        }
    }
}
