/*
 * Hosts a WPF print view bound to a ProvvigioniVVM supplied by the caller. On load, focus goes to
 * txtDallaData. Stampa prints from the view-model's bound state, and ChiudiPagina closes the page.
 */
using Controlli;
using Libreria;
using Main;
using Provvigioni.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Provvigioni
{
    /// <summary>
    /// Logica di interazione per UCProvvigioniStampa.xaml
    /// </summary>
    public partial class UCProvvigioniStampa : UserControl
    {
        ProvvigioniVVM model = null;

        /// <summary>
        /// Does not call InitializeComponent and leaves model null; only the other constructor
        /// wires up the view.
        /// </summary>
        public UCProvvigioniStampa()
        {
        }

        public UCProvvigioniStampa(ProvvigioniVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;

        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.ChiudiPagina();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtDallaData.Focus();
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            // The view-model reads bridator own bound state to print.
            model.Stampa();
        }
    }
}
