/*
 * Turns front-office cash documents into accounting postings and export files. EsportaContabilita
 * walks the cash documents read for the current link setup (RaccordoCorrente). It copies each one
 * into CassaCorrente and dispatches it by document code to EsportaFTRFNCIC, EsportaRF, EsportaIS
 * or EsportaCP, which post through AggiornoConto using SegnoPartita and SegnoControPartita.
 * Success or failure travels in the shared flags swOkEsporta and swEsclusione. The
 * background-worker completion handler FineEsportaContabilita writes files and advances the
 * accounting date only when swOkEsporta is still true. A separate worker pair builds the
 * fixed-layout TRAF2000.TXT from prime-note (ListaPN) entries.
 */
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Windows;
using AcquisizioneFrontOffice.DataAccess;
using AcquisizioneFrontOffice.Model;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.DataAccess;
using Libreria;
using LibreriaContabilita;
using LibreriaContabilita.Model;
using LibreriaContabilita.DataAccess;

namespace AcquisizioneFrontOffice.VVModel;

public partial class AcquisizioneFrontOfficeVVM : INotifyPropertyChanged
{
    #region Metodi

    #region Pubblici

    #region Eventi Background Worker.

    #region Contabilità TeamSystem

    /// <summary>
    /// Background-worker DoWork handler. It builds one text row per prime-note entry that has a
    /// matching link document, keeps every row in memory and writes them all at the end.
    /// </summary>
    private void InizioEsportaContabilitaTS(object? sender, DoWorkEventArgs e)
    {
        NomeFile = PercorsoFile + "\\TRAF2000.TXT";
        // The StreamWriter path constructor creates the file or overwrites an earlier TRAF2000.TXT
        // in the same folder.
        var fileOut = new StreamWriter(NomeFile);

        // Collects every row, each ending with Environment.NewLine, so nothing reaches the file
        // until the loop finishes.
        var appoggio = string.Empty;

        // Reads entries from the day after the last accounting passage up to DataPassaggio, within
        // that passage's year. For example, a last passage of 31 March makes the range start on 1
        // April. DataUltimoPassaggioContabilita must have a value, because Nullable.Value throws
        // when it is empty.
        ListaPN = MovimentiContabili.GetListaPN(RaccordoCorrente.DataUltimoPassaggioContabilita.Value.Year, AttivitaCorrente.Id,
            RaccordoCorrente.DataUltimoPassaggioContabilita.Value.AddDays(1), DataPassaggio, null, null, null, null, 0, 999999);
        foreach (var pn in ListaPN)
        {
            // Entries whose causale has no document in the link setup are skipped and produce no
            // row.
            DocumentoCorrente = RaccordoCorrente.ListaDocumenti.FirstOrDefault(x => x.IdCausaleContabile == pn.IdCausaleContabile);
            if (DocumentoCorrente == null) continue;

            CausaleCorrente = ListaCausaliContabili.FirstOrDefault(x => x.Id == pn.IdCausaleContabile);
            // The causale and its accounting model are kept in instance properties rather than
            // locals, and the section builders below are called right after.
            ModelloCorrente = ArchiviProvider.LeggiModelloCausale(CausaleCorrente.IdModellicontabili, AziendaCorrente.StrutturaBilancio);

            ClientiFornitori? clifor = null;
            GestioneAnagrafica.Model.Anagrafica? anagrafica = null;
            // The customer or supplier is looked up only for a non-zero counter-account of type C,
            // F or S. Otherwise anagrafica stays null and is passed to the customer section as
            // null.
            if (!FunzioniNumeriche.IsNullOrZero(pn.Contropartita) &&
                (pn.TipoContropartita == "C" ||
                 pn.TipoContropartita == "F" ||
                 pn.TipoContropartita == "S"))
            {
                clifor = ListaClientiFornitori.FirstOrDefault(x => x.Id == pn.Contropartita);
                anagrafica = GestioneAnagraficaProvider.GetAnagrafica(clifor.IdAnagrafica);
            }

            var appoggioRiga = string.Empty;
            // The numbers are the widths given to the padding helpers for the six sections: 12,
            // 255, 207, 260 and 152, then 907 for the footer (which uses PadRight). Together they
            // make 1793 characters before the whole row is padded to 6998.
            appoggioRiga = FunzioniStringhe.PadLeft(EsportaContabilitaTeamSystemTestata(), 12);
            appoggioRiga = appoggioRiga + FunzioniStringhe.PadLeft(EsportaContabilitaTeamSystemCliente(anagrafica), 255);
            appoggioRiga = appoggioRiga + FunzioniStringhe.PadLeft(EsportaContabilitaTeamSystemDocumento(pn), 207);
            appoggioRiga = appoggioRiga + FunzioniStringhe.PadLeft(EsportaContabilitaTeamSystemIva(pn), 260);
            appoggioRiga = appoggioRiga + FunzioniStringhe.PadLeft(EsportaContabilitaTeamSystemConti(pn), 152);
            appoggioRiga = appoggioRiga + FunzioniStringhe.PadRight(EsportaContabilitaTeamSystemPiede(), 907);

            appoggio = appoggio + FunzioniStringhe.PadLeft(appoggioRiga, 6998) + Environment.NewLine;
        }

        fileOut.Write(appoggio);
        fileOut.Flush();
        fileOut.Close();
    }


