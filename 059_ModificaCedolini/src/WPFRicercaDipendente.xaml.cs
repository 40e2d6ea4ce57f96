/*
 * Employee search dialog bound to the shared view model. A double-click on a result, or OK with a
 * row selected, stores that employee as the model's current employee and closes with a true dialog
 * result. Exit closes without setting the result, and loading the window moves focus to the result
 * list.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media.Animation;
using ModificaCedolini.VVModel;
using Controlli;

namespace ModificaCedolini
{
    /// <summary>
    /// Interaction logic for WPFRicercaDipendente.xaml
    /// </summary>
    public partial class WPFRicercaDipendente : Window
    {

        private ModificaCedoliniVVM model;

        public WPFRicercaDipendente(ModificaCedoliniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
           Close();
        }

        private void ListViewRicerca_MouseDoubleClick(object sender, ElementoEventArgs e)
        {
            // A double-click that yields no element is ignored, just as OK is with no row
            // selected, so the model is left unchanged.
            if (e.Elemento == null) return;
            model.DipendenteCorrente = e.Elemento as ModificaCedolini.Model.Dipendenti;
            DialogResult = true;
            Close();
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            if (lstRicerca.SelectedItem == null) return;
            model.DipendenteCorrente = lstRicerca.SelectedItem as ModificaCedolini.Model.Dipendenti;
            DialogResult = true;
            Close();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            lstRicerca.Focus();
        }

    }
}
