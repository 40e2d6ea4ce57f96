/*
 * Binds the editing control to the same shared view model as the list control and registers itself
 * on it. On load it focuses the supplier combo. Selecting a detail row hands that row to the
 * model, and Esci calls the model's exit method. Leaving a discount box may call the model update,
 * depending on the box and on the values of the discounts.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using ScontiFornitore.VVModel;

namespace ScontiFornitore
{
    /// <summary>
    /// Interaction logic for UCScontiFornitoreGestione.xaml
    /// </summary>
    public partial class UCScontiFornitoreGestione : UserControl
    {
        ScontiFornitoreVVM model = null;

        public UCScontiFornitoreGestione()
        {

        }

        public UCScontiFornitoreGestione(ScontiFornitoreVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = this.model;
            model.UCFSG = this;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            cbofornitore.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void lstScontiDettaglio_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            if (lstScontiDettaglio.SelectedItem != null)
                model.ModificaDettaglio(lstScontiDettaglio.SelectedItem);
        }

        private void txtSconto_LostFocus(object sender, RoutedEventArgs e)
        {
            // The cast assumes the sender is the library TextBox, and any other sender throws
            // InvalidCastException.
            Controlli.TextBox txt = (Controlli.TextBox)sender;

            // Box names other than these three fall through with no effect.
            switch (txt.Name)
            {
                case "txtSconto01":
                    // An empty or zero first discount only marks the event as handled, and no
                    // update runs.
                    if (model.ItemCorrenteScontiDettaglio.Sconto01 == null || model.ItemCorrenteScontiDettaglio.Sconto01 == 0)
                        e.Handled = true;
                    break;
                case "txtSconto02":
                    // The second box updates only when its own value is empty or zero.
                    if (model.ItemCorrenteScontiDettaglio.Sconto02 == null || model.ItemCorrenteScontiDettaglio.Sconto02 == 0)
                        model.AggiornaDettaglio();
                    break;
                case "txtSconto03":
                    // The third box checks the second discount, not its own value. For example,
                    // Sconto02 = 5 updates, while 0 or null does not.
                    if (model.ItemCorrenteScontiDettaglio.Sconto02 != null && model.ItemCorrenteScontiDettaglio.Sconto02 != 0)
                        model.AggiornaDettaglio();
                    break;
            }
        }
    }
}
