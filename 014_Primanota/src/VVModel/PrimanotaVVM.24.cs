/*
 * Controls the detail-panel area of the journal-entry screen: which tabs of the tab control are
 * shown and how wide, which tab is selected, which navigation and delete buttons are enabled, and
 * which header or panel message is shown. CreaPannello builds the tab strip from the current
 * model, causale, sezionale, activity and entry. GestionePannello maps a selected index to a
 * Pannello method; each one it dispatches to saves an unsaved entry, selects its tab through
 * RichiamoTabPanel and calls AttivaBottoni. RichiamoTabPanel and GestionePannello share
 * NumeroTabControl, the last panel selected, so a repeated selection does nothing. LeggiClifor,
 * AggiungiClifor and ImpostaAnnoData load or create the customer/supplier and set year and month
 * defaults on the date fields.
 */
using System;
using System.Data;
using System.Collections.ObjectModel;
using LibreriaContabilita.Model;
using GestioneAnagrafica.BusinessLogic;
using GestioneAnagrafica.Controlli;
using GestioneAnagrafica.BusinessLogic.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using System.Windows;
using LibreriaContabilita;
using Magazzino;
using Libreria.GestioneTabelle;
using LibreriaContabilita.DataLayer;
using System.Windows.Controls;
using LibreriaMagazzino;
using System.Linq;
using LibreriaContabilita.DataAccess;
using GestioneAnagrafica;
using CommonWPF;
using FatturazioneElettronica;
using LibreriaWS;
using System.Windows.Media;
using Primanota.Model;

namespace Primanota.VVModel
{
    public partial class PrimanotaVVM:ZENRELORModel
    {
        /// <summary>
        /// Hides every detail tab and sets bridator width to 0, then shows the empty panel. The width is
        /// zeroed along with the visibility because a Hidden tab still takes up space in the header
        /// row.
        /// </summary>
        internal void DisabilitaPannello()
        {
            UCPNG.tabCertificazioni.Visibility = Visibility.Hidden;
            UCPNG.taIva.Visibility = Visibility.Hidden;
            UCPNG.taCespitiAC.Visibility = Visibility.Hidden;
            UCPNG.taCespitiMV.Visibility = Visibility.Hidden;
            UCPNG.taCespitiVE.Visibility = Visibility.Hidden;
            UCPNG.taScadenze.Visibility = Visibility.Hidden;
            UCPNG.taFE.Visibility = Visibility.Hidden;
            swtabIntra = false;
            UCPNG.taConti.Visibility = Visibility.Hidden;
            UCPNG.taCentriCosto.Visibility = Visibility.Hidden;
            UCPNG.taIndicatori.Visibility = Visibility.Hidden;
            UCPNG.tabCertificazioni.Width = 0;
            UCPNG.taIva.Width = 0;
            UCPNG.taCespitiAC.Width = 0;
            UCPNG.taCespitiMV.Width = 0;
            UCPNG.taCespitiVE.Width = 0;
            UCPNG.taScadenze.Width = 0;
            UCPNG.taFE.Width = 0;
            UCPNG.taConti.Width = 0;
            UCPNG.taCentriCosto.Width = 0;
            UCPNG.taIndicatori.Width = 0;
            RichiamoTabPanel(TipoPannello.Vuoto);
        }

