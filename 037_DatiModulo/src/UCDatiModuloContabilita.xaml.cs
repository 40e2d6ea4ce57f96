/*
 * Accounting settings view that binds to the view model passed in; exit closes the whole
 * "DatiModulo" page, and loading puts the focus on cmbVisualPN.
 */
using DatiModulo.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace DatiModulo
{
    /// <summary>
    /// Logica di interazione per UCDatiModuloContabilita.xaml
    /// </summary>
    public partial class UCDatiModuloContabilita : UserControl
    {
        private DatiModuloVVM model = null;
        public UCDatiModuloContabilita(DatiModuloVVM model)
        {
            InitializeComponent();
            this.model = model;
            // Bindings in the XAML resolve against the shared model from here on.
            this.DataContext = model;
        }

        
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("DatiModulo");
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            cmbVisualPN.Focus();
        }
    }
}
