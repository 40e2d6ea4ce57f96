/*
 * List screen for barcode terminals that binds to the shared view-model and forwards user actions
 * to it. New opens an empty edit screen, double-clicking a row opens that terminal for editing,
 * and Exit closes the whole page.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using TerminaliBarCode.VVModel;
using LibreriaModelStampe;
using LibreriaModelStampe.Model;


namespace TerminaliBarCode
{
    /// <summary>
    /// Logica di interazione per UCTerminaliBarCode.xaml
    /// </summary>
    public partial class UCTerminaliBarCode : UserControl
    {
        TerminaliBarCodeVVM model = null;

        public UCTerminaliBarCode(TerminaliBarCodeVVM model)
        {
            InitializeComponent();

            // The field serves the click handlers, while DataContext feeds the XAML bindings.
            this.model = model;
            this.DataContext = model;
        }

        /// <summary>
        /// Closes the whole page by bridator name, not just this control.
        /// </summary>
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("TerminaliBarCode");
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiungi();
        }

        private void lstTerminali_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // A double-click with no row selected does nothing.
            if (lstTerminali.SelectedItem == null) return;
            model.Modifica((Terminale)lstTerminali.SelectedItem);
        }






    }
}
