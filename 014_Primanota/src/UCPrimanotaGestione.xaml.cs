using System;
using System.Linq;
using System.Windows;
using System.Windows.Input;
using Controlli;
using GestioneAnagrafica.Model;
using LibreriaContabilita.Model;
using LibreriaMagazzino.DocumentiCOM;
using Microsoft.EntityFrameworkCore;
using Primanota.Model;
using Primanota.VVModel;
using static Libreria.GestioneTabelle;

namespace Primanota
{
    /// <summary>
    /// Logica di interazione per UCPrimanotaGestione.xaml
    /// </summary>
    public partial class UCPrimanotaGestione : System.Windows.Controls.UserControl
    {
        #region DICHIARAZIONI
        private System.Windows.Controls.ContextMenu popupcontouc;
        PrimanotaVVM model = null;
        public int idfe = 0;
        #endregion

        #region COSTRUTTORE
        /// <summary>
        /// Costruttore della classe
        /// </summary> 
        public UCPrimanotaGestione()
        {
        }

        public UCPrimanotaGestione(PrimanotaVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = this.model;
            model.UCPNG = this;

            this.popupcontouc = model.PopupContoCodice;
            cmbContoSottoconto.ContextMenu = popupcontouc;
            popupcontouc.Opened += popupconto_Opened;
            popupcontouc.Closed += popupconto_Closed;
            cmbContoClifor.ContextMenu = popupcontouc;
            popupcontouc.Opened += popupconto_Opened;
            popupcontouc.Closed += popupconto_Closed;
            
            model.UCDocumento(false, "G");
        }

        #endregion

        #region EVENTI

        /// <summary>
        /// Distrugge le voci del popup conto quando viene chiuso
        /// </summary> 
        private void popupconto_Closed(object sender, RoutedEventArgs e)
        {
            popupcontouc.Items.Clear();
            model.MostraPopupContoCodice = false;
        }

        /// <summary>
        /// Aggiunge le voci al popup conto quando lo apro
        /// </summary> 
        private void popupconto_Opened(object sender, RoutedEventArgs e)
        {
            model.MostraPopupContoCodice = true;
            popupcontouc = model.CreaPopupConto(false);
            cmbContoSottoconto.ContextMenu = popupcontouc;
        }

        /// <summary>
        /// Esegue l'evento click su btnEsci
        /// </summary>  
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.Esci();
        }

