/*
 * Dialog for changing the payslip's cost centre, bound to the shared view model. OK sets a true
 * dialog result, asks the model to apply the cost centre change and closes. Exit closes without
 * calling the model.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media.Animation;
using ModificaCedolini.VVModel;
using Controlli;

namespace ModificaCedolini
{
    /// <summary>
    /// Interaction logic for WPFCambioCentroCosto.xaml
    /// </summary>
    public partial class WPFCambioCentroCosto : Window
    {
        private ModificaCedoliniVVM model;

        public WPFCambioCentroCosto(ModificaCedoliniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = true;
            model.CambiaCentroCosto();
            Close();
        }

    }
}
