/*
 * Dialog over the calculation view model: OK closes with a true dialog result and Annulla with
 * false, so a caller using ShowDialog can tell confirmation from cancel.
 */
using Model = CalcoloCedolini.Model;
using System.Windows;
using System.Windows.Controls;
using VVModel = CalcoloCedolini.VVModel; 
using Controlli;
using System.Windows.Threading;
using Libreria;
using CalcoloCedolini.Model;

namespace CalcoloCedolini
{
    /// <summary>
    /// Interaction logic for WPFCalcoloCedoliniNetto.xaml
    /// </summary>
    public partial class WPFCalcoloCedoliniNetto : Window
    {
        VVModel.CalcoloCedoliniVVM model;
        public WPFCalcoloCedoliniNetto(VVModel.CalcoloCedoliniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = true;
            Close();
        }

        private void btnAnnulla_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = false;
            Close();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            // Puts the cursor in the voce combo so typing can start at once.
            cmbVoce.Focus();
        }


    }
}
