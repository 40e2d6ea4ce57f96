/*
 * Loads the list of prima nota entries for the current filters and starts the adding or editing of
 * a single entry. LetturaListaPN uses the chosen causale to decide whether the list is read with
 * one query or extended with every causale that passes the cash-VAT test. The read runs on a
 * BackgroundWorker, and meanwhile the calling thread offers any unregistered electronic invoices
 * in a modal window. The year checks set DatiAnnuali, the date filters, and the proposed year and
 * date that Aggiungi copies into a new entry. ctrCriterioCassa derives the cash-basis flags and
 * the collection date from DatiAnnuali, CausaleCorrente and PNCorrente, which ModificaPN and
 * RichiamoEsterno fill when loading an existing entry.
 */
using FatturazioneElettronica;
using FatturazioneElettronica.DataAccess;
using FatturazioneElettronica.Model;
using FatturazioneElettronica.VVModel;
using Libreria;
using LibreriaContabilita;
using LibreriaContabilita.DataAccess;
using LibreriaContabilita.Model;
using LibreriaWS.WSAttivazioni;
using Microsoft.VisualBasic;
using Primanota.AccessoDati.Db4oDB;
using Primanota.Profili;
using Primanota.View.Primanota;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.IO;
using System.Linq;
using System.Windows;
using System.Windows.Data;

namespace Primanota.VVModel
{

    public partial class PrimanotaVVM : ZENRELORModel
    {