        /// <summary>
        /// Resets the conditional tabs to hidden with width 0, then opens each one whose condition
        /// holds. Conti (width 50) and Indicatori (width 70) are always shown, and Centri costo
        /// stays collapsed until PannelloCentriCosto opens it. swtabIntra is cleared here and set
        /// again only by the sezionale check below.
        /// </summary>
        internal void CreaPannello()
        {
            UCPNG.tabCertificazioni.Visibility = Visibility.Hidden;
            UCPNG.taIva.Visibility = Visibility.Hidden;
            UCPNG.taCespitiAC.Visibility = Visibility.Hidden;
            UCPNG.taCespitiMV.Visibility = Visibility.Hidden;
            UCPNG.taCespitiVE.Visibility = Visibility.Hidden;
            UCPNG.taScadenze.Visibility = Visibility.Hidden;
            UCPNG.taFE.Visibility = Visibility.Hidden;
            swtabIntra = false;
            UCPNG.tabCertificazioni.Width = 0;
            UCPNG.taIva.Width = 0;
            UCPNG.taCespitiAC.Width = 0;
            UCPNG.taCespitiMV.Width = 0;
            UCPNG.taCespitiVE.Width = 0;
            UCPNG.taScadenze.Width = 0;
            UCPNG.taFE.Width = 0;
            UCPNG.taConti.Visibility = Visibility.Visible;
            UCPNG.taCentriCosto.Visibility = Visibility.Collapsed;
            UCPNG.taIndicatori.Visibility = Visibility.Visible;
            UCPNG.taConti.Width = 50;
            UCPNG.taCentriCosto.Width = 0;
            UCPNG.taIndicatori.Width = 70;

            // The certificate, Intra and IVA tabs are considered only when the model has a
            // register code; with an empty code they all stay hidden at width 0.
            if (ModelloCorrente != null && !string.IsNullOrEmpty(ModelloCorrente.RegistroIVA))
            {
                // Register "A" shows certificates at width 90 when the customer/supplier 770 data
                // has a nonzero withholding or pension-fund contribution. Because LeggiClifor
                // always assigns a new object, Dati770 is rarely null, so the amount test is what
                // decides.
                if (Dati770 != null && ModelloCorrente.RegistroIVA == "A" && 
                    (!FunzioniNumeriche.IsNullOrZero(Dati770.RitenutaAcconto) ||
                    !FunzioniNumeriche.IsNullOrZero(Dati770.ContributoCassaPrevidenza)))
                {
                    UCPNG.tabCertificazioni.Visibility = Visibility.Visible;
                    UCPNG.tabCertificazioni.Width = 90;
                }
                // Same test for register "V", using the company's 770 data instead of the
                // customer/supplier's.
                if (Dati770Azienda != null && ModelloCorrente.RegistroIVA == "V" && 
                    (!FunzioniNumeriche.IsNullOrZero(Dati770Azienda.RitenutaAcconto) ||
                    !FunzioniNumeriche.IsNullOrZero(Dati770Azienda.ContributoCassaPrevidenza)))
                {
                    UCPNG.tabCertificazioni.Visibility = Visibility.Visible;
                    UCPNG.tabCertificazioni.Width = 90;
                }
                // When the company has no 770 data, a sales entry can still show certificates if
                // the customer is flagged for sales invoices with withholding and bridator 770 data has
                // amounts.
                if (Dati770Azienda == null && Dati770 != null)
                    if (CliforCorrente != null)
                        if (CliforCorrente.swFattureVenditaRA == true && ModelloCorrente.RegistroIVA == "V" && 
                            (!FunzioniNumeriche.IsNullOrZero(Dati770.RitenutaAcconto) ||
                            !FunzioniNumeriche.IsNullOrZero(Dati770.ContributoCassaPrevidenza)))
                        {
                            UCPNG.tabCertificazioni.Visibility = Visibility.Visible;
                            UCPNG.tabCertificazioni.Width = 90;
                        }
                // swtabIntra becomes true only when the sezionale's Intra flag matches the
                // register: purchase flag for "A", sales flag for "V". Any other combination
                // leaves it false from the reset above.
                if (SezionaleCorrente != null)
                    if ((ModelloCorrente.RegistroIVA == "A" && SezionaleCorrente.swIntraAcquisti == true) ||
                        (ModelloCorrente.RegistroIVA == "V" && SezionaleCorrente.swIntraVendite == true))
                        swtabIntra = true;
                UCPNG.taIva.Visibility = Visibility.Visible;
                UCPNG.taIva.Width = 50;
            }
            // GestioneCespiti selects at most one of three asset tabs: "A" at width 100, "M" at
            // width 110, "V" at width 100. Each also needs both the asset group and species on the
            // current activity to be nonzero.
            if (CausaleCorrente.GestioneCespiti == "A")
            {
                if (!FunzioniNumeriche.IsNullOrZero(AttivitaCorrente.CespitiGruppo) && !FunzioniNumeriche.IsNullOrZero(AttivitaCorrente.CespitiSpecie))
                {
                    UCPNG.taCespitiAC.Visibility = Visibility.Visible;
                    UCPNG.taCespitiAC.Width = 100;
                }
            }
            if (CausaleCorrente.GestioneCespiti == "M")
            {
                if (!FunzioniNumeriche.IsNullOrZero(AttivitaCorrente.CespitiGruppo) && !FunzioniNumeriche.IsNullOrZero(AttivitaCorrente.CespitiSpecie))
                {
                    UCPNG.taCespitiMV.Visibility = Visibility.Visible;
                    UCPNG.taCespitiMV.Width = 110;
                }
            }
            if (CausaleCorrente.GestioneCespiti == "V")
            {
                if (!FunzioniNumeriche.IsNullOrZero(AttivitaCorrente.CespitiGruppo) && !FunzioniNumeriche.IsNullOrZero(AttivitaCorrente.CespitiSpecie))
                {
                    UCPNG.taCespitiVE.Visibility = Visibility.Visible;
                    UCPNG.taCespitiVE.Width = 100;
                }
            }
            UCPNG.taConti.Visibility = Visibility.Visible;
            // The due-dates tab appears only when the causale manages open items with "C" and the
            // entry already has a payment code.
            if (CausaleCorrente.GestionePartite == "C" && !string.IsNullOrEmpty(PNCorrente.CodicePagamento))
            {
                UCPNG.taScadenze.Visibility = Visibility.Visible;
                UCPNG.taScadenze.Width = 70;

            }
            // The e-invoice tab needs a saved entry (Id not 0), an exercise year at or above the
            // threshold and one of the four listed document types. Example: a new entry with Id 0
            // keeps the tab hidden whatever its document type.
            if (CausaleCorrente != null &&  PNCorrente != null && PNCorrente.Id != 0)
            {
                if (PNCorrente.Esercizio >= 2022 && (CausaleCorrente.TipoDocumento == "TD17" ||
                    CausaleCorrente.TipoDocumento == "TD18" || CausaleCorrente.TipoDocumento == "TD19" || 
                    CausaleCorrente.TipoDocumento == "TD04"))
                {
                    UCPNG.taFE.Visibility = Visibility.Visible;
                    UCPNG.taFE.Width = 50;
                }
                else
                {
                    UCPNG.taFE.Visibility = Visibility.Hidden;
                    UCPNG.taFE.Width = 0;
                }
            }
            else
            {
                UCPNG.taFE.Visibility = Visibility.Hidden;
                UCPNG.taFE.Width = 0;
            }


        }

