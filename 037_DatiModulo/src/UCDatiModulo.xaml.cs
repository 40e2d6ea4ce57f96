using DatiModulo.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace DatiModulo
{
    /// <summary>
    /// Logica di interazione per UCDatiModulo.xaml
    /// </summary>
    public partial class UCDatiModulo : UserControl
    {
        /// <summary>
        /// Kept alongside DataContext so handlers can reach the view model without casting.
        /// </summary>
        private DatiModuloVVM model = null;
        public UCDatiModulo(DatiModuloVVM model)
        {
            InitializeComponent();          
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Closes the whole page by bridator name, not just this control.
            Libreria.InfoGlobali.ChiudiPagina("DatiModulo");
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {

        }
    }
}
