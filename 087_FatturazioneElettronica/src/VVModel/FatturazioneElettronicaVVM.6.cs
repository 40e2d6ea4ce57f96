/*
 * Manages the electronic invoicing side of this view model: portal activations, portal links,
 * sending or saving ZIP files of invoice XML, send-file naming, re-downloading XML and receipts,
 * and reading invoice XML into typed objects. LeggiDatiFE fills ListaFE and ListaFEAnno from the
 * web service, and ImpostaAziendaFE then picks FE for the current company. Most later code reads
 * FE and looks up FEAnno, the activation row for one exercise year, so those two steps must run
 * first. ElencoMovimenti gathers progress lines that StampaRisultato prints. DeserializeFE fills
 * one of seven import slots chosen by the XML format and version.
 */
using System;
using System.Linq;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.Security.Cryptography;
using System.Windows.Controls;
using System.Windows;
using System.Threading;
using System.Windows.Markup;
using System.ComponentModel;
using Main;
using Libreria;
using LibreriaWS;
using LibreriaMagazzino;
using Microsoft.EntityFrameworkCore;
using FatturazioneElettronica;
using FatturazioneElettronica.Model;
using LibreriaWS.WSAttivazioni;
using System.Linq.Expressions;
using LibreriaContabilita;
using System.Runtime.InteropServices.ComTypes;
using FatturazioneElettronica.VVModel;
using System.IO;
using System.Diagnostics;
using FatturazioneElettronica.ClasseFES10;
using FatturazioneElettronica.ClasseFES101;
using FatturazioneElettronica.ClasseFES102;
using FatturazioneElettronica.ClasseFE12;
using FatturazioneElettronica.ClasseFE121;
using FatturazioneElettronica.ClasseFE122;
using FatturazioneElettronica.ClasseFE123;
using Controlli;
using LibreriaPaghe;
using Varie = Libreria.Varie;
using Lock = Libreria.Lock;

namespace FatturazioneElettronica.VVModel
{
    public partial class FatturazioneElettronicaVVM : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Loads the FE records for LicenzaUsoFE and every per-year activation, then keeps only the
        /// years whose IdFE matches a loaded FE. For example, if ListaFE holds Ids 3 and 7, a
        /// FEAnno row with IdFE 5 is dropped.
        /// </summary>
        private void LeggiDatiFE()
        {
            ListaFE = new ObservableCollection<LibreriaWS.WSAttivazioni.FE>(WSFE.GetFE(LicenzaUsoFE));
            ListaFEAnno = new ObservableCollection<LibreriaWS.WSAttivazioni.FEAnno>(WSFE.GetListaFEAnnoEI());
            // The Where runs while the new collection is being built, before the assignment, so it
            // filters the list loaded on the line above.
            ListaFEAnno = new ObservableCollection<LibreriaWS.WSAttivazioni.FEAnno>(ListaFEAnno.Where(x => ListaFE.Where(z => z.Id == x.IdFE).Count() != 0));
        }

        /// <summary>
        /// FE starts as an empty object and stays that way when there is no current company. With a
        /// company it becomes the ListaFE entry whose Id equals FEIdFE, or null if no entry
        /// matches.
        /// </summary>
        internal void ImpostaAziendaFE()
        {
            FE = new LibreriaWS.WSAttivazioni.FE();
            if (AziendaCorrente != null)
                FE = ListaFE.FirstOrDefault(x => x.Id == AziendaCorrente.FEIdFE);
        }

