/*
 * Modal picker for app movements. The model supplies the list through binding, and a double-click
 * in lstMovimenti stores the row and closes the window. ShowDialog then returns that Movimentiapp,
 * or null when the window was closed any other way.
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
    /// Interaction logic for wpfmovimentimagazzinomovimentiapp.xaml
    /// </summary>
    public partial class WPFMovimentiMagazzinoMovimentiApp : Window
    {
        
        private MovimentiMagazzinoVVM model = null;
        private Movimentiapp movimentoselezionato = null;

        public WPFMovimentiMagazzinoMovimentiApp()
        {
        }

        public WPFMovimentiMagazzinoMovimentiApp(MovimentiMagazzinoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        /// <summary>
        /// Replaces the bool? result of Window.ShowDialog with the selected movement, read only
        /// after the modal loop ends.
        /// </summary>
        public Movimentiapp ShowDialog()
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
            // Ignores double-clicks that select nothing, so the window closes only with a real row
            // chosen.
            if (lstMovimenti.SelectedItem == null) return;
            // as gives null rather than an exception for an item of another type.
            movimentoselezionato = lstMovimenti.SelectedItem as Movimentiapp;
            this.Close();
        }
    }
}