        /// <summary>
        /// Esegue l'evento click su btnCancella
        /// </summary> 
        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.Cancella();
        }

        /// <summary>
        /// Esegue l'evento click su btnPrecedente
        /// </summary> 
        private void btnPrecedente_Click(object sender, RoutedEventArgs e)
        {
            model.PrecedentePN();
        }

        /// <summary>
        /// Esegue l'evento click su btnSuccessiva
        /// </summary> 
        private void btnSuccessiva_Click(object sender, RoutedEventArgs e)
        {
            model.SuccessivaPN();
        }

        /// <summary>
        /// Richiamo il pannello specifico
        /// </summary> 
        private void btntaCertificazioni_Click(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            RichiamoPannello((int)PrimanotaVVM.TipoPannello.Certificazioni);
        }
        /// <summary>
        /// Richiamo il pannello specifico
        /// </summary> 
        private void btntaIva_Click(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            RichiamoPannello((int)PrimanotaVVM.TipoPannello.Iva);
        }
        /// <summary>
        /// Richiamo il pannello specifico
        /// </summary> 
        private void btntaCespitiAC_Click(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            RichiamoPannello((int)PrimanotaVVM.TipoPannello.CespitiAC);
        }

        /// <summary>
        /// Richiamo il pannello specifico
        /// </summary> 
        private void btntaCespitiMV_Click(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            RichiamoPannello((int)PrimanotaVVM.TipoPannello.CespitiMV);
        }

        /// <summary>
        /// Richiamo il pannello specifico
        /// </summary> 
        private void btntaCespitiVE_Click(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            RichiamoPannello((int)PrimanotaVVM.TipoPannello.CespitiVE);
        }

        /// <summary>
        /// Richiamo il pannello specifico
        /// </summary> 
        private void btntaConti_Click(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            RichiamoPannello((int)PrimanotaVVM.TipoPannello.Conti);
        }

        /// <summary>
        /// Richiamo il pannello specifico
        /// </summary> 
        private void btntaScadenze_Click(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            RichiamoPannello((int)PrimanotaVVM.TipoPannello.Scadenze);
        }

        /// <summary>
        /// Richiamo il pannello specifico
        /// </summary> 
        private void btntaFE_Click(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            RichiamoPannello((int)PrimanotaVVM.TipoPannello.FE);
        }

        /// <summary>
        /// Richiamo il pannello specifico
        /// </summary> 
        private void btntaIndicatori_Click(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            RichiamoPannello((int)PrimanotaVVM.TipoPannello.Indicatori);
        }

        /// <summary>
        /// Attiva il pannello richiesto se la registrazione e la causale sono presenti
        /// </summary> 
        private void RichiamoPannello(int pannello)
        {
            if (model.PNCorrente != null && model.CausaleCorrente != null && model.swPannello)
                model.GestionePannello(pannello);
        }

        /// <summary>
        /// Esegue l'evento di inizio inserimento del campo
        /// </summary> 
        private void txtEsercizio_GotKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            model.AnnoPrecedente = model.PNCorrente.Esercizio;
        }
        
        /// <summary>
        /// Verifico il campo esercizio e gestisce l'evento di lost focus 
        /// </summary> 
        private void txtEsercizio_PreviewLostKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            if (!model.CtrEsercizio(model.PNCorrente.Esercizio, "G", ""))
            {
                e.Handled = true;
            }
            else
            {
                //Ho forzato l'anno della data in relazione all'esercizio forzato
                model.ImpostaAnnoData("R");
            }
        }

        /// <summary>
        /// Controllo la data di registrazione
        /// </summary>
        private void txtDataRegistrazione_PreviewLostKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            if (Keyboard.Modifiers == ModifierKeys.Shift)
                return;

            if (txtDataRegistrazione.Text == null)
            {
                e.Handled = true;
            }
            else
            {
                if (!model.ctrDataRegistrazione())
                {
                    e.Handled = true;
                }
                else
                {
                    //Ho forzato l'anno della data in relazione all'esercizio forzato
                    model.ImpostaAnnoData("R");
                }
            }
        }

        /// <summary>
        /// Evento click tasto dx sul numero di prima nota
        /// </summary>
        private void TextBox_MouseRightButtonDown(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            model.CambioNumeroPrimaNota();
        }

        /// <summary>
        /// Esegue l'evento di inizio inserimento del campo causale
        /// </summary> 
        private void cmbCausale_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            txtCausale.IsEnabled = true;
        }

        /// <summary>
        /// Controlla la causale
        /// </summary>
        private void txtCausale_GotKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            txtCausale.IsEnabled = false;

            if (Keyboard.Modifiers == ModifierKeys.Shift)
                return;
            if (model.PNCorrente != null)
            {
                model.swCausale = false;
                if (!model.ctrCausale())
                    cmbCausale.Focus();
                else
                {
                    model.FocusCausale();
                    model.swCausale = true;
                }
            }
        }

        private void cmbContropartitaClifor_GotFocus(object sender, RoutedEventArgs e)
        {
            txtClifor.IsEnabled = true;
        }

        /// <summary>
        /// Controlla il clifor
        /// </summary>
        private void txtClifor_GotFocus(object sender, RoutedEventArgs e)
        {
            txtClifor.IsEnabled = false;

            if (Keyboard.Modifiers == ModifierKeys.Shift)
                return;

            if (model.PNCorrente == null)
                return;

            if (model.ItemCliforPN == null)
                cmbContropartitaClifor.Focus();
            else
            {
                if (model.PNCorrente.Contropartita != model.ItemCliforPN.Id)
                    model.PNCorrente.CodicePagamento = string.Empty;

                model.TipoContropartitaPrecedente = model.PNCorrente.TipoContropartita;
                model.ContropartitaPrecedente = model.ItemCliforPN.Id;
                model.PNCorrente.Contropartita = model.ItemCliforPN.Id;

                if (model.ItemCliforPN.PartitaIva == null)
                    model.ItemCliforPN.PartitaIva = string.Empty;

                if (!model.ctrClifor())
                    cmbContropartitaClifor.Focus();
                else
                {
                    model.UCPNG.txtDataDocumento.Focus();
                }
            }
        }

        /// <summary>
        /// richiama l'inserimento nuovo Cliente/Fornitore da PN
        /// </summary>
        private void cmbContropartitaClifor_AggiungiClickedEvent(object sender, EventArgs e)
        {
            if (model.AggiungiClifor())
            {
                cmbContropartitaClifor.ItemsSource = model.ListaClientiFornitori;
                model.PNCorrente.Contropartita = model.CliforAggiunto;
                model.ctrClifor();
                model.TipoContropartitaPrecedente = model.PNCorrente.TipoContropartita;
                model.ContropartitaPrecedente = model.PNCorrente.Contropartita;
                model.ItemCliforPN = model.ListaClientiFornitori.First(x => x.Id == model.CliforAggiunto);
                model.UCPNG.cmbContropartitaClifor.SelectedItem = model.ItemCliforPN;

                if (model.ItemCliforPN.PartitaIva == null)
                    model.ItemCliforPN.PartitaIva = string.Empty;

                if (Libreria.InfoGlobali.TipoRicercaAnagrafica == "F" && string.IsNullOrEmpty(model.ItemCliforPN.CodiceFiscale) ||
                    Libreria.InfoGlobali.TipoRicercaAnagrafica == "P" && string.IsNullOrEmpty(model.ItemCliforPN.PartitaIva))
                {
                    cmbContropartitaClifor.SearchMemberPath = "Codice";
                    cmbContropartitaClifor.SearchValuePath = "Codice";
                }
                cmbContropartitaClifor.Focus();
            }
        }

        /// <summary>
        /// Controlla il sottoconto
        /// </summary>
        private void cmbContropartitaConto_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (Keyboard.Modifiers == ModifierKeys.Shift)
                return;
            int id = 0;
            if (cmbContropartitaConto.SelectedItem != null)
                id = (cmbContropartitaConto.SelectedItem as Pianoconti).Id;
            model.PNCorrente.Contropartita = id;
            if (!model.ctrSottoconto())
                e.Handled = true;
        }

        private void txtDataDocumento_PreviewLostKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            if (Keyboard.Modifiers == ModifierKeys.Shift)
                return;
            if (model.swCausale)
            {
                if (!model.ctrDataDocumento())
                    e.Handled = true;
                //Ho forzato l'anno della data in relazione all'esercizio forzato
                model.ImpostaAnnoData("D");
                //Se non devo dichiarare nulla per la fattura estera, forzo la data al mese successivo
                model.ImpostaDataFeEstero();
            }
            model.swCausale = true;
        }

        /// <summary>
        /// Esegue l'evento di inizio inserimento del campo numero documento
        /// </summary> 
        private void txtNumeroDocumento_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            txtFocusNumeroDocumento.IsEnabled = true;
        }

        /// <summary>
        /// Esegue il codice relativo all'evento di accesso al campo numero documento
        /// </summary> 
        private void txtFocusNumeroDocumento_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            txtFocusNumeroDocumento.IsEnabled = false;

            if (Keyboard.Modifiers == ModifierKeys.Shift)
                return;
            if (model.swCausale)
            {
                if (!model.ctrNumeroDocumento())
                    txtNumeroDocumento.Focus();
            }
        }

        /// <summary>
        /// Esegue l'evento di inizio inserimento del campo totale registrazione
        /// </summary> 
        private void txtTotaleRegistrazione_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            txtFocusTotasleRegistrazione.IsEnabled = true;
        }

        /// <summary>
        /// Esegue il codice relativo all'evento di accesso al campo totale registrazione
        /// </summary> 
        private void txtFocusTotasleRegistrazione_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            txtFocusTotasleRegistrazione.IsEnabled = false;

            if (Keyboard.Modifiers == ModifierKeys.Shift)
                return;

            if (!model.ctrTotaleregistrazione())
            {
                txtTotaleRegistrazione.Focus();
            }
            else
            {
                model.CalcoloTotaliIvaPN(0, 0);
                model.FocusTotaleRegistrazione();
            }
        }

        /// <summary>
        /// Controlla il campo numero protocollo
        /// </summary>
        private void txtProtocollo_PreviewLostKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            if (Keyboard.Modifiers == ModifierKeys.Shift)
                return;

            if (!model.ctrProtocollo())
                e.Handled = true;
        }

        private void txtProcolloBis_PreviewLostKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            if (Keyboard.Modifiers == ModifierKeys.Shift)
                return;

            if (!model.ctrProtocollo())
                e.Handled = true;
        }

        private void txtDataCompetenza_GotKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            model.CreaDataCompetenza();
        }

        private void txtDataCompetenza_PreviewLostKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            if (Keyboard.Modifiers == ModifierKeys.Shift)
                return;

            if (!model.ctrDatacompetenza())
                e.Handled = true;
        }

        /// <summary>
        /// Esegue l'evento di inizio inserimento del campo tipo pagamento
        /// </summary>  
        private void cmbTippag_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            txtTippag.IsEnabled = true;
        }

        /// <summary>
        /// Gestione quando entro nella textbox tipo pagamento
        /// </summary>
        private void txtTippag_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (Keyboard.Modifiers == ModifierKeys.Shift)
                return;

            txtTippag.IsEnabled = false;
            model.ctrCriterioCassa();
            if (model.swCriterioCassa)
            {
                txtDataIncPag.Focus();
            }
            else
            {
                if (model.swCentroCosto)
                    cmbCommessa.Focus();
                else
                    txtDescrizioneAggiuntiva.Focus();
            }
        }

        /// <summary>
        /// Controlla il campo cantiere
        /// </summary>
        private void cmbCantiere_PreviewLostKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            if (Keyboard.Modifiers == ModifierKeys.Shift)
                return;

            if (model.PNCorrente == null)
                return;
                        
            if (!model.ctrCantiere(model.PNCorrente.IdAppaltoCommessa, model.PNCorrente.IdCantiere, "T"))
                e.Handled = true;
        }

        /// <summary>
        /// Controlla il campo descrizione aggiuntiva
        /// </summary>
        private void txtDescrizioneAggiuntiva_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.swCausale)
            {
                txtFocusDescrizione.IsEnabled = true;
                model.DescrizioneAggiuntiva();
            }
        }

        /// <summary>
        /// Esegue il codice relativo all'evento di perdita del focus dal campo descrizione aggiuntiva
        /// </summary>
        private void txtDescrizioneAggiuntiva_LostKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            if (Keyboard.Modifiers == ModifierKeys.Shift)
                return;

            model.ctrDescrizioneAggiuntivaRigo();
            
        }

        /// <summary>
        /// Esegue il codice relativo all'evento di accesso al campo testo
        /// </summary>
        private void txtFocusDescrizione_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (txtFocusDescrizione.IsEnabled == true)
            {
                txtFocusDescrizione.IsEnabled = false;
                model.FocusDescrizione();
            }
        }

        /// <summary>
        /// Richiamo inserimento XML FE
        /// </summary>
        private void btnXml_Click(object sender, RoutedEventArgs e)
        {
            model.CaricaXmlFE();
        }

        /// <summary>
        /// Richiamo il pannello Documenti
        /// </summary>
        private void btnDocumenti_Click(object sender, RoutedEventArgs e)
        {
            model.RichiamoDocumenti();
        }

        /// <summary>
        /// Richiamo il calendario
        /// </summary>
        private void btnCalendario_Click(object sender, RoutedEventArgs e)
        {
            //ALLESTIMENTO CALENDARIO
            WPFPrimanotaCalendario wPFPrimanotaCalendario = new WPFPrimanotaCalendario(model);
            wPFPrimanotaCalendario.DataPartenza = model.PNCorrente.DataRegistrazione;
            wPFPrimanotaCalendario.ShowDialog();
        }

        /// <summary>
        /// Esegue l'evento di aggiungi certificazione
        /// </summary>
        private void btnAggiornaCertificazioni_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaCertificazione();
        }

        /// <summary>
        /// Esegue l'evento di cancella certificazione
        /// </summary>
        private void btnCancellaCertificazioni_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaCertificazione();
        }

        /// <summary>
        /// Esegue l'evento di click sul bottone Iva Nuovo
        /// </summary>
        private void btnNuovoIva_Click(object sender, RoutedEventArgs e)
        {
            model.NuovoIva();

        }

        /// <summary>
        /// Esegue l'evento di click sul bottone Iva Cancella
        /// </summary>
        private void btnCancellaIva_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaIva();
        }

        /// <summary>
        /// Esegue l'evento di click sul bottone Iva Ricalcola
        /// </summary>
        private void btnRicalcoloIva_Click(object sender, RoutedEventArgs e)
        {
            model.RicalcoloIva();
        }

        private void lstIva_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            model.ModificaIva(lstIva.SelectedItem);
        }

        /// <summary>
        /// Esegue l'evento di inizio inserimento del campo aliquota
        /// </summary>
        private void cboCodiceiva_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.NumeroTabControl == PrimanotaVVM.TipoPannello.Iva)
            {
                txtCodiva.IsEnabled = true;
            }
        }

        /// <summary>
        /// Esegue il codice relativo all'evento di accesso al campo descrizione aliquota iva
        /// </summary>
        private void txtCodiva_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.NumeroTabControl == PrimanotaVVM.TipoPannello.Iva)
            {
                txtCodiva.IsEnabled = false;

                if (Keyboard.Modifiers == ModifierKeys.Shift)
                    return;
                if (!model.ctrIva())
                    cboCodiceiva.Focus();
                else
                    model.ImpostaImponibile();
            }
        }

        /// <summary>
        /// Esegue l'evento di accesso al campo imponibile
        /// </summary>
        private void txtImponibile_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.NumeroTabControl == PrimanotaVVM.TipoPannello.Iva)
            {
                if (Keyboard.Modifiers == ModifierKeys.Shift)
                    return;

                model.CtrImponibile();
            }
        }

        /// <summary>
        /// Esegue l'evento di inizio inserimento del campo testo
        /// </summary>
        private void txtIndIva_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.NumeroTabControl == PrimanotaVVM.TipoPannello.Iva)
            {
                txtFocusIndIva.IsEnabled = true;
            }
        }

        /// <summary>
        /// Esegue il codice relativo all'evento di perdita del focus dal campo ind. iva
        /// </summary>
        private void txtIndIva_LostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
        }

        /// <summary>
        /// Esegue l'evento di accesso al campo indetraibilita iva
        /// </summary>
        private void txtFocusIndIva_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.NumeroTabControl == PrimanotaVVM.TipoPannello.Iva)
            {
                txtFocusIndIva.IsEnabled = false;
                model.ctrIntebtraibilitaIva();
            }
        }

        private void txtIndCos_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.NumeroTabControl == PrimanotaVVM.TipoPannello.Iva)
            {
                //Imposto l'indetraibilità in base al tipo soggetto selezionano con f4
                model.ImpostaIndetraibilitaCosto();
            }
        }

        /// <summary>
        /// Esegue l'evento di perdita del focus dal campo indetraibilita costo
        /// </summary>
        private void txtIndCos_LostFocus(object sender, RoutedEventArgs e)
        {
            if (model.NumeroTabControl == PrimanotaVVM.TipoPannello.Iva)
            {
                if (Keyboard.Modifiers == ModifierKeys.Shift)
                    return;

                if (Libreria.FunzioniNumeriche.IsNullOrZero(model.IvaCorrente.Imponibile) && Libreria.FunzioniNumeriche.IsNullOrZero(model.IvaCorrente.Imposta))
                    txtImponibile.Focus();
                else
                    model.SalvaIva();
            }
        }
        /// <summary>
        /// Esegue l'evento di fine cespiti AC
        /// </summary>
        private void btnFineCespitiAC_Click(object sender, RoutedEventArgs e)
        {
            model.FineCespitiAC();
        }

        /// <summary>
        /// Esegue l'evento di aggiungi cespite AC
        /// </summary>
        private void btnNuovoCespitiAC_Click(object sender, RoutedEventArgs e)
        {
            model.NuovoCespite();

        }

        /// <summary>
        /// Esegue l'evento di cancella movimento AC
        /// </summary>
        private void btnCancellaCespitiAC_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaCespitiAC();
        }

        /// <summary>
        /// Esegue l'evento di aggiorna movimento AC
        /// </summary>
        private void btnAggiornaCespitiAC_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaCespitiAC();
        }

        /// <summary>
        /// Esegue il codice relativo all'evento di perdita del focus dal campo cespiteVoce (da problemi su blur 
        /// mi dava delle intermittenze quindi ho fatto separato con ripetizione)
        /// </summary>
        private void cmbVoceCespitiA_LostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.NumeroTabControl != PrimanotaVVM.TipoPannello.CespitiAC)
                return;

            if (cmbVoce.SelectedItem != null)
                model.CespiteCorrente.IdVoce = ((Cespitigruppi)cmbVoce.SelectedItem).IdVoce.Value;

            model.LeggiCoefficienteCespite();
        }

        /// <summary>
        /// Esegue il codice relativo all'evento di perdita del focus dal campo cespiteVoce (da problemi su blur 
        /// mi dava delle intermittenze quindi ho fatto separato con ripetizione)
        /// </summary>
        private void cmbVoceCespitiAC_LostFocus(object sender, RoutedEventArgs e)
        {
            if (model.NumeroTabControl != PrimanotaVVM.TipoPannello.CespitiAC)
                return;

            model.LeggiCoefficienteCespite();
        }

        /// <summary>
        /// Esegue il codice relativo all'evento di perdita del focus dal campo ImportoCespite
        /// </summary>
        private void txtImportoCespitiAC_LostFocus(object sender, RoutedEventArgs e)
        {
            if (model.NumeroTabControl != PrimanotaVVM.TipoPannello.CespitiAC)
                return;

            if (!model.ctrImportoCespite())
                txtImporto.Focus();
        }

        /// <summary>
        /// Esegue il codice relativo all'evento di perdita del focus dal campo cantiere
        /// </summary>
        private void cmbCantiereCespitiAC_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.NumeroTabControl != PrimanotaVVM.TipoPannello.CespitiAC)
                return;
            if (Keyboard.Modifiers == ModifierKeys.Shift)
                return;

            if (model.CespiteCorrente == null)
                return;

            if (!model.ctrCantiereCespite(model.CespiteCorrente.IdCommessa, model.CespiteCorrente.IdCantiere))
                e.Handled = true;
        }

        /// <summary>
        /// Esegue l'evento di doppio click sulla grid movimenti cespiti AC
        /// </summary>
        private void lstCespitiCespitiAC_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            if (model.NumeroTabControl != PrimanotaVVM.TipoPannello.CespitiAC)
                return;

            model.ModificaCespite(lstCespiti.SelectedItem);
        }

        /// <summary>
        /// Esegue l'evento di aggiungi movimento MV
        /// </summary>
        private void btnNuovoCespiteMV_Click(object sender, RoutedEventArgs e)
        {
            model.NuovoCespiteMV();
        }

        /// <summary>
        /// Esegue l'evento di aggiorna movimento MV
        /// </summary>
        private void btnAggiornaCespiteMV_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaCespitiMV();
        }

        /// <summary>
        /// Esegue l'evento di cancella movimento MV
        /// </summary>
        private void btnCancellaCespiteMV_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaCespitiMV();
        }

        /// <summary>
        /// Esegue l'evento di fine movimenti MV
        /// </summary>
        private void btnFineCespiteMV_Click(object sender, RoutedEventArgs e)
        {
            model.FineCespitiMV();
        }

        /// <summary>
        /// Esegue l'evento di modifica sul campo cespiteMV movimento
        /// </summary>
        private void cboTipoMovimentoCespiteMV_SelectionChanged(object sender, System.Windows.Controls.SelectionChangedEventArgs e)
        {
            if (model.NumeroTabControl != PrimanotaVVM.TipoPannello.CespitiMV)
                return;

            model.ctrMovimento();
        }

        /// <summary>
        /// Esegue il codice relativo all'evento di leaveFocus dal campo codice 
        /// </summary>
        private void cboTipoMovimentoCespiteMV_LostFocus(object sender, RoutedEventArgs e)
        {
            if (model.NumeroTabControl != PrimanotaVVM.TipoPannello.CespitiMV)
                return;

            model.DescrizioneMovimento();
        }

        /// <summary>
        /// Esegue il codice relativo all'evento di perdita del focus dal campo ImportoCespite movimento
        /// </summary>
        private void txtImportoCespiteMV_LostFocus(object sender, RoutedEventArgs e)
        {
            if (model.NumeroTabControl != PrimanotaVVM.TipoPannello.CespitiMV)
                return;

            if (!model.ctrImportoCespiteMV())
                txtImporto.Focus();
        }

        /// <summary>
        /// Esegue l'evento di doppio click sulla grid movimenti cespiti MV
        /// </summary>
        private void lstCespitiMV_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            if (model.NumeroTabControl != PrimanotaVVM.TipoPannello.CespitiMV)
                return;

            model.ModificaCespiteMovimenti(lstCespitiMV.SelectedItem);
        }

        /// <summary>
        /// Esegue l'evento di aggiungi movimento VE
        /// </summary>
        private void btnNuovoCespitiVE_Click(object sender, RoutedEventArgs e)
        {
            model.NuovoCespiteVE();
        }

        /// <summary>
        /// Esegue l'evento di cancella movimento VE
        /// </summary>
        private void btnCancellaCespitiVE_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaCespitiVE();
        }

        private void btnAggiornaCespitiVE_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaCespitiVE();
        }

        /// <summary>
        /// Esegue l'evento di fine movimenti VE
        /// </summary>
        private void btnFineCespitiVE_Click(object sender, RoutedEventArgs e)
        {
            model.FineCespitiVE();
        }

        /// <summary>
        /// Esegue il codice relativo all'evento di perdita del focus dal campo Importo Cespite VE
        /// </summary>
        private void txtImportoCespitiVE_LostFocus(object sender, RoutedEventArgs e)
        {
            if (model.NumeroTabControl != PrimanotaVVM.TipoPannello.CespitiVE)
                return;

            if (!model.ctrImportoCespiteVE())
                txtImporto.Focus();
        }

        /// <summary>
        /// Esegue l'evento di doppio click sulla grid movimenti cespiti VE
        /// </summary>
        private void lstCespitiVE_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            if (model.NumeroTabControl != PrimanotaVVM.TipoPannello.CespitiVE)
                return;

            model.ModificaCespiteMovimentiVE(lstCespitiVE.SelectedItem);
        }

        /// <summary>
        /// Esegue l'evento di nuovo conto
        /// </summary>
        private void btnNuovoConto_Click(object sender, RoutedEventArgs e)
        {
            model.NuovoConto();
        }


        /// <summary>
        /// Esegue l'evento di cancella conto
        /// </summary>
        private void btnCancellaConto_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaConto();
        }

        /// <summary>
        /// Esegue l'evento di fine conto
        /// </summary>
        private void btnFineConto_Click(object sender, RoutedEventArgs e)
        {
            model.FineConto();
        }
        /// <summary>
        /// Esegue l'evento di ricalcolo conto
        /// </summary>
        private void btnRicalcoloConto_Click(object sender, RoutedEventArgs e)
        {
            model.RicalcoloConto();
        }

        /// <summary>
        /// Esegue l'evento di modifica sul campo rigo del conto
        /// </summary>
        private void cmbTipoRigoConto_SelectionChanged(object sender, System.Windows.Controls.SelectionChangedEventArgs e)
        {
            if (model.NumeroTabControl != PrimanotaVVM.TipoPannello.Conti)
                return;

            if (((Tabelle)cmbTipoRigoConto.SelectedItem) != null && ((Tabelle)cmbTipoRigoConto.SelectedItem).Codice != null)
            {
                model.ContoCorrente.TipoConto = ((Tabelle)cmbTipoRigoConto.SelectedItem).Codice;
                model.ModificaConto();
            }
        }

        /// <summary>
        /// Esegue l'evento di doppio click sulla grid conti PN
        /// </summary>
        private void lstConti_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            if (model.NumeroTabControl != PrimanotaVVM.TipoPannello.Conti)
                return;

            model.ModificaConto(lstConti.SelectedItem);
        }

        /// <summary>
        /// Cerca le ragioeni sociali del soggetto
        /// </summary>
        private void cmbContoSottoconto_KeyDown(object sender, System.Windows.Input.KeyEventArgs e)
        {
            if (model.NumeroTabControl != PrimanotaVVM.TipoPannello.Conti)
                return;

            model.KeyDownConto(e.Key);
        }

        /// <summary>
        /// Esegue l'evento di inizio inserimento del campo codice del conto
        /// </summary> 
        private void txtContoSottoconto_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.NumeroTabControl != PrimanotaVVM.TipoPannello.Conti)
                return;

            txtContoSottoconto.IsEnabled = false;

            if (Keyboard.Modifiers == ModifierKeys.Shift)
                return;

            if (!model.ctrContoClifor())
                cmbContoSottoconto.Focus();
        }

        /// <summary>
        /// Esegue l'evento di inizio inserimento del campo codice del conto
        /// </summary> 
        private void cmbContoSottoconto_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.NumeroTabControl != PrimanotaVVM.TipoPannello.Conti)
                return;

            txtContoSottoconto.IsEnabled = true;
        }

        /// <summary>
        /// Cerca le ragioeni sociali del soggetto
        /// </summary>
        private void cmbContoClifor_KeyDown(object sender, System.Windows.Input.KeyEventArgs e)
        {
            if (model.NumeroTabControl != PrimanotaVVM.TipoPannello.Conti)
                return;

            model.KeyDownConto(e.Key);
        }

        /// <summary>
        /// Esegue l'evento di inizio inserimento del campo codice del conto
        /// </summary> 
        private void cmbContoClifor_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.NumeroTabControl != PrimanotaVVM.TipoPannello.Conti)
                return;

            txtContoClifor.IsEnabled = true;
        }

        /// <summary>
        /// Esegue l'evento di inizio inserimento del campo codice del conto
        /// </summary> 
        private void txtContoClifor_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.NumeroTabControl != PrimanotaVVM.TipoPannello.Conti)
                return;

            txtContoClifor.IsEnabled = false;

            if (Keyboard.Modifiers == ModifierKeys.Shift)
                return;

            if (!model.ctrContoClifor())
                cmbContoClifor.Focus();
        }

        /// <summary>
        /// richiama l'inserimento nuovo Cliente/Fornitore da PN
        /// </summary>
        private void cmbContoClifor_AggiungiClickedEvent(object sender, EventArgs e)
        {
            if (model.NumeroTabControl != PrimanotaVVM.TipoPannello.Conti)
                return;

            if (model.AggiungiClifor())
            {
                cmbContoClifor.ItemsSource = model.ListaClientiFornitori;
                model.ItemClifor = model.ListaClientiFornitori.First(x => x.Id == model.CliforAggiunto);
                if (model.ItemClifor.PartitaIva == null)
                    model.ItemClifor.PartitaIva = string.Empty;

                cmbContoClifor.Focus();
            }
        }

        /// <summary>
        /// Esegue l'evento di inizio inserimento del campo descrizione del conto
        /// </summary>  
        private void txtDescrizioneConto_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.NumeroTabControl != PrimanotaVVM.TipoPannello.Conti)
                return;
            txtFocusDescrizioneConto.IsEnabled = true;
        }

        /// <summary>
        /// Gestione quando esco dalla textbox descrizione del conto
        /// </summary>
        private void txtDescrizioneConto_LostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
        }

        /// <summary>
        /// Gestione quando entro nella textbox di controllo della descrizione del conto
        /// </summary>
        private void txtFocusDescrizioneConto_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.NumeroTabControl != PrimanotaVVM.TipoPannello.Conti)
                return;

            txtFocusDescrizioneConto.IsEnabled = false;
            model.ctrDescrizioneConto();
        }

        /// <summary>
        /// Esegue l'evento di inizio inserimento del campo Dare
        /// </summary> 
        private void txtDare_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.NumeroTabControl != PrimanotaVVM.TipoPannello.Conti)
                return;

            txtFocusDare.IsEnabled = true;
            //Imposta gli importi con il mio valore
            model.ImpostaImportoDare();
        }

        /// <summary>
        /// Gestione quando esco dalla textbox dare
        /// </summary>
        private void txtDare_LostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
        }

        /// <summary>
        /// Esegue l'evento di inizio inserimento del campo testo
        /// </summary>  
        private void txtFocusDare_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.NumeroTabControl != PrimanotaVVM.TipoPannello.Conti)
                return;

            txtFocusDare.IsEnabled = false;
            model.ctrImportoDare();
        }

        /// <summary>
        /// Esegue l'evento di inizio inserimento del campo Avere
        /// </summary> 
        private void txtAvere_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.NumeroTabControl != PrimanotaVVM.TipoPannello.Conti)
                return;

            txtFocusAvere.IsEnabled = true;
            //Imposta gli importi con il mio valore
            model.ImpostaImportoAvere();
        }

        /// <summary>
        /// Gestione quando esco dalla textbox avere
        /// </summary>
        private void txtAvere_LostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.NumeroTabControl != PrimanotaVVM.TipoPannello.Conti)
                return;

            if (Keyboard.Modifiers == ModifierKeys.Shift)
            {
                //Imposta gli importi con il mio valore
                model.ImpostaImportoDare();
            }
        }

        /// <summary>
        /// Esegue l'evento di inizio inserimento del campo codice del conto
        /// </summary> 
        private void txtFocusAvere_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.NumeroTabControl != PrimanotaVVM.TipoPannello.Conti)
                return;

            txtFocusAvere.IsEnabled = false;
            model.ctrImportoAvere();
        }

        /// <summary>
        /// Gestione quando esco da txtRateoInizio
        /// </summary>
        private void txtRateoInizio_PreviewLostKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            if (model.NumeroTabControl != PrimanotaVVM.TipoPannello.Conti)
                return;

            if (Keyboard.Modifiers == ModifierKeys.Shift)
                return;

            if (!model.CtrRateiIniziale())
                e.Handled = true;
        }

        /// <summary>
        /// Gestione quando esco da txtRateoFine
        /// </summary>
        private void txtRateoFine_PreviewLostKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            if (model.NumeroTabControl != PrimanotaVVM.TipoPannello.Conti)
                return;

            if (Keyboard.Modifiers == ModifierKeys.Shift)
                return;

            if (!model.CtrRateiFinale())
                e.Handled = true;
        }

        /// <summary>
        /// Controllo sul tab index (come ultimo campo del pannello conti)
        /// </summary>
        private void cmbData_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.NumeroTabControl != PrimanotaVVM.TipoPannello.Conti)
                return;

            if (Keyboard.Modifiers == ModifierKeys.Shift)
                return;

            model.FocusImporti();
        }

        /// <summary>
        /// Esegue l'evento di aggiungi costo
        /// </summary>
        private void btnNuovoCentriCosto_Click(object sender, RoutedEventArgs e)
        {
            model.NuovoCosto();
        }

        /// <summary>
        /// Esegue l'evento di cancella costo
        /// </summary>
        private void btnCancellaCentriCosto_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaCosto();
        }

        /// <summary>
        /// Esegue l'evento di fine costi
        /// </summary>
        private void btnExitCentriCosto_Click(object sender, RoutedEventArgs e)
        {
            model.FineCosto();
        }


        /// <summary>
        /// Esegue l'evento di doppio click sulla grid centri di costo
        /// </summary>
        private void lstCosti_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            model.ModificaCC(lstCosti.SelectedItem);
        }

        /// <summary>
        /// Esegue il codice relativo all'evento di perdita del focus dal campo ImportoCentroCosto
        /// </summary>
        private void txtImportoCentriCosto_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.NumeroTabControl != PrimanotaVVM.TipoPannello.CentriCosto)
                return;

            if (!model.ctrImportoCentroCosto())
            {
                e.Handled = true;
                return;
            }

            model.SalvaCC();
        }

        /// <summary>
        /// Esegue il codice relativo all'evento di perdita del focus dal campo cantiere
        /// </summary>
        private void cmbCantiereCentriCosto_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.NumeroTabControl != PrimanotaVVM.TipoPannello.CentriCosto)
                return;
            
            if (Keyboard.Modifiers == ModifierKeys.Shift)
                return;

            if (model.CostoCorrente == null)
                return;

            if (!model.ctrCantiere(model.CostoCorrente.IdAppaltoCommessa, model.CostoCorrente.IdCantiere, "CC"))
                e.Handled = true;
        }

        /// <summary>
        /// Esegue il codice relativo all'evento di perdita del focus dal campo centro di costo
        /// </summary>
        private void cmbCentroCostoCentriCosto_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.NumeroTabControl != PrimanotaVVM.TipoPannello.CentriCosto)
                return;

            if (!model.ctrCentroCosto())
                e.Handled = true;
        }
        /// <summary>
        /// Esegue l'evento di aggiungi scadenza
        /// </summary>
        private void btnNuovoScadenze_Click(object sender, RoutedEventArgs e)
        {
            model.NuovoScadenza();
        }

        /// <summary>
        /// Esegue l'evento di cancella scadenza
        /// </summary>
        private void btnCancellaScadenze_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaScadenza();
        }

        /// <summary>
        /// Esegue l'evento di ricalcolo scadenze
        /// </summary>
        private void btnRicalcoloScadenze_Click(object sender, RoutedEventArgs e)
        {
            model.RicalcoloScadenza();
        }

        /// <summary>
        /// Esegue l'evento di doppio click sulla grid scadenze PN
        /// </summary>
        private void lstScadenze_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            model.ModificaScadenza(lstScadenze.SelectedItem);
        }

        /// <summary>
        /// Controlla la data nel textbox txtFocusDataScadenze
        /// </summary>
        private void txtDataScadenze_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.NumeroTabControl != PrimanotaVVM.TipoPannello.Scadenze)
                return;
            txtFocusDataScadenze.IsEnabled = true;
        }

        /// <summary>
        /// Controlla la data nel textbox txtFocusDataScadenze
        /// </summary>
        private void txtFocusDataScadenze_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.NumeroTabControl != PrimanotaVVM.TipoPannello.Scadenze)
                return;
            txtFocusDataScadenze.IsEnabled = false;
            if (!model.ctrDataScadenza())
                txtDataScadenze.Focus();
            else
                txtDescrizione.Focus();

        }

        /// <summary>
        /// Controlla l'importo nel textbox txtFocusImportoScadenze
        /// </summary>
        private void txtImportoScadenze_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.NumeroTabControl != PrimanotaVVM.TipoPannello.Scadenze)
                return;
            txtFocusImportoScadenze.IsEnabled = true;
        }

        /// <summary>
        /// Esegue il codice relativo all'evento di perdita del focus dal campo importo scadenza
        /// </summary>
        private void txtImportoScadenze_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.NumeroTabControl != PrimanotaVVM.TipoPannello.Scadenze)
                return;

            if (!model.ctrImportoScadenza())
            {
                e.Handled = true;
                return;
            }
        }

        /// <summary>
        /// Controlla l'importo nel textbox txtFocusImportoScadenze
        /// </summary>
        private void txtFocusImportoScadenze_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.NumeroTabControl != PrimanotaVVM.TipoPannello.Scadenze)
                return;

            txtFocusImportoScadenze.IsEnabled = false;
            model.AggiornaScadenza();

        }

        /// <summary>
        /// Gestisce il lost focus dal campo txtScontoCassa
        /// </summary>
        private void txtScontoCassaScadenze_LostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.NumeroTabControl != PrimanotaVVM.TipoPannello.Scadenze)
                return;

            model.RicalcoloScadenza();
        }

        /// <summary>
        /// Apre la form specifica per aggiornare il soggetto e le tipologie di pagamento (sconto, ec.)
        /// </summary>
        private void btnAggCliforScadenze_Click(object sender, RoutedEventArgs e)
        {
            if (model.NumeroTabControl != PrimanotaVVM.TipoPannello.Scadenze) return;

            model.ModificaClifor();
        }

        /// <summary>
        /// Esegue l'evento di aggiungi riga FE
        /// </summary>
        private void btnNuovoFE_Click(object sender, RoutedEventArgs e)
        {
            model.NuovoFE();
        }

        /// <summary>
        /// Salva la riga di riferimento
        /// </summary>
        private void TextBox_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.SalvaFE();
        }

        /// <summary>
        /// Esegue l'evento di cancella riga FE
        /// </summary>
        private void btnCancellaFE_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaFE();
        }

        /// <summary>
        /// Esegue l'evento di doppio click sulla grid FE
        /// </summary>
        private void lstFE_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            model.ModificaFE(lstFE.SelectedItem);
        }

        /// <summary>
        /// Gestisco spesometro con true
        /// </summary>
        private void cbxSpesometroIndicatori_Checked(object sender, RoutedEventArgs e)
        {
            model.ctrSpesometro();
        }

        /// <summary>
        /// Gestisco spesometro con false
        /// </summary>
        private void cbxSpesometroIndicatori_Unchecked(object sender, RoutedEventArgs e)
        {
            model.ctrSpesometro();
        }

        /// <summary>
        /// Apre la allegato FE selezionato
        /// </summary>
        private void Allegati_Click(object sender, RoutedEventArgs e)
        {
            model.VVMFE.ScaricaAttach(idfe);
        }
        #endregion
    }
}
