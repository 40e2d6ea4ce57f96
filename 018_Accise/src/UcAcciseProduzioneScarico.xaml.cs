using Accise.VVModel;
using Controlli;
using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace Accise
{
    /// <summary>
    /// Interaction logic for UCAcciseProduzioneScarico.xaml
    /// </summary>
    public partial class UCAcciseProduzioneScarico : UserControl
    {
        AcciseVVM model = null;
        public UCAcciseProduzioneScarico(){}

        public UCAcciseProduzioneScarico(AcciseVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            // Registers this screen with the model; loading and creating here act on the same
            // production data as the production screen. It comes before the binding, which ticks
            // the tax-stamp box and so redraws this screen's grid.
            model.UCAPS = this;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {

        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Steps back through the model's screen list, so the screen that opened the unloading
            // is shown again.
            InfoPage.EsciPage(model.ListaUC);
        }

        private void btnCarica_Click(object sender, RoutedEventArgs e)
        {
            this.model.CaricaProduzione();
           
        }

        /// <summary>
        /// Runs on Checked and Unchecked: the model picks the documents for either state.
        /// </summary>
        private void CheckBox_Checked(object sender, RoutedEventArgs e)
        {
            this.model.ScaricoContrassegno();

        }

        /// <summary>
        /// Named without the usual control prefix; it is wired from the XAML as an event handler.
        /// </summary>
        private void CaricaLavorazione(object sender, RoutedEventArgs e)
        {
            this.model.CaricaLavorazione();

        }

        private void btnCrea_Click(object sender, RoutedEventArgs e)
        {
            this.model.CreaProduzione();
        }

    }
}
