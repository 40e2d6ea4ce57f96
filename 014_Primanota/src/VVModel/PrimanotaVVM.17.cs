/*
 * Handles the electronic-invoice side of journal entry and the editing of the current account
 * line, working mostly on shared state: PNCorrente, CausaleCorrente, ContoCorrente, VVMFE and the
 * UCPNG control. For an imported invoice, the accounting reason is taken from the customer or
 * supplier settings, or picked in a dialog. Invoices can be registered from their XML file or
 * matched in bulk to existing entries. Line editing follows a fixed chain: NuovoConto finds a line
 * number, PreparaNuovoConto calls ImpostaNuovoConto to create or select the line, and
 * ModificaConto then loads it into the UI. Choosing an account runs ctrContoClifor, which calls
 * ctrCancellaRatei and then either moves focus to the description box or calls
 * ctrDescrizioneConto.
 */
using FatturazioneElettronica.VVModel;
using Libreria;
using System.Collections.ObjectModel;
using System.Linq;
using System.Text.RegularExpressions;
using System.Windows;
using FatturazioneElettronica.DataAccess;
using FatturazioneElettronica.Model;
using GestioneAnagrafica.Model;
using LibreriaContabilita;
using LibreriaContabilita.Model;
using Primanota.DataAccess;
using Primanota.Model;
using System;
using System.Collections.Generic;
using LibreriaContabilita.VVModel;

