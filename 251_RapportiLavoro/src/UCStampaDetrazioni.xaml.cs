/*
 * Code-behind for the deductions selection list, bound to a shared RapportiLavoroVVM. Select-all
 * is passed to SelezionaTuttiDetrazioni, and Seleziona marks the rows in ListaDipendentiDetrazioni
 * whose own hiring date equals DataAssunzioneFiltro.
 */
using Controlli;
using Libreria;
using RapportiLavoro.Model;
using RapportiLavoro.VVModel;
using System.Windows;
using System.Windows.Controls;
using static LibreriaPDF.stampaPDF;

namespace RapportiLavoro {
    /// <summary>
    /// Logica di interazione per UCStampaDetrazioni.xaml
    /// </summary>
    public partial class UCStampaDetrazioni : UserControl {
        RapportiLavoroVVM model = null;
        public UCStampaDetrazioni(RapportiLavoroVVM model) {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        public UCStampaDetrazioni() {
            InitializeComponent();
        }

        private void chseltutti_Checked(object sender, RoutedEventArgs e) {
            model.SelezionaTuttiDetrazioni(chseltutti.IsChecked);
        }

        private void Button_Click(object sender, RoutedEventArgs e) {
        }

        private void Seleziona_Click(object sender, RoutedEventArgs e) {
            // With no filter date set, no row is changed.
            if (model.DataAssunzioneFiltro.IsNullOrZero())
                return;
            foreach (var item in model.ListaDipendentiDetrazioni) {
                item.Selezionato = false;
                // This compares the row's own DataAssunzione directly, not the employee's
                // relationships. A row with an equal date is selected, and a row with any other
                // date stays deselected.
                if (item.DataAssunzione == model.DataAssunzioneFiltro)
                    item.Selezionato = true;
            }
        }
    }
}
