/*
 * Dialog for choosing a deposit, bound to ArticoliVVM. On load focus goes to the deposit combo,
 * and OK is the only path that returns a true dialog result.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using Articoli.Model;
using GestioneAnagrafica.Model;
using Articoli.VVModel;
using Controlli;

namespace Articoli
{
    /// <summary>
    /// Logica di interazione per WPFArticoliDeposito.xaml
    /// </summary>
    public partial class WPFArticoliDeposito : Window
    {
        ArticoliVVM model = null;

        public WPFArticoliDeposito()
        {
        }

        public WPFArticoliDeposito(ArticoliVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            cmbDeposito.Focus();
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            // ShowDialog returns true only through this button and false on any other close.
            // Setting DialogResult requires that the window was opened with ShowDialog.
            this.DialogResult = true;
            this.Close();
        }
    }
}
