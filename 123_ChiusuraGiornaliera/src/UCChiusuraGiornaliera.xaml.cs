/*
 * A closing control whose buttons forward to the view-model it was built with, which is also its
 * binding context, while the exit button asks a shared helper to close the page.
 */
using Libreria;
using System.Windows;
using System.Windows.Controls;
using ChiusuraGiornaliera.VVModel;

namespace ChiusuraGiornaliera
{
    /// <summary>
    /// Interaction logic for UCChiusuraGiornaliera.xaml
    /// </summary>
    public partial class UCChiusuraGiornaliera : UserControl
    {
        ChiusuraGiornalieraVVM model = null;

        public UCChiusuraGiornaliera()
        {
            InitializeComponent();
        }

        public UCChiusuraGiornaliera(ChiusuraGiornalieraVVM model)
        {
            InitializeComponent();
            this.model = model;
            // Using the same instance as DataContext makes the XAML bindings and the click
            // handlers below work on one shared state.
            this.DataContext = model;
        }
        

        private void btnChiusura_Click(object sender, RoutedEventArgs e)
        {
            model.Chiusura();
        }

        private void btnRiapertura_Click(object sender, RoutedEventArgs e)
        {
            model.Riapertura();
        }

        /// <summary>
        /// Closes the whole page by bridator key, not just this control.
        /// </summary>
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("ChiusuraGiornaliera");
        }
    }
}
