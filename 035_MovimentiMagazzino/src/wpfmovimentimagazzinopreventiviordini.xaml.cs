/*
 * Lets the user choose a quote or order from lstMovimenti. On load, the party label reads Cliente
 * or Fornitore depending on DocumentoMagazzinoCorrente.TipoRichiesta. ShowDialog returns the
 * double-clicked ListaMovimentimagazzino, or null if the window closed without a pick.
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
    /// Interaction logic for wpfmovimentimagazzinopreventiviordini.xaml
    /// </summary>
    public partial class WPFMovimentiMagazzinoPreventiviOrdini : Window
    {
      
            private MovimentiMagazzinoVVM model = null;
        /// <summary>
        /// Holds the double-clicked row. It stays null when the window is closed through Esci.
        /// </summary>
        private ListaMovimentimagazzino movimentoselezionato = null;

        public WPFMovimentiMagazzinoPreventiviOrdini()
            {
            }

            public WPFMovimentiMagazzinoPreventiviOrdini(MovimentiMagazzinoVVM model)
            {
                InitializeComponent();
                this.model = model;
                this.DataContext = model;
            }
            /// <summary>
            /// Hides Window.ShowDialog and returns the selection once the modal loop ends, rather
            /// than a bool?.
            /// </summary>
            public ListaMovimentimagazzino ShowDialog()
            {
                base.ShowDialog();
                return movimentoselezionato;
            }

            private void Window_Loaded(object sender, RoutedEventArgs e)
            {
                // Only "C" gives Cliente; any other value, null included, gives Fornitore.
                // DocumentoMagazzinoCorrente itself must not be null, or this line throws
                // NullReferenceException.
                if (model.DocumentoMagazzinoCorrente.TipoRichiesta == "C") this.lblClifor.Content = "Cliente";
                else this.lblClifor.Content = "Fornitore";
            }



            private void btnEsci_Click(object sender, RoutedEventArgs e)
            {
                this.Close();
            }

            private void lstMovimenti_MouseDoubleClick(object sender, MouseButtonEventArgs e)
            {
                // A null selection returns early, so the window remains open.
                if (lstMovimenti.SelectedItem == null) return;
                // as returns null rather than throwing for an item that is not a
                // ListaMovimentimagazzino.
                movimentoselezionato = lstMovimenti.SelectedItem as ListaMovimentimagazzino;
                this.Close();
            }
        }
    }
