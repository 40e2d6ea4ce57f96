/*
 * Code-behind for the barcode-creation dialog, bound to the shared ArticoliVVM. It focuses the
 * barcode-type combo on load, and its button leaves all generation to the model's CreaCodebar.
 */
using System.Windows;
using System.Windows.Controls;

namespace Articoli
{
    /// <summary>
    /// Logica di interazione per UCArticoliCreaBarcode.xaml
    /// </summary>
    public partial class UCArticoliCreaBarcode : UserControl
    {
        private VVModel.ArticoliVVM model = null;

        public UCArticoliCreaBarcode(VVModel.ArticoliVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // The barcode type is the first choice the user makes.
            cmbTipobarcode.Focus();
        }

        private void btnCrea_Click(object sender, RoutedEventArgs e)
        {
            model.CreaCodebar();
        }

    }
}
