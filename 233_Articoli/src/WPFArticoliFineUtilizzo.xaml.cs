/*
 * Dialog bound to ArticoliVVM that focuses the year box on load. OK is the only path that makes
 * ShowDialog return true.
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
    /// Logica di interazione per WPFArticoliFineUtilizzo.xaml
    /// </summary>
    public partial class WPFArticoliFineUtilizzo : Window
    {
        ArticoliVVM model = null;

        public WPFArticoliFineUtilizzo()
        {
        }

        public WPFArticoliFineUtilizzo(ArticoliVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            txtEsercizio.Focus();
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            // Setting DialogResult requires that the window was opened with ShowDialog.
            this.DialogResult = true;
            this.Close();
        }
    }
}
