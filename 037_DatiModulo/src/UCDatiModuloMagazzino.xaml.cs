using DatiModulo.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace DatiModulo
{
    /// <summary>
    /// Logica di interazione per UCDatiModuloMagazzino.xaml
    /// </summary>
    public partial class UCDatiModuloMagazzino : UserControl
    {
        /// <summary>
        /// Shared with the page; bindings resolve against it through DataContext.
        /// </summary>
        private DatiModuloVVM model = null;
        public UCDatiModuloMagazzino(DatiModuloVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("DatiModulo");
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Focuses the financial year field as soon as the control is shown.
            txtEsercizio.Focus();
        }

        private void btnFido_Click(object sender, RoutedEventArgs e)
        {
            // The credit limit option is handled by the view model, which owns bridator password check.
            model.PasswordFido();
        }
    }
}