    /// <summary>
    /// Completion handler for the TeamSystem text export. It shows the end message and sets swEsci
    /// only when the worker finished without an exception.
    /// </summary>
    private void FineEsportaContabilitaTS(object? sender, RunWorkerCompletedEventArgs e)
    {
        // Rethrows the exception captured from DoWork, so the message and swEsci are skipped when
        // the worker failed.
        if (e.Error != null) throw e.Error;

        MessageBox.Show("Fine esportazione", InfoGlobali.TitoloMessaggio,
            MessageBoxButton.OK, MessageBoxImage.Information);
        swEsci = true;
    }

    #endregion

    /// <summary>
    /// Completion handler for EsportaContabilita. When swOkEsporta is false, no file is written and
    /// the accounting date is not advanced, but the end message is still shown.
    /// </summary>
    private void FineEsportaContabilita(object? sender, RunWorkerCompletedEventArgs e)
    {
        if (e.Error != null) throw e.Error;

        if (swOkEsporta)
        {
            NomeFile = PercorsoFile + "\\esportacontabilita.xml";
            // Each branch below runs after this XML write, so the "ZENRELOR", "BP" and "SI" tracciati
            // write the same file twice; "TS" keeps this XML and then calls EsportaTeamSystem.
            provider.EsportaContabilitaFileXml(ListaCassaEsporta, nomefile);
            // A Tracciato value not listed here leaves only the XML written above, and
            // AggiornaDataContabilita still runs.
            switch (RaccordoCorrente.Tracciato)
            {
                case "ZENRELOR":
                    NomeFile = PercorsoFile + "\\esportacontabilita.xml";
                    provider.EsportaContabilitaFileXml(ListaCassaEsporta, nomefile);
                    break;
                case "TS":
                    EsportaTeamSystem();
                    break;
                case "BP":
                    NomeFile = PercorsoFile + "\\esportacontabilita.xml";
                    provider.EsportaContabilitaFileXml(ListaCassaEsporta, nomefile);
                    EsportaBPoint();
                    break;
                case "SI":
                    NomeFile = PercorsoFile + "\\esportacontabilita.xml";
                    provider.EsportaContabilitaFileXml(ListaCassaEsporta, nomefile);
                    EsportaSigla();
                    break;
            }

            // Advances the last accounting passage date only after the files for this run have
            // been produced.
            AggiornaDataContabilita();
        }

        MessageBox.Show("Fine esportazione", InfoGlobali.TitoloMessaggio,
            MessageBoxButton.OK, MessageBoxImage.Information);
        swEsci = true;
    }


