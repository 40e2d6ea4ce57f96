/*
 * Code-behind for the main print panel: it uses the shared view model as its data context,
 * registers itself on it, and forwards button clicks and focus changes to model methods. The
 * chosen company is copied into the global settings before the model applies it. Leaving the site
 * field is blocked while the model's check fails.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Controlli;
using GestioneAnagrafica.Model;
using LibreriaContabilita;
using Libreria;
using StampaPrimaNota.VVModel;

namespace StampaPrimaNota
{
    /// <summary>
    /// Logica di interazione per ucStampaPrimaNota.xaml
    /// </summary>
    public partial class UCStampaPrimaNota : UserControl
    {
        StampaPrimaNotaVVM model = null;
        public UCStampaPrimaNota(StampaPrimaNotaVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // The model keeps this control under UCSPN, as the other panels register under their
            // own properties.
            model.UCSPN = this;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            btnAlpha.Visibility = Visibility.Hidden;
            // The Alpha button shows only in debug mode or when the licence code is "121";
            // otherwise Hidden keeps its layout space but not its visibility.
            if (InfoGlobali.ModalitaDebug || InfoGlobali.LicenzaUso == "121")
                btnAlpha.Visibility = Visibility.Visible;
            txtEsercizio.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("StampaPrimaNota");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.Stampa();
        }

        private void btnAlpha_Click(object sender, RoutedEventArgs e)
            {
            model.Alpha();
            }

        private void ComboRicerca_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.AziendaCorrente = cmbAzienda.SelectedItem as Aziende;
            // Needs a selected Aziende item; its id is narrowed to short for the global setting.
            InfoGlobali.IdAziendaCorrente = (short)model.AziendaCorrente.Id;
            InfoGlobali.AziendaCorrente = model.AziendaCorrente.RagionprineVane;
            model.ImpostaAzienda();
        }

        private void cmbAttivita_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            txtAttivita.IsEnabled = true;
        }

        private void txtAttivita_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // The text box is enabled when the activity combo gets focus and disables itself as
            // soon as it gets focus; the chosen activity is applied only if one is set.
            txtAttivita.IsEnabled = false;
            if (model.AttivitaCorrente != null)
                model.SceltaAttivita();
        }

        private void txtEsercizio_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
            {
            if (Keyboard.Modifiers == ModifierKeys.Shift)
                {
                }
            }

        private void cmbTipoConto_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.CtrTipoConto();
        }

        private void cmbCantiere_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
            {
            if (Keyboard.Modifiers == ModifierKeys.Shift) //se SHIFT + TAB si potrebbe passare dalla commessa!
                return;

            // Setting Handled cancels the focus loss, so focus stays on the site field until
            // ctrCantiere accepts the job and site pair.
            if (!model.ctrCantiere(model.StampaIdAppaltoCommessa,  model.StampaIdCantiere))
                e.Handled = true;
            }
        }
    }
