using Accise.VVModel;
using Controlli;
using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace Accise
{
    /// <summary>
    /// Interaction logic for UCAcciseEsistenze.xaml
    /// </summary>
    public partial class UCAcciseEsistenze : UserControl
    {
        AcciseVVM model = null;
        public UCAcciseEsistenze(){}

        public UCAcciseEsistenze(AcciseVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
            // Registers this screen so the model can refresh bridator controls when the opening stock
            // is loaded.
            model.UCAE = this;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {

        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("Accise");
        }

        /// <summary>
        /// Every selection change reloads the opening stock, including the change raised when the
        /// selection is cleared.
        /// </summary>
        private void cmbRegistro_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            this.model.CaricaEsistenza();
        }
    }
}
