/*
 * Pulls incoming electronic invoices for the current company from the portal set in the year
 * settings, and stores each new one as a Tabellafe record with its XML file and an attachment. The
 * portal's document list comes with a zip of all files. Each entry is extracted into a temp folder
 * (PercorsoInCartella keeps it inside) and parsed to get its number, then checked against stored
 * records. New documents are downloaded again to the company directory, parsed, matched to a
 * customer or supplier, saved and counted against the quota. Parsing leaves its results in shared
 * state (FormatoXml, VersioneXml, TipoDocumentoXml and one of seven version-specific import
 * objects), which the switches read right after each DeserializeFE call.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.IO;
using System.Linq;
using System.Net.Http;
using System.Security.Cryptography;
using System.Web;
using System.Windows;
using System.Windows.Input;
using System.Xml.Serialization;
using Libreria;
using FatturazioneElettronica.Model;
using FatturazioneElettronica.ClasseFE12;
using FatturazioneElettronica.ClasseFES10;
using FatturazioneElettronica.ClasseFE121;
using FatturazioneElettronica.ClasseFE122;
using FatturazioneElettronica.ClasseFE123;
using FatturazioneElettronica.ClasseFES101;
using FatturazioneElettronica.ClasseFES102;
using LibreriaWS.WSAttivazioni;
using FatturazioneElettronica.DataAccess;
using System.IO.Compression;

namespace FatturazioneElettronica.VVModel
{
    public partial class FatturazioneElettronicaVVM : ZENRELORModel
    {
        /// <summary>Acquisisce dai portali i documenti XML</summary>
        internal void RicercaDocumentoAcquisto()
        {
            swConservazione = false;
            // The company must carry an FE activation id; a null company or a zero id stops here,
            // before any portal call.
            if (AziendaCorrente == null || AziendaCorrente.FEIdFE.IsNullOrZero())
            {
                MessageBox.Show("Manca attivazione sull' azienda", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // A false result from ControlloAttivazione for the import year ends the method with no
            // further work.
            if (!ControlloAttivazione(AnnoImportazione)) return;

            // When FEAnno is still null, activation is also checked for the year before the
            // current one, e.g. 2024 when the clock reads 2025; a failure ends the method.
            if (FEAnno == null && !ControlloAttivazione(DateTime.Now.Year - 1)) return;
            // Reception is refused with no year settings, with XML-only settings, or with
            // send-only settings for purchases (A), or for sales (V) outside Debug; a send-only
            // setup can thus still receive sales in Debug.
            if (FEAnno == null || FEAnno.swSoloXml == true || (FEAnno.swSoloInvio == true && (TipoFatture == "A" || (TipoFatture == "V" && !Debug)))) {
                MessageBox.Show("Utente non abilitato alla ricezione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
           
            // The current cursor is kept so the last line can put it back after the wait cursor.
            var wait = Mouse.OverrideCursor;
            Mouse.OverrideCursor = Cursors.Wait;
            LeggiUtilizzo();
            swBloccoInvio = false;
            // The XML list and the log text are rebuilt on each run, so they describe only this
            // run.
            ListaXML = new ObservableCollection<ListaXML> ();
            ElencoMovimenti = string.Empty;
            ElencoMovimenti += "Inizio ricezione documenti " + Environment.NewLine;
            int conta = 0;
            IEnumerable<ElencoDocumenti> ListaFattElenco ;
            // The overload called here takes portal credentials, the company VAT number, test
            // flag, invoice type, re-download flag, date range and filter; a null or empty result
            // skips the loop but the closing steps still run.
            ListaFattElenco=RicercaDocumentoAcquisto(FEAnno.Portale, FEAnno.Username, FEAnno.PasswordSito, FEAnno.CodiceAzienda, AziendaCorrente.DatiAnagrafici.PartitaIva, swInvioTest, TipoFatture, swRiscarica, swRiceviData, DallaData, AllaData, AnagraficaFiltro);
            if(ListaFattElenco!=null && ListaFattElenco.Count()!=0) { 
                // The entry with Esercizio 0 is not a document: bridator IdDocumento holds the path of
                // the zip archive that contains all downloaded files. It is read first and then
                // removed from the list, so the loop below only sees real documents. First throws
                // if the list has no such entry.
                NomeZipFP = ListaFattElenco.First(x => x.Esercizio== 0).IdDocumento;
                // The filtered sequence is copied into a new collection, so the Count and foreach
                // below do not run the Where again.
                ListaFattElenco = new ObservableCollection<ElencoDocumenti>(ListaFattElenco.Where(x => x.Esercizio != 0));
            }
            if (ListaFattElenco != null &&  ListaFattElenco.Count() != 0)
            {
                foreach (ElencoDocumenti documento in ListaFattElenco)
                {                    
                    // The archive is opened again for each document and closed at the end of the
                    // using block, before the record is built.
                    using (ZipArchive archive = System.IO.Compression.ZipFile.OpenRead(NomeZipFP))
                    {
                        // The entry is looked up by the document's IdDocumento as its exact name;
                        // when it is missing nothing is extracted, but DeserializeFE below still
                        // runs on the expected path.
                        ZipArchiveEntry islandsFile = archive.GetEntry(documento.IdDocumento);
                        if (islandsFile != null)
                        {
                            string cartellaFP = CartellaTempEI("FP");
                            string destinazione = System.IO.Path.Combine(cartellaFP, islandsFile.FullName);
                            // The entry is extracted only when bridator full path resolves inside the
                            // FP temp folder, so an entry name containing ".." or a rooted path
                            // cannot write elsewhere. An existing file of the same name is
                            // overwritten.
                            if (PercorsoInCartella(cartellaFP, destinazione)) islandsFile.ExtractToFile(destinazione, true);
                        }
                        // The switch after this call relies on the format, version and import
                        // object that DeserializeFE leaves behind; a format other than ORD or SEM,
                        // or an unknown version, keeps the number the portal gave.
                        DeserializeFE(CartellaTempEI("FP\\" + documento.IdDocumento));
                        switch (FormatoXml)
                        {
                            case "ORD":
                                switch (VersioneXml)
                                {
                                    case "v1.2":
                                        // Only the first body is read, so a file holding several
                                        // invoices gives just the first number.
                                        documento.Numero = Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                        break;
                                    case "v1.2.1":
                                        documento.Numero = Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                        break;
                                    case "v1.2.2":
                                        documento.Numero = Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                        break;
                                    case "v1.2.3":
                                        documento.Numero = Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                        break;
                                }
                                break;
                            case "SEM":
                                switch (VersioneXml)
                                {
                                    case "v1.0":
                                        documento.Numero = Fes10Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                        break;
                                    case "v1.0.1":
                                        documento.Numero = Fes101Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                        break;
                                    case "v1.0.2":
                                        documento.Numero = Fes102Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                        break;
                                }
                                break;
                        }
                    }

                    // Data.Value is read without a check, so each document is expected to carry a
                    // date.
                    int annofe = documento.Data.Value.Year; 
                    // For purchases the year follows reception instead: an invoice dated 30 Dec
                    // 2024 and received 3 Jan 2025 gives 2025, and with no reception date
                    // Esercizio is used.
                    if (TipoFatture == "A")
                    {
                        if (!documento.DataOraRicezione.IsNullOrZero()) annofe = documento.DataOraRicezione.Value.Year;
                        else annofe = documento.Esercizio;
                    }
                    // These two years override the computed year, so a run for either of them
                    // takes every document into that year's settings regardless of bridator dates.
                    if (AnnoImportazione == 2025) annofe = 2025;
                    if (AnnoImportazione == 2024) annofe = 2024;

                    // When the year differs, FEAnno becomes that year's settings for the same FE;
                    // FirstOrDefault yields null when no such settings exist, and later FEAnno
                    // reads would then throw.
                    if (FEAnno.Esercizio != annofe) FEAnno =  ListaFEAnno.FirstOrDefault(x => x.IdFE == FE.Id && x.Esercizio == annofe);
                    // Counts each document that reaches this point, already-stored ones included.
                    conta += 1;
                    // A document already stored is only marked as downloaded on the portal,
                    // outside Debug, so it is not offered again. For the EI portal bridator extracted
                    // first-page file is deleted too. It then uses no quota and adds no log line.
                    if (provider.LeggiGuid(documento.IdDocumento, AziendaCorrente.Id, documento.Esercizio, documento.Data.Value, documento.Numero))
                    {
                        if (!Debug) AcquistoScaricato(FEAnno.Portale, FEAnno.Username, FEAnno.PasswordSito, FEAnno.CodiceAzienda, swInvioTest, documento.IdDocumento, "1");
                        if (FEAnno.Portale == "EI") {
                            string FilePrimaPagina = CartellaTemp("FP\\") + documento.IdDocumento;
                            System.IO.File.Delete(FilePrimaPagina);
                        }
                        continue;
                    }
                    // Only documents not found by LeggiGuid get a new record.
                    Model.Tabellafe tabfe = new Model.Tabellafe();
                    tabfe.Esercizio = documento.Esercizio;
                    // Purchases keep A; sales get H when LicenzaUsoFE is 1042 and M otherwise.
                    tabfe.Provenienza = TipoFatture;
                    if (LicenzaUsoFE == "1042" && TipoFatture == "V") tabfe.Provenienza = "H";
                    else if (TipoFatture =="V") tabfe.Provenienza = "M";
                    tabfe.IdProvenienza = 0;
                    tabfe.Utente = InfoGlobali.CodiceUtente;
                    tabfe.Descrizione = documento.Descrizione;
                    tabfe.DataOraCreazione = DateTime.Now;
                    // Records start as sent and delivered with StatoConsegna SI; sales then lose
                    // the delivered flag while StatoConsegna stays SI.
                    tabfe.swInvio = true;
                    tabfe.swConsegna = true;
                    tabfe.StatoConsegna = "SI";
                    if (TipoFatture == "V") tabfe.swConsegna = false;
                    if (!documento.Data.IsNullOrZero()) tabfe.DataDocumento = documento.Data.Value;
                    if (!string.IsNullOrEmpty(documento.Numero)) tabfe.NumeroDocumento = documento.Numero;
                    // A VAT number of eleven zeros is cleared so it takes the same path as a
                    // missing one and no registry lookup is made with it.
                    if (!string.IsNullOrEmpty(documento.PartitaIVACliente) && documento.PartitaIVACliente == "00000000000") documento.PartitaIVACliente = string.Empty;
                    if (!string.IsNullOrEmpty(documento.PartitaIVACliente))
                    {
                        // The first entry in ListaClifor with the same VAT number wins; with no
                        // match IdAnagrafica stays unset and RicercaCliforImport is tried further
                        // down.
                        if (ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.PartitaIva == documento.PartitaIVACliente) != null)
                        {
                            tabfe.IdAnagrafica = ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.PartitaIva == documento.PartitaIVACliente).IdAnagrafica;
                            tabfe.RagionprineVane = ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.PartitaIva == documento.PartitaIVACliente).DatiAnagrafici.RagionprineVane;
                        }
                    }

                    if (!string.IsNullOrEmpty(documento.CodiceSDI)) tabfe.CodiceSDI = documento.CodiceSDI;
                    if (!documento.DataOraRicezione.IsNullOrZero()) tabfe.DataOraRicezione = documento.DataOraRicezione.Value;
                    // DocumentGuid keeps the portal id, the same key that LeggiGuid checks on
                    // later runs.
                    tabfe.DocumentGuid = documento.IdDocumento;
                    if (string.IsNullOrEmpty(documento.PartitaIVAAzienda))
                    {
                        MessageBox.Show("Attenzione! Manca la Partita IVA Azienda. Contattare l'assistenza tecnica ZENRELOR", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        ElencoMovimenti += "Attenzione! Manca la Partita IVA Azienda. Contattare l'assistenza tecnica ZENRELOR" + Environment.NewLine;
                        // Break leaves the foreach, so the remaining documents are not handled in
                        // this run, while the closing steps after the loop still run.
                        break;
                    }
                    if (!string.IsNullOrEmpty(documento.PartitaIVAAzienda))
                    {
                        // Only an exact match with the current company's VAT number sets
                        // IdAzienda; otherwise it stays 0 and the check below skips the document.
                        if (AziendaCorrente.DatiAnagrafici.PartitaIva == documento.PartitaIVAAzienda)
                        {
                            tabfe.IdAzienda = (short)AziendaCorrente.Id;
                        }
                        else
                        {
                            // The message is suppressed when InfoGlobali.LicenzaUso is 29999; the
                            // document is skipped either way.
                            if (InfoGlobali.LicenzaUso != "29999") MessageBox.Show("Manca azienda collegata a FE " + documento.PartitaIVAAzienda + " " + documento.DenominazioneCliente, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        }
                    }
                    // With IdAzienda 0 the document is neither downloaded nor marked on the
                    // portal.
                    if (tabfe.IdAzienda != 0)
                    {
                        string nomefile = string.Empty;
                        string EsistenteFatt = string.Empty;
                        // Only the file name is used here; EsistenteFatt is not read in this
                        // method.
                        FormazioneNomeFile(out nomefile, out EsistenteFatt);
                        tabfe.NomeFile = nomefile;
                        // The target path is the directory from FormazioneDirectory, a backslash,
                        // the trimmed file name and ".xml".
                        string percorso = FormazioneDirectory() + @"\" + tabfe.NomeFile.Trim() + ".xml";                        
                        // The full document is downloaded to the company directory and parsed
                        // again, replacing the import objects filled from the temp copy.
                        DownloadDocument(FEAnno.Portale, FEAnno.Username, FEAnno.PasswordSito, FEAnno.CodiceAzienda, AziendaCorrente.DatiAnagrafici.PartitaIva,TipoFatture, swInvioTest, documento.IdDocumento, percorso);
                        // A false result ends the whole method at once, so the counters update,
                        // email and closing log after the loop do not run.
                        if (!DeserializeFE(percorso)) return;
                        // When all seven import objects are null, the error text from ErroreImport
                        // is logged and the document is skipped without being marked on the
                        // portal.
                        if (Fe12Import == null && Fes10Import == null && Fe121Import == null && Fe122Import == null && Fe123Import == null && Fes101Import == null && Fes102Import == null)
                        {
                            ElencoMovimenti += "Errore acquisizione ft. n. "+ErroreImport+ " " + percorso + " " + tabfe.NumeroDocumento.Trim() + " del " + tabfe.DataDocumento.ToShortDateString() + " di " + tabfe.RagionprineVane + Environment.NewLine;
                            continue;
                        }
                        // Date and number from the downloaded XML replace the portal values, on
                        // the record and on the list item alike.
                        switch (FormatoXml)
                        {
                            case "ORD":
                                switch(VersioneXml)
                                {
                                    case "v1.2":
                                        tabfe.DataDocumento = Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                        tabfe.NumeroDocumento = Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                        documento.Numero = tabfe.NumeroDocumento;
                                        break;
                                    case "v1.2.1":
                                        tabfe.DataDocumento = Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                        tabfe.NumeroDocumento = Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                        documento.Numero = tabfe.NumeroDocumento;
                                        break;
                                    case "v1.2.2":
                                        tabfe.DataDocumento = Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                        tabfe.NumeroDocumento = Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                        documento.Numero = tabfe.NumeroDocumento;
                                        break;
                                    case "v1.2.3":
                                        tabfe.DataDocumento = Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                        tabfe.NumeroDocumento = Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                        documento.Numero = tabfe.NumeroDocumento;
                                        break;
                                }
                                break;
                            case "SEM":
                                switch (VersioneXml)
                                {
                                    case "v1.0":
                                        tabfe.DataDocumento = Fes10Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                        tabfe.NumeroDocumento = Fes10Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                        documento.Numero = tabfe.NumeroDocumento;
                                        break;
                                    case "v1.0.1":
                                        tabfe.DataDocumento = Fes101Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                        tabfe.NumeroDocumento = Fes101Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                        documento.Numero = tabfe.NumeroDocumento;
                                        break;
                                    case "v1.0.2":
                                        tabfe.DataDocumento = Fes102Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                        tabfe.NumeroDocumento = Fes102Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                        documento.Numero = tabfe.NumeroDocumento;
                                        break;
                                }
                                break;
                        }
                        if (TipoFatture == "V")
                        {
                            // For sales, a stored record with the same company, date, number, year
                            // and TipoDocumentoFE counts as a duplicate.
                            Tabellafe ctrtabfe = provider.ctrDocumento(tabfe.IdAzienda, tabfe.DataDocumento, tabfe.NumeroDocumento, tabfe.Esercizio, tabfe.TipoDocumentoFE);
                            if (ctrtabfe != null)
                            {
                                // Such a duplicate is only marked on the portal outside Debug and
                                // then skipped without using quota.
                                if (!Debug) AcquistoScaricato(FEAnno.Portale, FEAnno.Username, FEAnno.PasswordSito, FEAnno.CodiceAzienda, swInvioTest, documento.IdDocumento, "1");
                                continue;
                            }
                        }
                        //Compongo riepilogo da azienda da quale scarico
                        if (ControlloNumeroDocumenti()) {
                            // Runs only when ControlloNumeroDocumenti allows another document;
                            // otherwise the document is neither saved nor marked on the portal.
                            ElencoMovimenti += "Azienda " + ListaAziende.FirstOrDefault(x => x.Id == tabfe.IdAzienda).DatiAnagrafici.RagionprineVane + " - Doc. del " + tabfe.DataDocumento.ToShortDateString() + " - nr. " + tabfe.NumeroDocumento + " - di " + tabfe.RagionprineVane + Environment.NewLine;
                            // RiferimentoAmministrazione is copied only for the ORD format; SEM
                            // records leave it unset.
                            switch (FormatoXml)
                            {
                                case "ORD":
                                    switch (VersioneXml)
                                    {
                                        case "v1.2":
                                            tabfe.RiferimentoAmministrazione = Fe12Import.FatturaElettronicaHeader.CedentePrestatore.RiferimentoAmministrazione;
                                            break;
                                        case "v1.2.1":
                                            tabfe.RiferimentoAmministrazione = Fe121Import.FatturaElettronicaHeader.CedentePrestatore.RiferimentoAmministrazione;
                                            break;
                                        case "v1.2.2":
                                            tabfe.RiferimentoAmministrazione = Fe122Import.FatturaElettronicaHeader.CedentePrestatore.RiferimentoAmministrazione;
                                            break;
                                        case "v1.2.3":
                                            tabfe.RiferimentoAmministrazione = Fe123Import.FatturaElettronicaHeader.CedentePrestatore.RiferimentoAmministrazione;
                                            break;
                                    }
                                    break;
                            }
                            if (tabfe.IdAnagrafica.IsNullOrZero())
                            {
                                // With no VAT match, RicercaCliforImport sets CliforFE; when it
                                // stays null the document is skipped, unsaved and not marked on
                                // the portal.
                                RicercaCliforImport();
                                if (CliforFE != null)
                                {
                                    tabfe.IdAnagrafica = CliforFE.IdAnagrafica;
                                    tabfe.RagionprineVane = CliforFE.DatiAnagrafici.RagionprineVane;
                                }
                                else
                                {
                                    continue;
                                }
                            }
                            // TipoDocumento is read from the saved file, while TipoDocumentoFE
                            // copies TipoDocumentoXml as left by parsing.
                            tabfe.TipoDocumento = TipoDocumentoXML(percorso);
                            tabfe.TipoDocumentoFE = TipoDocumentoXml;
                            switch (FormatoXml)
                            {
                                case "ORD":
                                    switch(VersioneXml)
                                    {
                                        case "v1.2":
                                            // swAllegato is set only when Allegati exists and its
                                            // first entry has an Attachment; later attachments and
                                            // bodies are not checked.
                                            if (Fe12Import.FatturaElettronicaBody[0].Allegati != null && Fe12Import.FatturaElettronicaBody[0].Allegati[0].Attachment != null) tabfe.swAllegato = true;
                                            break;
                                        case "v1.2.1":
                                            if (Fe121Import.FatturaElettronicaBody[0].Allegati != null && Fe121Import.FatturaElettronicaBody[0].Allegati[0].Attachment != null) tabfe.swAllegato = true;
                                            break;
                                        case "v1.2.2":
                                            if (Fe122Import.FatturaElettronicaBody[0].Allegati != null && Fe122Import.FatturaElettronicaBody[0].Allegati[0].Attachment != null) tabfe.swAllegato = true;
                                            break;
                                        case "v1.2.3":
                                            if (Fe123Import.FatturaElettronicaBody[0].Allegati != null && Fe123Import.FatturaElettronicaBody[0].Allegati[0].Attachment != null) tabfe.swAllegato = true;
                                            break;
                                    }
                                    break;
                                case "SEM":
                                    switch (VersioneXml)
                                    {
                                        case "v1.0":
                                            if (Fes10Import.FatturaElettronicaBody[0].Allegati != null && Fes10Import.FatturaElettronicaBody[0].Allegati[0].Attachment != null) tabfe.swAllegato = true;
                                            break;
                                        case "v1.0.1":
                                            if (Fes101Import.FatturaElettronicaBody[0].Allegati != null && Fes101Import.FatturaElettronicaBody[0].Allegati[0].Attachment != null) tabfe.swAllegato = true;
                                            break;
                                        case "v1.0.2":
                                            if (Fes102Import.FatturaElettronicaBody[0].Allegati != null && Fes102Import.FatturaElettronicaBody[0].Allegati[0].Attachment != null) tabfe.swAllegato = true;
                                            break;
                                    }
                                    break;
                            }
                            // Documents of type TD17, TD18 or TD19 get IdProvenienza 99999999
                            // instead of 0.
                            if (TipoDocumentoXml == "TD17" || TipoDocumentoXml == "TD18" || TipoDocumentoXml == "TD19")
                                tabfe.IdProvenienza = 99999999;
                            // Saving has to come first, since the tabfe.Id it yields is used by
                            // CreaAllegato and the ListaXML entry below.
                            provider.AggiornaTabellaFE(tabfe);
                            // Both counters drop by one for each saved document; skipped and
                            // duplicate ones leave them unchanged.
                            Contatori.Disponibili = Contatori.Disponibili - 1;
                            Contatori.DisponibiliZENRELOR = Contatori.DisponibiliZENRELOR - 1;
                            // The saved XML at percorso is attached to the new record under the FE
                            // type with its version.
                            CreaAllegato("FE", tabfe.Id, VersioneXml, percorso);
                            ListaXML.Add(new ListaXML() { IdTabellafe = tabfe.Id, NomeFile = percorso });
                            // The portal flag is set only outside Debug and when swRiscarica is
                            // off, so a re-download run leaves the portal state as it was.
                            if (!Debug && !swRiscarica) AcquistoScaricato(FEAnno.Portale, FEAnno.Username, FEAnno.PasswordSito, FEAnno.CodiceAzienda, swInvioTest, documento.IdDocumento, "1");
                        }
                    }
                }
            }
            // For purchases outside Debug, the last reception time is stored on FE and sent with
            // WSFE.PutFEData.
            if (!Debug && TipoFatture == "A")
            {
                FE.DataUltimaRicezione = DateTime.Now; 
                WSFE.PutFEData(FE.Id);
                // The FE list is reloaded and FE picked again by the company's FEIdFE, so FE holds
                // the reloaded object instead of the edited one.
                LeggiDatiFE();
                FE = ListaFE.FirstOrDefault(x => x.Id == AziendaCorrente.FEIdFE);
            }
            // The email step runs after every completed run, whatever the invoice type and whether
            // or not anything was saved.
            InvioEmail("A");
            // swBloccoInvio is cleared at the start, so this message reflects only what happened
            // in this run.
            if (swBloccoInvio) MessageBox.Show("Superato numero massimo creazione fatture elettroniche." + Environment.NewLine + "Contattare l'amministrazione della ZENRELOR", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
            ControlloNumeroDocumenti5();
            ElencoMovimenti += "Fine acquisizione ";
            // The cursor saved at the start is put back.
            Mouse.OverrideCursor = wait;
        }

        /// <summary>
        /// Both paths are made absolute and the base gets exactly one trailing separator, so
        /// C:\T\FP accepts C:\T\FP\a.xml but rejects C:\T\FPX\a.xml, which plain prefix matching
        /// would accept.
        /// </summary>
        private static bool PercorsoInCartella(string cartella, string percorso)
        {
            // An empty or null folder is treated as the current directory.
            string baseFull = System.IO.Path.GetFullPath(string.IsNullOrEmpty(cartella) ? "." : cartella)
                .TrimEnd(System.IO.Path.DirectorySeparatorChar, System.IO.Path.AltDirectorySeparatorChar) + System.IO.Path.DirectorySeparatorChar;
            // An entry named ..\x.xml under C:\T\FP resolves to C:\T\x.xml and fails; the
            // comparison ignores case.
            return System.IO.Path.GetFullPath(percorso).StartsWith(baseFull, StringComparison.OrdinalIgnoreCase);
        }
    }
}
