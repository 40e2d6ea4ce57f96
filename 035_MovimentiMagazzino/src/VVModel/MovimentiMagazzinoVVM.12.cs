/*
 * Handles the header of a warehouse document in its editing view: the customer/supplier, delivery
 * destination, price list, payment terms and contact person. Each Controllo method returns at once
 * while Shift is held. Otherwise it runs only when swModifica is false, the view UCMM exists and
 * its own sw flag is set, and it clears that flag before doing anything, so the check runs once
 * per time the flag is raised. A valid customer goes through LeggiClifor and PreparaClifor, which
 * copy the customer's defaults into ItemCorrente and load destinations and articles. Each step
 * then moves focus to a field chosen from the document's type codes.
 */
using Controlli;
using GestioneAnagrafica;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.View;
using GestioneOrdini.VVModel;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaContabilita;
using LibreriaContabilita.DataAccess;
using LibreriaContabilita.View;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using LibreriaMagazzino.Stampe;
using MovimentiMagazzino.DataAccess;
using MovimentiMagazzino.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;

namespace MovimentiMagazzino.VVModel
    {
    public partial class MovimentiMagazzinoVVM : ZENRELORModel
        {
        /// <summary>
        /// Checks the customer/supplier chosen for a new document. With nothing selected, it
        /// reports an error only when the request type is "C" or "F". With a selection, it runs the
        /// credit, insolvency and end-of-use checks, each one only while ok is still true. On
        /// failure focus goes back to the customer combo; on success the id is stored and
        /// PreparaClifor applies the customer's defaults.
        /// </summary>
        internal void ControlloClifor()
            {
            // Holding Shift skips the whole check, so nothing is validated or changed.
            if(Keyboard.Modifiers == ModifierKeys.Shift)
                return;

            if(!swModifica && UCMM != null && swctrClifor && !swDepositoObbl)
                {
                // The flag is cleared before any dialog or focus change. Any call made while this
                // one runs, or afterwards, does nothing until swctrClifor is set again.
                swctrClifor = false;
                bool ok = true;

                // The message area is emptied first, so a message from an earlier check does not
                // stay on screen.
                VisualizzaMessaggio(string.Empty, "T");
                if(ItemClifor == null)
                    {
                    if(DocumentoMagazzinoCorrente.TipoRichiesta == "C")
                        {
                        VisualizzaMessaggio("Cliente obbligatorio", "T", "E");
                        ok = false;
                        }
                    if(DocumentoMagazzinoCorrente.TipoRichiesta == "F")
                        {
                        VisualizzaMessaggio("Fornitore obbligatorio", "T", "E");
                        ok = false;
                        }

                    }
                else
                    {
                    // The checks below read CliforCorrente, so this call for the selected id must
                    // come before them.
                    LeggiClifor(ItemClifor.Id);
                    // The blocking checks apply to customer requests where EsistenzaQuantita is
                    // non-null, and to IMP and ORD documents whatever the request type.
                    if((DocumentoMagazzinoCorrente.TipoRichiesta == "C" &&
                      DocumentoMagazzinoCorrente.EsistenzaQuantita != null) ||
                      DocumentoMagazzinoCorrente.TipoDocumento == "IMP"   ||
                      DocumentoMagazzinoCorrente.TipoDocumento == "ORD")
                        {
                        // The credit check runs only for customers with credit management set. The
                        // button is shown and reset to white, then turned red when Fido.ctrFido
                        // returns false, which blocks the document.
                        if(CliforCorrente.GestioneFido != null)
                            {
                            UCMM.btnFido.Visibility = Visibility.Visible;
                            VisualizzaMessaggio(string.Empty, "T");
                            bool fido = Fido.ctrFido(ItemClifor.Id, IdAttivita, DocumentoMagazzinoCorrente.ControlloFido, CliforCorrente.RagionprineVane, CliforCorrente.GestioneFido, CliforCorrente.ImportoFido);
                            UCMM.btnFido.Background = Brushes.White;
                            if(!fido)
                                {
                                VisualizzaMessaggio("Fido bloccato", "T", "E");
                                UCMM.btnFido.Background = Brushes.Red;
                                ok = false;
                                }

                            }
                        // The insolvency message is shown whenever TipoInsoluto is set. Only type
                        // "B" blocks the document; any other type just informs the user.
                        if(CliforCorrente.TipoInsoluto != null && ok)
                            {
                            string messaggio = "Cliente bloccato per insoluti : nr. insoluti " + CliforCorrente.Numeroinsoluti.ToString().Trim() + " per importo " + CliforCorrente.TotaleInsoluti.ToString().Trim();
                            MessageBox.Show(messaggio, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                            if(CliforCorrente.TipoInsoluto == "B")
                                ok = false;
                            }
                        // Applies when an end-of-use date is set and is earlier than the document
                        // date. The default button is No, so pressing Enter rejects an obsolete
                        // customer.
                        if(!CliforCorrente.DataFineUtilizzo.IsNullOrZero() &&
                             CliforCorrente.DataFineUtilizzo < ItemCorrente.DataDocumento
                             && ok)
                            {
                            if(MessageBox.Show("Cliente/Fornitore obsoleto. Confermi?",
                                  InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                                ok = false;
                            }
                        }
                    }
                // On failure the user is kept on the customer field to pick again.
                if(!ok)
                    UCMM.cboclifor.Focus();
                else
                    {
                    ItemCorrente.IdClifor = ItemClifor.Id;
                    if(ItemClifor != null)
                        PreparaClifor();
                    }
                // Because swctrClifor was cleared above, this runs whenever ItemCorrente already
                // holds a different non-zero customer id. The combo is then put back on that
                // stored customer. First throws if that id is not in ListaClientiFornitori.
                if(!swctrClifor && ItemClifor != null && ItemCorrente != null && !ItemCorrente.IdClifor.IsNullOrZero() && ItemCorrente.IdClifor != ItemClifor.Id)
                    {
                    ItemClifor = ListaClientiFornitori.First(x => x.Id == ItemCorrente.IdClifor);
                    UCMM.cboclifor.SelectedItem = ItemClifor;
                    }
                }
            }
        /// <summary>
        /// Opens the new-record dialog preset to type 3 and subject type "05", with the sector list
        /// and the payment terms. The payment terms are rebuilt as Tabelle items that carry only
        /// code and description. When the user confirms, the full customer/supplier list is
        /// reloaded for the company's balance structure and the new record is selected by the id
        /// the dialog returns.
        /// </summary>
        internal void InserimentoClifor()
            {
            WPFNuovaAnagrafica wna = new WPFNuovaAnagrafica();
            wna.TipoClifor = 3;
            wna.ImpostaTipoSoggetto("05");
            wna.swClifor = true;
            wna.swControlliClifor = DGContabilita.swControlliClifor;
            wna.ImpostaSettoriAttivita(ListaSettoriAttivita);
            ObservableCollection<Tabelle> listaCondizioniPagamento = new ObservableCollection<Tabelle>();
            foreach(Tipipagamenti item in ListaCondizioniPagamento)
                listaCondizioniPagamento.Add(new Tabelle { Codice = item.Codice, Descrizione = item.Descrizione });
            wna.ImpostaCondizionePagamento(listaCondizioniPagamento);
            wna.ShowDialog();
            // DialogResult is a nullable bool, so both a cancel and an unset result count as not
            // confirmed.
            if(wna.DialogResult != true)
                UCMM.cboclifor.Focus();
            else
                {
                ListaClientiFornitori = ArchiviProvider.GetClientiFornitori(AziendaCorrente.StrutturaBilancio.ToInt());
                UCMM.cboclifor.ItemsSource = ListaClientiFornitori;
                ItemClifor = ListaClientiFornitori.First(x => x.Id == wna.CliforCorrente.Id);
                UCMM.cboclifor.SelectedItem = ItemClifor;
                UCMM.cboclifor.Focus();
                }
            }
        /// <summary>
        /// Copies the chosen customer's defaults into the document header and builds the combo's
        /// tooltip. If no previous customer id is recorded, the defaults are always applied. If the
        /// customer changed, the user decides. Example: previous id 10, new id 12, answer No: no
        /// defaults are copied, but the previous id becomes 12, so a later call with 12 does not
        /// ask again. Choosing the same customer again copies nothing.
        /// </summary>
        internal void PreparaClifor()
            {
            if(ItemCorrente == null || ItemCorrente.IdClifor == null)
                return;
            bool tooltipAggiorna = true;

            if(ItemCorrentePrecedente.IdClifor != null)
                {

                if(ItemCorrente.IdClifor != ItemCorrentePrecedente.IdClifor)
                    {
                    if(MessageBox.Show("Cambio i dati del cliente/Fornitore?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
                        {
                        // On Yes the old destination is dropped, because it belonged to the
                        // previous customer.
                        ItemCorrente.IdDestinazione = null;
                        DestinazioneCorrente = null;
                        UCMM.cbodestinazione.SelectedItem = DestinazioneCorrente;
                        tooltipAggiorna = true;
                        }
                    else
                        tooltipAggiorna = false;
                    ItemCorrentePrecedente.IdClifor = ItemCorrente.IdClifor;
                    }
                else
                    tooltipAggiorna = false;
                }

            // Destinations are reloaded even when defaults are not copied, so the destination
            // combo always lists the current customer's entries.
            LeggiDestinazione(ItemCorrente.IdClifor.Value);

            StringBuilder testoTooltip = new StringBuilder();
            testoTooltip.Append(CliforCorrente.RagionprineVane + Environment.NewLine);
            testoTooltip.Append(CliforCorrente.Indirizzo + Environment.NewLine);
            testoTooltip.Append(CliforCorrente.Cap.ToString() + " " + CliforCorrente.Citta + " " + CliforCorrente.Provincia + Environment.NewLine);
            testoTooltip.Append("P.Iva " + CliforCorrente.PartitaIva + " C.Fisc. " + CliforCorrente.CodiceFiscale + Environment.NewLine);
            // The same tooltip object is reused on each call; only its content changes.
            tooltip.Content = testoTooltip.ToString();
            UCMM.cboclifor.ToolTip = tooltip;

            if(tooltipAggiorna)
                {
                ItemCorrente.IdListinoVendita = CliforCorrente.IdListinoVendita;
                // When the client has no price list, ListinoVenditaCorrente keeps bridator earlier
                // value, and the combo is set to that value.
                if(ItemCorrente.IdListinoVendita != null)
                    ListinoVenditaCorrente = ListaListiniVendita.Where(dati => dati.Id == ItemCorrente.IdListinoVendita).FirstOrDefault();
                UCMM.cboListino.SelectedItem = ListinoVenditaCorrente;

                ItemCorrente.CodicePagamento = CliforCorrente.CondizionePagamento;
                // If the customer's payment code is not in the list, FirstOrDefault gives null and
                // the combo is cleared.
                TipiPagamentiCorrente = ListaCondizioniPagamento.Where(x => x.Codice == ItemCorrente.CodicePagamento).FirstOrDefault();
                UCMM.cboCondizionipagamento.SelectedItem = TipiPagamentiCorrente;


                ItemCorrente.Iban = CliforCorrente.Iban;
                // With both dates set, the exemption is applied only when the document date falls
                // inside the range, ends included, and the VAT codes are then recalculated.
                // Outside the range only a warning is shown and the header keeps its previous
                // exemption. Without both dates the exemption is copied and no recalculation is
                // run.
                if(CliforCorrente.EsenzioneIva != null)
                    {
                    if(CliforCorrente.InizioEsenzioneIva != null && CliforCorrente.FineEsenzioneIva != null)
                        {
                        if(ItemCorrente.DataDocumento >= CliforCorrente.InizioEsenzioneIva &&
                            ItemCorrente.DataDocumento <= CliforCorrente.FineEsenzioneIva)
                            {
                            ItemCorrente.EsenzioneIva = CliforCorrente.EsenzioneIva;
                            CambioCodiceIVA();
                            }
                        else
                            {
                            VisualizzaMessaggio("Il periodo di esenzione è scaduto", "T", "W");
                            }
                        }
                    else
                        ItemCorrente.EsenzioneIva = CliforCorrente.EsenzioneIva;
                    }
                // The agent depends on both the customer and the destination; IdDestinazione may
                // be null at this point.
                ItemCorrente.IdAgente = provider.CercaAgente(ItemCorrente.IdClifor, ItemCorrente.IdDestinazione);
                ItemCorrente.IdTipoPorto = CliforCorrente.IdTipoPorto;
                ItemCorrente.IdTipoSpedizione = CliforCorrente.IdTipoSpedizione;
                ItemCorrente.swCalcoloSpeseFattura = CliforCorrente.swCalcoloSpeseFattura;
                ItemCorrente.swRaggruppamentoDDT = CliforCorrente.swRaggruppamentoDDT;
                ItemCorrente.swRaggruppamentoOrdini = CliforCorrente.swRaggruppamentoOrdini;
                ItemCorrente.swRaggruppamentoDestinazioni = CliforCorrente.swRaggruppamentoDestinazioni;
                // Set to true for every customer, not taken from the customer record.
                ItemCorrente.swEsenzioneConai = true;
                ItemCorrente.NumeroCopieFatture = CliforCorrente.NumeroCopieFatture;
                // The customer's fixed discount fills the first discount only when it is empty or
                // zero, so a discount already entered is kept.
                if(ItemCorrente.Sconto01.IsNullOrZero())
                    ItemCorrente.Sconto01 = CliforCorrente.ScontoFisso;
                // Transport data comes from the document type. The carrier comes from the
                // customer, and only when the request type contains C or F.
                if(DocumentoMagazzinoCorrente.swRichiestaDatiAccompagnatori.GetValueOrDefault())
                    {
                    ItemCorrente.IdCausaleTrasporto = DocumentoMagazzinoCorrente.IdCausaleTrasporto;
                    ItemCorrente.AspettoBeni = DocumentoMagazzinoCorrente.AspettoBeni;
                    ItemCorrente.TrasportoCura = DocumentoMagazzinoCorrente.TrasportoCura;
                    if(Regex.IsMatch(DocumentoMagazzinoCorrente.TipoRichiesta, @"[CF]"))
                        ItemCorrente.IdVettore = CliforCorrente.IdVettore;
                    }
                }
            // The article table is refreshed for the customer whether or not the defaults were
            // copied.
            LeggiTabellaArticoli(ItemCorrente.IdClifor);
            // Customers go to the destination field. Suppliers go to the destination for print
            // types RF/OF, to the contact field for ORD, and otherwise to the job field or the
            // payment terms. Other request types leave focus where it is.
            switch(DocumentoMagazzinoCorrente.TipoRichiesta)
                {
                case "C":
                    UCMM.cbodestinazione.Focus();
                    break;

                case "F":
                    if(DocumentoMagazzinoCorrente.TipoRichiesta == "F" && (DocumentoMagazzinoCorrente.TipoDocumentoStampa == "RF" || DocumentoMagazzinoCorrente.TipoDocumentoStampa == "OF"))
                        UCMM.cbodestinazione.Focus();
                    else
                        {
                        if(DocumentoMagazzinoCorrente.TipoDocumento == "ORD")
                            UCMM.cbopoiReferente.Focus();
                        else
                            {
                            if(DocumentoMagazzinoCorrente.swRichiestaCommessa.GetValueOrDefault())
                                UCMM.cmbCommessa.Focus();
                            else
                                UCMM.cboCondizionipagamento.Focus();
                            }
                        }
                    break;
                default:
                    break;
                }
            }
        /// <summary>
        /// Loads and binds the customer's destinations, only for request types C and F. When no
        /// destination is set yet and the document type has any of its three quantity settings
        /// non-empty, the first active destination is chosen automatically. An entry whose
        /// swNonAttiva is null counts as active.
        /// </summary>
        internal void LeggiDestinazione(int idclifor)
            {
            if(DocumentoMagazzinoCorrente.TipoRichiesta == "C" || DocumentoMagazzinoCorrente.TipoRichiesta == "F")
                {
                ListaDestinazioni = new ObservableCollection<Clifordestinazioni>();
                ListaDestinazioni = provider.GetDestinazioni(idclifor);
                UCMM.cbodestinazione.ItemsSource = ListaDestinazioni;
                // Example: three destinations, the first flagged inactive and the others null. The
                // second one is selected.
                if(ItemCorrente.IdDestinazione == null && ListaDestinazioni.Where(x => x.swNonAttiva != true).Count() > 0 &&
                   (!string.IsNullOrEmpty(DocumentoMagazzinoCorrente.EsistenzaQuantita) ||
                   !string.IsNullOrEmpty(DocumentoMagazzinoCorrente.OrdiniFornitoreQuantita) ||
                   !string.IsNullOrEmpty(DocumentoMagazzinoCorrente.ImpegniClientiQuantita)))
                    {
                    ItemCorrente.IdDestinazione = ListaDestinazioni.Where(x => x.swNonAttiva != true).First().Id;
                    DestinazioneCorrente = ListaDestinazioni.Where(dati => dati.Id == ItemCorrente.IdDestinazione).FirstOrDefault();
                    UCMM.cbodestinazione.SelectedItem = DestinazioneCorrente;
                    }

                }
            }
        /// <summary>
        /// Stores the chosen destination and works out the agent again from customer plus
        /// destination. If a different non-zero agent is already set, the user must confirm the
        /// change; the default is No, which keeps the old agent. Clearing the destination clears
        /// IdDestinazione but leaves the agent as it is.
        /// </summary>
        internal void ControlloDestinazione()
            {
            if(Keyboard.Modifiers == ModifierKeys.Shift)
                return;

            if(!swModifica && UCMM != null && swctrDestinazione && ItemClifor != null)
                {
                swctrDestinazione = false;
                if(DestinazioneCorrente != null && ItemCorrente.IdClifor != 0)
                    {
                    ItemCorrente.IdDestinazione = DestinazioneCorrente.Id;
                    int? idagente = provider.CercaAgente(ItemCorrente.IdClifor, ItemCorrente.IdDestinazione);
                    if(!ItemCorrente.IdAgente.IsNullOrZero() && ItemCorrente.IdAgente != idagente)
                        {
                        if(MessageBox.Show("Confermi il cambio di agente?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
                            ItemCorrente.IdAgente = idagente;
                        }
                    else
                        {
                        ItemCorrente.IdAgente = idagente;
                        }
                    }
                else
                    {
                    ItemCorrente.IdDestinazione = null;
                    }
                }
            }
        /// <summary>
        /// Requires a customer first. It prepares an empty destination with a subject type "05"
        /// record for the dialog, which receives this view model. AnagraficaCorrente, built with
        /// Clone, is the record that AggiornaDestinazione later assigns to ItemDestinazione before
        /// saving.
        /// </summary>
        internal void NuovaDestinazione()
            {
            if(ItemCorrente != null && DocumentoMagazzinoCorrente != null && ItemCorrente.IdClifor.IsNullOrZero())
                {
                MessageBox.Show("Scegliere prima il cliente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                }
            else
                {
                ItemDestinazione = new Model.Destinazioni();
                ItemDestinazione.IdClifor = ItemCorrente.IdClifor.Value;
                ItemDestinazione.AnagraficaDestinazione = new GestioneAnagrafica.Model.Anagrafica();
                ItemDestinazione.AnagraficaDestinazione.TipoSoggetto = "05";
                AnagraficaCorrente = ItemDestinazione.AnagraficaDestinazione.Clone() as GestioneAnagrafica.Model.Anagrafica;
                WPFMovimentiMagazzinoGestioneDestinazione wgd = new WPFMovimentiMagazzinoGestioneDestinazione(this);
                wgd.ShowDialog();
                }
            }
        /// <summary>
        /// Runs the destination search. An IdClifor of 0 in the result means nothing was picked.
        /// Otherwise it selects that customer, reloads the destinations and matches the entry whose
        /// IdAnagrafica equals the returned IdDestinazione. Both First calls throw if there is no
        /// match. Focus returns to the customer combo in every case.
        /// </summary>
        internal void RicercaDestinazioni()
            {
            LibreriaMagazzino.Model.Destinazione destinazione = new LibreriaMagazzino.Model.Destinazione();
            destinazione = LibreriaMagazzino.DataAccess.CliforProvider.RicercaDestinazione();
            if(destinazione.IdClifor != 0)
                {
                ItemClifor = ListaClientiFornitori.First(x => x.Id == destinazione.IdClifor);
                UCMM.cboclifor.SelectedItem = ItemClifor;
                ListaDestinazioni = provider.GetDestinazioni(ItemClifor.Id);
                DestinazioneCorrente = ListaDestinazioni.First(x => x.IdAnagrafica == destinazione.IdDestinazione);
                ItemCorrente.IdDestinazione = DestinazioneCorrente.Id;
                UCMM.cbodestinazione.SelectedItem = DestinazioneCorrente;
                }
            UCMM.cboclifor.Focus();
            }
        /// <summary>
        /// Saves the destination edited in the dialog, reloads the list, and selects the entry
        /// whose Id equals ItemDestinazione.Id after the save. It needs ItemCorrente.IdClifor to
        /// have a value.
        /// </summary>
        internal void AggiornaDestinazione()
            {
            ItemDestinazione.AnagraficaDestinazione = AnagraficaCorrente;
            provider.AggiornaDestinazioni(ItemDestinazione);
            ListaDestinazioni = provider.GetDestinazioni(ItemCorrente.IdClifor.Value);
            ItemCorrente.IdDestinazione = ItemDestinazione.Id;
            DestinazioneCorrente = ListaDestinazioni.Where(dati => dati.Id == ItemCorrente.IdDestinazione).FirstOrDefault();
            UCMM.cbodestinazione.SelectedItem = DestinazioneCorrente;
            UCMM.cbodestinazione.Focus();
            }
        /// <summary>
        /// Opens credit management for CliforCorrente. The "choose a customer first" message
        /// appears only for request types other than C that have no customer id.
        /// </summary>
        internal void FidoCliente()
            {
            if(ItemCorrente != null && DocumentoMagazzinoCorrente != null && DocumentoMagazzinoCorrente.TipoRichiesta != "C" && ItemCorrente.IdClifor.IsNullOrZero())
                {
                MessageBox.Show("Scegliere prima il cliente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                }
            else
                {
                Fido.GestioneFido(CliforCorrente.Id, IdAttivita, DocumentoMagazzinoCorrente.ControlloFido, CliforCorrente.RagionprineVane, CliforCorrente.GestioneFido, CliforCorrente.ImportoFido);
                UCMM.cbodestinazione.Focus();
                }
            }
        /// <summary>
        /// Gestisce le note cliente
        /// </summary>
        public void NoteCliente()
            {
            // The "no notes" message appears only when all three objects exist, the request type
            // is not "D" and the customer's notice text is empty. In every other case the notes
            // dialog opens.
            if(ItemCorrente != null && DocumentoMagazzinoCorrente != null && CliforCorrente != null && DocumentoMagazzinoCorrente.TipoRichiesta != "D" && string.IsNullOrEmpty(CliforCorrente.AvvisoEmissioneDocumenti))
                {
                MessageBox.Show("Nessuna nota presente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                }
            else
                {
                WPFMovimentiMagazzinoGestioneNote wn = new WPFMovimentiMagazzinoGestioneNote(this);
                wn.ShowDialog();
                UCMM.cboclifor.Focus();
                }
            }
        /// <summary>
        /// Applies the chosen price list. It resets swPrezziNettiIvati and offers to save the list
        /// on the customer record when it differs from the customer's own, with No as the default.
        /// The header's list id is set only when a customer is loaded. Clearing the combo clears
        /// the id. Focus then moves to the payment terms.
        /// </summary>
        internal void ControlloListino()
            {
            if(Keyboard.Modifiers == ModifierKeys.Shift)
                return;
            if(!swModifica && UCMM != null && swctrListino)
                {
                swctrListino = false;
                if(ListinoVenditaCorrente != null)
                    {
                    swPrezziNettiIvati = false;
                    if(CliforCorrente != null)
                        {
                        if((ListinoVenditaCorrente.Id) != CliforCorrente.IdListinoVendita)
                            {
                            if(MessageBox.Show("Listino modificato, aggiorno il cliente", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
                                provider.AggiornaListino(CliforCorrente.Id, ListinoVenditaCorrente.Id);
                            }
                        ItemCorrente.IdListinoVendita = ListinoVenditaCorrente.Id;
                        }
                    }
                else
                    {
                    ItemCorrente.IdListinoVendita = null;
                    }
                UCMM.cboCondizionipagamento.Focus();
                }
            }
        /// <summary>
        /// Same pattern for payment terms. With a customer and a code, it may save the code on the
        /// customer, then stores it in the header. If either is missing, the header code is
        /// cleared. It ends by moving to the date step.
        /// </summary>
        internal void ControlloTipoPagamento()
            {
            if(Keyboard.Modifiers == ModifierKeys.Shift)
                return;
            if(!swModifica && UCMM != null && swctrTippag)
                {
                swctrTippag = false;
                if(CliforCorrente != null && TipiPagamentiCorrente != null)
                    {
                    if((TipiPagamentiCorrente.Codice) != CliforCorrente.CondizionePagamento)
                        {
                        if(MessageBox.Show("Condizione pagamento modificata, aggiorno il cliente", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
                            provider.AggiornaCondizionepagamentoo(CliforCorrente.Id, TipiPagamentiCorrente.Codice);
                        }
                    ItemCorrente.CodicePagamento = TipiPagamentiCorrente.Codice;
                    }
                else
                    {
                    ItemCorrente.CodicePagamento = null;
                    }
                FocusDataDocumento();
                }
            }
        /// <summary>
        /// Imposta il focus sulla data del documento 
        /// </summary>
        public void FocusDataDocumento()
            {
            // For numbering type "A" the header is saved straight away instead of focusing the
            // date. Types "M" and "V" give focus to the date field. Any other value does nothing.
            if(DocumentoMagazzinoCorrente != null)
                {
                switch(DocumentoMagazzinoCorrente.TipoNumerazione)
                    {
                    case "A":
                        SalvaTestata();
                        break;
                    case "M":
                    case "V":
                        UCMM.txtDataDocumento.Focus();
                        break;
                    default:
                        break;
                    }
                }
            }
        /// <summary>
        /// Picks the field after the notes step from request type, document type and print type.
        /// For "D" requests without a job, it goes to FocusDataDocumento, which may save the
        /// header.
        /// </summary>
        internal void FocusDopoNote()
            {
            if(DocumentoMagazzinoCorrente != null)
                {
                switch(DocumentoMagazzinoCorrente.TipoRichiesta)
                    {
                    case "C":
                        switch(DocumentoMagazzinoCorrente.TipoDocumento)
                            {
                            case "PR":
                            case "IMP":
                            case "ORD":
                                UCMM.cbopoiReferente.Focus();
                                break;
                            default:
                                switch(DocumentoMagazzinoCorrente.TipoDocumentoStampa)
                                    {
                                    case "DDT":
                                    case "FV":
                                    case "FA":
                                        UCMM.cboReferente.Focus();
                                        break;
                                    default:
                                        if(DocumentoMagazzinoCorrente.swRichiestaCommessa.GetValueOrDefault())
                                            UCMM.cmbCommessa.Focus();
                                        else
                                            UCMM.cboListino.Focus();
                                        break;
                                    }
                                break;
                            }
                        break;
                    case "F":
                        if(DocumentoMagazzinoCorrente.swRichiestaCommessa.GetValueOrDefault())
                            UCMM.cmbCommessa.Focus();
                        else
                            UCMM.cboCondizionipagamento.Focus();
                        break;
                    case "D":
                        if(DocumentoMagazzinoCorrente.swRichiestaCommessa.GetValueOrDefault())
                            UCMM.cmbCommessa.Focus();
                        else
                            FocusDataDocumento();
                        break;
                    default:
                        break;
                    }
                }
            }
        /// <summary>
        /// Unlike the other checks this one has no Shift test, but it returns when no document type
        /// is loaded. A contact with Id 0 counts as no contact. Focus then goes to delivery day for
        /// IMP/ORD, and otherwise to the job field or the price list.
        /// </summary>
        internal void ControlloReferente()
            {
            if(DocumentoMagazzinoCorrente == null)
                return;
            if(!swModifica && UCMM != null && swctrReferente)
                {
                swctrReferente = false;
                if(ItemReferente != null)
                    {
                    if(ItemReferente.Id != 0)
                        ItemCorrente.IdReferente = ItemReferente.Id;
                    else
                        ItemCorrente.IdReferente = null;
                    }
                else
                    ItemCorrente.IdReferente = null;

                switch(DocumentoMagazzinoCorrente.TipoDocumento)
                    {
                    case "PR":
                        if(DocumentoMagazzinoCorrente.swRichiestaCommessa.GetValueOrDefault())
                            UCMM.cmbCommessa.Focus();
                        else
                            UCMM.cboListino.Focus();
                        break;
                    case "IMP":
                    case "ORD":
                        UCMM.cmbpoiGiornoConsegna.Focus();
                        break;
                    default:
                        if(DocumentoMagazzinoCorrente.swRichiestaCommessa.GetValueOrDefault())
                            UCMM.cmbCommessa.Focus();
                        else
                            UCMM.cboListino.Focus();
                        break;
                    }
                }
            }
        }
    }