        /// <summary>
        /// The enum value is used directly as the index of the tab item, so the order of
        /// TipoPannello must match the order of the tabs in PannelloPN. An index past the last tab
        /// makes ElementAt throw.
        /// </summary>
        internal void RichiamoTabPanel(TipoPannello pannello)
        {
            // Skipping the selection when the panel is already current avoids setting the same tab
            // again. This only works as long as NumeroTabControl is updated below after every
            // change.
            if (pannello == NumeroTabControl)
                return;
            int numtab = (int)pannello;
             var prova = UCPNG.PannelloPN.Items.Cast<TabItem>().Select(t => t);
             UCPNG.PannelloPN.SelectedItem = prova.ElementAt(numtab);
            NumeroTabControl = pannello;
        }

        /// <summary>
        /// Converts the index reported by the tab control into a TipoPannello and runs the matching
        /// Pannello method. Values without a case, such as CentriCosto or Vuoto, do nothing.
        /// </summary>
        internal void GestionePannello(int pannelloselezionato)
        {
            TipoPannello pannellonuovo = (TipoPannello)Enum.ToObject(typeof(TipoPannello), pannelloselezionato);

            // Enum.ToObject accepts any integer, so -1 (no tab selected) is converted too. It is
            // compared with NumeroTabControl first and only then rejected.
            if (pannellonuovo == NumeroTabControl)
                return;
            if (pannelloselezionato == -1)
                return;

            switch (pannellonuovo)
            {
                case TipoPannello.Certificazione:
                    PannelloCertificazione();
                    break;
                case TipoPannello.Iva:
                    PannelloIva();
                    break;
                case TipoPannello.CespitiAC:
                    PannelloCespitiAC();
                    break;
                case TipoPannello.CespitiMV:
                    PannelloCespitiMV();
                    break;
                case TipoPannello.CespitiVE:
                    PannelloCespitiVE();
                    break;
                case TipoPannello.Conti:
                    PannelloConti();
                    break;
                case TipoPannello.Scadenze:
                    PannelloScadenze();
                    break;
                case TipoPannello.Fe:
                    PannelloFE();
                    break;
                case TipoPannello.Indicatori:
                    PannelloIndicatori();
                    break;
            }
        }

