/*
 * Dialog bound to the shared MovimentiMagazzinoVVM. The XAML shows the model's data, and the
 * code-behind only closes the window. Its ShowDialog hides the base one and returns nothing, so
 * results stay in the shared model.
 */
using System.Windows;
using MovimentiMagazzino.VVModel;

namespace MovimentiMagazzino
{
    /// <summary>
    /// Interaction logic for WPFMovimentiMagazzinoArticoliTaglieColori.xaml
    /// </summary>
    public partial class WPFMovimentiMagazzinoArticoliTaglieColori : Window
    {
        MovimentiMagazzinoVVM model = null;

        public WPFMovimentiMagazzinoArticoliTaglieColori()
        {
        }

        public WPFMovimentiMagazzinoArticoliTaglieColori(MovimentiMagazzinoVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        public new void ShowDialog()
        {
            base.ShowDialog();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }
    }
}
