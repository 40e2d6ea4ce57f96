/*
 * Main inventory control, bound to the shared view model passed in. Each button click or
 * right-click is sent straight to a view model method. The exit button is the exception: it closes
 * the page by name through InfoGlobali.
 */
using Inventario.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Inventario
{
    /// <summary>
    /// Logica di interazione per UCInventario.xaml
    /// </summary>
    public partial class UCInventario : UserControl
    {
        InventarioVVM model = null;
        public UCInventario(InventarioVVM model)
        {
            InitializeComponent();
            this.model = model;
            // Setting DataContext lets the XAML bindings read the same view model instance that
            // these handlers call.
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Puts keyboard focus on txtEsercizio as soon as the control has loaded.
            txtEsercizio.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("Inventario");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.Stampa();
        }

        private void btnGestione_Click(object sender, RoutedEventArgs e)
        {
            model.Gestione();
        }

        private void btnRettifiche_Click(object sender, RoutedEventArgs e)
        {
            model.Rettifiche();
        }

        /// <summary>
        /// Right mouse button on btnCaricaDati is wired to its own view model call, CaricaDatidx.
        /// </summary>
        private void btnCaricaDati_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            model.CaricaDatidx();
        }

        private void btnRettifiche_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            model.RettificheDx();
        }
    }
}
