/*
 * Confirmation dialog over the shared view model. Its ShowDialog hides Window.ShowDialog, blocks
 * until the window closes, and returns the answer recorded by whichever button closed it. Closing
 * it any other way returns the last stored value, which starts false.
 */
using GestioneAnagrafica.Model;
using Libreria;
using MatrimoniContatti.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace MatrimoniContatti
{
    /// <summary>
    /// Interaction logic for WPFModificaStato.xaml
    /// </summary>
    public partial class WPFModificaStato : Window
    {
        private bool risposta;
        MatrimoniContattiVVM model;
        public WPFModificaStato(MatrimoniContattiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }
        /// <summary>
        /// This hides rather than overrides the base method, so a caller holding a Window reference
        /// gets the base bool? result instead.
        /// </summary>
        public bool ShowDialog()
        {
            base.ShowDialog();
            return risposta;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            risposta = true;
            this.Close();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            risposta = false;
            this.Close();
        }
    }
}
