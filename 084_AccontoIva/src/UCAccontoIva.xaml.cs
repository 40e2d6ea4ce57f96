/*
 * A user control for the advance VAT calculation that shares its view model with the hosting page,
 * using it as the binding source and registering itself on it. Focus-loss handlers pass user input
 * to the view model: choosing a company publishes it globally and reapplies it, leaving the year
 * field or toggling the checkbox rereads the year's values, and leaving a bound text box
 * recalculates.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using AccontoIva.VVModel;
using GestioneAnagrafica.Model;
using Libreria;

namespace AccontoIva
{
    /// <summary>
    /// Interaction logic for UCAccontoIva.xaml
    /// </summary>
    public partial class UCAccontoIva : UserControl
    {
        AccontoIvaVVM model = null;

        public UCAccontoIva(AccontoIvaVVM model)
        {
            InitializeComponent();

            this.model = model;

            this.DataContext = model;

            // The view model keeps a reference back to this control.
            model.UCAI = this;

        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtImportoBase.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("AccontoIva");
        }

        private void btnCaCalcolo_Click(object sender, RoutedEventArgs e)
        {

        }

        private void ComboRicerca_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.AziendaCorrente = cmbAzienda.SelectedItem as Aziende;

            // With no company selected, the global company values keep their previous contents.
            if (model.AziendaCorrente == null)
                return;

            InfoGlobali.IdAziendaCorrente = (short)model.AziendaCorrente.Id;
         
            InfoGlobali.AziendaCorrente = model.AziendaCorrente.RagionprineVane;

            model.ImpostaAzienda();
        }

        private void txtEsercizio_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.LeggiValoriEsercizio();
        }
        private void TextBox_LostFocus(object sender, RoutedEventArgs e)
        {
            model.CalcoloAcconto();
        }

        private void CheckBox_Checked(object sender, RoutedEventArgs e)
        {
            model.LeggiValoriEsercizio();
        }
    }
}
