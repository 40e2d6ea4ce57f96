/*
 * Minimal dialog bound to the shared MovimentiMagazzinoVVM: the XAML shows the model's data, and
 * the code-behind only closes the window, with an empty load handler.
 */
using System.Windows;
using System.Windows.Controls;
using Libreria;
using MovimentiMagazzino.VVModel;

namespace MovimentiMagazzino
{
    /// <summary>
    /// Interaction logic for WPFMovimentiMagazzinoArticoliFE.xaml
    /// </summary>
    public partial class WPFMovimentiMagazzinoArticoliFE : Window
    {
        MovimentiMagazzinoVVM model = null;

        public WPFMovimentiMagazzinoArticoliFE()
        {
        }

        public WPFMovimentiMagazzinoArticoliFE(MovimentiMagazzinoVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        /// <summary>
        /// Hides Window.ShowDialog and returns nothing, so any edits made through bindings stay in
        /// the shared model.
        /// </summary>
        public new void ShowDialog()
        {
            base.ShowDialog();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {

        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }
    }
}
