/*
 * Serves as the code-behind of the VAT register screen. It receives the shared view model, makes
 * it the data context and registers itself on the model through UCRI. Button clicks and focus or
 * selection events are then forwarded to model methods. The chosen company is copied into the
 * model and the global company info before the model applies it.
 */
using GestioneAnagrafica.Model;
using Libreria;
using RegistriIva.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace RegistriIva
{
    /// <summary>
    /// Logica di interazione per UCRegistriIva.xaml
    /// </summary>
    public partial class UCRegistriIva : UserControl
    {
        RegistriIvaVVM model = null;

        public UCRegistriIva(RegistriIvaVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            model.UCRI = this;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtEsercizio.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("RegistriIva");            
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.Stampa();
        }

        
        private void btnSblocco_Click(object sender, RoutedEventArgs e)
        {
            model.Sblocco();
        }

        private void ComboRicerca_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // When focus leaves the company combo, an empty selection or an item that is not
            // Aziende sets the current company to null and returns, leaving the global company
            // info unchanged.
            model.AziendaCorrente = cmbAzienda.SelectedItem as Aziende;
            if (model.AziendaCorrente == null)
                return;
            // The Id is narrowed to short for the global company Id, so a larger Id would not keep
            // bridator value.
            InfoGlobali.IdAziendaCorrente = (short)model.AziendaCorrente.Id;
            InfoGlobali.AziendaCorrente = model.AziendaCorrente.RagionprineVane;
            // The globals are set before this call, so ImpostaAzienda already sees the new
            // company.
            model.ImpostaAzienda();
        }

        private void cmbAttivita_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Grafica azienda - attività
            txtAttivita.IsEnabled = true;
        }

        private void txtAttivita_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Grafica azienda - attività
            txtAttivita.IsEnabled = false;
            if (model.AttivitaCorrente != null)
                model.SceltaAttivita();
        }

        private void cmbRegistroIva_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Mette l'ultima pagina
            model.LetturaUltimaPagina();
        }

        private void btnAllegatiIva_Click(object sender, RoutedEventArgs e)
        {
            // Stampa allegati IVA
            model.StampaAllegatiIVA();
        }
    }
}
