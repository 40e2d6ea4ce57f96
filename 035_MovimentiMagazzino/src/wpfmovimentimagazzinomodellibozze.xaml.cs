/*
 * A modal picker over the model's draft list. ShowDialog blocks until the window closes, then
 * returns the ListaBozze double-clicked in lstMovimenti. If the user left through Esci or closed
 * the window without choosing, it returns null.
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
    /// Interaction logic for wpfmovimentimagazzinomodellibozze.xaml
    /// </summary>
    public partial class WPFMovimentiMagazzinoModelliBozze : Window
    {
        
        private MovimentiMagazzinoVVM model = null;
        /// <summary>
        /// Stays null until a double-click picks an item, which is what ShowDialog reports when no
        /// choice was made.
        /// </summary>
        private ListaBozze movimentoselezionato = null;

        public WPFMovimentiMagazzinoModelliBozze()
        {
        }

        public WPFMovimentiMagazzinoModelliBozze(MovimentiMagazzinoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        public ListaBozze ShowDialog()
        {
            base.ShowDialog();
            return movimentoselezionato;
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
          
           }

     

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

       

        private void lstMovimenti_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // A double-click on empty space leaves SelectedItem null; returning keeps the window
            // open rather than closing with no choice.
            if (lstMovimenti.SelectedItem == null) return;
            // as yields null instead of throwing if the item is not a ListaBozze.
            movimentoselezionato = lstMovimenti.SelectedItem as ListaBozze;
            this.Close();
        }
    }
}