        /// <summary>
        /// Sets the state of the Esci, Cancella, Precedente and Successiva buttons for a saved
        /// entry with a causale. Only PannelloConti passes true; the other panels pass false, which
        /// disables both Esci and Cancella while they are open.
        /// </summary>
        internal void AttivaBottoni(bool? swconti)
        {
            // Without a saved entry or a causale, Esci and Cancella are enabled and both
            // navigation buttons are disabled (else branch below).
            if (PNCorrente != null && PNCorrente.Id != 0 && CausaleCorrente != null)
            {
                //ATTIVAZIONE PULSANTE ESCI
                if (!swconti.HasValue)
                    swconti = false;
                UCPNG.btnEsci.IsEnabled = swconti.Value;

                //INIZIO ATTIVAZIONE PULSANTE DELLA CANCELLAZIONE

                bool swdati = true;
                if (PNCorrente == null || PNCorrente.Id == 0 || CausaleCorrente == null)
                    swdati = false;
                else
                {
                    // Deletion is blocked once the entry is on the official journal or IVA
                    // registers, is in an IVA settlement, or has a causale marked non-modifiable.
                    if (PNCorrente.swGiornaleBollato == true || PNCorrente.swRegistriIVA == true || CausaleCorrente.swRegistrazioneNonModificabile == true || PNCorrente.swLiquidazioneIva==true)
                        swdati = false;
                    else
                    {

                        // The next checks run in order and the first match blocks deletion: not on
                        // the accounts panel, linked to a warehouse movement, an unpaid-item
                        // entry, or accruals present.
                        if (swconti != null && swconti == false)
                            swdati = false;
                        else if (!FunzioniNumeriche.IsNullOrZero(PNCorrente.IdMovimentimagazzino))
                            swdati = false;
                        //Forzatura per non cancellare piu le partite di insoluto
                        else if (swInsoluto)
                            swdati = false;
                        else if (swPresenzaRatei)
                            swdati = false;
                    }
                }

                UCPNG.btnCancella.IsEnabled = swdati;

                //FINE ATTIVAZIONE PULSANTE DELLA CANCELLAZIONE

                swdati = true;
                if (PNCorrente == null || PNCorrente.Id == 0)
                {
                    swdati = false;
                }                   
                else
                {
                    if (ListaPN != null)
                    {
                        // The entry is found in ListaPN by Id rather than by reference, so a
                        // reloaded copy of the entry still finds its position.
                        var dato = ListaPN.Where(dati => dati.Id == PNCorrente.Id).FirstOrDefault();
                        if (dato != null)
                        {
                            int risposta = ListaPN.IndexOf(dato);
                            // Precedente is disabled at index 0 and also when the entry is not in
                            // ListaPN or the list is null. Example: with a list of 3 and the entry
                            // at index 0, Precedente is off.
                            if (risposta == 0)
                                swdati = false;
                        }
                        else
                        {
                            swdati = false;
                        }
                    }
                     else
                    {
                        swdati = false;
                    }

                }
                UCPNG.btnPrecedente.IsEnabled = swdati;
                swdati = true;


                if (PNCorrente == null || PNCorrente.Id == 0)
                    swdati = false;
                else
                {
                    if (ListaPN != null)
                    {
                        var dato = ListaPN.Where(dati => dati.Id == PNCorrente.Id).FirstOrDefault();
                        if (dato != null)
                        {
                            int risposta = ListaPN.IndexOf(dato);
                            // Successiva is disabled at the last index. Example: with a list of 3
                            // and the entry at index 2, Successiva is off and Precedente is on.
                            if (risposta == ListaPN.Count() - 1)
                                swdati = false;
                        }
                        else
                            swdati = false;
                    }
                    else
                        swdati = false;
                }
                UCPNG.btnSuccessiva.IsEnabled = swdati;
            }
            else
            {

                UCPNG.btnEsci.IsEnabled = true;
                UCPNG.btnCancella.IsEnabled = true;
                UCPNG.btnPrecedente.IsEnabled = false;
                UCPNG.btnSuccessiva.IsEnabled = false;
            }
        }


