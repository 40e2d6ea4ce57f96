/*
 * Code-behind for the coefficients page, which shares one VociAmmortamentoVVM instance with the
 * other pages. The constructor that takes a model binds to it and registers itself as
 * model.UCVAGC. Selecting a row, pressing Enter on it or double-clicking it all go through
 * LeggiCoefficiente, which sets model.CoefficienteCorrente. The exit button leaves through
 * EsciPageCoefficiente.
 */
using LibreriaContabilita;
using System.Runtime.CompilerServices;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Controlli;
using VociAmmortamento.Model;
using VociAmmortamento.VVModel;
using Libreria;

namespace VociAmmortamento
{
    /// <summary>
    /// Interaction logic for UCVociAmmortamentoGestioneCoefficienti.xaml
    /// 
    /// </summary>


    public partial class UCVociAmmortamentoGestioneCoefficienti : UserControl
    {
        /// <summary>
        /// Set only by the constructor that takes a model; it stays null otherwise.
        /// </summary>
        private VociAmmortamentoVVM model = null;

        /// <summary>
        /// Leaves model null and does not call InitializeComponent, so an instance built this way
        /// has no XAML content and no event wiring.
        /// </summary>
        public UCVociAmmortamentoGestioneCoefficienti()
        {
        }

        public UCVociAmmortamentoGestioneCoefficienti(VociAmmortamentoVVM model)
        {
            InitializeComponent();

            this.model = model;

            DataContext = model;

            // Registers this control with the view model as UCVAGC.
            model.UCVAGC = this;
        }


        #region ROUTED EVENT PAGINA

        // **************************************************** 
        // INIZIO LETTURA DATI
        // **************************************************** 
        // TIPO: routed
        // DESCRIZIONE: apertura pagina
        // **************************************************** 
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
        }
        // **************************************************** 
        // FINE LETTURA DATI
        // **************************************************** 



        // **************************************************** 
        // INIZIO esci
        // **************************************************** 
        // TIPO: routed
        // DESCRIZIONE: click pulsante esci
        // **************************************************** 
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Leaving the page is handled by the view model rather than by this control.
            model.EsciPageCoefficiente();
        }
        #endregion


        #region MODIFICA OGGETTO CORRENTE

        // **************************************************** 
        // INIZIO MODIFICA L'OGGETTO CORRENTE
        // **************************************************** 
        private void lstCoeff_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // Double-click passes the selection without a null check, so CoefficienteCorrente
            // becomes null if nothing is selected or the item is not a Cespiticoefficienti.
            LeggiCoefficiente(lstCoeff.SelectedItem as Cespiticoefficienti);
        }

        private void lstCoeff_KeyDown(object sender, KeyEventArgs e)
        {
            // Only Enter acts; other keys pass through and e.Handled is left unset.
            if (e.Key == Key.Enter)
            {
                if (lstCoeff.SelectedItem == null) return;

                LeggiCoefficiente(lstCoeff.SelectedItem as Cespiticoefficienti);
            }
        }
        private void lstCoeff_SelectionChanged(object sender, System.Windows.Controls.SelectionChangedEventArgs e)
        {
            // SelectionChanged also fires when the selection is cleared; this check keeps the
            // current coefficient in that case.
            if (lstCoeff.SelectedItem == null) return;

            LeggiCoefficiente(lstCoeff.SelectedItem as Cespiticoefficienti);
        }

        private void LeggiCoefficiente(Cespiticoefficienti coefficiente)
        {
            // The single place that sets the current coefficient, shared by all three input paths.
            model.CoefficienteCorrente = coefficiente;
        }
        #endregion
    }

}
