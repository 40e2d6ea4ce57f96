/*
 * Lets the user pick one closing record from lstDistinte. The chosen item is written into
 * model.ChiusuraTotali and the window closes. The caller therefore reads the choice from the
 * shared model, since ShowDialog here returns nothing.
 */
using MovimentiMagazzino.Model;
using MovimentiMagazzino.VVModel;
using Microsoft.VisualBasic;
using System.Windows;
using System.Drawing.Imaging;
using System.Net.Http;
using System.Windows.Input;

namespace MovimentiMagazzino
{
    /// <summary>
    /// Interaction logic for wpfmovimentimagazzinolistaappdistinte.xaml
    /// </summary>
    public partial class WPFMovimentiMagazzinoListaAppDistinte : Window
    {

        private MovimentiMagazzinoVVM model = null;

        public WPFMovimentiMagazzinoListaAppDistinte()
        {
        }

        public WPFMovimentiMagazzinoListaAppDistinte(MovimentiMagazzinoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        /// <summary>
        /// Hides the base ShowDialog with a void version; the result travels through
        /// model.ChiusuraTotali instead.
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

        private void SceltaDistinta(object sender, MouseButtonEventArgs e)
        {
            MovimentiMagazzino.Model.Venditabancochiusure Totale = new MovimentiMagazzino.Model.Venditabancochiusure();
            // A direct cast: with no selection it yields null, which is stored in ChiusuraTotali,
            // and an item of another type throws InvalidCastException.
            Totale = (MovimentiMagazzino.Model.Venditabancochiusure)lstDistinte.SelectedItem;
            model.ChiusuraTotali = Totale;
            this.Close();
        }
    }
}
