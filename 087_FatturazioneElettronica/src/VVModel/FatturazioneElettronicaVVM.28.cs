/*
 * Imports electronic invoice files (FatturaPA xml or signed .p7m) into the FE table, and can also
 * forward each one to the portal set for the year. The input can be a folder, a zip or a single
 * file. A folder is read in place; any other input is staged first in a temporary folder for this
 * terminal. For each xml/p7m file, DeserializeFE sets FormatoXml, VersioneXml and the Fe*Import
 * model objects, and every later step switches on format and version to pick the matching object.
 * From that object a Tabellafe record is built, checked for duplicates, saved through provider,
 * counted in Contatori, copied to the archive folder and, depending on swImportInvio,
 * swConservazione and swInvioTest, sent. A failed send removes the archive copy and the record
 * again. AziendaCorrente, CliforFE and FEAnno are read right after the helper calls that look them
 * up, so those calls must keep their order.
 */
using FatturazioneElettronica.ClasseFE12;
using FatturazioneElettronica.ClasseFE121;
using FatturazioneElettronica.ClasseFE122;
using FatturazioneElettronica.ClasseFE123;
using FatturazioneElettronica.ClasseFES10;
using FatturazioneElettronica.ClasseFES101;
using FatturazioneElettronica.ClasseFES102;
using FatturazioneElettronica.Model;
using Libreria;
using LibreriaWS;
using LibreriaWS.WSAttivazioni;
using Microsoft.Win32;
using Newtonsoft.Json;
using System;
using System.Collections.ObjectModel;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Net.Mail;
using System.Windows;
using System.Windows.Input;
using System.Xml;
using System.Xml.Serialization;

namespace FatturazioneElettronica.VVModel
{
    public partial class FatturazioneElettronicaVVM : ZENRELORModel
    {
        #region ===================== Metodi Internal =====================

