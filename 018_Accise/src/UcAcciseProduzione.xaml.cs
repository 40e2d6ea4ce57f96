/*
 * Code-behind for the production screen, which sends load, update, delete, date-change and unload
 * clicks to the shared AcciseVVM. The calendar button opens a modal dialog. That dialog receives
 * the same model and the current production date.
 */
using Accise.VVModel;
using Controlli;
using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace Accise
{
    /// <summary>
    /// Interaction logic for UCAcciseProduzione.xaml
    /// </summary>
    public partial class UCAcciseProduzione : UserControl
    {
        AcciseVVM model = null;
        public UCAcciseProduzione(){}

        public UCAcciseProduzione(AcciseVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
            // Lets the model reach this screen's controls; a newer instance replaces this one.
            model.UCAP = this;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {

        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("Accise");
        }

        
        private void btnCarica_Click(object sender, RoutedEventArgs e)
        {
            this.model.CaricaProduzione();

        }
        
        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            this.model.AggiornaProduzione();
            
        }
        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            this.model.CancellaProduzione();
            
        }

        /// <summary>
        /// The date change is done entirely by the model.
        /// </summary>
        private void btnCambio_Click(object sender, RoutedEventArgs e)
        {
            this.model.CambioDataProduzione();
        }

        private void btnCalendario_Click(object sender, RoutedEventArgs e)
        {
            // The dialog is built on the same model instance as this screen.
            WPFAcciseCalendario c = new WPFAcciseCalendario(model);
            // Set before ShowDialog so the calendar opens at the model's current production date.
            c.DataPartenza = model.ProduzioneData;
            // Modal: this handler does not return until the calendar is closed.
            c.ShowDialog();
        }

        private void btnScarico_Click(object sender, RoutedEventArgs e)
        {
            // Starts the unload step from the production data held in the model.
            this.model.ScaricoProduzione();
        }
    }
}