        /// <summary>
        /// Like every panel reached through GestionePannello, this one saves a new entry first, so
        /// the calls that follow see a nonzero PNCorrente.Id.
        /// </summary>
        internal void PannelloCertificazione()
        {
            if (PNCorrente.Id == 0)
                SalvaPN();

            RichiamoTabPanel(TipoPannello.Certificazione);
            AttivaBottoni(false);
            ctrCertificazione();
            FocusCertificazione();

        }

        internal void PannelloIva()
        {
            if (PNCorrente.Id == 0)
                SalvaPN();

            RichiamoTabPanel(TipoPannello.Iva);
            AttivaBottoni(false);
            // IVA rows are created only when the entry has none, so reopening the tab keeps rows
            // already entered.
            if (PNCorrente.ListaIva.Count() == 0)
                CreaIva();
            // Totals and focus run only when ctrBollatoIva returns true; otherwise the tab is
            // shown without recalculating.
            if (ctrBollatoIva())
            {
                CalcoloTotaliIvaPN(0, 0);

                FocusIva();
            }

        }

        internal void PannelloCespitiAC()
        {
            if (PNCorrente.Id == 0)
                SalvaPN();
            RichiamoTabPanel(TipoPannello.CespitiAC);
            AttivaBottoni(false);
            // Reloads the asset list for this entry's Id, clears the selected asset and starts a
            // blank purchase movement.
            ListaCespiti = provider.LeggiCespiti(PNCorrente.Id);
            CespiteCorrente = null;
            CespiteMovimentoAcquisto = new Cespitimovimenti();
            swCespite = false;
        }

        internal void PannelloCespitiMV()
        {
            if (PNCorrente.Id == 0)
                SalvaPN();
            // The movement list is read before the tab is selected and then bound to cmbCespite.
            // The VE panel binds the same combo to the same collection after filling it with
            // LetturaCespitiVE.
            LetturaCespiti();
            RichiamoTabPanel(TipoPannello.CespitiMV);
            AttivaBottoni(false);
            UCPNG.cmbCespite.ItemsSource = ElencoCespitiMovimenti;
            CespiteMovimento = new Cespitimovimenti();
            swCespite = false;
        }

        internal void PannelloCespitiVE()
        {
            if (PNCorrente.Id == 0)
                SalvaPN();
            LetturaCespitiVE();
            RichiamoTabPanel(TipoPannello.CespitiVE);
            AttivaBottoni(false);
             UCPNG.cmbCespite.ItemsSource = ElencoCespitiMovimenti;
            CespiteMovimento = new Cespitimovimenti();
            swCespite = false;
        }

