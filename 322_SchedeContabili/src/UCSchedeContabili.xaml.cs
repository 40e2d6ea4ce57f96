/*
 * Shows the accounting sheets bound to a shared view-model and passes each button, double-click or
 * type change to that view-model.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Libreria;
using Main;

namespace SchedeContabili
{
    /// <summary>
    /// Interaction logic for UCSchedeContabili.xaml
    /// </summary>
    public partial class UCSchedeContabili : UserControl
    {
        private VVModel.SchedeContabiliVVM model = null;

        /// <summary>
        /// Uses the instance the page created, so state changed elsewhere through it shows here.
        /// </summary>
        public UCSchedeContabili(VVModel.SchedeContabiliVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("SchedeContabili");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            // Prints the list the view-model holds at this moment with the named report layout;
            // ShowDialog blocks until the dialog closes.
            ElsatixRepo stampa = new ElsatixRepo("SchedeContabili", model.ListaSchedecontabili, "SchedeContabili.rdlc");
            stampa.ShowDialog();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiungi();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // A double-click with no selected row passes null to Modifica.
            model.Modifica((Model.Schedecontabili)listView1.SelectedItem);
        }

        private void cmbTipoScheda_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Reloads the list on every change of sheet type.
            model.LeggiSchedeContabili();
        }
    }
}