        /// <summary>
        /// Uses the current calendar year's activation for FE. Its Portale value ("AI" or "EI")
        /// picks the page to open. "P" opens the live portal, "D" opens the demo pages only when
        /// Debug is set, and "A" opens the SdI invoice check page whatever the activation. Any
        /// other tipo opens nothing.
        /// </summary>
        internal void SitoTeltaLix(string tipo)
        {
            var f = ListaFEAnno.FirstOrDefault(x => x.IdFE == FE.Id && x.Esercizio == DateTime.Now.Year);
            switch (tipo)
            {
                case "P":
                    if (f.Portale == "AI")
                    {
                        // For an "AI" activation, license "9999" combined with Debug opens the
                        // page with a session id. Every other case opens the portal home page.
                        if (LicenzaUsoFE == "9999" && Debug)
                            Varie.ProcessStart("https://portale.invoicehub.example/Home/Index/#?sessionId=<SESSION_ID>");
                        else
                            Varie.ProcessStart("https://portale.invoicehub.example/");
                    }
                    if (f.Portale == "EI")
                        Varie.ProcessStart("https://portale.sigesgroup.it");
                    break;
                case "D":
                    if (Debug && f.Portale == "AI")
                        Varie.ProcessStart("https://demo.invoicehub.example/Home/Index/#?sessionId=<DEMO_SESSION_ID>");
                    if (Debug && f.Portale == "EI")
                        Varie.ProcessStart("https://Portale.sigesgroup.it");
                    break;
                case "A":
                    Varie.ProcessStart("https://sdi.fatturapa.gov.it/SdI2FatturaPAWebSpa/AccediAlServizioAction.do?pagina=controlla_fattura");
                    break;
            }
        }

        /// <summary>
        /// The starting account is chosen by provider.AccountIniziale from ListaAccount.
        /// </summary>
        internal void ImpostaAccount()
        {
            IdAccountFiltro = provider.AccountIniziale(ListaAccount);
        }

        /// <summary>
        /// Null and zero both give 0.00. Adding 0.00M raises the decimal scale to at least two
        /// places, so a value of 5 is returned as 5.00 and 5.125 stays 5.125.
        /// </summary>
        internal decimal ImpostaValore(decimal? valore)
        {
            decimal d = 0.00M;
            if (!FunzioniNumeriche.IsNullOrZero(valore))
                d = valore.Value + 0.00M;
            return d;
        }

        internal void ImpostaIdAccount(string tipoinvioemail)
        {
            // Runs only when deferred email sending is off (null counts as off). Each combo is
            // first disabled with bridator filter cleared, and is turned back on only when the
            // conditions below hold.
            if (AziendaCorrente.FEswInvioDifferitoEmail == null || AziendaCorrente.FEswInvioDifferitoEmail == false)
            {
                // "A" works on the UCRI combo and "V" on the UCIN combo. Other values change
                // neither combo, and the checks below cannot match them either.
                switch (tipoinvioemail)
                {
                    case "A":
                        IdAccountFiltro = null;
                        UCRI.cmbAccount.IsEnabled = false;
                        break;
                    case "V":
                        IdAccountFiltro = null;
                        UCIN.cmbAccount.IsEnabled = false;
                        break;
                }
                // A null FETipoInvioXML lets both "A" and "V" turn their combo back on. A set
                // value lets only the matching type do so, and only when a send address is
                // configured.
                if (!string.IsNullOrEmpty(AziendaCorrente.FEIndirizzoEmailInvioXML))
                {
                    if (tipoinvioemail == "A" && (AziendaCorrente.FETipoInvioXML == "A" || AziendaCorrente.FETipoInvioXML == null))
                    {
                        UCRI.cmbAccount.IsEnabled = true;
                        ImpostaAccount();
                    }
                    if (tipoinvioemail == "V" && (AziendaCorrente.FETipoInvioXML == "V" || AziendaCorrente.FETipoInvioXML == null))
                    {
                        UCIN.cmbAccount.IsEnabled = true;
                        ImpostaAccount();
                    }
                }
            }
        }