        internal void PannelloConti()
        {
            if (PNCorrente.Id == 0)
                SalvaPN();
            RichiamoTabPanel(TipoPannello.Conti);
            // This is the only panel that passes true, so it is the only one where Esci, and
            // possibly Cancella, can be enabled.
            AttivaBottoni(true);

            // The four account pickers start collapsed; they are not reopened anywhere in this
            // method.
            UCPNG.cmbContoSottoconto.Visibility = Visibility.Collapsed;
            UCPNG.txtContoSottoconto.Visibility = Visibility.Collapsed;
            UCPNG.cmbContoClifor.Visibility = Visibility.Collapsed;
            UCPNG.txtContoClifor.Visibility = Visibility.Collapsed;
            if (UCPNG.grpConti.IsEnabled == true)
            {
                // When the account list is empty and the entry has an EC IVA protocol or a saved
                // certificate, CreaContiIva generates the account lines first.
                if (PNCorrente != null && PNCorrente.ListaConti != null && PNCorrente.ListaConti.Count() == 0 &&
                   (!FunzioniNumeriche.IsNullOrZero(PNCorrente.ProtocolloCEEIva) || (CertificazioneCorrente != null && CertificazioneCorrente.Id != 0)))
                    CreaContiIva();
                // A model without a register starts a new line with PreparaNuovoConto(1); a model
                // with a register uses NuovoConto.
                if (string.IsNullOrEmpty(ModelloCorrente.RegistroIVA))
                    PreparaNuovoConto(1);
                else
                    NuovoConto();
            }

        }


        /// <summary>
        /// Unlike the other panels, this one makes bridator own tab visible, because CreaPannello leaves
        /// Centri costo collapsed. It does not save the entry first.
        /// </summary>
        internal void PannelloCentriCosto()
        {
            UCPNG.taCentriCosto.Visibility = Visibility.Visible;
            UCPNG.taCentriCosto.Width = 100;
            LeggiCentroCosti();
            RichiamoTabPanel(TipoPannello.CentriCosto);
            AttivaBottoni(false);
            swInputCentroCosto = false;
        }

        internal void PannelloScadenze()
        {
            if (PNCorrente.Id == 0)
                SalvaPN();
            RichiamoTabPanel(TipoPannello.Scadenze);
            AttivaBottoni(false);
            ctrPartita();
        }

        internal void PannelloFE()
        {
            if (PNCorrente.Id == 0)
                SalvaPN();
            // Clears the input flag and the detail being edited, reloads the stored details by
            // entry Id, and runs CreaNumeroEstero before the tab is selected.
            swInputDettaglioFE = false;
            DettaglioFE = new Primanotadettagliofe();
            ListaDettaglioFE = MovimentiContabili.LeggiDettaglioFE(PNCorrente.Id);
            CreaNumeroEstero();
            RichiamoTabPanel(TipoPannello.Fe);
            AttivaBottoni(false);
        }

        internal void PannelloIndicatori()
        {
            if (PNCorrente.Id == 0)
                SalvaPN();
            RichiamoTabPanel(TipoPannello.Indicatori);
            AttivaBottoni(false);
            ctrSpesometro();
        }


        /// <summary>
        /// Saves a new entry first because the documents window is opened with PNCorrente.Id.
        /// </summary>
        public void RichiamoDocumenti()
        {
            if (PNCorrente.Id == 0)
                SalvaPN();
            Varie.RichiamoDocumenti(PNCorrente.Id);
        }



        /// <summary>
        /// tipo "T" writes to the header message box; "I", "C", "S" and "CC" write to the panel
        /// box; any other tipo changes nothing. tipomessaggio "E" shows white text on red, "W"
        /// black text on yellow, and any other value clears the text and hides the box.
        /// </summary>
        internal void VisualizzaMessaggio(string Messaggio, string tipo,string tipomessaggio)
        {
            switch (tipo)
            {
                case "T":
                    switch (tipomessaggio)
                    {
                        case "E":
                            swMessaggiTestata = Visibility.Visible;
                            UCPNG.txtMessaggiTestata.Background = Brushes.Red;
                            UCPNG.txtMessaggiTestata.Foreground = Brushes.White;
                            UCPNG.txtMessaggiTestata.Text = Messaggio;
                            break;
                        case "W":
                            swMessaggiTestata = Visibility.Visible;
                            UCPNG.txtMessaggiTestata.Background = Brushes.Yellow;
                            UCPNG.txtMessaggiTestata.Foreground = Brushes.Black;
                            UCPNG.txtMessaggiTestata.Text = Messaggio;
                            break;
                        default:
                            UCPNG.txtMessaggiTestata.Background = null;
                            UCPNG.txtMessaggiTestata.Text = " ";
                            swMessaggiTestata = Visibility.Hidden;
                            break;
                    }
                    break;
                case "I":
                case "C":
                case "S":
                case "CC":
                    switch (tipomessaggio)
                    {
                        case "E":
                            swMessaggi = Visibility.Visible;
                            UCPNG.txtMessaggiPannello.Background = Brushes.Red;
                            UCPNG.txtMessaggiPannello.Foreground = Brushes.White;
                            UCPNG.txtMessaggiPannello.Text = Messaggio;
                            break;
                        case "W":
                            swMessaggi = Visibility.Visible;
                            UCPNG.txtMessaggiPannello.Background = Brushes.Yellow;
                            UCPNG.txtMessaggiPannello.Foreground = Brushes.Black;
                            UCPNG.txtMessaggiPannello.Text = Messaggio;
                            break;
                        default:
                            UCPNG.txtMessaggiPannello.Background = null;
                            UCPNG.txtMessaggiPannello.Text = Messaggio;
                            UCPNG.txtMessaggiPannello.Text = " ";
                            swMessaggi = Visibility.Hidden;
                            break;
                    }
                    break;
            }
        }

