/*
 * Confirmation dialog for the articles of an app movement, bound to the shared model. Conferma
 * runs model.CaricoApp and then closes, while Esci closes without any call. Loading therefore
 * happens only on explicit confirmation.
 */
using MovimentiMagazzino.Model;
using MovimentiMagazzino.VVModel;
using Microsoft.VisualBasic;
using System.Windows;
using System.Drawing.Imaging;
using System.Net.Http;

namespace MovimentiMagazzino
{
    /// <summary>
    /// Interaction logic for wpfmovimentimagazzinomovimentiapparticoli.xaml
    /// </summary>
    public partial class WPFMovimentiMagazzinoMovimentiAppArticoli : Window
    {

        private MovimentiMagazzinoVVM model = null;

        public WPFMovimentiMagazzinoMovimentiAppArticoli()
        {
        }

        public WPFMovimentiMagazzinoMovimentiAppArticoli(MovimentiMagazzinoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        /// <summary>
        /// Hides the base ShowDialog with a void version, so no dialog result is exposed.
        /// </summary>
        public void ShowDialog()
        {
            base.ShowDialog();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
          
           }

     

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void btnConferma_Click(object sender, RoutedEventArgs e)
        {
            // CaricoApp runs before Close, so if it throws, the window is not closed.
            model.CaricoApp();
            this.Close();
        }
    }
}
