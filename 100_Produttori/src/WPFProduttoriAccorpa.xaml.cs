/*
 * Modal window for choosing which producers to merge into the current one; it binds to the shared
 * view model and reports the choice through each row's Selezionato flag.
 */
using System.Windows;

namespace Produttori
{
    /// <summary>
    /// Logica di interazione per WPFProduttoriAccorpa.xaml
    /// </summary>
    public partial class WPFProduttoriAccorpa : Window
    {
        VVModel.ProduttoriVVM model;

        public WPFProduttoriAccorpa(VVModel.ProduttoriVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            WindowStartupLocation = WindowStartupLocation.CenterScreen;
        }

        private void OK_Click(object sender, RoutedEventArgs e)
        {
            // Closes and leaves the selections as they are, so the caller goes on to confirm the
            // merge.
            Close();
        }

        private void Annulla_Click(object sender, RoutedEventArgs e)
        {
            // Clearing every flag is how cancellation reaches Accorpa, which stops when no row is
            // selected.
            foreach (var item in model.ListaProduttoriAccorpabili)
                item.Selezionato = false;

            Close();
        }
    }
}
