using Accise.VVModel;
using Controlli;
using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace Accise
{
    /// <summary>
    /// Interaction logic for UCAcciseLavorazione.xaml
    /// </summary>
    public partial class UCAcciseLavorazione : UserControl
    {
        AcciseVVM model = null;
        public UCAcciseLavorazione(){}

        public UCAcciseLavorazione(AcciseVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
            // Registers this screen with the model; the process step reads bridator input from the
            // shared model.
            model.UCAL = this;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {

        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("Accise");
        }

        /// <summary>
        /// Creation works on whatever the bound fields currently hold in the shared model.
        /// </summary>
        private void btnCrea_Click(object sender, RoutedEventArgs e)
        {
            this.model.LavorazioneCrea();
        }
    }
}
