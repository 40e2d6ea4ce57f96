/*
 * Under-stock list view bound to the shared view-model. It puts focus on the depot selector when
 * it loads. A double-click or Enter on a row sends that row to InputSottoscorta, and exit goes
 * back through EsciPageStock.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Libreria;
using Giacenze.VVModel;

namespace Giacenze
{
    /// <summary>
    /// Interaction logic for UCGiacenzeSottoscorta.xaml
    /// </summary>
    public partial class UCGiacenzeSottoscorta : UserControl
    {
        public UCGiacenzeSottoscorta()
        {
        }

        GiacenzeVVM model = null;
        public UCGiacenzeSottoscorta(GiacenzeVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            cmbDeposito.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageStock();
        }

        private void lstArticoli_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (lstArticoli.SelectedItem == null) return;
            // The row is cast with as, so an item that is not a ListaSottoscorta reaches
            // InputSottoscorta as null.
            model.InputSottoscorta(lstArticoli.SelectedItem as Model.ListaSottoscorta);
        }

        private void lstArticoli_KeyDown(object sender, KeyEventArgs e)
        {
            // Enter does the same as a double-click, with the same null guard. Other keys are left
            // to the list, because e.Handled is never set.
            if (e.Key == Key.Enter)
            {
                if (lstArticoli.SelectedItem == null) return;
                model.InputSottoscorta(lstArticoli.SelectedItem as Model.ListaSottoscorta);
            }
        }
    }
}