        /// <summary>
        /// Metodo che effettua l'importazione dei documenti in formato xml FatturaPA
        /// </summary>
        internal void ImportazioneXML()
        {
            // With no path chosen the method returns before the wait cursor is set, so there is no
            // cursor to restore and nothing is staged, read or counted.
            if (string.IsNullOrEmpty(FileImport))
            {
                MessageBox.Show("Scegliere il file da importare", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }

            // Controllo se il sistema è stato attivato
            if (!ControlloAttivazione(AnnoImportazione))
                return;

            // For purchase imports ('A') the conservation flag is turned off. The swConservazione
            // parts later on (StatoConsegna = "SI" and the conservation upload in the 'M' send
            // branch) therefore apply only to sales imports.
            if (TipoFatture == "A")
                swConservazione = false;

            // Devo aggiornare la situazione degli utilizzi
            LeggiUtilizzo();
            // Each run starts with a new, empty ListaXML collection.
            ListaXML = new ObservableCollection<Model.ListaXML>();

            // The current override cursor is kept so that the last statement can put back whatever
            // was active before, rather than clearing it.
            Cursor cursor = Mouse.OverrideCursor;
            Mouse.OverrideCursor = Cursors.Wait;

            string percorsoDestinazione = string.Empty;
            // The FileInfo is built even when FileImport is a folder. Its Extension is used only
            // in the staging branch and in the final zip cleanup, and that cleanup is skipped for
            // folders.
            FileInfo fi = new FileInfo(FileImport);
            // A folder is processed in place: its files are read there and, on success, deleted
            // from it. Any other path is staged into a folder under the shared server directory
            // named after this terminal, so different terminals stage into different folders.
            if (Directory.Exists(FileImport))
            {
                percorsoDestinazione = FileImport;
            }
            else
            {
                percorsoDestinazione = $"\\\\{ InfoGlobali.NomeServer }\\{ InfoGlobali.NomeCartellaCondivisa}\\DNRCOPIETEMP\\{Libreria.InfoGlobali.NomeTerminale}";
                // The staging folder is emptied before use, so files left over from an earlier run
                // are not imported again. It is then created if it does not exist.
                Varie.SvuotaCartella(percorsoDestinazione);
                if (!Directory.Exists(percorsoDestinazione))
                    Directory.CreateDirectory(percorsoDestinazione);

                // A zip is expanded into the staging folder, and a single .xml or .p7m is copied
                // there, overwriting any file with the same name. Any other extension leaves the
                // folder empty, so the loop below finds nothing to import.
                if (fi.Extension.ToLower() == ".zip")
                {
                    Zip.UnZipFiles(FileImport, percorsoDestinazione, "", false);
                }
                if (fi.Extension.ToLower() == ".xml" || fi.Extension.ToLower() == ".p7m")
                {
                    File.Copy(FileImport, $@"{ percorsoDestinazione }\{ fi.Name }", true);
                }
            }
            // ElencoMovimenti is reset here. It gains one line for each document imported with
            // success and a closing line after the loop.
            ElencoMovimenti = "Inizio Importazione " + Environment.NewLine;
            // Each file is handled on bridator own: continue skips just that file, while break ends the
            // whole import and leaves the remaining files in the folder.
            foreach (var sl in Directory.GetFiles(percorsoDestinazione))
            {
                // Controllo se il file è del formato xml, in caso negativo salto il giro del ciclo                
                FileInfo fifile = new FileInfo(sl);
                // The extension test is done in lower case, so 'A.XML' and 'a.P7M' both pass,
                // while '.txt' or '.pdf' files in the folder are skipped.
                if (fifile.Extension.ToLower() != ".xml" && fifile.Extension.ToLower() != ".p7m")
                {
                    continue;
                }
                // Names containing '_mt_' in any case are skipped even when the extension is
                // accepted, e.g. 'IT01_mt_001.xml'.
                if (fifile.Name.ToLower().Contains("_mt_"))
                {
                    continue;
                }
                // percorsoOrigine starts as the file itself and may be redirected to a converted
                // or downloaded .xml. From here on it is the file that is validated, typed, copied
                // to the archive and deleted, while sl is still the file found in the folder.
                string percorsoOrigine = sl;
                // fe = documentGuid
                string fe = string.Empty;
                // fe stays empty unless an upload to the portal returns an id. Only a non-empty fe
                // is written into DocumentGuid.
                string idfile = string.Empty;                
                // A .p7m takes one of three paths. Without swImportInvio it is converted locally
                // and parsed. For purchases with sending on, it is uploaded and the portal's xml
                // is downloaded and parsed. In every other case (a sales .p7m with sending on) it
                // is skipped and left in the folder.
                if (fifile.Extension.ToLower() == ".p7m")
                {
                    idfile = percorsoOrigine;
                    if (!swImportInvio)
                    {
                        // ConvertiP7mXml returns the path of the extracted xml. DeserializeFE must
                        // read that file, not the signed envelope, and percorsoOrigine now points
                        // to it for all later steps.
                        percorsoOrigine = ConvertiP7mXml(percorsoOrigine);
                        DeserializeFE(percorsoOrigine);
                    }
                    else if (TipoFatture == "A" && swImportInvio)
                    {
                        // La variabile percorsoOrigine viene modificata quì, perché il percorso originario non deve
                        // essermodificato fino a quìperché verrà utilizzato per l'Importazione
                        int PosPuntoXml = fifile.Name.ToLower().IndexOf(".xml");
                        // The name up to '.xml' becomes the local target name, e.g.
                        // 'IT01_X.xml.p7m' gives 'IT01_X' and a percorsoOrigine of
                        // 'staging\IT01_X.xml'. A .p7m name without '.xml' makes IndexOf return
                        // -1, and Substring then throws ArgumentOutOfRangeException.
                        String nomeFileDaCopiare = fifile.Name.Substring(0, PosPuntoXml);                        
                        percorsoOrigine = $@"{ percorsoDestinazione }\{ nomeFileDaCopiare }.xml";

                        // The signed file itself (fifile.FullName) is uploaded with the year's
                        // portal credentials and the company VAT number. The returned
                        // InvioDocumento carries an error code, an error message and, when
                        // accepted, the send id.
                        InvioDocumento idoc = InvioDocumentoAcquisto(FEAnno.Portale, fifile.FullName, FEAnno.Username, FEAnno.PasswordSito,
                            FEAnno.CodiceAzienda, AziendaCorrente.DatiAnagrafici.PartitaIva, swInvioTest, TipoFatture, swConservazione);
                        // Codes 0 and -21 both count as accepted. Any other code shows the error
                        // and skips only this file.
                        if (idoc.CodiceErrore == 0 || idoc.CodiceErrore == -21)
                        {
                            fe = idoc.IdInvio;
                            // The portal copy is downloaded to the plain .xml path computed above
                            // and then parsed. That sets FormatoXml, VersioneXml and the model
                            // objects used by the switch that follows.
                            DownloadDocument(FEAnno.Portale, FEAnno.Username, FEAnno.PasswordSito, FEAnno.CodiceAzienda, AziendaCorrente.DatiAnagrafici.PartitaIva,
                                TipoFatture, swInvioTest, fe, percorsoOrigine);
                            DeserializeFE(percorsoOrigine);
                            // The parsed model is serialized back over the downloaded file. The
                            // xml later validated and archived is therefore XmlSerializer output
                            // of the model, not the downloaded bytes. An unknown format or version
                            // writes nothing and leaves the download as it is.
                            switch (FormatoXml)
                            {
                                case "ORD":
                                    switch (VersioneXml)
                                    {
                                        case "v1.2":
                                            // Each case builds a serializer for the runtime type
                                            // of the model and overwrites the file (append false).
                                            // The writer is closed explicitly so the file is
                                            // released before later reads, copies and deletes.
                                            XmlSerializer xsFE12 = new XmlSerializer(Fe12Import.GetType());
                                            StreamWriter stwFE12 = new StreamWriter(percorsoOrigine, false);
                                            xsFE12.Serialize(stwFE12, Fe12Import);
                                            stwFE12.Close();
                                            break;
                                        case "v1.2.1":
                                            XmlSerializer xsFE121 = new XmlSerializer(Fe121Import.GetType());
                                            StreamWriter stwFE121 = new StreamWriter(percorsoOrigine, false);
                                            xsFE121.Serialize(stwFE121, Fe121Import);
                                            stwFE121.Close();
                                            break;
                                        case "v1.2.2":
                                            XmlSerializer xsFE122 = new XmlSerializer(Fe122Import.GetType());
                                            StreamWriter stwFE122 = new StreamWriter(percorsoOrigine, false);
                                            xsFE122.Serialize(stwFE122, Fe122Import);
                                            stwFE122.Close();
                                            break;
                                        case "v1.2.3":
                                            XmlSerializer xsFE123 = new XmlSerializer(Fe123Import.GetType());
                                            StreamWriter stwFE123 = new StreamWriter(percorsoOrigine, false);
                                            xsFE123.Serialize(stwFE123, Fe123Import);
                                            stwFE123.Close();
                                            break;
                                    }
                                    break;
                                case "SEM":
                                    switch (VersioneXml)
                                    {
                                        case "v1.0":
                                            // The SEM cases follow the same serialize-and-close
                                            // pattern for the three SEM versions.
                                            XmlSerializer xsFES10 = new XmlSerializer(Fes10Import.GetType());
                                            StreamWriter stwFES10 = new StreamWriter(percorsoOrigine, false);
                                            xsFES10.Serialize(stwFES10, Fes10Import);
                                            stwFES10.Close();
                                            break;
                                        case "v1.0.1":
                                            XmlSerializer xsFES101 = new XmlSerializer(Fes101Import.GetType());
                                            StreamWriter stwFES101 = new StreamWriter(percorsoOrigine, false);
                                            xsFES101.Serialize(stwFES101, Fes101Import);
                                            stwFES101.Close();
                                            break;
                                        case "v1.0.2":
                                            XmlSerializer xsFES102 = new XmlSerializer(Fes102Import.GetType());
                                            StreamWriter stwFES102 = new StreamWriter(percorsoOrigine, false);
                                            xsFES102.Serialize(stwFES102, Fes102Import);
                                            stwFES102.Close();
                                            break;
                                        }
                                    break;
                                }
                        }
                        else
                        {
                            // The portal's message is put in Resoconto and shown in a modal
                            // dialog. continue then leaves the .p7m in the folder and moves on to
                            // the next file.
                            Resoconto = "Errori riscontrati " + Environment.NewLine + Environment.NewLine;
                            Resoconto += idoc.MessaggioErrore + Environment.NewLine + Environment.NewLine;
                            Resoconto += "Documento non inviato" + Environment.NewLine;
                            WPFInvioRicezione wpf = new WPFInvioRicezione(this);
                            wpf.ShowDialog();
                            continue;
                        }
                    }
                    else
                    {
                        // A sales .p7m with sending on ends here. It is skipped without a message
                        // and stays in the folder.
                        continue;
                    }
                }
                else  // fatturaelettronicaimport
                {
                    // A plain XML file is parsed directly, and bridator own path serves as the file id.
                    DeserializeFE(sl);
                    // idfile is set to the file path for plain xml files.
                    idfile = sl;
                }

                // Se il documento non è dell'anno di importazione lo cancello
                switch (FormatoXml)
                {
                    // A document whose first body is dated outside AnnoImportazione is deleted
                    // from the folder and skipped. For example, with AnnoImportazione 2024 a file
                    // dated 2023 is removed. Only body [0] is checked, and an empty body array
                    // throws. If the matching model is null the year test is skipped and the null
                    // test further down decides.
                    case "ORD":
                        switch (VersioneXml)
                        {
                            case "v1.2":
                                if (Fe12Import != null && Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data.Year != AnnoImportazione)
                                {
                                    File.Delete(sl);
                                    continue;
                                }
                                break;
                            case "v1.2.1":
                                if (Fe121Import != null && Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data.Year != AnnoImportazione)
                                {
                                    File.Delete(sl);
                                    continue;
                                }
                                break;
                            case "v1.2.2":
                                if (Fe122Import != null && Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data.Year != AnnoImportazione)
                                {
                                    File.Delete(sl);
                                    continue;
                                }
                                break;
                            case "v1.2.3":
                                if (Fe123Import != null && Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data.Year != AnnoImportazione)
                                {
                                    File.Delete(sl);
                                    continue;
                                }
                                break;
                        }
                        break;
                    // The SEM versions use the same first-body year test.
                    case "SEM":
                        switch (VersioneXml)
                        {
                            case "v1.0":
                                if (Fes10Import != null && Fes10Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data.Year != AnnoImportazione)
                                {
                                    File.Delete(sl);
                                    continue;
                                }
                                break;
                            case "v1.0.1":
                                if (Fes101Import != null && Fes101Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data.Year != AnnoImportazione)
                                {
                                    File.Delete(sl);
                                    continue;
                                }
                                break;
                            case "v1.0.2":
                                if (Fes102Import != null && Fes102Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data.Year != AnnoImportazione)
                                {
                                    File.Delete(sl);
                                    continue;
                                }
                                break;
                        }
                        break;
                }

                // The record is built only if some model object is set. Otherwise the else branch
                // at the end of the loop shows ErroreImport for this file.
                if (Fe12Import != null || Fes10Import != null || Fe121Import != null || Fe122Import != null || Fe123Import != null || Fes101Import != null || Fes102Import != null)
                {

                    // Formazione tabella FE
                    Tabellafe tabfe = new Tabellafe();
                    // Esercizio is the year of the first body's date. A document that reaches this
                    // point has passed the year check, so for a non-null model this equals
                    // AnnoImportazione.
                    switch (FormatoXml)
                    {
                        case "ORD":
                            switch (VersioneXml)
                            {
                                case "v1.2":
                                    if (Fe12Import != null)
                                        tabfe.Esercizio = Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data.Year;
                                    break;
                                case "v1.2.1":
                                    if (Fe121Import != null)
                                        tabfe.Esercizio = Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data.Year;
                                    break;
                                case "v1.2.2":
                                    if (Fe122Import != null)
                                        tabfe.Esercizio = Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data.Year;
                                    break;
                                case "v1.2.3":
                                    if (Fe123Import != null)
                                        tabfe.Esercizio = Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data.Year;
                                    break;
                            }
                            break;
                        case "SEM":
                            switch (VersioneXml)
                            {
                                case "v1.0":
                                    if (Fes10Import != null)
                                        tabfe.Esercizio = Fes10Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data.Year;
                                    break;
                                case "v1.0.1":
                                    if (Fes101Import != null)
                                        tabfe.Esercizio = Fes101Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data.Year;
                                    break;
                                case "v1.0.2":
                                    if (Fes102Import != null)
                                        tabfe.Esercizio = Fes102Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data.Year;
                                    break;
                            }
                            break;
                    }
                    // Provenienza is 'A' unless TipoFatture is 'V', which gives 'M'. Any other
                    // TipoFatture value also ends up as 'A'.
                    tabfe.Provenienza = "A";
                    if (TipoFatture == "V")
                        tabfe.Provenienza = "M";
                    // DocumentGuid is filled here only when the purchase .p7m upload earlier in
                    // this iteration returned an id.
                    if (!string.IsNullOrEmpty(fe))
                        tabfe.DocumentGuid = fe;
                    // The record starts as imported, not sent and not delivered. The send branches
                    // below set swInvio, and may save the record again with a guid.
                    tabfe.IdProvenienza = 0;
                    tabfe.Utente = InfoGlobali.CodiceUtente;
                    tabfe.DataOraCreazione = DateTime.Now;
                    tabfe.swInvio = false;
                    tabfe.swConsegna = false;
                    tabfe.swImportato = true;
                    // The SEM cases do not set RiferimentoAmministrazione, so the field is left
                    // unset for SEM documents. These cases read the model without a null check, so
                    // a null model for the current format throws here.
                    switch (FormatoXml)
                    {
                        case "ORD":
                            switch (VersioneXml)
                            {
                                case "v1.2":
                                    tabfe.DataDocumento = Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                    tabfe.NumeroDocumento = Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                    tabfe.RiferimentoAmministrazione = Fe12Import.FatturaElettronicaHeader.CedentePrestatore.RiferimentoAmministrazione;
                                    tabfe.TipoDocumentoFE = Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.TipoDocumento.ToString();
                                    break;
                                case "v1.2.1":
                                    tabfe.DataDocumento = Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                    tabfe.NumeroDocumento = Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                    tabfe.RiferimentoAmministrazione = Fe121Import.FatturaElettronicaHeader.CedentePrestatore.RiferimentoAmministrazione;
                                    tabfe.TipoDocumentoFE = Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.TipoDocumento.ToString();
                                    break;
                                case "v1.2.2":
                                    tabfe.DataDocumento = Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                    tabfe.NumeroDocumento = Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                    tabfe.RiferimentoAmministrazione = Fe122Import.FatturaElettronicaHeader.CedentePrestatore.RiferimentoAmministrazione;
                                    tabfe.TipoDocumentoFE = Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.TipoDocumento.ToString();
                                    break;
                                case "v1.2.3":
                                    tabfe.DataDocumento = Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                    tabfe.NumeroDocumento = Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                    tabfe.RiferimentoAmministrazione = Fe123Import.FatturaElettronicaHeader.CedentePrestatore.RiferimentoAmministrazione;
                                    tabfe.TipoDocumentoFE = Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.TipoDocumento.ToString();
                                    break;
                            }
                            break;
                        case "SEM":
                            switch (VersioneXml)
                            {
                                case "v1.0":
                                    tabfe.DataDocumento = Fes10Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                    tabfe.NumeroDocumento = Fes10Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                    tabfe.TipoDocumentoFE = Fes10Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.TipoDocumento.ToString();
                                    break;
                                case "v1.0.1":
                                    tabfe.DataDocumento = Fes101Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                    tabfe.NumeroDocumento = Fes101Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                    tabfe.TipoDocumentoFE = Fes101Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.TipoDocumento.ToString();
                                    break;
                                case "v1.0.2":
                                    tabfe.DataDocumento = Fes102Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                    tabfe.NumeroDocumento = Fes102Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                    tabfe.TipoDocumentoFE = Fes102Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.TipoDocumento.ToString();
                                    break;
                            }
                            break;
                    }
                    // Azienda
                    RicercaAziendaImport();
                    // A false result stops the whole import with break, not just this file. Files
                    // not yet processed stay in the folder, and the code after the loop still
                    // runs.
                    if (!RicercaAziendaImport())
                    {
                        MessageBox.Show("Azienda non trovata " + AziendaImport, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                        break;
                    }
                    // IdAzienda is taken from AziendaCorrente after the lookup and cast to short.
                    tabfe.IdAzienda = (short)AziendaCorrente.Id;
                    // Clifor                        
                    RicercaCliforImport();
                    // CliforFE is read right after RicercaCliforImport. A null value ends the
                    // whole import in the same way as a missing company.
                    if (CliforFE == null)
                    {
                        MessageBox.Show("Cliente/Fornitore non trovata " + CliforImport, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                        break;
                    }
                    tabfe.IdAnagrafica = CliforFE.IdAnagrafica;
                    // The counterpart's RagionprineVane is stored on the record and later used in
                    // the duplicate prompt and the ElencoMovimenti line.
                    tabfe.RagionprineVane = CliforFE.DatiAnagrafici.RagionprineVane;
                    // Nome del file con dati qta
                    string nomefilexml = string.Empty;
                    string percorsoPdf = string.Empty;
                    // FormazioneNomeFile supplies the archive name without extension. The archive
                    // path joins FormazioneDirectory, that name and '.xml', and NomeFile stores
                    // the bare name.
                    FormazioneNomeFile(out nomefilexml, out percorsoPdf);
                    // Spostamento del file con nome completo xml
                    string percorsoDestinoNormale = FormazioneDirectory() + "\\" + nomefilexml + ".xml";
                    tabfe.NomeFile = nomefilexml;

                    // && binds tighter than ||, so this reads (swImportInvio && Provenienza ==
                    // "A") || swConservazione. For example, a purchase import without sending and
                    // without conservation keeps "NO".
                    tabfe.StatoConsegna = "NO";
                    if (swImportInvio && tabfe.Provenienza == "A" || swConservazione)
                        tabfe.StatoConsegna = "SI";

                    // Controllo se il documento esiste già
                    // Solo per i documenti emessi
                    if (tabfe.Provenienza == "M" || tabfe.Provenienza == "V")
                    {
                        // For sales records, a stored document with the same company, date,
                        // number, year and FE type counts as a duplicate. 'No' is the default
                        // button: it deletes the source file and the working xml and skips this
                        // file. 'Yes' passes the found record and tabfe to CopiaProprieta and
                        // carries on with the save.
                        var ctrDocumento = provider.ctrDocumento(tabfe.IdAzienda, tabfe.DataDocumento, tabfe.NumeroDocumento, tabfe.Esercizio, tabfe.TipoDocumentoFE);
                        if (ctrDocumento != null)
                        {
                            if (MessageBox.Show("Documento già esistente. Continuo? " + Environment.NewLine + tabfe.DataDocumento.ToShortDateString()
                                + " - " + tabfe.NumeroDocumento + " - " + CliforFE.DatiAnagrafici.RagionprineVane, InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo,
                                MessageBoxImage.Stop, MessageBoxResult.No) == MessageBoxResult.No)
                            {
                                File.Delete(sl);
                                if (File.Exists(percorsoOrigine))
                                    File.Delete(percorsoOrigine);
                                continue;
                            }
                            else
                            {
                                Libreria.GestioneDB.CopiaProprieta<Tabellafe, Tabellafe>(ctrDocumento, tabfe);
                            }
                        }
                    }
                    // Solo per i documenti ricevuti
                    if (tabfe.Provenienza == "A")
                    {
                        // For purchase records, the duplicate key is company, supplier, date and
                        // number, without year or FE type. The Yes/No handling is the same as for
                        // sales.
                        var ctrDocRicevuto = provider.ctrDocumentoAcquisto(tabfe.IdAzienda, tabfe.IdAnagrafica, tabfe.DataDocumento, tabfe.NumeroDocumento);
                        if (ctrDocRicevuto != null)
                        {
                            if (MessageBox.Show("Documento già esistente. Continuo? " + Environment.NewLine + tabfe.DataDocumento.ToShortDateString()
                                + " - " + tabfe.NumeroDocumento + " - " + CliforFE.DatiAnagrafici.RagionprineVane, InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo,
                                MessageBoxImage.Stop, MessageBoxResult.No) == MessageBoxResult.No)
                            {
                                File.Delete(sl);
                                if (File.Exists(percorsoOrigine))
                                    File.Delete(percorsoOrigine);
                                continue;
                            }
                            else
                            {
                                Libreria.GestioneDB.CopiaProprieta<Tabellafe, Tabellafe>(ctrDocRicevuto, tabfe);
                            }
                        }
                        // swAllegato is set only when the first Allegati entry has a non-null
                        // Attachment. Later entries are not checked, and only purchase records get
                        // this flag.
                        switch (FormatoXml)
                        {
                            case "ORD":
                                switch (VersioneXml)
                                {
                                    case "v1.2":
                                        if (Fe12Import.FatturaElettronicaBody[0].Allegati != null)
                                            if (Fe12Import.FatturaElettronicaBody[0].Allegati[0].Attachment != null)
                                                tabfe.swAllegato = true;
                                        break;
                                    case "v1.2.1":
                                        if (Fe121Import.FatturaElettronicaBody[0].Allegati != null)
                                            if (Fe121Import.FatturaElettronicaBody[0].Allegati[0].Attachment != null)
                                                tabfe.swAllegato = true;
                                        break;
                                    case "v1.2.2":
                                        if (Fe122Import.FatturaElettronicaBody[0].Allegati != null)
                                            if (Fe122Import.FatturaElettronicaBody[0].Allegati[0].Attachment != null)
                                                tabfe.swAllegato = true;
                                        break;
                                    case "v1.2.3":
                                        if (Fe123Import.FatturaElettronicaBody[0].Allegati != null)
                                            if (Fe123Import.FatturaElettronicaBody[0].Allegati[0].Attachment != null)
                                                tabfe.swAllegato = true;
                                        break;
                                }
                                break;
                            case "SEM":
                                switch (VersioneXml)
                                {
                                    case "v1.0":
                                        if (Fes10Import.FatturaElettronicaBody[0].Allegati != null)
                                            if (Fes10Import.FatturaElettronicaBody[0].Allegati[0].Attachment != null)
                                                tabfe.swAllegato = true;
                                        break;
                                    case "v1.0.1":
                                        if (Fes101Import.FatturaElettronicaBody[0].Allegati != null)
                                            if (Fes101Import.FatturaElettronicaBody[0].Allegati[0].Attachment != null)
                                                tabfe.swAllegato = true;
                                        break;
                                    case "v1.0.2":
                                        if (Fes102Import.FatturaElettronicaBody[0].Allegati != null)
                                            if (Fes102Import.FatturaElettronicaBody[0].Allegati[0].Attachment != null)
                                                tabfe.swAllegato = true;
                                        break;


                                }
                                break;
                        }
                        // Assegno per documento ricevuto, la data di creazione del record come data di ricezione
                        if (FunzioniNumeriche.IsNullOrZero(tabfe.DataOraRicezione))
                            tabfe.DataOraRicezione = tabfe.DataOraCreazione;
                    }

                    // Allineamento dell'anno in base a quanto presente nel file XML
                    if (FEAnno.Esercizio != tabfe.DataDocumento.Year)
                        FEAnno = ListaFEAnno.FirstOrDefault(x => x.IdFE == FE.Id && x.Esercizio == tabfe.DataDocumento.Year);

                    // Controllo se ho raggiunto il massimo di documenti per anno
                    if (!ControlloNumeroDocumenti())
                        break;

                    // Determino il tipoDocumento in base al file xml 
                    tabfe.TipoDocumento = TipoDocumentoXML(percorsoOrigine);
                    // The record is marked as sent, with the current time, before any send is
                    // tried. If the send fails, the record is deleted again at the end of the
                    // iteration.
                    if (swImportInvio)
                    {
                        tabfe.swInvio = true;
                        tabfe.DataOraInvio = DateTime.Now;
                    }
                    // Ckeck se il documento è valido
                    if (swInvioTest || FEAnno.swSoloXml == true)
                    {
                        // Schema validation runs only for test sends or when the year is set to
                        // xml only, and only for ORD. SEM documents are not validated here. Errors
                        // that mention 'signature' in any case are ignored, and the others are
                        // shown by VisualizzaValidazione before the loop carries on to the save.
                        if (FormatoXml == "ORD")
                        {
                            switch (VersioneXml)
                            {
                                case "v1.2":
                                    ValidatoreXML.Valida(percorsoOrigine, XSD12Setting);
                                    if (!ValidatoreXML.IsValid)
                                    {
                                        if (!Libreria.ValidatoreXML.ErroriXML.ToString().ToLower().Contains("signature"))
                                        {
                                            VisualizzaValidazione(tabfe);
                                        }
                                    }
                                    break;
                                case "v1.2.1":
                                    ValidatoreXML.Valida(percorsoOrigine, XSD121Setting);
                                    if (!ValidatoreXML.IsValid)
                                    {
                                        if (!Libreria.ValidatoreXML.ErroriXML.ToString().ToLower().Contains("signature"))
                                        {
                                            VisualizzaValidazione(tabfe);
                                        }
                                    }
                                    break;
                                case "v1.2.2":
                                    ValidatoreXML.Valida(percorsoOrigine, XSD122Setting);
                                    if (!ValidatoreXML.IsValid)
                                    {
                                        if (!Libreria.ValidatoreXML.ErroriXML.ToString().ToLower().Contains("signature"))
                                        {
                                            VisualizzaValidazione(tabfe);
                                        }
                                    }
                                    break;
                                case "v1.2.3":
                                    ValidatoreXML.Valida(percorsoOrigine, XSD123Setting);
                                    if (!ValidatoreXML.IsValid)
                                    {
                                        if (!Libreria.ValidatoreXML.ErroriXML.ToString().ToLower().Contains("signature"))
                                        {
                                            VisualizzaValidazione(tabfe);
                                        }
                                    }
                                    break;

                            }
                        }
                    }

                    // The record is saved before the counters and the archive copy. Bridator Id is used
                    // afterwards by CreaAllegato and by the rollback in CancellaDocumento.
                    provider.AggiornaTabellaFE(tabfe);

                    // Aglonamento dei contatori
                    Contatori.Disponibili--;
                    // Both counters drop by one for each saved document, and this happens before
                    // any send is tried.
                    Contatori.DisponibiliZENRELOR--;

                    // Copia nella cartella provenienti elenco
                    File.Copy(percorsoOrigine, percorsoDestinoNormale, true);

                    // Se exist il file pdf lo allego
                    CreaAllegato("FE", tabfe.Id, VersioneXml, percorsoDestinoNormale);

                    // swRicevuta starts true and becomes false only when a send fails. It decides
                    // between deleting the source files and rolling back the archive copy and the
                    // record.
                    bool swRicevuta = true;

                    // Azione di invio del file Xml
                    if (swImportInvio && tabfe.Provenienza == "M" && !swInvioTest)
                    {
                        // Only ORD documents are sent from this branch. A SEM sales document with
                        // sending on is saved and archived without being sent, and swRicevuta
                        // stays true.
                        switch (FormatoXml)
                        {
                            case "ORD":
                                switch (VersioneXml)
                                {
                                    case "v1.2":
                                        // Per EasyInvoice imposto i dati del trasmittente
                                        if (FEAnno.Portale == "EI")
                                        {
                                            // For portal code 'EI', the transmitter country and
                                            // code are overwritten with fixed values and the
                                            // transmitter contacts are removed, before the other
                                            // adjustments.
                                            Fe12Import.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente.IdPaese = "IT";
                                            Fe12Import.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente.IdCodice = "02333970016";
                                            Fe12Import.FatturaElettronicaHeader.DatiTrasmissione.ContattiTrasmittente = null;
                                        }

                                        // CtrServizi returns the model to use from here on, so it
                                        // is reassigned. ImpostaTerzoIntermediario is applied in
                                        // the same way unless SoggettoEmittente is 'CC'.
                                        Fe12Import = CtrServizi(Fe12Import);

                                        if (Fe12Import.FatturaElettronicaHeader.SoggettoEmittente != "CC")
                                            Fe12Import = ImpostaTerzoIntermediario(Fe12Import);

                                        // Without conservation, the adjusted model is sent by
                                        // InvioFile, and its bool result becomes swRicevuta. With
                                        // conservation, the file on disk (fifile.FullName) is
                                        // uploaded instead, so the header changes made just above
                                        // are not part of what is sent.
                                        if (!swConservazione)
                                        {
                                            swRicevuta = InvioFile(Fe12Import, tabfe);
                                        }
                                        else
                                        {
                                            InvioDocumento idoc = InvioDocumentoAcquisto(FEAnno.Portale, fifile.FullName, FEAnno.Username, FEAnno.PasswordSito, FEAnno.CodiceAzienda,
                                            AziendaCorrente.DatiAnagrafici.PartitaIva, swInvioTest, TipoFatture, swConservazione);
                                            // When the upload is accepted (0 or -21), the returned
                                            // id becomes DocumentGuid and the record is saved
                                            // again so the id is stored.
                                            if (idoc.CodiceErrore == 0 || idoc.CodiceErrore == -21)
                                            {
                                                fe = idoc.IdInvio;
                                                tabfe.DocumentGuid = fe;
                                                provider.AggiornaTabellaFE(tabfe);
                                            }
                                            else
                                            {
                                                // A rejected upload shows the portal message in a
                                                // modal dialog and sets swRicevuta to false, which
                                                // makes the end of the iteration undo the save.
                                                Resoconto = "Errori riscontrati " + Environment.NewLine + Environment.NewLine;
                                                Resoconto += idoc.MessaggioErrore + Environment.NewLine + Environment.NewLine;
                                                Resoconto += "Documento non inviato" + Environment.NewLine;
                                                WPFInvioRicezione wpf = new WPFInvioRicezione(this);
                                                wpf.ShowDialog();
                                                swRicevuta = false;
                                            }
                                        }
                                        break;
                                    // The v1.2.1 model goes through the same steps as v1.2: portal
                                    // header fix, service check, intermediary setting, then
                                    // InvioFile or the conservation upload.
                                    case "v1.2.1":
                                        // Per EasyInvoice imposto i dati del trasmittente
                                        if (FEAnno.Portale == "EI")
                                        {
                                            Fe121Import.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente.IdPaese = "IT";
                                            Fe121Import.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente.IdCodice = "02333970016";
                                            Fe121Import.FatturaElettronicaHeader.DatiTrasmissione.ContattiTrasmittente = null;
                                        }

                                        Fe121Import = CtrServizi(Fe121Import);

                                        if (Fe121Import.FatturaElettronicaHeader.SoggettoEmittente != "CC")
                                            Fe121Import = ImpostaTerzoIntermediario(Fe121Import);

                                        if (!swConservazione)
                                        {
                                            swRicevuta = InvioFile(Fe121Import, tabfe);
                                        }
                                        else
                                        {
                                            InvioDocumento idoc = InvioDocumentoAcquisto(FEAnno.Portale, fifile.FullName, FEAnno.Username, FEAnno.PasswordSito, FEAnno.CodiceAzienda,
                                            AziendaCorrente.DatiAnagrafici.PartitaIva, swInvioTest, TipoFatture, swConservazione);
                                            if (idoc.CodiceErrore == 0 || idoc.CodiceErrore == -21)
                                            {
                                                fe = idoc.IdInvio;
                                                tabfe.DocumentGuid = fe;
                                                provider.AggiornaTabellaFE(tabfe);
                                            }
                                            else
                                            {
                                                Resoconto = "Errori riscontrati " + Environment.NewLine + Environment.NewLine;
                                                Resoconto += idoc.MessaggioErrore + Environment.NewLine + Environment.NewLine;
                                                Resoconto += "Documento non inviato" + Environment.NewLine;
                                                WPFInvioRicezione wpf = new WPFInvioRicezione(this);
                                                wpf.ShowDialog();
                                                swRicevuta = false;
                                            }
                                        }
                                        break;
                                    // The v1.2.2 model goes through the same steps as v1.2.
                                    case "v1.2.2":
                                        // Per EasyInvoice imposto i dati del trasmittente
                                        if (FEAnno.Portale == "EI")
                                        {
                                            Fe122Import.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente.IdPaese = "IT";
                                            Fe122Import.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente.IdCodice = "02333970016";
                                            Fe122Import.FatturaElettronicaHeader.DatiTrasmissione.ContattiTrasmittente = null;
                                        }

                                        Fe122Import = CtrServizi(Fe122Import);

                                        if (Fe122Import.FatturaElettronicaHeader.SoggettoEmittente != "CC")
                                            Fe122Import = ImpostaTerzoIntermediario(Fe122Import);

                                        if (!swConservazione)
                                        {
                                            swRicevuta = InvioFile(Fe122Import, tabfe);
                                        }
                                        else
                                        {
                                            InvioDocumento idoc = InvioDocumentoAcquisto(FEAnno.Portale, fifile.FullName, FEAnno.Username, FEAnno.PasswordSito, FEAnno.CodiceAzienda,
                                            AziendaCorrente.DatiAnagrafici.PartitaIva, swInvioTest, TipoFatture, swConservazione);
                                            if (idoc.CodiceErrore == 0 || idoc.CodiceErrore == -21)
                                            {
                                                fe = idoc.IdInvio;
                                                tabfe.DocumentGuid = fe;
                                                provider.AggiornaTabellaFE(tabfe);
                                            }
                                            else
                                            {
                                                Resoconto = "Errori riscontrati " + Environment.NewLine + Environment.NewLine;
                                                Resoconto += idoc.MessaggioErrore + Environment.NewLine + Environment.NewLine;
                                                Resoconto += "Documento non inviato" + Environment.NewLine;
                                                WPFInvioRicezione wpf = new WPFInvioRicezione(this);
                                                wpf.ShowDialog();
                                                swRicevuta = false;
                                            }
                                        }
                                        break;
                                    // The v1.2.3 model goes through the same steps as v1.2.
                                    case "v1.2.3":
                                        // Per EasyInvoice imposto i dati del trasmittente
                                        if (FEAnno.Portale == "EI")
                                        {
                                            Fe123Import.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente.IdPaese = "IT";
                                            Fe123Import.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente.IdCodice = "02333970016";
                                            Fe123Import.FatturaElettronicaHeader.DatiTrasmissione.ContattiTrasmittente = null;
                                        }

                                        Fe123Import = CtrServizi(Fe123Import);

                                        if (Fe123Import.FatturaElettronicaHeader.SoggettoEmittente != "CC")
                                            Fe123Import = ImpostaTerzoIntermediario(Fe123Import);

                                        if (!swConservazione)
                                        {
                                            swRicevuta = InvioFile(Fe123Import, tabfe);
                                        }
                                        else
                                        {
                                            InvioDocumento idoc = InvioDocumentoAcquisto(FEAnno.Portale, fifile.FullName, FEAnno.Username, FEAnno.PasswordSito, FEAnno.CodiceAzienda,
                                            AziendaCorrente.DatiAnagrafici.PartitaIva, swInvioTest, TipoFatture, swConservazione);
                                            if (idoc.CodiceErrore == 0 || idoc.CodiceErrore == -21)
                                            {
                                                fe = idoc.IdInvio;
                                                tabfe.DocumentGuid = fe;
                                                provider.AggiornaTabellaFE(tabfe);
                                            }
                                            else
                                            {
                                                Resoconto = "Errori riscontrati " + Environment.NewLine + Environment.NewLine;
                                                Resoconto += idoc.MessaggioErrore + Environment.NewLine + Environment.NewLine;
                                                Resoconto += "Documento non inviato" + Environment.NewLine;
                                                WPFInvioRicezione wpf = new WPFInvioRicezione(this);
                                                wpf.ShowDialog();
                                                swRicevuta = false;
                                            }
                                        }
                                        break;
                                }
                                break;
                        }
                    }
                    // Plain .xml purchase documents are uploaded here, after the save. A purchase
                    // .p7m was already uploaded before it was parsed, so the extension test keeps
                    // it from being sent twice.
                    if (swImportInvio && tabfe.Provenienza == "A" && fifile.Extension.ToLower() == ".xml" && !swInvioTest)
                    {
                        InvioDocumento idoc = InvioDocumentoAcquisto(FEAnno.Portale, fifile.FullName, FEAnno.Username, FEAnno.PasswordSito, FEAnno.CodiceAzienda,
                                            AziendaCorrente.DatiAnagrafici.PartitaIva, swInvioTest, TipoFatture, swConservazione);
                        if (idoc.CodiceErrore == 0 || idoc.CodiceErrore == -21)
                        {
                            // On acceptance the guid is stored and the record saved again. Unless
                            // Debug is set, AcquistoScaricato is then called with that guid and
                            // "1".
                            fe = idoc.IdInvio;
                            tabfe.DocumentGuid = fe;
                            provider.AggiornaTabellaFE(tabfe);
                            if (!Debug)
                                AcquistoScaricato(FEAnno.Portale, FEAnno.Username, FEAnno.PasswordSito, FEAnno.CodiceAzienda, swInvioTest, tabfe.DocumentGuid, "1");
                        }
                        else
                        {
                            // A rejected upload shows the message and sets swRicevuta to false, so
                            // the archive copy and the record are removed below.
                            Resoconto = "Errori riscontrati " + Environment.NewLine + Environment.NewLine;
                            Resoconto += idoc.MessaggioErrore + Environment.NewLine + Environment.NewLine;
                            Resoconto += "Documento non inviato" + Environment.NewLine;
                            WPFInvioRicezione wpf = new WPFInvioRicezione(this);
                            wpf.ShowDialog();
                            swRicevuta = false;
                        }
                    }

                    // On success the document is logged and the source file and working xml are
                    // deleted. When a single file or zip was chosen, FileImport is also deleted,
                    // so a zip goes after its first document that succeeds.
                    if (swRicevuta)
                    {
                        ElencoMovimenti = ElencoMovimenti + "Azienda " + AziendaCorrente.DatiAnagrafici.RagionprineVane + " - Doc. del " + tabfe.DataDocumento.ToShortDateString() +
                            " - nr. " + tabfe.NumeroDocumento + " - di " + tabfe.RagionprineVane + Environment.NewLine;

                        File.Delete(sl);
                        if (File.Exists(percorsoOrigine))
                            File.Delete(percorsoOrigine);
                        if (!Directory.Exists(FileImport))
                            if (File.Exists(FileImport))
                                File.Delete(FileImport);
                    }
                    else
                    {
                        // On failure the archive copy is deleted and the record is removed by its
                        // Id. That is why the record had to be saved before the send.
                        File.Delete(percorsoDestinoNormale);
                        provider.CancellaDocumento(tabfe.Id);
                    }
                }
                else
                {
                    // Parse errors are shown with a non-modal Show, so the loop goes on with the
                    // next file while the window stays open.
                    Resoconto = "Errori riscontrato sul file " + nomefilexml + Environment.NewLine + Environment.NewLine;
                    Resoconto += ErroreImport + Environment.NewLine + Environment.NewLine;
                    WPFInvioRicezione wpf = new WPFInvioRicezione(this);
                    wpf.Show();
                }
            }

            // Ricevute
            if (swImportInvio && TipoFatture == "V")
                if (!InfoGlobali.ModalitaDebug || (InfoGlobali.ModalitaDebug && swInvioTest))
                    ScaricoRicevute();

            // A zip input is deleted even if no document succeeded. File.Delete does not throw
            // when the zip was already removed inside the loop.
            if (!Directory.Exists(FileImport))
                if (fi.Extension.ToLower() == ".zip")
                    File.Delete(FileImport);

            // ControlloNumeroDocumenti5 runs once after the loop, whatever the outcome of each
            // file.
            ControlloNumeroDocumenti5();

            ElencoMovimenti = ElencoMovimenti + "Fine importazione " + Environment.NewLine;
            // Puts back the cursor saved at the start, so the wait cursor stays in place while
            // receipts are downloaded.
            Mouse.OverrideCursor = cursor;
        }
        #endregion
    }
}