namespace Primanota.VVModel
{
    public partial class PrimanotaVVM : ZENRELORModel
    {
        /// <summary>
        /// Returns false when there is no customer/supplier, no invoice model or no document type,
        /// or when the user cancels the dialog. Otherwise it sets CausaleCorrente and
        /// PNCorrente.IdCausaleContabile and selects the reason in the combo.
        /// </summary>
        private bool RicercaCausaleFE()
        {
            // A value of 0 means no preset reason was found, which sends the ORD and SEM branches
            // below to the dialog.
            int idcausale = 0;

            if (CliforCorrente == null || VVMFE == null || string.IsNullOrEmpty(VVMFE.TipoDocumentoXml))
                return false;

            // Example: "Acquisti" with TD01 and IdCausaleAcquistoFE 5 gives idcausale 5; with TD04
            // and IdCausaleAcquistoNcFE null it stays 0, because the ordinary reason is skipped
            // for TD04.
            switch (TipoCausaleFE)
            {
                case "Acquisti":
                    if (!CliforCorrente.IdCausaleAcquistoFE.IsNullOrZero())
                    {
                        if (VVMFE.TipoDocumentoXml != "TD04")
                            idcausale = CliforCorrente.IdCausaleAcquistoFE.Value;
                    }
                    // For TD04 only the credit-note reason is used, even when the ordinary reason
                    // is set.
                    if (!CliforCorrente.IdCausaleAcquistoNcFE.IsNullOrZero() && VVMFE.TipoDocumentoXml == "TD04")
                        idcausale = CliforCorrente.IdCausaleAcquistoNcFE.Value;
                    break;
                case "Vendita":
                    if (!CliforCorrente.IdCausaleVenditaFE.IsNullOrZero())
                    {
                        if (VVMFE.TipoDocumentoXml != "TD04")
                            idcausale = CliforCorrente.IdCausaleVenditaFE.Value;
                    }
                    if (!CliforCorrente.IdCausaleVenditaNcFE.IsNullOrZero() && VVMFE.TipoDocumentoXml == "TD04")
                        idcausale = CliforCorrente.IdCausaleVenditaNcFE.Value;
                    break;
                default:
                    break;
            }

            // A FormatoXml other than ORD or SEM skips both branches, leaving CausaleCorrente
            // unchanged, and the method still returns true.
            switch (VVMFE.FormatoXml)
            {
                case "ORD":
                    // In ORD a TD04 document always opens the dialog, even when a credit-note
                    // reason was found above.
                    if (idcausale != 0 && VVMFE.TipoDocumentoXml != "TD04")
                    {
                        // First throws if the configured id is missing from ListaCausali.
                        CausaleCorrente = ListaCausali.Where(dati => dati.Id == idcausale).First();
                        PNCorrente.IdCausaleContabile = idcausale;
                    }
                    else
                    {
                        WPFPrimanotaCausale WCausaleFECG1 = new WPFPrimanotaCausale(this);
                        WCausaleFECG1.ShowDialog();
                        // Only an explicit false result cancels. A null result falls through and
                        // uses whatever CausaleCorrente holds at that point.
                        if (WCausaleFECG1.DialogResult.HasValue && !WCausaleFECG1.DialogResult.Value)
                            return false;
                        else
                            PNCorrente.IdCausaleContabile = CausaleCorrente.Id;
                    }
                    break;
                case "SEM":
                    // SEM tests TD08 instead of TD04, so a TD04 with a preset reason is applied
                    // directly here, while TD08 always opens the dialog.
                    if (idcausale != 0 && VVMFE.TipoDocumentoXml != "TD08")
                    {
                        CausaleCorrente = ListaCausali.Where(dati => dati.Id == idcausale).First();
                        PNCorrente.IdCausaleContabile = idcausale;
                    }
                    else
                    {
                        WPFPrimanotaCausale WCausaleFECG1 = new WPFPrimanotaCausale(this);
                        WCausaleFECG1.ShowDialog();
                        if (WCausaleFECG1.DialogResult.HasValue && !WCausaleFECG1.DialogResult.Value)
                            return false;
                        else
                            PNCorrente.IdCausaleContabile = CausaleCorrente.Id;
                    }
                    break;
                default:
                    break;
            }

            // Reached on every path that returns true.
            UCPNG.cmbCausale.SelectedItem = CausaleCorrente;

            return true;
        }
        /// <summary>
        /// Hides the shown invoice, if any, then clears all invoice state whether or not a document
        /// was open.
        /// </summary>
        internal void AzzeraFE()
        {
            if (!string.IsNullOrEmpty(TipoCausaleFE) && VVMFE != null && VVMFE.WDoc != null)
            {
                // Usable width is the primary screen width, less 20, less any gap to the right of
                // the working area. Example: 1920 wide with no right-hand taskbar gives 1900, so
                // the grid path is taken; a 60-pixel right taskbar gives 1840, so the window is
                // closed.
                double LarghezzaSchermo = SystemParameters.PrimaryScreenWidth - 20 - (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Right - System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Right);
                // Below 1890 the document was shown in bridator own window, so it is closed; at or
                // above, it sits in the grid column, which is shrunk to zero and the control set
                // back to 900 wide.
                if (LarghezzaSchermo < 1890)
                {
                    VVMFE.WDoc.Close();
                }
                else
                {
                    UCPNG.Width = 900;
                    UCPNG.grdDoc.Width = new GridLength(0);
                }
            }
            ProviderFE = null;
            VVMFE = null;
            TipoCausaleFE = string.Empty;
            DescrizionePartitaFE = string.Empty;
            TabellaFe = null;
        }
        /// <summary>
        /// The test flag is reset and then set only when TipoInvio is "T", before delegating. VVMFE
        /// must be non-null.
        /// </summary>
        public void RicercaDocumento(int? idtabellafe)
        {
            VVMFE.swInvioTest = false;
            if (TipoInvio == "T") VVMFE.swInvioTest = true;

            VVMFE.RicercaDocumento(idtabellafe);
        }
        internal void VisualizzaDocumento(int? idtabellafe)
        {
            VVMFE.swInvioTest = false;
            if (TipoInvio == "T") VVMFE.swInvioTest = true;
            // Gets the external document text first, then the stored row from ProviderFE, and
            // passes both to the viewer. idtabellafe must have a value and ProviderFE must be set.
            string documentoes = VVMFE.VisualizzaDocumentoEsterno(idtabellafe);
            Tabellafe item = ProviderFE.GetTabellaFe(idtabellafe.Value);
            VVMFE.VisualizzazioneDocumentoEsterno(documentoes, item);
        }
        public void ScaricaAttach(int? idtabellafe)
        {
            VVMFE.swInvioTest = false;
            if (TipoInvio == "T") VVMFE.swInvioTest = true;
            VVMFE.ScaricaAttach(idtabellafe);
        }
        /// <summary>
        /// After delegating, the list is reloaded from provider for the current company.
        /// </summary>
        public void NonRegistrare(int? idtabellafe)
        {
            VVMFE.NonRegistrare(idtabellafe);

            // Ripristino flag documento registrato
            ListaTabellaFe = provider.GetTabellaFe(AziendaCorrente.Id);
        }
        /// <summary>
        /// Loads the chosen invoice, builds bridator UNC path on the shared telematics folder and starts
        /// a new single entry from the XML. The flags must be set before Aggiungi and RegistraXml,
        /// which run in that order.
        /// </summary>
        internal void RegistraFE(int? idtabellafe)
        {
            // First throws if the id is not in ListaTabellaFe. Example path: server "SRV", share
            // "Dati", database "DB1", file "F1" gives \\SRV\Dati\Telematici\DB1\FE\F1.XML.
            TabellaFe = ListaTabellaFe.Where(dati => dati.Id == idtabellafe).First();
            PercorsoFile = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\Telematici\\" + InfoGlobali.DatabaseCorrente + "\\FE\\" + TabellaFe.NomeFile + ".XML";
            VVMFE.swRichiamoEsterno = true;
            VVMFE.swRegistraPN = true;
            swMultiplaPN = false;
            Aggiungi();
            RegistraXml();
        }
        /// <summary>
        /// Provenienza "A" is looked up as a supplier ("F"); any other value is looked up as a
        /// customer ("C"). Rows whose IdAnagrafica has no matching customer/supplier are skipped
        /// without notice, and the list is reloaded once after the loop.
        /// </summary>
        internal void Associazione()
        {
            foreach (Tabellafe tabfe in ListaTabellaFe)
            {
                string tipocf = "C";
                if (tabfe.Provenienza == "A") tipocf = "F";

                if (ListaClientiFornitori.FirstOrDefault(x => x.IdAnagrafica == tabfe.IdAnagrafica) != null)
                {
                    // The FirstOrDefault test above guarantees that First finds a row.
                    int idclifor = ListaClientiFornitori.Where(dati => dati.IdAnagrafica == tabfe.IdAnagrafica).First().Id;
                    // A match by fiscal year, activity, type, customer/supplier, date and number
                    // returns the entry id; 0 means no match, and the row is left unchanged.
                    int idprovenienza = MovimentiContabili.CtrDocumentoFE(EsercizioFiltro, AttivitaCorrente.Id, tipocf, idclifor, tabfe.DataDocumento, tabfe.NumeroDocumento);
                    if (idprovenienza != 0)
                    {
                        tabfe.IdProvenienza = idprovenienza;
                        // The same entry id is stored as both the origin and the journal link,
                        // then the row is saved and the entry is tagged with the file name.
                        tabfe.IdPrimanota = idprovenienza;
                        provider.AggiornaTabellaFE(tabfe);
                        MovimentiContabili.AggionaPNXML(idprovenienza, tabfe.NomeFile);
                    }
                }
            }
            ListaTabellaFe = provider.GetTabellaFe(AziendaCorrente.Id);
            MessageBox.Show("Fine associazione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }
        /// <summary>
        /// Returns true unless the entry is on a stamped journal or its reason forbids changes. In
        /// that case it shows the message and disables the line-editing controls.
        /// </summary>
        internal bool ctrBollato()
        {
            bool swRisultato = true;

            // With no current entry or no reason, nothing is checked and the result is true.
            if (PNCorrente != null && CausaleCorrente != null)
            {
                string msg = string.Empty;

                if (PNCorrente.swGiornaleBollato) msg = "Giornale bollato in definitivo";

                if (CausaleCorrente.swRegistrazioneNonModificabile.GetValueOrDefault())
                {
                    // When both conditions hold, the message becomes "Giornale bollato in
                    // definitivo/Registrazione non modificabile".
                    if (!string.IsNullOrEmpty(msg)) msg += "/";

                    msg += "Registrazione non modificabile";
                }

                if (!string.IsNullOrEmpty(msg))
                {
                    VisualizzaMessaggio(msg, "C", "E");

                    UCPNG.grpConti.IsEnabled = false;
                    UCPNG.lstConti.IsEnabled = false;
                    UCPNG.txtRigoConto.IsEnabled = false;
                    UCPNG.cmbTipoRigoConto.IsEnabled = false;

                    swRisultato = false;
                }
            }

            return swRisultato;
        }
        /// <summary>
        /// Adds a line only to a saved entry (Id not 0) that has a reason and is neither stamped
        /// nor locked by its reason. Otherwise nothing happens.
        /// </summary>
        internal void NuovoConto()
        {
            bool swNuovoConto = true;
            int rigo = 0;
            if (PNCorrente != null && PNCorrente.Id != 0 && CausaleCorrente != null)
            {
                if (PNCorrente.swGiornaleBollato || CausaleCorrente.swRegistrazioneNonModificabile.GetValueOrDefault()) swNuovoConto = false;
            }
            else swNuovoConto = false;
            if (swNuovoConto)
            {
                if (PNCorrente.ListaConti.Count() == 0)
                    rigo = 1;
                else
                {
                    if (PNCorrente.ListaConti.Where(x => x.IdScheda == 0).Count() != 0) rigo = PNCorrente.ListaConti.Where(dati => dati.IdScheda == 0).First().Rigo;

                    // This also runs when the reused blank line itself has Rigo 0. A maximum of 0
                    // gives 1.
                    if (rigo == 0)
                    {
                        rigo = PNCorrente.ListaConti.OrderByDescending(dati => dati.Rigo).First().Rigo;
                        if (rigo == 0) rigo = 1; else rigo++;
                    }
                }

                PreparaNuovoConto(rigo);
            }
        }
        /// <summary>
        /// Passing an empty account type lets ImpostaNuovoConto default to "G", unless the model
        /// "PA" line applies.
        /// </summary>
        internal void PreparaNuovoConto(int rigo)
        {
            ImpostaNuovoConto(rigo, string.Empty);
            ModificaConto();
        }
        /// <summary>
        /// If a line with this number exists, it becomes ContoCorrente. Otherwise a new one is
        /// created, appended and the list re-sorted by Rigo. ModelloCorrente must be non-null.
        /// </summary>
        private void ImpostaNuovoConto(int rigo, string tipoconto)
        {
            if (PNCorrente == null) return;

            SaldoContabile = new SaldiContabili();

            if (PNCorrente.ListaConti == null) PNCorrente.ListaConti = new ObservableCollection<Primanotaconti>();
            // After the line above the list always exists, so only the Rigo test decides whether a
            // line is created.
            if (PNCorrente.ListaConti == null || PNCorrente.ListaConti.Where(x => x.Rigo == rigo).Count() == 0)
            {
                Modellicontabiliconti itemConto = ModelloCorrente.ListaConti.Where(dati => dati.TipoRigo == "PA").FirstOrDefault();
                // When the reason manages open items (D or I) and the model has a "PA" line, the
                // new line takes bridator account type, account and sign from that model line.
                // CausaleCorrente must not be null here.
                if (!string.IsNullOrEmpty(CausaleCorrente.GestionePartite) && Regex.IsMatch(CausaleCorrente.GestionePartite, "[DI]") && itemConto != null)
                {
                    ContoCorrente = new Primanotaconti();
                    ContoCorrente.IdPrimaNota = PNCorrente.Id;
                    ContoCorrente.Rigo = rigo;
                    ContoCorrente.TipoConto = itemConto.TipoConto;
                    TipoConto = itemConto.TipoConto;
                    if (!itemConto.IdScheda.IsNullOrZero()) ContoCorrente.IdScheda = itemConto.IdScheda.Value;
                    ContoCorrente.SegnoCausale = itemConto.Segno;
                    ContoCorrente.swAnnullabile = true;
                    ContoCorrente.ListaRateiRisconti = new ObservableCollection<Rateirisconti>();
                    PNCorrente.ListaConti.Add(ContoCorrente);
                    // The list is replaced by a new sorted collection rather than sorted in place,
                    // so references to the previous collection instance no longer see later
                    // changes.
                    PNCorrente.ListaConti = new ObservableCollection<Primanotaconti>(PNCorrente.ListaConti.OrderBy(o => o.Rigo));
                }
                else
                {
                    // Without a model "PA" line or an open-items reason, the type passed in is
                    // used, or "G" when it is empty.
                    if (string.IsNullOrEmpty(tipoconto)) tipoconto = "G";
                    ContoCorrente = new Primanotaconti();
                    ContoCorrente.IdPrimaNota = PNCorrente.Id;
                    ContoCorrente.Rigo = rigo;
                    ContoCorrente.TipoConto = tipoconto;
                    TipoConto = tipoconto;
                    ContoCorrente.swAnnullabile = true;
                    ContoCorrente.ListaRateiRisconti = new ObservableCollection<Rateirisconti>();
                    PNCorrente.ListaConti.Add(ContoCorrente);
                    PNCorrente.ListaConti = new ObservableCollection<Primanotaconti>(PNCorrente.ListaConti.OrderBy(o => o.Rigo));
                }
            }
            else
            {
                // A line with this Rigo was counted above, so FirstOrDefault returns it here.
                ContoCorrente = PNCorrente.ListaConti.Where(dati => dati.Rigo == rigo).FirstOrDefault();
                TipoConto = ContoCorrente.TipoConto;
            }
        }
        /// <summary>
        /// Clears both pickers, resolves the chosen customer/supplier or sub-account from IdScheda
        /// according to the line type, selects the row in the list, then refreshes totals, the
        /// accruals UI and the combo visibility. ContoCorrente and PNCorrente must be non-null.
        /// </summary>
        public void ModificaConto()
        {
            ItemClifor = null;
            ItemSottoconto = null;
            Primanotaconti item = PNCorrente.ListaConti.Where(dati => dati.Rigo == ContoCorrente.Rigo).FirstOrDefault();
            
            if (ContoCorrente != null && PNCorrente != null && item != null)
            {
                switch (ContoCorrente.TipoConto)
                {
                    case "C":
                    case "F":
                    case "S":
                        if (ContoCorrente.IdScheda != 0)
                        {
                            ItemClifor = ListaClientiFornitori.Where(dati => dati.Id == ContoCorrente.IdScheda).FirstOrDefault();
                            // A null VAT number on the shared list item is replaced with an empty
                            // string.
                            if (ItemClifor != null && ItemClifor.PartitaIva == null) ItemClifor.PartitaIva = string.Empty;
                        }
                        break;
                    case "G":
                        if (ContoCorrente.IdScheda != 0) ItemSottoconto = ListaSottoconti.Where(dati => dati.Id == ContoCorrente.IdScheda).FirstOrDefault();
                        break;
                    default:
                        break;
                }

                item = PNCorrente.ListaConti.Where(dati => dati.Rigo == ContoCorrente.Rigo).FirstOrDefault();
                UCPNG.lstConti.SelectItem(item);

                // Missing amounts count as 0 when the totals are recomputed.
                decimal DareAttuale = 0;
                decimal AvereAttuale = 0;
                if (ContoCorrente.ImportoDare.HasValue) DareAttuale = ContoCorrente.ImportoDare.Value;
                if (ContoCorrente.ImportoAvere.HasValue) AvereAttuale = ContoCorrente.ImportoAvere.Value;

                CalcoloTotaliContiPN(DareAttuale, AvereAttuale);
                ctrCancellaRatei();
                VisualizzaTipoConto();
                RigoSottoconto = ContoCorrente.Rigo;
                TipoConto = ContoCorrente.TipoConto;
            }
        }
        /// <summary>
        /// The line is matched by Id, so among unsaved lines (Id 0) the first one is taken. A
        /// customer line on an unpaid-items entry is refused with a message.
        /// </summary>
        internal void ModificaConto(object documentoselezionato)
        {
            ContoCorrente = new Primanotaconti();
            ContoCorrente = PNCorrente.ListaConti.Where(dati => dati.Id == ((Primanotaconti)documentoselezionato).Id).FirstOrDefault();
            if (swInsoluto && ContoCorrente.TipoConto == "C")
            {
                MessageBox.Show("Rigo non modificabile", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            }
            else ModificaConto();
        }
        /// <summary>
        /// All four account controls are hidden first. Types other than C, F, S and G leave them
        /// all hidden and set no focus.
        /// </summary>
        internal void VisualizzaTipoConto()
        {
            if (ContoCorrente != null)
            {
                UCPNG.cmbContoSottoconto.Visibility = Visibility.Hidden;
                UCPNG.txtContoSottoconto.Visibility = Visibility.Hidden;
                UCPNG.cmbContoClifor.Visibility = Visibility.Hidden;
                UCPNG.txtContoClifor.Visibility = Visibility.Hidden;
                switch (ContoCorrente.TipoConto)
                {
                    case "C":
                    case "F":
                    case "S":
                        UCPNG.cmbContoClifor.Visibility = Visibility.Visible;
                        UCPNG.txtContoClifor.Visibility = Visibility.Visible;
                        UCPNG.cmbContoClifor.Focus();
                        break;
                    case "G":
                        UCPNG.cmbContoSottoconto.Visibility = Visibility.Visible;
                        UCPNG.txtContoSottoconto.Visibility = Visibility.Visible;
                        UCPNG.cmbContoSottoconto.Focus();
                        break;
                }
            }
        }
        /// <summary>
        /// Copies the chosen customer/supplier or sub-account into the current line. It returns
        /// false when nothing is chosen or the type is not C, F, S or G, before any other change is
        /// made.
        /// </summary>
        internal bool ctrContoClifor()
        {
            // Cliente   Codice
            switch (ContoCorrente.TipoConto)
            {
                case "C":
                case "F":
                case "S":
                    if (ItemClifor == null || ItemClifor.Id == 0) return false;

                    ContoCorrente.IdScheda = ItemClifor.Id;
                    ContoCorrente.IdSchedaClifor = ItemClifor.Id;
                    ContoCorrente.ContoClifor = ItemClifor.Codice;
                    ContoCorrente.DescrizioneClifor = itemclifor.RagionprineVane;
                    break;
                case "G":
                    if (ItemSottoconto == null || ItemSottoconto.Id == 0) return false;

                    ContoCorrente.IdScheda = ItemSottoconto.Id;
                    ContoCorrente.IdSchedaSchedaContabile = ItemSottoconto.Id;
                    ContoCorrente.ContoScheda = ItemSottoconto.Codice;
                    ContoCorrente.DescrizioneSchedaContabile = ItemSottoconto.Descrizione;
                    break;
                default:
                    return false;
            }

            ctrCancellaRatei();

            // Only new lines without a description get one, built from the reason's
            // extra-description settings and the current customer/supplier name (empty when none
            // is set).
            if (ContoCorrente.Id == 0 && string.IsNullOrEmpty(ContoCorrente.DescrizioneRigo))
            {
                string descrizioneclifor = string.Empty;
                if (CliforCorrente != null) descrizioneclifor = CliforCorrente.RagionprineVane;
                ContoCorrente.DescrizioneRigo = MovimentiContabili.CalcoloDescrizione(PNCorrente, descrizioneclifor, ContoCorrente.DescrizioneRigo,
                                                CausaleCorrente.DescrizioneAggiuntivaRigoTipo, CausaleCorrente.DescrizioneAggiuntivaRigoDescrizione, CausaleCorrente.DescrizioneAggiuntivaRigoDescr1, CausaleCorrente.DescrizioneAggiuntivaRigoTipo1, CausaleCorrente.DescrizioneAggiuntivaRigoDescr2, CausaleCorrente.DescrizioneAggiuntivaRigoTipo2);
            }

            SaldoContabile = new SaldiContabili();
            // Balances are calculated up to 31 December of the year after Esercizio.
            SaldoContabile = MovimentiContabili.CalcoloSaldi(PNCorrente.IdAttivita, PNCorrente.Esercizio, ContoCorrente.TipoConto, ContoCorrente.IdScheda, new DateTime((PNCorrente.Esercizio + 1), 12, 31));
            // With extra descriptions enabled, the user types the description first; otherwise
            // processing goes straight on to open items and amounts.
            if (swDescrizioneAggiuntiva)
                UCPNG.txtDescrizioneConto.Focus();
            else ctrDescrizioneConto();

            return true;
        }
        /// <summary>
        /// Resets both flags, then shows the accrual fields only when the reason uses accruals and
        /// the line type is "G". ListaRateiRisconti must be non-null in that case.
        /// </summary>
        private void ctrCancellaRatei()
        {
            swRatei = false;
            swCancellaRatei = true;

            if (CausaleCorrente != null && ContoCorrente != null)
            {
                if (CausaleCorrente.swRateiRisconti.GetValueOrDefault() && ContoCorrente.TipoConto == "G")
                {
                    UCPNG.lblRateo.Visibility = Visibility.Visible;
                    UCPNG.txtRateoInizio.Visibility = Visibility.Visible;
                    UCPNG.txtRateoFine.Visibility = Visibility.Visible;
                    UCPNG.cmbData.Visibility = Visibility.Visible;
                    bool swElimina = false;
                    foreach (var rateirisconti in ContoCorrente.ListaRateiRisconti)
                    {
                        // Any accrual already linked to an entry (IdPrimaNota not null or zero)
                        // blocks deletion of the line and disables accrual entry.
                        if (!rateirisconti.IdPrimaNota.IsNullOrZero()) swElimina = true;
                    }
                    if (!swElimina)
                    {
                        // An empty date-calculation mode defaults to "A" before accrual entry is
                        // enabled.
                        if (string.IsNullOrEmpty(ContoCorrente.CalcoloDateRateiRisconti)) ContoCorrente.CalcoloDateRateiRisconti = "A";
                        swRatei = true;
                    }
                    else
                    {
                        swCancellaRatei = false;
                        VisualizzaMessaggio("Rigo non cancellabile, presenza di ratei/risconti contabilizzati", "C", "W");
                    }
                }
                else
                {
                    UCPNG.lblRateo.Visibility = Visibility.Hidden;
                    UCPNG.txtRateoInizio.Visibility = Visibility.Hidden;
                    UCPNG.txtRateoFine.Visibility = Visibility.Hidden;
                    UCPNG.cmbData.Visibility = Visibility.Hidden;
                }
            }
        }
        /// <summary>
        /// For a reason with open-item handling "D" or "I" on a C, F or S line, loads that
        /// account's due items, shows the payment dialog and then builds the lines from the result.
        /// Otherwise focus moves to the accrual start date or to the amounts.
        /// </summary>
        internal void ctrDescrizioneConto()
        {
            if (!string.IsNullOrEmpty(CausaleCorrente.GestionePartite) && Regex.IsMatch(CausaleCorrente.GestionePartite, "[DI]") && Regex.IsMatch(ContoCorrente.TipoConto, "[CFS]"))
            {
                bool swInsoluto = false;
                // This local variable hides the class field of the same name within this method;
                // "I" asks for unpaid items.
                if (CausaleCorrente.GestionePartite == "I") swInsoluto = true;
                ObservableCollection<PartiteAperte.Scadenze> lstscad = Libreria.PartiteAperte.LeggiScadenze(PNCorrente.IdAttivita, ContoCorrente.IdScheda, "C", ContoCorrente.Id, swInsoluto);
                ListaScadenze = new ObservableCollection<PartiteAperte.Scadenze>();
                foreach (PartiteAperte.Scadenze scad in lstscad)
                {
                    bool swCopia = true;

                    // The age filter applies to payment reasons without a VAT register, or to
                    // purchase/sales registers whose section uses cash-basis VAT.
                    if ((!string.IsNullOrEmpty(CausaleCorrente.CausaleIncassoPagamento) && string.IsNullOrEmpty(CausaleCorrente.RegistroIVA)) || ((ModelloCorrente.RegistroIVA == "A" || ModelloCorrente.RegistroIVA == "V") && SezionaleCorrente.swIvaPerCassa.GetValueOrDefault()))
                    {
                        // Example: 400 days between the document and registration dates with
                        // swModifica false drops the item; exactly 365 days keeps it.
                        if ((PNCorrente.DataRegistrazione.Subtract(scad.DataDocumento).Days > 365) && (swModifica == false)) swCopia = false;
                    }
                    if (swCopia) ListaScadenze.Add(scad);
                }
                // Bank charges are reset before the totals are computed and the dialog opens.
                SpeseBancarie = 0;

                CalcoloTotaliScadenze();
                WPFPrimanotaIncassiPagamenti incassipagamenti = new WPFPrimanotaIncassiPagamenti(this);
                incassipagamenti.ShowDialog();
                CreaContiPartite();
            }
            else
            {
                if (swRatei) UCPNG.txtRateoInizio.Focus(); else FocusImporti();
            }
        }
    }
}
