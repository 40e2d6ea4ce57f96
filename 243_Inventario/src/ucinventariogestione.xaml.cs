/*
 * Management control bound to the shared view model, with each button and right-click sent to one
 * of its methods. Double-click or Enter on the list sends the selected ListaStampa row to
 * InputInventario. The txtFocusArticolo field is enabled when the search combo gets focus, and
 * taking focus itself disables it and starts the article lookup.
 */
using Inventario.Model;
using Inventario.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Inventario
{
    /// <summary>
    /// Logica di interazione per UCInventarioGestione.xaml
    /// </summary>
    public partial class UCInventarioGestione : UserControl
    {
        InventarioVVM model = null;
        /// <summary>
        /// This constructor skips InitializeComponent and leaves model null, so the handlers below
        /// rely on an instance made with the other constructor.
        /// </summary>
        public UCInventarioGestione()
        {
        }
        public UCInventarioGestione(InventarioVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.StampaGestione();
        }

        private void lstArticoli_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // Ignores double-clicks made with no row selected; the as cast passes null if the item
            // is not a ListaStampa.
            if (lstArticoli.SelectedItem == null) return;
            model.InputInventario(lstArticoli.SelectedItem as ListaStampa);
        }

        private void ComboRicerca_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Enables txtFocusArticolo so it can take keyboard focus; while it is disabled it
            // cannot, so the lookup below cannot start.
            txtFocusArticolo.IsEnabled = true;

        }

        private void txtFocusArticolo_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Disabling the field before the lookup stops it from taking focus again until the
            // combo is entered again, so the lookup runs once for each visit.
            txtFocusArticolo.IsEnabled = false;
            model.RichiamoArticoloGestione();
        }

        private void lstArticoli_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.Key == Key.Enter)
            {
                if (lstArticoli.SelectedItem == null) return;
                model.InputInventario(lstArticoli.SelectedItem as ListaStampa);
            }
        }

        private void btnCaricoStock_Click(object sender, RoutedEventArgs e)
        {
            model.CaricoDaStock();
        }

        private void btnStock_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            model.CaricaInventario();
        }

        private void btnAzzeraTutti_Click(object sender, RoutedEventArgs e)
        {
            model.AzzeraTutti();
        }

        private void btnNuovoArticolo_Click(object sender, RoutedEventArgs e)
        {
            model.NuovoArticolo();
        }

        private void btnAzzeraNegativi_Click(object sender, RoutedEventArgs e)
        {
            model.AzzeraNegativi();
        }
    }
}
