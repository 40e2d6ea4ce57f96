/*
 * Binds to the shared view model, focuses txtDallaData on load, runs CambioAgente from its button,
 * and asks the view model to close the screen on exit.
 */
using Controlli;
using libEF = Libreria;
using Libreria;
using System.Windows;
using System.Windows.Controls;
using Provvigioni.Model;
using Provvigioni.VVModel;
using LibreriaContabilita.Model;

namespace Provvigioni
{
    /// <summary>
    /// Interaction logic for UCProvvigioniCambioAgente.xaml
    /// </summary>
    public partial class UCProvvigioniCambioAgente : UserControl
    {
        private ProvvigioniVVM model = null;

        /// <summary>
        /// Leaves the XAML unloaded and model null; only the ProvvigioniVVM constructor produces a
        /// working control.
        /// </summary>
        public UCProvvigioniCambioAgente()
        {
            
        }

        public UCProvvigioniCambioAgente(ProvvigioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.ChiudiPagina();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtDallaData.Focus();
        }

        private void btnCambioAgente_Click(object sender, RoutedEventArgs e)
        {
            model.CambioAgente();
        }
    }
}