        #region "Lettura PN"
        /// <summary>
        /// Chooses how the list is read, starts the read in the background, then handles the
        /// pending electronic invoices while that read is still running.
        /// </summary>
        private void LetturaListaPN()
        {
            // Stays false until FineVisualizzazionePN sets it, so it shows whether the background
            // read has finished.
            swFineLetturaPN = false;
            if (!swPdc) return;
            // With no causale filter this stays true, so InizioVisualizzazionePN takes the path
            // that reads with all filters and adds the qualifying causali.
            bool swRatei = true;
            if (!FunzioniNumeriche.IsNullOrZero(IdCausaleFiltro))
            {
                // The filter id is expected to be present in ListaCausali, since First is used.
                Causalicontabili rowCausale = ListaCausali.Where(dati => dati.Id == IdCausaleFiltro).First();
                Modellicontabili rowModello = ArchiviProvider.LeggiModelloCausale(rowCausale.IdModellicontabili, AziendaCorrente.StrutturaBilancio);
                // A causale qualifies only if all of these hold: its model register is A or V, it
                // has a VAT section flagged swIvaPerCassa, its GestionePartite is empty or N, and
                // it is modifiable. Each failed test clears the flag.
                if (rowModello.RegistroIVA != "A" & rowModello.RegistroIVA != "V") swRatei = false;
                else
                {
                    if (!FunzioniNumeriche.IsNullOrZero(rowCausale.SezionaleIVA))
                    {
                        Sezionaliiva rowSezionale = ArchiviProvider.GetSezionaleIva(rowModello.RegistroIVA, rowCausale.SezionaleIVA.Value);
                        if (!rowSezionale.swIvaPerCassa.GetValueOrDefault()) swRatei = false;
                    }
                    else swRatei = false;
                }

                if (!string.IsNullOrEmpty(rowCausale.GestionePartite) && rowCausale.GestionePartite != "N") swRatei = false;
                if (rowCausale.swRegistrazioneNonModificabile.GetValueOrDefault()) swRatei = false;

                // The flag is inverted. A qualifying filtered causale gives false, so the worker
                // does a single read by causale. A non-qualifying one gives true.
                swRatei = !swRatei;
            }

            swEsitoVisualizzazione = swRatei;

            // DoWork runs on a worker thread while the code below carries on. The completion
            // handler binds the result afterwards.
            BackgroundWorker bw = new();
            bw.DoWork += new DoWorkEventHandler(InizioVisualizzazionePN);
            bw.RunWorkerCompleted += new RunWorkerCompletedEventHandler(FineVisualizzazionePN);
            bw.RunWorkerAsync();

            // Visulizzazione elenco fatture elettroniche da registrare
            ListaTabellaFe = null;
            // Pending electronic invoices are looked up only for years after 2018, and never when
            // the screen was opened through RichiamoEsterno.
            if (EsercizioFiltro > 2018 && swRichiamoEsterno == false)
                ListaTabellaFe = provider.GetTabellaFe(AziendaCorrente.Id);

            if (ListaTabellaFe != null && ListaTabellaFe.Count() != 0)
            {
                // When swFE is already set, the question is skipped. The default answer is Yes.
                // Answering No clears swFE.
                if (swFE || MessageBox.Show("Esistono fatture elettroniche non registrate. Vuoi vederle?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                {
                    ProviderFE = new();
                    VVMFE = new(ProviderFE);

                    // TotaleDocumento is filled only for records whose XML file exists locally.
                    // All other records keep their current total.
                    foreach (Tabellafe tbe in ListaTabellaFe)
                    {
                        // FEAnno becomes null when no yearly row matches this FE id and the
                        // record's year.
                        VVMFE.FEAnno = VVMFE.ListaFEAnno.FirstOrDefault(x => x.IdFE == VVMFE.FE.Id && x.Esercizio == tbe.Esercizio);

                        // verifica presenza file fatturaelettronica.xml (quelle scaricate per sicurezza)
                        string strDirectory = VVMFE.FormazioneDirectory();
                        // The directory is created before the path is built, so a missing folder
                        // never stops the check.
                        if (!Directory.Exists(strDirectory)) Directory.CreateDirectory(strDirectory);
                        string percorso = VVMFE.CreaPercorsoXML(tbe);
                        if (File.Exists(percorso))
                        {
                            string serializationFile = ProviderFE.LeggiJson(tbe.Id);
                            // The switch below reads FormatoXml and VersioneXml after this call.
                            // Any format or version not listed leaves the total unchanged.
                            VVMFE.DeserializeFE(percorso, serializationFile, tbe.Versione, tbe.TipoDocumento);
                            switch (VVMFE.FormatoXml)
                            {
                                case "ORD":
                                    switch (VVMFE.VersioneXml)
                                    {
                                        case "v1.2":
                                            // Only the first invoice body is used, and the
                                            // document total is taken from its general data.
                                            tbe.TotaleDocumento = VVMFE.Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumento;
                                            break;
                                        case "v1.2.1":
                                            tbe.TotaleDocumento = VVMFE.Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumento;
                                            break;
                                        case "v1.2.2":
                                            tbe.TotaleDocumento = VVMFE.Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumento;
                                            break;
                                        case "v1.2.3":
                                            tbe.TotaleDocumento = VVMFE.Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumento;
                                            break;
                                    }
                                    break;
                                case "SEM":
                                    switch (VVMFE.VersioneXml)
                                    {
                                        case "v1.0":
                                            // The total is the sum of the line amounts of the
                                            // first body. For example, lines of 100 and 22 give
                                            // 122.
                                            tbe.TotaleDocumento = VVMFE.Fes10Import.FatturaElettronicaBody[0].DatiBeniServizi.Sum(x => x.Importo);
                                            break;
                                        case "v1.0.1":
                                            tbe.TotaleDocumento = VVMFE.Fes101Import.FatturaElettronicaBody[0].DatiBeniServizi.Sum(x => x.Importo);
                                            break;
                                        case "v1.0.2":
                                            tbe.TotaleDocumento = VVMFE.Fes102Import.FatturaElettronicaBody[0].DatiBeniServizi.Sum(x => x.Importo);
                                            break;
                                    }
                                    break;
                            }
                        }
                    }

                    // The list is rebuilt in order of reception time, oldest first. The default
                    // view and its ListaCliforViewFiltro filter are then attached to this new
                    // collection.
                    ListaTabellaFe = new ObservableCollection<Tabellafe>(ListaTabellaFe.OrderBy(x => x.DataOraRicezione));
                    ListaCliforView = System.Windows.Data.CollectionViewSource.GetDefaultView(ListaTabellaFe);
                    ListaCliforView.Filter = new Predicate<object>(ListaCliforViewFiltro);

                    WPFPrimanotaFEAcquistoVendite vFE = new(this);
                    // Debug only changes whether the send-type label and combo are shown and
                    // enabled. TipoInvio is set to D in both branches.
                    if (VVMFE.Debug)
                    {
                        TipoInvio = "D";
                        vFE.lblTipoInvio.Visibility = Visibility.Visible;
                        vFE.cmbTipoInvio.Visibility = Visibility.Visible;
                        vFE.cmbTipoInvio.IsEnabled = true;
                    }
                    else
                    {
                        TipoInvio = "D";
                        vFE.lblTipoInvio.Visibility = Visibility.Hidden;
                        vFE.cmbTipoInvio.Visibility = Visibility.Hidden;
                        vFE.cmbTipoInvio.IsEnabled = false;
                    }
                    // The window works on the same sorted collection. ShowDialog blocks until the
                    // window is closed.
                    VVMFE.ListaTabellaFE = ListaTabellaFe;
                    VVMFE.swInvioTest = false;
                    if (TipoInvio == "T") VVMFE.swInvioTest = true;
                    vFE.ShowDialog();
                }
                else
                    swFE = false;
            }
            else
                swFE = false;
        }

        /// <summary>
        /// Runs on the worker thread and only assigns ListaPN. If there is no current activity,
        /// ListaPN keeps its previous value.
        /// </summary>
        private void InizioVisualizzazionePN(object? sender, DoWorkEventArgs e)
        {
            if (AttivitaCorrente == null) return;
            if (swEsitoVisualizzazione)
            {
                bool swRatei = true;
                bool swRatei2 = false;
                // This read applies every filter, including the account type, account and
                // customer/supplier filters.
                ListaPN = MovimentiContabili.LeggiListaPN(EsercizioFiltro, AttivitaCorrente.Id, DallaDataFiltro, AllaDataFiltro, IdCausaleFiltro, TipoContoFiltro, IdContoFiltro, IdCliforFiltro, 1, 999999);
                // Qualifying causali are added only when no causale filter is set. The test is the
                // same one used in LetturaListaPN, but here it is not inverted.
                if (FunzioniNumeriche.IsNullOrZero(IdCausaleFiltro) && ListaCausali != null)
                {
                    foreach (Causalicontabili item in ListaCausali)
                    {
                        swRatei = true;
                        Modellicontabili rowModello = ArchiviProvider.LeggiModelloCausale(item.IdModellicontabili, AziendaCorrente.StrutturaBilancio);
                        if (rowModello.RegistroIVA != "A" & rowModello.RegistroIVA != "V") swRatei = false;
                        else
                        {
                            if (!FunzioniNumeriche.IsNullOrZero(item.SezionaleIVA))
                            {
                                Sezionaliiva rowSezionale = ArchiviProvider.GetSezionaleIva(rowModello.RegistroIVA, item.SezionaleIVA.Value);
                                if (!rowSezionale.swIvaPerCassa.GetValueOrDefault()) swRatei = false;
                            }
                            else
                                swRatei = false;
                        }

                        if (!string.IsNullOrEmpty(item.GestionePartite) && item.GestionePartite != "N") swRatei = false;
                        if (item.swRegistrazioneNonModificabile.GetValueOrDefault()) swRatei = false;

                        if (swRatei)
                        {
                            // Entries of a qualifying causale are read by causale id, without the
                            // account or counterparty filters, and appended to the list.
                            ListaPN = new ObservableCollection<LibreriaContabilita.Model.Primanota>(ListaPN.Concat(MovimentiContabili.LeggiListaPN(EsercizioFiltro, AttivitaCorrente.Id, DallaDataFiltro, AllaDataFiltro, item.Id, 1, 999999)));
                            swRatei2 = true;
                        }
                    }
                }
                // Sorting by registration date and then number is needed only when entries were
                // appended, because each read returns its own block.
                if (swRatei2)
                    if (ListaPN != null)
                        ListaPN = new ObservableCollection<LibreriaContabilita.Model.Primanota>(ListaPN.OrderBy(o => o.DataRegistrazione).ThenBy(o => o.NumeroRegistrazione));
            }
            else
                ListaPN = MovimentiContabili.LeggiListaPN(EsercizioFiltro, AttivitaCorrente.Id, DallaDataFiltro, AllaDataFiltro, IdCausaleFiltro, 1, 999999);
        }

        /// <summary>
        /// Completion handler. It runs after DoWork ends, on the thread that started the worker.
        /// </summary>
        private void FineVisualizzazionePN(object? sender, RunWorkerCompletedEventArgs e)
        {
            // A failed read is rethrown here, and swFineLetturaPN then stays false.
            if (e.Error != null)
                throw e.Error;

            // The list is bound only when the list control exists.
            if (UCPN != null && ListaPN != null)
                UCPN.lstListaPN.ItemsSource = ListaPN;
            swFineLetturaPN = true;
        }
        #endregion

        #region "Contabilità"
        /// <summary>
        /// Opens an entry from outside the list. Because swRichiamoEsterno is set, LetturaListaPN
        /// later skips the electronic invoice check.
        /// </summary>
        public void RichiamoEsterno(int idattivitarichiamo, int eserciziorichiamo, int idpriman)
        {
            swRichiamoEsterno = true;
            swPdc = true;
            // The activity must be chosen and SceltaAttivita run before the year is set and
            // ModificaPN loads the entry.
            AttivitaCorrente = ListaAttivita.Where(dati => dati.Id == idattivitarichiamo).FirstOrDefault();
            SceltaAttivita();
            IdCausaleCollegata = 0;
            EsercizioFiltro = eserciziorichiamo;
            ModificaPN(idpriman);
        }

        /// <summary>
        /// Runs the year check in mode I. On failure the year box gets focus again, unless richiamo
        /// is A.
        /// </summary>
        internal void CtrEsercizio(string richiamo)
        {
            if (CtrEsercizio(EsercizioFiltro, "I", richiamo)) { }
            else
            {
                if (richiamo != "A")
                    UCPN.txtEsercizio.Focus();
            }
        }

        internal bool CtrEsercizio(int esercizio, string tipocontrollo, string richiamo)
        {
            bool swKo = true;
            swEsercizio = true;
            // With no current company, the check passes at once and nothing is changed.
            if (FunzioniNumeriche.IsNullOrZero(InfoGlobali.IdAziendaCorrente)) return true;
            if (tipocontrollo == "G")
                VisualizzaMessaggio(string.Empty, "T", "");
            // Mode G reports the error in the message area and resets the entry's year to the
            // company's current year. Any other mode shows a message box and resets the filter
            // year, unless richiamo is A.
            if (AttivitaCorrente.ListaEsercizi.Where(x => x.Anno == esercizio).Count() == 0)
            {
                if (tipocontrollo == "G")
                {
                    VisualizzaMessaggio("Mancano dati esercizio contabile", "T", "E");
                    PNCorrente.Esercizio = AziendaCorrente.EsercizioCorrente.Value;
                }
                else
                {
                    MessageBox.Show("Mancano dati esercizio contabile", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    if (richiamo != "A")
                        EsercizioFiltro = AziendaCorrente.EsercizioCorrente.Value;
                }
                swEsercizio = false;
                return false;
            }
            else
            {
                // DatiAnnuali is kept for later use, for example by ctrCriterioCassa for the
                // accounting regime.
                DatiAnnuali = AttivitaCorrente.ListaEsercizi.Where(dati => dati.Anno == esercizio).First();
                DateTime DataInizioEs = new();
                DateTime DataFineEs = new();
                // The date filter always covers the calendar period worked out for the year, for
                // example 2023 gives bridator start and end dates from Varie.CalcoloPeriodoSolare.
                Varie.CalcoloPeriodoSolare(esercizio, ref DataInizioEs, ref DataFineEs, true);
                switch (tipocontrollo)
                {
                    case "I":
                        DallaDataFiltro = DataInizioEs;
                        AllaDataFiltro = DataFineEs;
                        UCPN.txtDallaData.Text = DallaDataFiltro;
                        UCPN.txtAllaData.Text = AllaDataFiltro;
                        AnnoRegistrazionePrecedente = esercizio;
                        DataPrecedente = DateTime.Today;
                        // With proposal mode R, the proposed date is that of the last registration
                        // of the year. Otherwise it is today. Aggiungi copies it into a new entry.
                        if (DgContabilita.DataRegistrazioneProposta == "R")
                            DataPrecedente = MovimentiProvider.UltimaRegistrazione(esercizio, AttivitaCorrente.Id);
                        break;
                    case "G":
                        // The number is requested again only when AnnoPrecedente differs from the
                        // checked year. The year passed is AnnoRegistrazionePrecedente.
                        if (AnnoPrecedente != esercizio)
                            PNCorrente.NumeroRegistrazione = Varie.GetNumerazione("PN", (int)AziendaCorrente.Codice, (int)AttivitaCorrente.Codice, AnnoRegistrazionePrecedente);

                        ctrCriterioCassa();
                        break;
                }
                // swKo is never changed, so every path that reaches this line returns true.
                return swKo;
            }
        }

        /// <summary>
        /// Recomputes the cash-basis flags from scratch on each call, and may set or clear
        /// PNCorrente.DataIncassoPagamento.
        /// </summary>
        public void ctrCriterioCassa()
        {
            swCriterioCassa = false;
            swCriterioCassaProtocollo = false;

            // Only regime C enables the flags. Under any other regime the collection date of the
            // current entry is cleared.
            if (DatiAnnuali.RegimeContabile == "C")
            {
                swCriterioCassa = true;
                swCriterioCassaProtocollo = true;
                // A causale with an empty register or register C turns off cash basis and clears
                // the date, but keeps the protocol flag.
                if (CausaleCorrente != null)
                    if (string.IsNullOrEmpty(CausaleCorrente.RegistroIVA) || CausaleCorrente.RegistroIVA == "C")
                    {
                        swCriterioCassa = false;
                        if (PNCorrente != null)
                            PNCorrente.DataIncassoPagamento = null;
                    }
                // An entry that has a payment code has bridator collection or payment date handled
                // elsewhere, so the date is cleared here.
                if (PNCorrente != null && !string.IsNullOrEmpty(PNCorrente.CodicePagamento))
                {
                    swCriterioCassa = false;
                    PNCorrente.DataIncassoPagamento = null;
                }
                // An empty date is proposed only while cash basis is still on. For example, with
                // regime C, register V and no payment code, the date becomes DataDocumento. With
                // register A it becomes DataRegistrazione.
                if (PNCorrente != null && FunzioniNumeriche.IsNullOrZero(PNCorrente.DataIncassoPagamento) && swCriterioCassa && CausaleCorrente != null)
                {
                    if (CausaleCorrente.RegistroIVA == "V") PNCorrente.DataIncassoPagamento = PNCorrente.DataDocumento;
                    if (CausaleCorrente.RegistroIVA == "A") PNCorrente.DataIncassoPagamento = PNCorrente.DataRegistrazione;
                }
                // The protocol flag needs the causale to name a collection or payment register.
                if (CausaleCorrente != null && string.IsNullOrEmpty(CausaleCorrente.RegistroIncassoPagamento)) swCriterioCassaProtocollo = false;
            }
            else if (PNCorrente != null) PNCorrente.DataIncassoPagamento = null;

        }

        /// <summary>
        /// Resets the account and customer/supplier filters whenever the account type changes, and
        /// shows only the combo that fits the type.
        /// </summary>
        internal void CtrTipoConto()
        {
            if (ListaClientiFornitori == null) return;
            UCPN.lblTipoCF.Visibility = Visibility.Collapsed;
            UCPN.cmbContropartitaClifor.Visibility = Visibility.Collapsed;
            UCPN.cmbContropartitaClifor.Visibility = Visibility.Collapsed;
            UCPN.lblSottoconto.Visibility = Visibility.Collapsed;
            UCPN.cmbContropartitaConto.Visibility = Visibility.Collapsed;

            // Both ids are cleared before the switch. The selections assigned at the end are
            // therefore always null, which empties both combos.
            IdContoFiltro = null;
            IdCliforFiltro = null;
            switch (TipoContoFiltro)
            {
                // Customers, suppliers and type S all share the customer/supplier combo; bridator label
                // follows the chosen type.
                case "C":
                case "F":
                case "S":
                    IdContoFiltro = null;
                    UCPN.lblTipoCF.Visibility = Visibility.Visible;
                    UCPN.cmbContropartitaClifor.Visibility = Visibility.Visible;
                    UCPN.lblTipoCF.Content = MovimentiContabili.DescrizioneTipoConto(TipoContoFiltro);
                    UCPN.cmbContropartitaClifor.Focus();
                    break;
                // Type G uses the sub-account combo. Any other type leaves every filter control
                // hidden.
                case "G":
                    IdCliforFiltro = null;
                    UCPN.lblSottoconto.Visibility = Visibility.Visible;
                    UCPN.cmbContropartitaConto.Visibility = Visibility.Visible;
                    UCPN.cmbContropartitaConto.Focus();
                    break;
                default:
                    IdContoFiltro = null;
                    IdCliforFiltro = null;
                    break;
            }
            UCPN.cmbContropartitaClifor.SelectedItem = IdCliforFiltro;
            UCPN.cmbContropartitaConto.SelectedItem = IdContoFiltro;
        }
        #endregion

        #region "Aggiunta e modifica movimento PN"
        /// <summary>
        /// Resets all editing state and builds a new entry from the year and date left by the last
        /// year check.
        /// </summary>
        public void Aggiungi()
        {
            swCausale = false;
            swModifica = false;
            CausaleCorrente = null;
            swPannello = false;
            ItemClifor = new();
            ItemCliforPN = null;
            ItemSottoconto = new();
            PartitaAperta = new();
            ContoCorrente = new();
            ScadenzaCorrente = new();
            IvaCorrente = new();
            CertificazioneCorrente = new();
            CliforCorrente = new();
            LiquidazioneIVA = null;
            CausalePrecedente = null;
            DataDocumentoPrecedente = null;
            NumeroDocumentoPrecedente = null;
            PNCorrente = new();
            PNCorrente.ListaConti = new();
            PNCorrente.ListaIva = new();
            PNCorrente.IdAzienda = InfoGlobali.IdAziendaCorrente.Value;
            PNCorrente.IdAttivita = AttivitaCorrente.Id;
            // The year and date come from AnnoRegistrazionePrecedente and DataPrecedente, which
            // CtrEsercizio sets in mode I.
            PNCorrente.Esercizio = AnnoRegistrazionePrecedente;
            PNCorrente.DataRegistrazione = DataPrecedente;
            PNCorrente.NumeroRegistrazione = Varie.GetNumerazione("PN", (int)AziendaCorrente.Codice, (int)AttivitaCorrente.Codice, AnnoRegistrazionePrecedente, 0, "", true);
            swNuovaPN = false;
            swPartita = false;
            swRegistroIVA = false;
            swRegistroIVACEE = false;
            swCompetenza = false;
            swRatei = false;
            swIndCos = false;

            // A linked causale, for example one from a previous entry, is preselected for the new
            // entry.
            if (IdCausaleCollegata != 0)
            {
                PNCorrente.IdCausaleContabile = IdCausaleCollegata;
                CausaleCorrente = ListaCausali.Where(dati => dati.Id == IdCausaleCollegata).First();
            }

            if (UCPNG != null) UCPNG.cmbCausale.SelectedItem = CausaleCorrente;
            // IdCausaleCollegata is cleared after use, so the preselection applies to one new
            // entry only.
            IdCausaleCollegata = 0;
            swDescrizioneAggiuntiva = true;
            VediPageGestione();
            DisabilitaPannello();
        }

        /// <summary>
        /// Takes the selected list item, which must be a Primanota, and opens it for editing. A
        /// null selection does nothing.
        /// </summary>
        public void Modifica(object documentoselezionato)
        {
            if (documentoselezionato != null)
            {
                Int32 xid = ((LibreriaContabilita.Model.Primanota)documentoselezionato).Id;
                ModificaPN(xid);
            }
        }

        /// <summary>
        /// Loads an entry and everything that depends on its causale into the shared state.
        /// swCausale is false for the whole load and becomes true only at the end.
        /// </summary>
        private void ModificaPN(Int32 id)
        {
            swCausale = false;
            swModifica = true;
            swPannello = false;
            PNCorrente = LibreriaContabilita.MovimentiContabili.GetPN(id);
            // The original document date and number are kept, so later changes can be compared
            // with them.
            DataDocumentoPrecedente = PNCorrente.DataDocumento;
            NumeroDocumentoPrecedente = PNCorrente.NumeroDocumento;
            ItemCliforPN = new();
            // The entry's causale is expected to be in ListaCausali, because its model and VAT
            // section are read from it right away.
            CausaleCorrente = ListaCausali.Where(dati => dati.Id == PNCorrente.IdCausaleContabile).FirstOrDefault();
            CausalePrecedente = null;
            ModelloCorrente = ArchiviProvider.LeggiModelloCausale(CausaleCorrente.IdModellicontabili, AziendaCorrente.StrutturaBilancio);
            swInsoluto = false;
            // For an entry of model IN, swInsoluto is taken from the check on bridator due date.
            if (ModelloCorrente.TipoModello == "IN") swInsoluto= Libreria.PartiteAperte.ctrScadenza(PNCorrente.Id);
            CliforCorrente = new();
            PartitaAperta = new();
            // The open item is read with type C. When one exists, its cash discount is copied into
            // the entry.
            PartitaAperta = Libreria.PartiteAperte.GetPartita(PNCorrente.Id, "C");
            if (PartitaAperta != null)
            {
                PNCorrente.ScontoCassa = PartitaAperta.ScontoCassa;
            }
            ScadenzaCorrente = new();
            IvaCorrente = new();
            SezionaleCorrente = new();
            SezionaleCorrenteCEE = new();
            CertificazioneCorrente = new();
            // VAT sections are read only when the model has a VAT register. The CEE section is
            // always read from register V.
            if (!string.IsNullOrEmpty(ModelloCorrente.RegistroIVA))
            {
                SezionaleCorrente = ArchiviProvider.GetSezionaleIva(ModelloCorrente.RegistroIVA, CausaleCorrente.SezionaleIVA.Value);
                if (!FunzioniNumeriche.IsNullOrZero(CausaleCorrente.SezionaleIVACEE))
                    SezionaleCorrenteCEE = ArchiviProvider.GetSezionaleIva("V", CausaleCorrente.SezionaleIVACEE.Value);
            }
            SottocontoCorrente = new();
            // The counterparty is looked up in the list that matches its type. Type G reads a
            // sub-account, and any other type leaves SottocontoCorrente empty.
            switch (PNCorrente.TipoContropartita)
            {
                case "C":
                case "F":
                case "S":
                    {
                        if (!FunzioniNumeriche.IsNullOrZero(PNCorrente.Contropartita))
                        {
                            ItemCliforPN = ListaClientiFornitori.Where(dati => dati.Id == PNCorrente.Contropartita).FirstOrDefault();
                            // A missing VAT number becomes an empty string, so code reading it
                            // does not find null.
                            if (ItemCliforPN != null)
                                if (ItemCliforPN.PartitaIva is null) ItemCliforPN.PartitaIva = string.Empty;
                            LeggiClifor(PNCorrente.Contropartita.Value);
                        }
                        break;
                    }
                case "G":
                    if (!FunzioniNumeriche.IsNullOrZero(PNCorrente.Contropartita)) SottocontoCorrente = ListaSottoconti.Where(dati => dati.Id == PNCorrente.Contropartita).FirstOrDefault();
                    break;
            }
            // Liquidation, accruals and the totals are computed only after the causale, model and
            // counterparty are set.
            LetturaLiquidazione();
            PresenzaRateiRisconti();
            CalcoloTotaliContiPN(0, 0);
            CalcoloTotaliIvaPN(0, 0);
            // Fixed assets are read by entry for causale type A and through LetturaCespitiVE for
            // type V.
            if (CausaleCorrente.GestioneCespiti == "A") ListaCespiti = provider.LeggiCespiti(PNCorrente.Id);
            if (CausaleCorrente.GestioneCespiti == "V")
                LetturaCespitiVE();
            ctrCriterioCassa();
            ctrDescrizioneAggiuntivaRigo();
            VediPageGestione();
            // An entry already printed on the journal, or whose causale is not modifiable, gets a
            // warning, and its causale, counterparty and document grids are disabled.
            if (PNCorrente.swGiornaleBollato)
            {
                VisualizzaMessaggio("Stampato su giornale bollato", "T", "W");
                UCPNG.grdCausale.IsEnabled = false;
                UCPNG.grdContropartita.IsEnabled = false;
                UCPNG.grdDocumento.IsEnabled = false;
            }
            if (CausaleCorrente.swRegistrazioneNonModificabile.GetValueOrDefault())
            {
                VisualizzaMessaggio("Registrazione non modificabile", "T", "W");
                UCPNG.grdCausale.IsEnabled = false;
                UCPNG.grdContropartita.IsEnabled = false;
                UCPNG.grdDocumento.IsEnabled = false;
            }
            swCausale = true;
        }

        #endregion
    }
}
