/*
 * A screen bound to the shared IvaPeriodicaVVM, which it registers on as UCLILICI. Each button
 * click calls one model method: exit, update, print, recalculation and the telematic output. The
 * control holds no state of its own beyond the model reference, so all data lives in the
 * view-model.
 */
using System.Windows;
using System.Windows.Controls;
using IvaPeriodica.VVModel;

namespace IvaPeriodica
{
    /// <summary>
    /// Interaction logic for UCIvaPeriodicaLiquidazioniCI.xaml
    /// </summary>
    public partial class UCIvaPeriodicaLiquidazioniCI : UserControl
    {
        IvaPeriodicaVVM model = null;

        #region Costruttori
        public UCIvaPeriodicaLiquidazioniCI()
        {
        }
        /// <summary>
        /// Only this overload calls InitializeComponent and wires the model; the empty constructor
        /// leaves the control unbuilt.
        /// </summary>
        public UCIvaPeriodicaLiquidazioniCI(IvaPeriodicaVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            model.UCLILICI = this;
        }
        #endregion
        
        #region Gestione Eventi
        /// <summary>
        /// The load handler is empty, so no field gets focus and no value is defaulted when this
        /// screen opens.
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiorna();
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.StampaCI();
        }

        private void btnRicalcolo_Click(object sender, RoutedEventArgs e)
        {
            model.RicalcoloCI();
        }

        private void btnTelematico_Click(object sender, RoutedEventArgs e)
        {
            model.TelematicoCI();
        }
        #endregion
    }
}