        /// <summary>
        /// Zips every ListaXML file from DirectoryFE into a temp ZIP. It then emails the ZIP to the
        /// company's XML address, or with swSoloZip copies it into DirectoryZip. Each progress step
        /// is added to ElencoMovimenti for StampaRisultato. When there is no account and swSoloZip
        /// is off, the method does nothing and shows no message.
        /// </summary>
        private void InvioEmail(string tipoinvio)
        {
            if (string.IsNullOrEmpty(DirectoryZip) && swSoloZip)
            {
                MessageBox.Show("Impostare una cartella in cui copiare il file ZIP ", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            }
            else
            {
                // Only the email path needs an account. swSoloZip skips this check but needs
                // DirectoryZip, which was checked above.
                if (!FunzioniNumeriche.IsNullOrZero(IdAccountFiltro) || swSoloZip)
                {
                    ElencoMovimenti = ElencoMovimenti + "Creazione file ZIP " + Environment.NewLine;
                    // The ZIP path is the temp file name with bridator extension changed to .zip.
                    string filetempzip = Path.GetTempFileName().Replace(".tmp", ".zip");
                    var nomiFile = new System.Collections.ArrayList();
                    foreach (var f in ListaXML)
                    {
                        nomiFile.Add(f.NomeFile);
                    }
                    Zip.ZipFiles(DirectoryFE, filetempzip, nomiFile);
                    if (swSoloZip == false)
                    {
                        ElencoMovimenti = ElencoMovimenti + "Invio Email " + Environment.NewLine;
                        var sb = new System.Text.StringBuilder();
                        sb.Append(AziendaCorrente.FEIndirizzoEmailInvioXML);
                        var m = new Libreria.Comunicazioni.Memorandum();
                        // First throws when no account in ListaAccount has the selected Id, so
                        // IdAccountFiltro must come from that list.
                        m.IdTecnico = ListaAccount.First(x => x.Id == IdAccountFiltro).IdTecnico;
                        m.ListaDestinatari.Add(new Libreria.Comunicazioni.Memorandumdestinatari() { IndirizzoEmail = AziendaCorrente.FEIndirizzoEmailInvioXML });
                        m.Oggetto = AziendaCorrente.DatiAnagrafici.RagionprineVane.Trim();
                        switch (tipoinvio)
                        {
                            case "A":
                                m.Corpo = "Invio fatture passive " + Environment.NewLine;
                                break;
                            case "V":
                                m.Corpo = "Invio fatture attive " + Environment.NewLine;
                                break;
                        }

                        // The body is the line for the invoice type followed by the company name.
                        // Any tipoinvio other than "A" or "V" leaves only the company name.
                        m.Corpo = m.Corpo + AziendaCorrente.DatiAnagrafici.RagionprineVane.Trim() + Environment.NewLine;
                        m.Allegati = filetempzip;
                        m.Tipo = "E";
                        m.DataOraRegistrazione = DateTime.Now;
                        var dati = new Libreria.EmailMailKit.DatiEmail();
                        dati.listadestinatari = new string[1];
                        dati.listadestinatari[0] = AziendaCorrente.FEIndirizzoEmailInvioXML;
                        dati.IdTecnico = m.IdTecnico.Value;
                        dati.oggetto = m.Oggetto;
                        dati.corpomessaggio = m.Corpo;
                        dati.fileattach = m.Allegati;
                        // The account id is passed only when the memorandum has no technician or a
                        // zero technician id. Otherwise the technician id alone picks the sender.
                        if (FunzioniNumeriche.IsNullOrZero(m.IdTecnico))
                            dati.IdAccount = IdAccountFiltro.Value;
                        string r = Libreria.EmailMailKit.EmailSent(dati);
                        // Success is the exact string "Email inviata", and only then is the
                        // memorandum saved. Any other text is shown as an error, and the records
                        // are still marked further down.
                        if (r == "Email inviata")
                            Libreria.Comunicazioni.Comunicazioni.AggiornaMemorandum(m);
                        else
                            MessageBox.Show("Errore invio email : " + r, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        Thread.Sleep(1000);
                    }
                    else
                    {
                        // The name is DirectoryZip, then the tax code (or the VAT number when
                        // there is no tax code), then "_", then "FP_" for "A" or "FA_" for "V",
                        // then the short from and to dates and ".ZIP". For example, code ABC, type
                        // "V" and dates d1 and d2 give ABC_FA_d1_d2.ZIP.
                        ElencoMovimenti = ElencoMovimenti + "Copia file ZIP in cartella " + Environment.NewLine;
                        string f = DirectoryZip + @"\";
                        if (!string.IsNullOrEmpty(AziendaCorrente.DatiAnagrafici.CodiceFiscale))
                            f = f + AziendaCorrente.DatiAnagrafici.CodiceFiscale.Trim() + "_";
                        else
                            f = f + AziendaCorrente.DatiAnagrafici.PartitaIva.Trim() + "_";
                        switch (tipoinvio)
                        {
                            case "A":
                                f = f + "FP_";
                                break;
                            case "V":
                                f = f + "FA_";
                                break;
                        }
                        f = f + DallaData.ToShortDateString() + "_" + AllaData.ToShortDateString() + ".ZIP";
                        // Short dates can hold '/', which a file name cannot contain, so each
                        // slash becomes '-'. Other date separators are left as they are.
                        f = f.Replace('/', '-');
                        // Overwrite is on, so running again for the same range and type replaces
                        // the earlier ZIP.
                        File.Copy(filetempzip, f, true);
                    }
                    // Runs after either branch, including after an email error, and flags each
                    // record as handed to the intermediary with the current time.
                    foreach (var f in ListaXML)
                    {
                        Tabellafe ft = provider.GetTabellaFe(f.IdTabellafe);
                        ft.swIntermediario = true;
                        ft.DataOraIntermediario = DateTime.Now;
                        provider.AggiornaTabellaFE(ft);
                    }
                }
            }
        }

        /// <summary>
        /// Waits, checking once a second, until the "FATTELETR" lock is free. It then takes the
        /// lock and reads the company's next number. The number is written as five lowercase hex
        /// digits, so 26 gives "0001a" and 255 gives "000ff". Values above 0xFFFFF give more than
        /// five digits. The name is "IT", then the tax code (or the VAT number when there is no tax
        /// code), then "_" and that number. The lock is released once both outputs are set.
        /// </summary>
        public void FormazioneNomeFile(out string nomefile, out string nrinvio)
        {
            while (Lock.IsLocked("FATTELETR") == StatoLock.Locked)
                Thread.Sleep(1000);
            Lock.LockTable("FATTELETR");
            int num = Varie.GetNumerazione("FATTELETR", AziendaCorrente.Codice);
            nrinvio = string.Format("{0:x5}", num);
            if (!string.IsNullOrEmpty(AziendaCorrente.DatiAnagrafici.CodiceFiscale))
                nomefile = "IT" + AziendaCorrente.DatiAnagrafici.CodiceFiscale.Trim() + "_" + nrinvio;
            else
                nomefile = "IT" + AziendaCorrente.DatiAnagrafici.PartitaIva.Trim() + "_" + nrinvio;
            Lock.UnLockTable("FATTELETR");
        }

        /// <summary>
        /// A null or zero year passes and leaves FEAnno null. Any other year sets FEAnno as a side
        /// effect, and callers can use it after a true result.
        /// </summary>
        private bool ControlloAttivazione(int? esercizio)
        {
            FEAnno = null;
            if (!FunzioniNumeriche.IsNullOrZero(esercizio))
            {
                FEAnno = ListaFEAnno.FirstOrDefault(x => x.IdFE == FE.Id && x.Esercizio == esercizio);
                if (FEAnno == null)
                {
                    MessageBox.Show("Manca attivazione per l'anno richiesto", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return false;
                }
                // For an "EI" activation that is not XML-only, the company VAT number must equal
                // FE.Utente, compared after trimming both.
                if (FEAnno != null && FEAnno.Portale == "EI" && (FEAnno.swSoloXml == null || FEAnno.swSoloXml == false) && AziendaCorrente.DatiAnagrafici.PartitaIva.Trim() != FE.Utente.Trim())
                {
                    MessageBox.Show("ATTENZIONE!! Controllare collegamento utente FE", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return false;
                }
            }
            return true;
        }

        /// <summary>
        /// Splits ElencoMovimenti on CRLF, which is what Environment.NewLine gives on Windows, so
        /// each appended step becomes one report row. Empty lines are dropped. The company name and
        /// TipoReport go to the rdlc report as parameters. An empty log prints nothing.
        /// </summary>
        internal void StampaRisultato()
        {
            if (string.IsNullOrEmpty(ElencoMovimenti))
                return;
            var listaris = new ObservableCollection<ListaMovimenti>();
            var elencoris = ElencoMovimenti.Split(new string[] { "\r\n" }, StringSplitOptions.RemoveEmptyEntries);
            foreach (var r in elencoris)
            {
                var ris = new ListaMovimenti();
                ris.rigo = r;
                listaris.Add(ris);
            }
            var pr = new ParametriReport();
            var lpr = new List<ParametriReport>();
            pr.Nome = "Azienda";
            pr.Valore = AziendaCorrente.DatiAnagrafici.RagionprineVane;
            lpr.Add(pr);
            pr = new ParametriReport();
            pr.Nome = "TipoReport";
            pr.Valore = TipoReport;
            lpr.Add(pr);
            ElsatixRepo p = new ElsatixRepo("FatturazioneElettronica", listaris, "FatturazioneElettronicaListaMovimenti.rdlc", lpr);
            p.Show();
        }

        /// <summary>
        /// The re-download runs on a BackgroundWorker. The exit button is enabled right after the
        /// start, not when the work ends.
        /// </summary>
        internal void AggiornaAllegati()
        {
            BackgroundWorker worker = new BackgroundWorker();
            worker.DoWork += new DoWorkEventHandler(InizioAggiornaAllegati);
            worker.RunWorkerCompleted += new RunWorkerCompletedEventHandler(FineAggiornaAllegati);
            worker.RunWorkerAsync();
            Wfa.btnEsci.IsEnabled = true;
        }

        /// <summary>
        /// Times the run and shows it as hh:mm:ss. For example, 3725 seconds gives "01:02:05".
        /// Elapsed.Hours wraps at 24, so whole days are not shown.
        /// </summary>
        private void InizioAggiornaAllegati(object sender, DoWorkEventArgs e)
        {
            System.Diagnostics.Stopwatch st = new System.Diagnostics.Stopwatch();
            st.Start();
            EseguiRiscaricaXML();
            String durata = String.Format("{0:D2}:{1:D2}:{2:D2}", st.Elapsed.Hours, st.Elapsed.Minutes, st.Elapsed.Seconds);
            st.Stop();
            MessageBox.Show("Fine riscarica. Chiudere la finestra " + durata, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
        }

        /// <summary>
        /// An exception from the worker is thrown again here, in the completion handler.
        /// </summary>
        private void FineAggiornaAllegati(object sender, RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null)
            {
                throw e.Error;
            }
            return;
        }

        /// <summary>
        /// Makes three passes: passive invoices, active invoices, then receipts. For each entry it
        /// downloads the XML when there is a GUID, the file is missing and CtrCollegaPortale allows
        /// it. It creates an attachment when the file exists and no JSON is stored, and for
        /// invoices it fills an empty TipoDocumentoFE from the XML. The progress text shows the
        /// pass total, the position in the pass and a running count across all passes.
        /// </summary>
        private void EseguiRiscaricaXML()
        {
            int t1 = 0, r1 = 0, t2 = 0, r2 = 0;
            RiscaricaXmlTesto = string.Empty;
            RiscaricaXmlTesto = "Ricevute : lettura";
            var listaricevute = provider.GetRicevute();
            int tr1 = listaricevute.Count();
            RagioneAzienda = AziendaCorrente.DatiAnagrafici.RagionprineVane;
            FE = ListaFE.FirstOrDefault(x => x.Id == AziendaCorrente.FEIdFE);
            RiscaricaXmlTesto = "Fatture passive : lettura";
            var listatabellafepass = provider.LeggiTabellaFE(AziendaCorrente.Id, "A", "A", null, null, 0, 999999999, "T", "T", null, null, null, "T", "T", "T", null);
            t1 = listatabellafepass.Count();
            r1 = 0;
            // Sorting by Esercizio means FEAnno is looked up again only when the year changes. For
            // example, years 2,2,3 cause two lookups.
            foreach (var f in listatabellafepass.OrderBy(a => a.Esercizio))
            {
                if (FEAnno == null || FEAnno.Esercizio != f.Esercizio)
                    FEAnno = ListaFEAnno.FirstOrDefault(x => x.IdFE == FE.Id && x.Esercizio == f.Esercizio);
                r1 += 1;
                r2 += 1;
                RiscaricaXmlTesto = "Fatture passive : " + t1.ToString("000000") + "/" + r1.ToString("000000") + "/" + r2.ToString("000000");
                string nomefilexml = FormazioneDirectory() + "\\" + f.NomeFile.Trim() + ".xml";
                // Passing false means XML-only activations never download.
                if (!string.IsNullOrEmpty(f.DocumentGuid) && !File.Exists(nomefilexml) && CtrCollegaPortale(FE, FEAnno, false))
                    DownloadDocument(FEAnno.Portale, FEAnno.Username, FEAnno.PasswordSito, FEAnno.CodiceAzienda, AziendaCorrente.DatiAnagrafici.PartitaIva, "A", false, f.DocumentGuid, nomefilexml);
                string jsonallegato = provider.LeggiJson(f.Id);
                if (File.Exists(nomefilexml) && string.IsNullOrEmpty(jsonallegato))
                    CreaAllegato(f.Id, "FE", nomefilexml);
                if (string.IsNullOrEmpty(f.TipoDocumentoFE))
                {
                    f.TipoDocumentoFE = CreaTipodocumentoFE(nomefilexml);
                    provider.AggiornaTabellaFE(f);
                }
            }
            RiscaricaXmlTesto = "Fatture attive : lettura";
            // The same variable now holds the active invoices. The receipt pass below searches
            // only this list and skips any receipt whose invoice is not found in it or belongs to
            // another company.
            listatabellafepass = provider.LeggiTabellaFE(AziendaCorrente.Id, "V", "", null, null, 0, 999999999, "T", "T", null, null, null, "T", "T", "T", null);
            t1 = listatabellafepass.Count();
            r1 = 0;
            foreach (var f in listatabellafepass.OrderBy(a => a.Esercizio))
            {
                if (FEAnno == null || FEAnno.Esercizio != f.Esercizio)
                    FEAnno = ListaFEAnno.FirstOrDefault(x => x.IdFE == FE.Id && x.Esercizio == f.Esercizio);
                r1 += 1;
                r2 += 1;
                RiscaricaXmlTesto = "Fatture attive : " + t1.ToString("000000") + "/" + r1.ToString("000000") + "/" + r2.ToString("000000");
                string nomefilexml = FormazioneDirectory() + "\\" + f.NomeFile.Trim() + ".xml";
                if (!string.IsNullOrEmpty(f.DocumentGuid) && !File.Exists(nomefilexml) && CtrCollegaPortale(FE, FEAnno, false))
                    DownloadDocument(FEAnno.Portale, FEAnno.Username, FEAnno.PasswordSito, FEAnno.CodiceAzienda, AziendaCorrente.DatiAnagrafici.PartitaIva, "V", false, f.DocumentGuid, nomefilexml);
                string jsonallegato = provider.LeggiJson(f.Id);
                if (File.Exists(nomefilexml) && string.IsNullOrEmpty(jsonallegato))
                    CreaAllegato(f.Id, "FE", nomefilexml);
                if (string.IsNullOrEmpty(f.TipoDocumentoFE))
                {
                    f.TipoDocumentoFE = CreaTipodocumentoFE(nomefilexml);
                    provider.AggiornaTabellaFE(f);
                }
            }
            foreach (var r in listaricevute)
            {
                var f = listatabellafepass.FirstOrDefault(x => x.Id == r.IdTabellaFe);
                if (f == null || f.IdAzienda != AziendaCorrente.Id)
                    continue;
                if (FEAnno == null || FEAnno.Esercizio != f.Esercizio)
                    FEAnno = ListaFEAnno.FirstOrDefault(x => x.IdFE == FE.Id && x.Esercizio == f.Esercizio);
                t2 += 1;
                r2 += 1;
                RiscaricaXmlTesto = "Ricevute : " + tr1.ToString("000000") + "/" + t2.ToString("000000") + "/" + r2.ToString("000000");
                string nomefilexml = FormazioneDirectory() + "\\" + r.NomeFile.Trim() + ".xml";
                if (!string.IsNullOrEmpty(r.ReceiptGuid) && !File.Exists(nomefilexml) && CtrCollegaPortale(FE, FEAnno, false))
                    DownloadDocument(FEAnno.Portale, FEAnno.Username, FEAnno.PasswordSito, FEAnno.CodiceAzienda, AziendaCorrente.DatiAnagrafici.PartitaIva, "V", false, r.ReceiptGuid, nomefilexml);
                if (File.Exists(nomefilexml) && string.IsNullOrEmpty(r.FileJson))
                    CreaAllegato(r.Id, "FERC", nomefilexml);
            }
        }

        /// <summary>
        /// Returns true only for Portale "AI" or "EI". With swsoloportale false it also needs
        /// swSoloXml to be null or false. For example, an "AI" activation with swSoloXml true gives
        /// true only when swsoloportale is true.
        /// </summary>
        internal bool CtrCollegaPortale(LibreriaWS.WSAttivazioni.FE fe, FEAnno feanno, bool swsoloportale)
        {
            bool v = false;
            if (swsoloportale && (feanno.Portale == "AI" || feanno.Portale == "EI"))
                v = true;
            if (swsoloportale == false)
                if ((feanno.Portale == "AI" || feanno.Portale == "EI") && (feanno.swSoloXml == null || feanno.swSoloXml == false))
                    v = true;
            return v;
        }

        /// <summary>
        /// Returns TipoDocumentoXml as it stands after DeserializeFE. The Boolean result is
        /// ignored, so on failure the method returns whatever value that property already holds.
        /// </summary>
        internal string CreaTipodocumentoFE(string filexml)
        {
            DeserializeFE(filexml);
            return TipoDocumentoXml;
        }

        /// <summary>
        /// A non-empty filejson takes the JSON path with versione and tipodoc. Otherwise the XML
        /// file is read and those two arguments are not used.
        /// </summary>
        public void DeserializeFE(string nomefilexml, string filejson, string versione, string tipodoc)
        {
            if (string.IsNullOrEmpty(filejson))
                DeserializeFE(nomefilexml);
            else
                DeserializeFEJSon(filejson, versione, tipodoc);
        }

        /// <summary>
        /// All seven import slots and ErroreImport are cleared first, so at most one slot is set
        /// afterwards. The method returns false only when LeggiVersioneXML fails. A failed
        /// deserialize still returns true, with the error in ErroreImport. An unknown format or
        /// version also returns true, with every slot null and no error.
        /// </summary>
        public bool DeserializeFE(string nomefilexml)
        {
            Fe12Import = null;
            Fe121Import = null;
            Fe122Import = null;
            Fe123Import = null;
            Fes10Import = null;
            Fes101Import = null;
            Fes102Import = null;
            ErroreImport = string.Empty;
            if (!LeggiVersioneXML(nomefilexml))
                return false;
            System.IO.FileStream fileStream = new System.IO.FileStream(nomefilexml, System.IO.FileMode.Open, System.IO.FileAccess.Read);
            // A null XmlResolver stops the reader from resolving external DTDs or entities named
            // in the file.
            System.Xml.XmlReader reader = new System.Xml.XmlTextReader(fileStream) { XmlResolver = null };
            // FormatoXml "ORD" accepts versions v1.2 to v1.2.3, and "SEM" accepts v1.0 to v1.0.2.
            // Each pair maps to its own generated FatturaElettronicaType class and its own import
            // slot.
            switch (FormatoXml)
            {
                case "ORD":
                    System.Xml.Serialization.XmlSerializer serializer = null;
                    switch (VersioneXml)
                    {
                        case "v1.2":
                            serializer = new System.Xml.Serialization.XmlSerializer(typeof(FatturazioneElettronica.ClasseFE12.FatturaElettronicaType));
                            try
                            {
                                Fe12Import = (FatturazioneElettronica.ClasseFE12.FatturaElettronicaType)serializer.Deserialize(reader);
                            }
                            catch (Exception ex)
                            {
                                Fe12Import = null;
                                // XmlSerializer wraps parse errors in an
                                // InvalidOperationException, so the inner exception holds the
                                // actual cause.
                                ErroreImport = ex.InnerException.ToString();
                            }
                            break;
                        case "v1.2.1":
                            serializer = new System.Xml.Serialization.XmlSerializer(typeof(FatturazioneElettronica.ClasseFE121.FatturaElettronicaType));
                            try
                            {
                                Fe121Import = (FatturazioneElettronica.ClasseFE121.FatturaElettronicaType)serializer.Deserialize(reader);
                            }
                            catch (Exception ex)
                            {
                                Fe121Import = null;
                                ErroreImport = ex.InnerException.ToString();
                            }
                            break;
                        case "v1.2.2":
                            serializer = new System.Xml.Serialization.XmlSerializer(typeof(FatturazioneElettronica.ClasseFE122.FatturaElettronicaType));
                            try
                            {
                                Fe122Import = (FatturazioneElettronica.ClasseFE122.FatturaElettronicaType)serializer.Deserialize(reader);
                            }
                            catch (Exception ex)
                            {
                                Fe122Import = null;
                                ErroreImport = ex.InnerException.ToString();
                            }
                            break;
                        case "v1.2.3":
                            serializer = new System.Xml.Serialization.XmlSerializer(typeof(FatturazioneElettronica.ClasseFE123.FatturaElettronicaType));
                            try
                            {
                                Fe123Import = (FatturazioneElettronica.ClasseFE123.FatturaElettronicaType)serializer.Deserialize(reader);
                            }
                            catch (Exception ex)
                            {
                                Fe123Import = null;
                                ErroreImport = ex.InnerException.ToString();
                            }
                            break;
                    }
                    break;
                case "SEM":
                    System.Xml.Serialization.XmlSerializer seremser = null;
                    switch (VersioneXml)
                    {
                        case "v1.0":
                            seremser = new System.Xml.Serialization.XmlSerializer(typeof(FatturazioneElettronica.ClasseFES10.FatturaElettronicaType));
                            try
                            {
                                Fes10Import = (FatturazioneElettronica.ClasseFES10.FatturaElettronicaType)seremser.Deserialize(reader);
                            }
                            catch (Exception ex)
                            {
                                Fes10Import = null;
                                ErroreImport = ex.InnerException.ToString();
                            }
                            break;
                        case "v1.0.1":
                            seremser = new System.Xml.Serialization.XmlSerializer(typeof(FatturazioneElettronica.ClasseFES101.FatturaElettronicaType));
                            try
                            {
                                Fes101Import = (FatturazioneElettronica.ClasseFES101.FatturaElettronicaType)seremser.Deserialize(reader);
                            }
                            catch (Exception ex)
                            {
                                Fes101Import = null;
                                ErroreImport = ex.InnerException.ToString();
                            }
                            break;
                        case "v1.0.2":
                            seremser = new System.Xml.Serialization.XmlSerializer(typeof(FatturazioneElettronica.ClasseFES102.FatturaElettronicaType));
                            try
                            {
                                Fes102Import = (FatturazioneElettronica.ClasseFES102.FatturaElettronicaType)seremser.Deserialize(reader);
                            }
                            catch (Exception ex)
                            {
                                Fes102Import = null;
                                ErroreImport = ex.InnerException.ToString();
                            }
                            break;
                    }
                    break;
            }
            // Every deserialize call sits in its own try, so a parse error still reaches this
            // point and closes the file.
            fileStream.Close();
            reader.Close();
            reader.Dispose();
            return true;
        }
    }
}