    #endregion
    /// <summary>
    /// Prepares the export. It loads the cash documents up to DataPassaggio, then turns each one
    /// into postings according to the document code defined in the link setup. It stops early if
    /// the user declines or a posting step fails. Elapsed time is read from the caller's Stopwatch.
    /// </summary>
    public void EsportaContabilita(Stopwatch sw)
    {
        CompletamentoRaccordo(RaccordoCorrente);
        TipoOperazione = "Esportazione";
        ListaCassa = provider.LeggiCassa(RaccordoCorrente, DataPassaggio);
        ListaCassaEsporta = new ObservableCollection<CassaEsporta>();
        // If any document already has an acquisition date, the user must confirm. The default
        // answer No clears swOkEsporta and returns, so the completion handler writes nothing.
        if (ListaCassa.Count(x => x.DataAcquisizione != null) > 0)
        {
            if (MessageBox.Show("Esistono movimenti già acquisiti. Continuo?", InfoGlobali.TitoloMessaggio,
                    MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
            {
                swOkEsporta = false;
                return;
            }

            Varie.RegistraLogOperazione("Acq-Contabilità", "Presenza di movimenti gà acquisiti");
        }

        swOkEsporta = true;
        // One timestamp is shared by every document handled in this run.
        DataAcquisizione = DateTime.Now;

        ErroriEsporta = string.Empty;
        var appoggio = string.Empty;

        foreach (var cassa in ListaCassa)
        {
            cassa.TipoDocumento = provider.LeggiTipoDocumento(cassa.Id);
            // Working copy of the cash document. Each child list is rebuilt from new item objects,
            // so later changes such as EsportaRF merging VAT lines affect the copy's items, not
            // the objects held in ListaCassa.
            CassaCorrente = new Cassa();
            GestioneDB.CopiaProprieta(cassa, CassaCorrente);
            CassaCorrente.ListaAcconti = new ObservableCollection<Cassaacconti>();
            CassaCorrente.ListaDettaglio = new ObservableCollection<Cassadettaglio>();
            CassaCorrente.ListaIncassi = new ObservableCollection<Cassaincassi>();
            CassaCorrente.ListaIva = new ObservableCollection<Cassaiva>();
            CassaCorrente.ListaIvaAcconti = new ObservableCollection<Cassaiva>();
            CassaCorrente.ListaTax = new ObservableCollection<Cassatassasoggiorno>();
            CassaCorrente.ListaAddebiti = new ObservableCollection<Addebiti>();
            foreach (var ac in cassa.ListaAcconti)
            {
                var aa = new Cassaacconti();
                GestioneDB.CopiaProprieta(ac, aa);
                CassaCorrente.ListaAcconti.Add(aa);
            }
            foreach (var ac in cassa.ListaDettaglio)
            {
                var aa = new Cassadettaglio();
                GestioneDB.CopiaProprieta(ac, aa);
                CassaCorrente.ListaDettaglio.Add(aa);
            }
            foreach (var ac in cassa.ListaIncassi)
            {
                var aa = new Cassaincassi();
                GestioneDB.CopiaProprieta(ac, aa);
                CassaCorrente.ListaIncassi.Add(aa);
            }
            foreach (var ac in cassa.ListaIva)
            {
                var aa = new Cassaiva();
                GestioneDB.CopiaProprieta(ac, aa);
                CassaCorrente.ListaIva.Add(aa);
            }
            foreach (var ac in cassa.ListaIvaAcconti)
            {
                var aa = new Cassaiva();
                GestioneDB.CopiaProprieta(ac, aa);
                CassaCorrente.ListaIvaAcconti.Add(aa);
            }
            foreach (var ac in cassa.ListaTax)
            {
                var aa = new Cassatassasoggiorno();
                GestioneDB.CopiaProprieta(ac, aa);
                CassaCorrente.ListaTax.Add(aa);
            }
            foreach (var ac in cassa.ListaAddebiti)
            {
                var aa = new Addebiti();
                GestioneDB.CopiaProprieta(ac, aa);
                CassaCorrente.ListaAddebiti.Add(aa);
            }

            // A document whose type has no entry in the link setup is skipped without any message.
            DocumentoCorrente = RaccordoCorrente.ListaDocumenti.FirstOrDefault(x => x.CodiceDocumento == CassaCorrente.TipoDocumento);
            // Reset for each document. The checks after the switch read it to tell a customer
            // exclusion apart from a failure.
            swEsclusione = false;
            if (DocumentoCorrente != null)
            {
                switch (DocumentoCorrente.CodiceDocumento)
                {
                    // FT with no VAT totals is reported, logged and added to ErroriEsporta, but
                    // swOkEsporta stays unchanged, so the loop goes on to the next document.
                    case "FT":
                        if (CassaCorrente.ListaIva.Count() == 0)
                        {
                            appoggio = "Manca totali iva " + CassaCorrente.TipoDocumento + " data " +
                                            CassaCorrente.DataDocumento.ToShortDateString() + " nr. " +
                                            CassaCorrente.NumeroDocumento;
                            MessageBox.Show(appoggio, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                            Varie.RegistraLogOperazione("Acq-Contabilità", appoggio);
                            ErroriEsporta = ErroriEsporta + appoggio + Environment.NewLine;
                        }
                        else
                        {
                            SegnoPartita = "D";
                            SegnoControPartita = "A";
                            EsportaFTRFNCIC();
                        }

                        break;
                    case "RF":
                        // RF with no VAT totals is reported only when it has detail lines; with no
                        // detail lines it is skipped silently.
                        if (CassaCorrente.ListaIva.Count() == 0)
                        {
                            if (CassaCorrente.ListaDettaglio != null && CassaCorrente.ListaDettaglio.Count() != 0)
                            {
                                appoggio = "Manca totali iva " + CassaCorrente.TipoDocumento + " data " +
                                           CassaCorrente.DataDocumento.ToShortDateString() + " nr. " +
                                           CassaCorrente.NumeroDocumento;
                                MessageBox.Show(appoggio, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                                ErroriEsporta = ErroriEsporta + appoggio + Environment.NewLine;
                            }
                        }
                        else
                        {
                            SegnoPartita = "D";
                            SegnoControPartita = "A";
                            EsportaRF();
                        }
                        break;
                    case "NC":
                        if (CassaCorrente.ListaIva.Count() == 0)
                        {
                            appoggio = "Manca totali iva " + CassaCorrente.TipoDocumento + " data " +
                                       CassaCorrente.DataDocumento.ToShortDateString() + " nr. " +
                                       CassaCorrente.NumeroDocumento;
                            MessageBox.Show(appoggio, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                            ErroriEsporta = ErroriEsporta + appoggio + Environment.NewLine;
                        }
                        else
                        {
                            // NC swaps the signs used for FT, so the customer side is posted with
                            // A and the counter-entries with D.
                            SegnoPartita = "A";
                            SegnoControPartita = "D";
                            EsportaFTRFNCIC();
                        }
                        break;
                    case "IC":
                        if (CassaCorrente.ListaIva.Count() == 0)
                        {
                            appoggio = "Manca totali iva " + CassaCorrente.TipoDocumento + " data " +
                                       CassaCorrente.DataDocumento.ToShortDateString() + " nr. " +
                                       CassaCorrente.NumeroDocumento;
                            MessageBox.Show(appoggio, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                            ErroriEsporta = ErroriEsporta + appoggio + Environment.NewLine;
                        }
                        else
                        {
                            SegnoPartita = "D";
                            SegnoControPartita = "A";
                            // IC goes through EsportaRF like RF, with the same D/A signs as FT.
                            EsportaRF();
                        }
                        break;
                    case "IS":
                        // IS and CP are posted without any VAT-total check.
                        SegnoPartita = "A";
                        SegnoControPartita = "D";
                        EsportaIS();
                        break;
                    case "CP":
                        SegnoPartita = "A";
                        SegnoControPartita = "D";
                        EsportaCP();
                        break;
                    case "ID":
                    case "DC":
                    case "EP":
                    case "OC":
                    case "PC":
                    case "RC":
                    case "RD":
                    case "RP":
                    case "SP":
                    case "VS":
                    case "VC":
                        // These codes produce only an information message. swOkEsporta is
                        // unchanged and nothing is posted.
                        MessageBox.Show("Documento non previsto " + DocumentoCorrente.CodiceDocumento, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                        break;
                    case "FF":
                    case "PF":
                        break;
                }

                // A failure that was not caused by an exclusion is logged as "non contabilizzato"
                // for the six posted codes. The break below then leaves the loop over ListaCassa,
                // so later documents are not processed and swOkEsporta stays false.
                if (!swOkEsporta && !swEsclusione)
                {
                    switch (DocumentoCorrente.CodiceDocumento)
                    {
                        case "FT":
                        case "RF":
                        case "NC":
                        case "IC":
                        case "IS":
                        case "CP":
                            {
                                appoggio = "Movimento non contabilizzato " + cassa.TipoDocumento + " " +
                                           cassa.DataDocumento.ToShortDateString() + " " + cassa.NumeroDocumento;
                                ErroriEsporta = ErroriEsporta + appoggio + Environment.NewLine;
                                Varie.RegistraLogOperazione("Acq-Contabilità", appoggio);
                                break;
                            }
                    }

                    break;
                }

                // After an excluded customer, swOkEsporta is set back to true so the exclusion
                // does not block the rest of the run. EsportaFTRFNCIC clears the flag in that
                // case.
                if (!swOkEsporta && swEsclusione)
                    swOkEsporta = true;
            }

            // Runs after each cash document and re-checks every export record gathered so far.
            foreach (var es in ListaCassaEsporta)
                ControlloTotali(es);

            // Formats the elapsed time as hh:mm:ss; for example, 1 h 2 min 5 s gives "01:02:05".
            TempoEsecuzione = $@"{sw.Elapsed.Hours:D2}:{sw.Elapsed.Minutes:D2}:{sw.Elapsed.Seconds:D2}";
        }
    }


        /// <summary>
        /// Posts one FT, RF, NC or IC document. It builds the header, posts the customer line when
        /// one is needed, then the detail, VAT and payments, and finally the bonus. A null header
        /// or a failed VAT step clears swOkEsporta.
        /// </summary>
        private void EsportaFTRFNCIC()
        {
            TestataEsporta();
            // TestataEsporta leaves EsportaCorrente null on failure. swEsclusione picks which
            // message is shown, and both cases clear swOkEsporta.
            if (EsportaCorrente == null && !swEsclusione)
            {
                MessageBox.Show("Errore intestazione " + CassaCorrente.TipoDocumento + " data " +
                                CassaCorrente.DataDocumento.ToShortDateString() + " nr. " + CassaCorrente.NumeroDocumento,
                    InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                swOkEsporta = false;
            }
            else if (EsportaCorrente == null && swEsclusione)
            {
                MessageBox.Show("Cliente escluso " + CassaCorrente.TipoDocumento + " data " +
                                CassaCorrente.DataDocumento.ToShortDateString() + " nr. " + CassaCorrente.NumeroDocumento,
                    InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                swOkEsporta = false;
            }
            else
            {
                // The customer line is posted for every type other than RF and IC. RF gets one
                // only when swRFSingole is set or it has a non-zero ImportoSospeso, and IC never
                // does. For example, an RF with swRFSingole false and ImportoSospeso 0 posts no
                // customer line.
                if ((CassaCorrente.TipoDocumento != "RF" && CassaCorrente.TipoDocumento != "IC") ||
                    (CassaCorrente.TipoDocumento == "RF" && RaccordoCorrente.swRFSingole == true) ||
                    (CassaCorrente.TipoDocumento == "RF" && !FunzioniNumeriche.IsNullOrZero(CassaCorrente.ImportoSospeso)))
                {
                    
                    // Runs right before each AggiornoConto call that takes CodiceAppalto,
                    // CodiceCantiere and CodiceCentroCosto.
                    clcCentroCosto(RaccordoCorrente.swStessoDB,RaccordoCorrente.IdAppaltoCommessa,RaccordoCorrente.IdCantiere,RaccordoCorrente.IdCentroCosto,
                        RaccordoCorrente.CodiceAppaltoCommessa,RaccordoCorrente.CodiceCantiere,RaccordoCorrente.CodiceCentroCosto);
                    // Posts the whole document total to the customer account with SegnoPartita,
                    // which is D for FT and A for NC.
                    AggiornoConto("C", "", EsportaCorrente.Clifor.Codice,
                        CassaCorrente.TotaleDocumento, SegnoPartita, CodiceAppalto, CodiceCantiere, CodiceCentroCosto, "C");
                }

                EsportaDettaglio();
                var eIva = EsportaIva();
                // A false result from EsportaIva stops the document before payments and bonus are
                // posted.
                if (!eIva)
                {
                    swOkEsporta = false;
                    return;
                }

                // The header returned by TestataEsporta must have the same document type as the
                // cash document; otherwise the document is rejected after bridator detail and VAT lines
                // were already exported.
                if (EsportaCorrente.TipoDocumento != CassaCorrente.TipoDocumento)
                {
                    MessageBox.Show("ATTENZIONE!! tipo documento errato " + CassaCorrente.TipoDocumento + " data " +
                                    CassaCorrente.DataDocumento.ToShortDateString() + " nr. " +
                                    CassaCorrente.NumeroDocumento, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    swOkEsporta = false;
                    return;
                }

                switch (CassaCorrente.TipoDocumento)
                {
                    case "FT":
                    case "NC":
                        {
                            // Total minus suspended amount: 100 - 100 = 0 posts no payment, while
                            // 100 - 30 = 70 calls EsportaIncasso.
                            var impSospeso = FunzioniNumeriche.ToDecimal(CassaCorrente.TotaleDocumento) -
                                             FunzioniNumeriche.ToDecimal(CassaCorrente.ImportoSospeso);
                            if (impSospeso != 0) EsportaIncasso();
                            break;
                        }
                    case "IC":
                    case "RF":
                        // IC and RF post their payments through EsportaIncassi (plural), not
                        // through the single EsportaIncasso.
                        EsportaIncassi();
                        break;
                }

                // A non-zero holiday bonus is recorded against the company for the month of the
                // document date.
                if (!FunzioniNumeriche.IsNullOrZero(CassaCorrente.ImportoBonus))
                    provider.BonusVancanza(AziendaCorrente.Id, CassaCorrente.DataDocumento.Month, CassaCorrente.ImportoBonus);
            }
        }

        /// <summary>
        /// With hotel sezionale 9 and a sezionale VAT code set, all VAT lines are merged into one
        /// before the normal posting. For example, lines of 100+10 and 50+11 become one line with
        /// taxable amount 171 and no tax. It needs at least one VAT line for First(); the RF and IC
        /// callers check that ListaIva is not empty.
        /// </summary>
        private void EsportaRF()
        {
            if (RaccordoCorrente.SezionaleHotel == 9 && !String.IsNullOrEmpty(RaccordoCorrente.CodiceIvaSezionale))
            {
                // The first line is reused as the merged line, and its code, amounts and tax are
                // overwritten.
                var appIva = CassaCorrente.ListaIva.First();
                var impo = CassaCorrente.ListaIva.Sum(x => x.Imponibile);
                var impi = CassaCorrente.ListaIva.Sum(x => x.Imposta);
                appIva.CodiceIva = RaccordoCorrente.CodiceIvaSezionale;
                appIva.Imponibile = impo;
                appIva.Imponibile += FunzioniNumeriche.ToDecimal(impi);
                appIva.Imposta = null;
                CassaCorrente.ListaIva = new ObservableCollection<Cassaiva>();
                CassaCorrente.ListaIva.Add(appIva);
            }
            EsportaFTRFNCIC();
        }

        /// <summary>
        /// Posts an IS document. The customer is posted for the total plus the discounts (abbuoni)
        /// on the payments, the payments follow, and any discount is posted to a general account of
        /// type SC with the same sign. For example, a total of 95 with 5 of discounts posts 100 to
        /// the customer and 5 to SC.
        /// </summary>
        private void EsportaIS()
        {
            TestataEsporta();
            // Without a customer on the cash document, the customer and its registry record are
            // read through the open item (partita) linked to the document.
            if (FunzioniNumeriche.IsNullOrZero(CassaCorrente.IdCliente))
            {
                var idClifor = provider.LeggiClientePartita(CassaCorrente.Id);
                EsportaCorrente.Clifor = provider.LeggiClifor(idClifor);
                EsportaCorrente.Anagrafica = provider.LeggiAnagrafica(EsportaCorrente.Clifor.IdAnagrafica);
            }
            var abb = EsportaCorrente.ListaIncassi.Sum(x => x.Abbuono);
            var abbu = (decimal)abb;

            clcCentroCosto(RaccordoCorrente.swStessoDB,RaccordoCorrente.IdAppaltoCommessa,RaccordoCorrente.IdCantiere,RaccordoCorrente.IdCentroCosto,
                RaccordoCorrente.CodiceAppaltoCommessa,RaccordoCorrente.CodiceCantiere, RaccordoCorrente.CodiceCentroCosto);
            AggiornoConto("C", "", EsportaCorrente.Clifor.Codice, CassaCorrente.TotaleDocumento + abbu,
                SegnoPartita, CodiceAppalto, CodiceCantiere, CodiceCentroCosto, "C");
            EsportaIncassi();
            if (abbu != 0)
                AggiornoConto("G", "", 0, abbu, SegnoPartita, CodiceAppalto, CodiceCantiere, CodiceCentroCosto,
                    "SC");
        }

        /// <summary>
        /// Posts a CP document with empty customer and registry objects. The total goes to a
        /// general account of type CP, followed by the payments.
        /// </summary>
        private void EsportaCP()
        {
            TestataEsporta();
            EsportaCorrente.Clifor = new Clifor();
            EsportaCorrente.Anagrafica = new AcquisizioneFrontOffice.Model.Anagrafica();
            clcCentroCosto(RaccordoCorrente.swStessoDB,RaccordoCorrente.IdAppaltoCommessa,RaccordoCorrente.IdCantiere,RaccordoCorrente.IdCentroCosto,
                RaccordoCorrente.CodiceAppaltoCommessa,RaccordoCorrente.CodiceCantiere,RaccordoCorrente.CodiceCentroCosto);
            AggiornoConto("G", "", 0, CassaCorrente.TotaleDocumento, SegnoPartita, CodiceAppalto, CodiceCantiere, CodiceCentroCosto, "CP");
            EsportaIncassi();
        }
    #endregion

    #endregion
}