        /// <summary>
        /// Loads the customer/supplier and its 770 data, and for a new entry (swModifica false)
        /// copies the payment terms and reporting flags onto the entry.
        /// </summary>
        private void LeggiClifor(int idclifor)
        {
            CliforCorrente = provider.GetClifor(idclifor);
            // Dati770 is reset to an empty object, not null. It is replaced with stored data only
            // for register "A", or for "V" when the customer is flagged for sales invoices with
            // withholding.
            Dati770 = new Anagraficadati770();
            if (ModelloCorrente.RegistroIVA == "A" || (ModelloCorrente.RegistroIVA == "V" && CliforCorrente.swFattureVenditaRA == true))
                Dati770 = provider.GetDati770(CliforCorrente.IdAnagrafica);
            
            if (swModifica == false)
            {
                // The payment code is taken from the customer/supplier when open items are managed
                // and the entry has no code yet, or the counterpart account differs from a nonzero
                // previous one.
                if (swPartita && (string.IsNullOrEmpty(PNCorrente.CodicePagamento) || (!FunzioniNumeriche.IsNullOrZero(ContropartitaPrecedente) &&
                    ContropartitaPrecedente != PNCorrente.Contropartita)))
                    PNCorrente.CodicePagamento = CliforCorrente.CondizionePagamento;
                // The causale's payment code then overrides under the same condition. Example:
                // previous counterpart 0 and no code on the entry: the customer code is set by the
                // first check, the second check then finds a code and no counterpart change, so
                // the customer code stays.
                if (swPartita && !string.IsNullOrEmpty(CausaleCorrente.CondizionePagamento) && (string.IsNullOrEmpty(PNCorrente.CodicePagamento) || 
                    (!FunzioniNumeriche.IsNullOrZero(ContropartitaPrecedente) && ContropartitaPrecedente != PNCorrente.Contropartita)))
                    PNCorrente.CodicePagamento = CausaleCorrente.CondizionePagamento;
                PNCorrente.TipoBlackList = CliforCorrente.TipoBlackList;
                PNCorrente.swSpesometro = CliforCorrente.swSpesometro;
            }
            // An empty payment code is stored as null, so checks that test for null and checks
            // that use IsNullOrEmpty agree.
            if (PNCorrente.CodicePagamento == string.Empty)
                PNCorrente.CodicePagamento = null;

        }

