/*
 * Window bound to ArticoliVVM whose only logic is closing on OK.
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
    /// Logica di interazione per WPFArticoliEsistenza.xaml
    /// </summary>
    public partial class WPFArticoliEsistenza : Window
    {
        ArticoliVVM model = null;

        public WPFArticoliEsistenza()
        {
        }

        public WPFArticoliEsistenza(ArticoliVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        /// <summary>
        /// DialogResult is never set, so ShowDialog returns false however the window closes.
        /// </summary>
        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }
    }
}
