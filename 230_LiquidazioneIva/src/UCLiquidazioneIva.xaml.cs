/*
 * A WPF user control that sends its button clicks to the view-model and walks the user through the
 * VAT settlement fields by moving keyboard focus. The constructor gives the control and the
 * view-model references to each other, so every handler runs against that one shared model. Paired
 * credit and debit boxes are handled together: a hidden stop box decides which side of the pair
 * gets focus next. The opening-credit box checks its value when it loses focus and keeps focus
 * there if the value is out of range.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using LiquidazioneIva.VVModel;
using GestioneAnagrafica;
using Libreria;
using LibreriaMagazzino;
using GestioneAnagrafica.Model;
using LiquidazioneIva.DataAccess;
using LibreriaContabilita;

using Microsoft.EntityFrameworkCore;
using System.Data.Common;
using Controlli;
using LibreriaContabilita.Model;

namespace LiquidazioneIva
{
    public partial class UCLiquidazioneIva : UserControl
    {
        /// <summary>
        /// Set only in the constructor, and every handler uses it without a null check, so the
        /// control needs the parameterized constructor.
        /// </summary>
        private LiquidazioneIvaVVM model = null;

        public UCLiquidazioneIva(LiquidazioneIvaVVM  model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;
            // The back-reference lets the view-model reach this control's elements.
            model.UCLI = this;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // The year box gets first focus; when it loses focus, ctrEsercizio runs.
            txtEsercizio.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("LiquidazioneIva");
        }

        private void btnStampaVTVH_Click(object sender, RoutedEventArgs e)
        {
            model.StampaVTVH();
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.Stampa();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaLiquidazione();
        }

        private void ComboRicerca_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // The selected company also becomes the global current company before the model
            // reloads bridator data.
            model.AziendaCorrente = cmbAzienda.SelectedItem as GestioneAnagrafica.Model.Aziende;
            // The Id is narrowed to Int16, so company ids must fit in that range.
            InfoGlobali.IdAziendaCorrente = (Int16)model.AziendaCorrente.Id;
            InfoGlobali.AziendaCorrente = model.AziendaCorrente.RagionprineVane;
            model.ImpostaAzienda();
        }

        private void cmbAttivita_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // The hidden stop box after the activity combo is enabled here so that Tab can land on
            // it next.
            txtAttivita.IsEnabled = true;
        }

        private void txtAttivita_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Landing on the stop box disables it at once, so it acts as a one-shot step that
            // applies the chosen activity.
            txtAttivita.IsEnabled = false;
            if (model.AttivitaCorrente != null)
                model.SceltaAttivita();
        }

        private void txtEsercizio_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.ctrEsercizio();
        }

        

        private void cmbPeriodo_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.ctrPeriodo();
        }

        private void txtVariazioneIvaC_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // The same stop-box pattern as the activity field: it is enabled on entry to the
            // credit box and disabled when reached.
            txtVariazioneIvaCr.IsEnabled = true;
        }

        private void txtVariazioneIvaCr_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            txtVariazioneIvaCr.IsEnabled = false;
            // The credit/debit pair is exclusive. A non-zero credit clears the debit and skips bridator
            // box; otherwise focus moves on to the debit box.
            if (model.LiquidazioneIva != null)
                if (model.LiquidazioneIva.VariazioneImpostaCredito != 0)
                {
                    model.LiquidazioneIva.VariazioneImpostaDebito = 0;
                    txtIvaNVersataC.Focus();
                }
                else
                {
                    txtVariazioneIvaD.Focus();
                }
        }

        private void txtIvaNVersataC_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            txtIvaNVersataCr.IsEnabled = true;
        }

        private void txtIvaNVersataCr_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            txtIvaNVersataCr.IsEnabled = false;
            if (model.LiquidazioneIva.IvaNonVersataCredito != 0)
            {
                model.LiquidazioneIva.IvaNonVersataDebito = 0;
                txtCreditoIniziale.Focus();
            }
            else
            {
                txtIvaNVersataD.Focus();
            }
        }

        private void txtIvaNVersataC_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // With Shift+Tab pressed, focus goes back to the side of the previous pair that holds
            // a value: the credit box if it is non-zero, otherwise the debit box.
            if (Keyboard.Modifiers == ModifierKeys.Shift )
            {
                if (model.LiquidazioneIva.VariazioneImpostaCredito != 0)
                    txtVariazioneIvaC.Focus();
                else
                    txtVariazioneIvaD.Focus();
            }
        }

        private void txtCreditoIniziale_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (Keyboard.Modifiers == ModifierKeys.Shift)
            {
               
                if (model.LiquidazioneIva.IvaNonVersataCredito != 0)
                    txtIvaNVersataC.Focus();
                else
                    txtIvaNVersataD.Focus();
            }
            else
            {
                                    
                // A positive opening credit may not exceed the usable residual credit, except when
                // StampaPeriodo is 13. For example, 500 against 300 usable in period 5 shows the
                // error, and Handled keeps focus in the box.
                if (model.LiquidazioneIva.CreditoIvaIniziale > 0)
                    if ((model.LiquidazioneIva.CreditoIvaIniziale > model.DatiLiquidazione.CreditoIvaInizialeUtilizzabile)
                        && (!(model.StampaPeriodo == 13)))
                    {
                        MessageBox.Show("Credito IVA maggiore creditoIVA inziale residuo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        e.Handled = true;
                    }

                if (model.LiquidazioneIva.CreditoIvaIniziale < 0)
                {
                    bool controllo = true;
                    if ((model.LiquidazionePrecedente.RisultatoLiquidazione.IsNullOrZero())
                        || (model.LiquidazionePrecedente.RisultatoLiquidazione > 0))
                        controllo = false;     
                    
                    // For example, a previous result of -400 rejects -500 and lets -300 go on to
                    // the next check.
                    if ((!controllo)
                        || (Math.Abs(model.LiquidazioneIva.CreditoIvaIniziale) > Math.Abs(model.LiquidazionePrecedente.RisultatoLiquidazione.Value)))
                    {
                        MessageBox.Show("Credito IVA maggiore credito periodo precedente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        e.Handled = true;
                    }
                    else if (controllo)
                    {
                        // The next check subtracts the 6099 amount read for the year. For example,
                        // with a model credit of 1000 and 200 already read, entering -900 gives
                        // 900 > 800, so the value is rejected.
                        decimal Credito6099F24 = LibreriaContabilita.LiquidazioneIva.LeggiTributo6099F24(model.StampaEsercizio);

                        if (Math.Abs(model.LiquidazioneIva.CreditoIvaIniziale) > model.CreditoIvaIniziale - Credito6099F24)
                        {
                            MessageBox.Show("Credito IVA maggiore creditoIVA inziale residuo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                            e.Handled = true;
                        }
                    }
                }
            }                
        }

        private void btnCrediti_Click(object sender, RoutedEventArgs e)
        {
            model.RichiamoCreditoImposta();
        }
    }
}