        /// <summary>
        /// Opens the new-record dialog set up as a customer/supplier. The payment-term and IVA-code
        /// lists are copied into code/description pairs for it. Returns false with CliforAggiunto 0
        /// when the dialog is cancelled or closed.
        /// </summary>
        internal bool AggiungiClifor()
        {
            bool risposta = true;
            CliforAggiunto = 0;
            WPFNuovaAnagrafica Anagrafica = new WPFNuovaAnagrafica();
            Anagrafica.TipoClifor = 1;
            Anagrafica.ImpostaTipoSoggetto("05");
            Anagrafica.swClifor = true;
            Anagrafica.swControlliClifor = DgContabilita.swControlliClifor;
            Anagrafica.ImpostaSettoriAttivita(ListaSettoriAttivita);

            ObservableCollection<Tabelle> temp = new ObservableCollection<Tabelle>();
            foreach (Tipipagamenti ri in ListaCondizioniPagamento)
                temp.Add(new Libreria.GestioneTabelle.Tabelle { Codice = ri.Codice, Descrizione = ri.Descrizione });
            Anagrafica.ImpostaCondizionePagamento(temp);

            ObservableCollection<Tabelle> tempiva = new ObservableCollection<Tabelle>();
            foreach (Codiciiva ri in ListaCodiciIva)
                tempiva.Add(new Libreria.GestioneTabelle.Tabelle { Codice = ri.Codice, Descrizione = ri.Descrizione });

            Anagrafica.ImpostaCodiciIva(tempiva);

            Anagrafica.ShowDialog();
            if (Anagrafica.DialogResult == null || Anagrafica.DialogResult == false)
                risposta = false;
            else
            {
                // After a confirmed save, the customer/supplier list is reloaded for the company's
                // balance-sheet structure so the new record can be selected, and its Id is stored
                // in CliforAggiunto.
                ListaClientiFornitori = ArchiviProvider.GetClientiFornitori(FunzioniNumeriche.ToInt(AziendaCorrente.StrutturaBilancio));
                CliforAggiunto = Anagrafica.CliforCorrente.Id;
            }
            return risposta;
        }

        /// <summary>
        /// Sets the default year and month of the date fields. "R" uses the registration date, "D"
        /// uses the document date; other values and a null entry change nothing.
        /// </summary>
        internal void ImpostaAnnoData(string tipo)
        {
            if (PNCorrente != null)
            {
                switch (tipo)
                {
                    case "R":
                        AnnoDataRegistrazione= PNCorrente.Esercizio;
                        UCPNG.txtDataRegistrazione.AnnoData = PNCorrente.Esercizio;
                        // The document defaults are reset when year or month is unset, or when the
                        // document year is later than the registration year. Example: year 0 and a
                        // registration in month 3 gives the registration year and month 3 on all
                        // three document date fields.
                        if (AnnoDataDocumento==0 || (MeseDataDocumento==0) || AnnoDataDocumento > PNCorrente.DataRegistrazione.Year)
                        {
                            AnnoDataDocumento = PNCorrente.DataRegistrazione.Year;
                            MeseDataDocumento = PNCorrente.DataRegistrazione.Month;
                            UCPNG.txtDataDocumento.AnnoData = AnnoDataDocumento;
                            UCPNG.txtDataIncPag.AnnoData = AnnoDataDocumento;
                            UCPNG.txtDataCompetenza.AnnoData = AnnoDataDocumento;

                            UCPNG.txtDataDocumento.MeseData = MeseDataDocumento;
                            UCPNG.txtDataIncPag.MeseData = MeseDataDocumento;
                            UCPNG.txtDataCompetenza.MeseData = MeseDataDocumento;
                        }
                        break;
                    case "D":
                        // With no document date, the registration date supplies the year and
                        // month; the three document-side date fields are then set together.
                        if (FunzioniNumeriche.IsNullOrZero(PNCorrente.DataDocumento))
                        {
                            AnnoDataDocumento = PNCorrente.DataRegistrazione.Year;
                            MeseDataDocumento = PNCorrente.DataRegistrazione.Month;
                        }
                        else
                        {
                            AnnoDataDocumento = PNCorrente.DataDocumento.Value.Year;
                            MeseDataDocumento = PNCorrente.DataDocumento.Value.Month;
                        }
                        UCPNG.txtDataDocumento.AnnoData = AnnoDataDocumento;
                        UCPNG.txtDataIncPag.AnnoData = AnnoDataDocumento;
                        UCPNG.txtDataCompetenza.AnnoData = AnnoDataDocumento;

                        UCPNG.txtDataDocumento.MeseData = MeseDataDocumento;
                        UCPNG.txtDataIncPag.MeseData = MeseDataDocumento;
                        UCPNG.txtDataCompetenza.MeseData = MeseDataDocumento;
                        break;
                }

            }
        }
    }
}
