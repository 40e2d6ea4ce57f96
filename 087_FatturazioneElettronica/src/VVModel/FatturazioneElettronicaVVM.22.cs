/*
 * Opens stored electronic invoices and the files that go with them. It can render an invoice or a
 * receipt as HTML, open the raw XML, extract embedded attachments to the temp folder, delete
 * records and link records to portal document ids. Most entry points take a record id, resolve it
 * with RicercaEsistenzaDocumento and build the XML path with CreaPercorsoXML. Attachments are
 * handled in two steps: ScaricaAttach deserializes the invoice and fills ElencoAttach, then
 * VisualizzaAttach, called directly or from the WPFAttach window, reads the same import object and
 * VersioneXml that ScaricaAttach listed. Deletion and guid linking take the yearly settings from
 * ListaFEAnno and may call the portal before touching the local database.
 */
using System;
using System.Collections.ObjectModel;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Xml.Serialization;
using FatturazioneElettronica.ClasseFE12;
using FatturazioneElettronica.ClasseFE121;
using FatturazioneElettronica.ClasseFE122;
using FatturazioneElettronica.ClasseFE123;
using FatturazioneElettronica.ClasseFES10;
using FatturazioneElettronica.ClasseFES101;
using FatturazioneElettronica.ClasseFES102;
using FatturazioneElettronica.DataAccess;
using FatturazioneElettronica.Model;
using GestioneAnagrafica;
using Libreria;
using System.Windows;
using LibreriaWS.WSAttivazioni;
using Varie = Libreria.Varie;

namespace FatturazioneElettronica.VVModel
{
    public partial class FatturazioneElettronicaVVM : ZENRELORModel
    {
        #region Metodi

        /// <summary>
        /// Shows a stored invoice as an HTML page built from bridator XML file.
        /// </summary>
        public void VisualizzaDocumento(int? idtabellafe)
        {
            // When the record is not found the method returns early, so nothing is cleared or
            // written.
            Tabellafe tabFe = RicercaEsistenzaDocumento(idtabellafe);
            if (tabFe == null)
                return;

            // Both names are reset before CreaHtml runs, so values left by a previously shown
            // document are not kept.
            NomeFileHtml = string.Empty;
            NomeFileXML = string.Empty;
            // nomefile is used twice: as the target of the rewrite below and as the input of
            // CreaHtml.
            string nomefile = CreaPercorsoXML(tabFe);
            // A stored reception date is written into the first body of the version-specific
            // import object, and the XML file is rewritten so the rendered page shows it. With a
            // null or zero date, or a Versione that matches no case, the file is rendered as it
            // is.
            if (FunzioniNumeriche.IsNullOrZero(tabFe.DataOraRicezione) == false)
                switch (tabFe.Versione)
                {
                    case "v1.2":
                        // Only body [0] receives the date, so an invoice with several bodies
                        // carries it on the first one only.
                        Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DataRicezione = tabFe.DataOraRicezione.Value;
                        // XmlSerializer emits the optional element only when the Specified flag is
                        // set; without it the date would be left out of the output.
                        Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DataRicezioneSpecified = true;
                        // The serializer is built for the runtime type of the import object, so
                        // each version writes its own schema.
                        XmlSerializer SerializerFe12 = new XmlSerializer(Fe12Import.GetType());
                        // With append set to false the writer truncates and overwrites the
                        // existing file instead of adding to it.
                        StreamWriter objStreamwritefe12 = new StreamWriter(nomefile, false);
                        SerializerFe12.Serialize(objStreamwritefe12, Fe12Import);
                        // Close flushes the writer; CreaHtml reads this file afterwards, so it
                        // must be closed first.
                        objStreamwritefe12.Close();
                        break;
                    case "v1.2.1":
                        Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DataRicezione = tabFe.DataOraRicezione.Value;
                        Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DataRicezioneSpecified = true;
                        XmlSerializer SerializerFe121 = new XmlSerializer(Fe121Import.GetType());
                        StreamWriter objStreamwritefe121 = new StreamWriter(nomefile, false);
                        SerializerFe121.Serialize(objStreamwritefe121, Fe121Import);
                        objStreamwritefe121.Close();
                        break;
                    case "v1.2.2":
                        Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DataRicezione = tabFe.DataOraRicezione.Value;
                        Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DataRicezioneSpecified = true;
                        XmlSerializer SerializerFe122 = new XmlSerializer(Fe122Import.GetType());
                        StreamWriter objStreamwritefe122 = new StreamWriter(nomefile, false);
                        SerializerFe122.Serialize(objStreamwritefe122, Fe122Import);
                        objStreamwritefe122.Close();
                        break;
                    case "v1.2.3":
                        Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DataRicezione = tabFe.DataOraRicezione.Value;
                        Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DataRicezioneSpecified = true;
                        XmlSerializer SerializerFe123 = new XmlSerializer(Fe123Import.GetType());
                        StreamWriter objStreamwritefe123 = new StreamWriter(nomefile, false);
                        SerializerFe123.Serialize(objStreamwritefe123, Fe123Import);
                        objStreamwritefe123.Close();
                        break;
                    // The v1.0 cases repeat the same steps on the Fes import objects.
                    case "v1.0":
                        Fes10Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DataRicezione = tabFe.DataOraRicezione.Value;
                        Fes10Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DataRicezioneSpecified = true;
                        XmlSerializer SerializerFes10 = new XmlSerializer(Fes10Import.GetType());
                        StreamWriter objStreamwritefes10 = new StreamWriter(nomefile, false);
                        SerializerFes10.Serialize(objStreamwritefes10, Fes10Import);
                        objStreamwritefes10.Close();
                        break;
                    case "v1.0.1":
                        Fes101Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DataRicezione = tabFe.DataOraRicezione.Value;
                        Fes101Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DataRicezioneSpecified = true;
                        XmlSerializer SerializerFes101 = new XmlSerializer(Fes101Import.GetType());
                        StreamWriter objStreamwritefes101 = new StreamWriter(nomefile, false);
                        SerializerFes101.Serialize(objStreamwritefes101, Fes101Import);
                        objStreamwritefes101.Close();
                        break;
                    case "v1.0.2":
                        Fes102Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DataRicezione = tabFe.DataOraRicezione.Value;
                        Fes102Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DataRicezioneSpecified = true;
                        XmlSerializer SerializerFes102 = new XmlSerializer(Fes102Import.GetType());
                        StreamWriter objStreamwritefes102 = new StreamWriter(nomefile, false);
                        SerializerFes102.Serialize(objStreamwritefes102, Fes102Import);
                        objStreamwritefes102.Close();
                        break;
                }

            //lo visualizzo attraverso il file html
            var htmlFile = CreaHtml(nomefile, "FE");
            // The HTML is passed together with the record; VisualizzaRicevuta passes null here
            // instead.
            VisualizzazioneDocumento(htmlFile, tabFe);
        }

        /// <summary>
        /// Same lookup and HTML generation as VisualizzaDocumento, but it neither rewrites the
        /// reception date nor displays anything. It returns the HTML path, or null when the record
        /// is not found.
        /// </summary>
        public string VisualizzaDocumentoEsterno(int? idtabellafe)
        {
            Tabellafe tabFe = RicercaEsistenzaDocumento(idtabellafe);
            if (tabFe == null)
                return null;

            NomeFileHtml = string.Empty;
            NomeFileXML = string.Empty;
            string nomefile = CreaPercorsoXML(tabFe);

            var htmlFile = CreaHtml(nomefile, "FE");
            return htmlFile;
        }

        /// <summary>
        /// Opens the raw XML file with bridator associated program.
        /// </summary>
        public void VisualizzaFile(int? idtabellafe)
        {
            Tabellafe tabFe = RicercaEsistenzaDocumento(idtabellafe);
            if (tabFe == null)
                return;

            string nomefile = CreaPercorsoXML(tabFe);
            // There is no HTML step and no reception-date rewrite here: the stored file is passed
            // on as it is.
            Varie.ProcessStart(nomefile);
        }

        /// <summary>
        /// Loads the invoice and lists bridator attachments. A single attachment opens directly, several
        /// open a chooser window.
        /// </summary>
        public void ScaricaAttach(int? idtabellafe)
        {
            Tabellafe tabFe = RicercaEsistenzaDocumento(idtabellafe);
            if (tabFe == null)
                return;

            // DocumentoTabFe is a new instance filled from tabFe through CopiaProprieta, not the
            // looked-up object itself.
            DocumentoTabFe = new Tabellafe(); //classe dove mi appoggio per visualizzare gli attach dopo
            GestioneDB.CopiaProprieta(tabFe, DocumentoTabFe);

            string nomefile = CreaPercorsoXML(tabFe);
            // The JSON stored for the record id is read and passed to DeserializeFE together with
            // the file path, version and document type. The switches on FormatoXml and VersioneXml
            // follow it.
            string s = provider.LeggiJson(tabFe.Id);
            DeserializeFE(nomefile, s, tabFe.Versione, tabFe.TipoDocumento);

            // First pass, guards only: it returns when the import object for the format and
            // version is null or body [0] has no Allegati. An unknown format or version passes
            // through and leaves the list empty.
            switch (FormatoXml)
            {
                case "ORD":
                    switch (VersioneXml)
                    {
                        case "v1.2":
                            // Only body [0] is checked, matching the listing built below.
                            if (Fe12Import == null || Fe12Import.FatturaElettronicaBody[0].Allegati == null)
                                return;
                            break;
                        case "v1.2.1":
                            if (Fe121Import == null || Fe121Import.FatturaElettronicaBody[0].Allegati == null)
                                return;
                            break;
                        case "v1.2.2":
                            if (Fe122Import == null || Fe122Import.FatturaElettronicaBody[0].Allegati == null)
                                return;
                            break;
                        case "v1.2.3":
                            if (Fe123Import == null || Fe123Import.FatturaElettronicaBody[0].Allegati == null)
                                return;
                            break;
                    }
                    break;
                case "SEM":
                    switch (VersioneXml)
                    {
                        case "v1.0":
                            if (Fes10Import == null || Fes10Import.FatturaElettronicaBody[0].Allegati == null)
                                return;
                            break;
                        case "v1.0.1":
                            if (Fes101Import == null || Fes101Import.FatturaElettronicaBody[0].Allegati == null)
                                return;
                            break;
                        case "v1.0.2":
                            if (Fes102Import == null || Fes102Import.FatturaElettronicaBody[0].Allegati == null)
                                return;
                            break;
                    }
                    break;
            }

            // The collection is replaced on each call, so entries from an earlier document are not
            // kept.
            ElencoAttach = new ObservableCollection<ElencoAttach>();
            // Second pass: one entry per attachment of body [0]. IdAttach stays empty and Data is
            // today's date, not a value taken from the invoice.
            switch (FormatoXml)
            {
                case "ORD":
                    switch (VersioneXml)
                    {
                        case "v1.2":
                            foreach (var item in Fe12Import.FatturaElettronicaBody[0].Allegati)
                            {
                                var att = new ElencoAttach
                                {
                                    IdDocumento = tabFe.DocumentGuid,
                                    IdAttach = string.Empty,
                                    Nome = item.NomeAttachment,
                                    Note = item.DescrizioneAttachment,
                                    Data = DateTime.Today.Date.ToShortDateString()
                                };
                                ElencoAttach.Add(att);
                            }
                            break;
                        case "v1.2.1":
                            foreach (var item in Fe121Import.FatturaElettronicaBody[0].Allegati)
                            {
                                var att = new ElencoAttach
                                {
                                    IdDocumento = tabFe.DocumentGuid,
                                    IdAttach = string.Empty,
                                    Nome = item.NomeAttachment,
                                    Note = item.DescrizioneAttachment,
                                    Data = DateTime.Today.Date.ToShortDateString()
                                };
                                ElencoAttach.Add(att);
                            }
                            break;
                        case "v1.2.2":
                            foreach (var item in Fe122Import.FatturaElettronicaBody[0].Allegati)
                            {
                                var att = new ElencoAttach
                                {
                                    IdDocumento = tabFe.DocumentGuid,
                                    IdAttach = string.Empty,
                                    Nome = item.NomeAttachment,
                                    Note = item.DescrizioneAttachment,
                                    Data = DateTime.Today.Date.ToShortDateString()
                                };
                                ElencoAttach.Add(att);
                            }
                            break;
                        case "v1.2.3":
                            foreach (var item in Fe123Import.FatturaElettronicaBody[0].Allegati)
                            {
                                var att = new ElencoAttach
                                {
                                    IdDocumento = tabFe.DocumentGuid,
                                    IdAttach = string.Empty,
                                    Nome = item.NomeAttachment,
                                    Note = item.DescrizioneAttachment,
                                    Data = DateTime.Today.Date.ToShortDateString()
                                };
                                ElencoAttach.Add(att);
                            }
                            break;
                    }
                    break;
                case "SEM":
                    switch (VersioneXml)
                    {
                        case "v1.0":
                            foreach (var item in Fes10Import.FatturaElettronicaBody[0].Allegati)
                            {
                                var att = new ElencoAttach
                                {
                                    IdDocumento = tabFe.DocumentGuid,
                                    IdAttach = string.Empty,
                                    Nome = item.NomeAttachment,
                                    Note = item.DescrizioneAttachment,
                                    Data = DateTime.Today.Date.ToShortDateString()
                                };
                                ElencoAttach.Add(att);
                            }
                            break;
                        case "v1.0.1":
                            foreach (var item in Fes101Import.FatturaElettronicaBody[0].Allegati)
                            {
                                var att = new ElencoAttach
                                {
                                    IdDocumento = tabFe.DocumentGuid,
                                    IdAttach = string.Empty,
                                    Nome = item.NomeAttachment,
                                    Note = item.DescrizioneAttachment,
                                    Data = DateTime.Today.Date.ToShortDateString()
                                };
                                ElencoAttach.Add(att);
                            }
                            break;
                        case "v1.0.2":
                            foreach (var item in Fes102Import.FatturaElettronicaBody[0].Allegati)
                            {
                                var att = new ElencoAttach
                                {
                                    IdDocumento = tabFe.DocumentGuid,
                                    IdAttach = string.Empty,
                                    Nome = item.NomeAttachment,
                                    Note = item.DescrizioneAttachment,
                                    Data = DateTime.Today.Date.ToShortDateString()
                                };
                                ElencoAttach.Add(att);
                            }
                            break;
                    }
                    break;
            }

            // The count is zero when the format or version matched no case, or when Allegati
            // exists but is empty.
            if (ElencoAttach == null || ElencoAttach.Count() == 0)
                return;

            // A single attachment is opened straight away. With two or more, the modal WPFAttach
            // window receives this view model and the user picks from ElencoAttach.
            if (ElencoAttach.Count() == 1)
            {
                var attach = ElencoAttach.FirstOrDefault();
                VisualizzaAttach(attach);
            }
            else
            {
                WPFAttach w = new WPFAttach(this);
                w.ShowDialog();
            }
        }

        /// <summary>
        /// Extracts one attachment to the temp folder and opens it. The attachment is looked up
        /// again in the import object chosen by VersioneXml alone, so that object and VersioneXml
        /// must still belong to the document that ScaricaAttach listed.
        /// </summary>
        internal void VisualizzaAttach(ElencoAttach attach)
        {
            string sNome = string.Empty;
            string sCompressione = string.Empty;
            string sFormato = string.Empty;
            string docpath = string.Empty;
            string pathdoczip = docpath;
            byte[] pdfByte = null;
            bool swunzip = false;

            switch (VersioneXml)
            {
                case "v1.2":
                    // Matching uses Contains on the chosen name: the first attachment whose name
                    // occurs inside attach.Nome wins. For example, a stored "fattura" listed first
                    // would match a chosen "fattura.pdf".
                    var allegato12 = Fe12Import.FatturaElettronicaBody[0].Allegati.FirstOrDefault(x => attach.Nome.Contains(x.NomeAttachment));
                    if (allegato12 != null)
                    {
                        sNome = allegato12.NomeAttachment;
                        sCompressione = allegato12.AlgoritmoCompressione;
                        sFormato = allegato12.FormatoAttachment;
                        pdfByte = allegato12.Attachment;
                    }
                    break;
                case "v1.2.1":
                    var allegato121 = Fe121Import.FatturaElettronicaBody[0].Allegati.FirstOrDefault(x => attach.Nome.Contains(x.NomeAttachment));
                    if (allegato121 != null)
                    {
                        sNome = allegato121.NomeAttachment;
                        sCompressione = allegato121.AlgoritmoCompressione;
                        sFormato = allegato121.FormatoAttachment;
                        pdfByte = allegato121.Attachment;
                    }
                    break;
                case "v1.2.2":
                    var allegato122 = Fe122Import.FatturaElettronicaBody[0].Allegati.FirstOrDefault(x => attach.Nome.Contains(x.NomeAttachment));
                    if (allegato122 != null)
                    {
                        sNome = allegato122.NomeAttachment;
                        sCompressione = allegato122.AlgoritmoCompressione;
                        sFormato = allegato122.FormatoAttachment;
                        pdfByte = allegato122.Attachment;
                    }
                    break;
                case "v1.2.3":
                    var allegato123 = Fe123Import.FatturaElettronicaBody[0].Allegati.FirstOrDefault(x => attach.Nome.Contains(x.NomeAttachment));
                    if (allegato123 != null)
                    {
                        sNome = allegato123.NomeAttachment;
                        sCompressione = allegato123.AlgoritmoCompressione;
                        sFormato = allegato123.FormatoAttachment;
                        pdfByte = allegato123.Attachment;
                    }
                    break;
                case "v1.0":
                    var allegatoFes10 = Fes10Import.FatturaElettronicaBody[0].Allegati.FirstOrDefault(x => attach.Nome.Contains(x.NomeAttachment));
                    if (allegatoFes10 != null)
                    {
                        sNome = allegatoFes10.NomeAttachment;
                        sCompressione = allegatoFes10.AlgoritmoCompressione;
                        sFormato = allegatoFes10.FormatoAttachment;
                        pdfByte = allegatoFes10.Attachment;
                    }
                    break;
                case "v1.0.1":
                    var allegatoFes101 = Fes101Import.FatturaElettronicaBody[0].Allegati.First(x => attach.Nome.Contains(x.NomeAttachment));
                    if (allegatoFes101 != null)
                    {
                        sNome = allegatoFes101.NomeAttachment;
                        sCompressione = allegatoFes101.AlgoritmoCompressione;
                        sFormato = allegatoFes101.FormatoAttachment;
                        pdfByte = allegatoFes101.Attachment;
                    }
                    break;
                case "v1.0.2":
                    var allegatoFes102 = Fes102Import.FatturaElettronicaBody[0].Allegati.First(x => attach.Nome.Contains(x.NomeAttachment));
                    if (allegatoFes102 != null)
                    {
                        sNome = allegatoFes102.NomeAttachment;
                        sCompressione = allegatoFes102.AlgoritmoCompressione;
                        sFormato = allegatoFes102.FormatoAttachment;
                        pdfByte = allegatoFes102.Attachment;
                    }
                    break;
            }

            // With no match sNome stays empty, and nothing is written or opened.
            if (string.IsNullOrEmpty(sNome) == false)
            {
                // GetFileName drops any folder part of the stored name, so the target is placed
                // directly in the temp folder.
                docpath = Path.GetTempPath() + Path.GetFileName(sNome);
                // The format is appended as an extension only when the path does not already
                // contain it, compared case-insensitively. For example, name "doc" with format
                // "pdf" gives "...\doc.PDF", while "doc.pdf" is left as it is.
                if (string.IsNullOrEmpty(sFormato) == false && docpath.ToUpper().Contains("." + sFormato.ToUpper()) == false)
                    docpath = docpath + "." + sFormato.ToUpper();
                // A ZIP payload is written under a .ZIP name and unpacked afterwards; any other
                // payload is written straight to docpath.
                if (sCompressione != null && sCompressione.ToUpper() == "ZIP")
                {
                    // Replace works on the whole upper-cased path and replaces every occurrence of
                    // the format text. For example, "...\DOC.PDF" becomes "...\DOC.ZIP".
                    pathdoczip = docpath.ToUpper().Replace(sFormato.ToUpper(), "ZIP");
                    swunzip = true;
                }
                else
                    pathdoczip = docpath;

                // Both paths must resolve to files directly inside the temp folder. A name with
                // ".." segments, or a replacement that changes a folder name, fails this check and
                // the method returns without writing anything.
                if (StaInCartellaTemp(docpath) == false || StaInCartellaTemp(pathdoczip) == false)
                    return;

                // The old file is removed first because FileMode.CreateNew throws when the file
                // already exists.
                if (File.Exists(pathdoczip))
                    File.Delete(pathdoczip);

                var stream = new FileStream(pathdoczip, FileMode.CreateNew);
                var binaryWriter = new BinaryWriter(stream);
                // The raw attachment bytes are written exactly as they are held in the import
                // object.
                binaryWriter.Write(pdfByte, 0, pdfByte.Length);
                binaryWriter.Close();
                // The archive is unpacked into the temp folder. Opening the result then depends on
                // the archive containing a file with docpath's name.
                if (swunzip && File.Exists(pathdoczip))
                {
                    var flag = Zip.UnZipFiles(pathdoczip, Path.GetTempPath(), "", false);
                    if (flag == false) //il file potrebbe non essere compresso
                        pathdoczip = docpath.ToUpper().Replace("ZIP", sFormato.ToUpper());
                }
                // The file is opened only if it exists at docpath, so a ZIP whose content has a
                // different name leaves nothing opened.
                if (File.Exists(docpath))
                    Varie.ProcessStart(docpath);
            }
        }

        /// <summary>
        /// Compares full paths: the temp folder, with trailing separators trimmed, against the
        /// parent folder of the candidate, ordinal and case-insensitive. For example, temp
        /// "C:\Temp\" becomes "C:\Temp". "C:\Temp\a.pdf" yields "C:\Temp" and passes, while
        /// "C:\Temp\sub\a.pdf" yields "C:\Temp\sub" and fails.
        /// </summary>
        private static bool StaInCartellaTemp(string percorso)
        {
            string cartellaTemp = Path.GetFullPath(Path.GetTempPath()).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar);
            string cartellaFile = Path.GetDirectoryName(Path.GetFullPath(percorso));
            return string.Equals(cartellaFile, cartellaTemp, StringComparison.OrdinalIgnoreCase);
        }

        /// <summary>
        /// Takes the record from the already loaded ListaTabellaFE instead of looking it up again.
        /// First throws when the id is not in the list, and .Value throws on a null id. The
        /// receipts for that id are then loaded into ElencoRicevute and shown in a modal window
        /// bound to this view model.
        /// </summary>
        public void ListaRicevute(int? idtabellafe)
        {
            DocumentoTabFe = ListaTabellaFE.First(x => x.Id == idtabellafe);             //classe dove mi appoggio per scaricare la xml

            ElencoRicevute = provider.GetRicevute(idtabellafe.Value);

            WPFRicevute w = new WPFRicevute(this);
            w.ShowDialog();
        }

        /// <summary>
        /// Switches IdProvenienza between 0 and 99999999. A value of 0 changes only after the user
        /// confirms, 99999999 goes back to 0 without asking, and any other value is left as it is
        /// but still saved.
        /// </summary>
        public void NonRegistrare(int? idtabellafe)
        {
            Tabellafe tabFe = RicercaEsistenzaDocumento(idtabellafe);
            if (tabFe.IdProvenienza == 0)
            {
                if (MessageBox.Show("Conferma la non registrazione in Prima nota?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                    return;
                tabFe.IdProvenienza = 99999999;
            }
            else
                if (tabFe.IdProvenienza == 99999999)
                    tabFe.IdProvenienza = 0;
            provider.AggiornaTabellaFE(tabFe);
        }

        internal void VisualizzaRicevuta(Tabellafericevute tabric)
        {
            // The path is built from the receipt record, not from the invoice.
            string nomefile = CreaPercorsoRicevuteXML(tabric);

            NomeFileHtml = string.Empty;
            NomeFileXML = string.Empty;
            // Only message types MC, MT, NS and RC are rendered to HTML, with the type passed to
            // CreaHtml; any other type opens the raw file. Null is passed in place of an invoice
            // record.
            if (tabric.TipoMessaggio == "MC" || tabric.TipoMessaggio == "MT" || tabric.TipoMessaggio == "NS" || tabric.TipoMessaggio == "RC")
            {
                //lo visualizzo attraverso il file html
                var htmlFile = CreaHtml(nomefile, tabric.TipoMessaggio);
                VisualizzazioneDocumento(htmlFile, null);
            }
            else
                Varie.ProcessStart(nomefile);
        }

        /// <summary>
        /// Two flags drive the flow. cancella says whether deletion is allowed at all; sw says
        /// whether the document must also be deleted on the portal before the local record. Both
        /// start true, and the branches of the switch clear them.
        /// </summary>
        internal void CancellaDocumento(int? idtabellafe)
        {
            Tabellafe tabFe = RicercaEsistenzaDocumento(idtabellafe);
            if (tabFe == null)
                return;

            // Settings for the current FE and the record's year. They supply the portal
            // credentials and the values for the swSoloXml and Portale checks.
            FEAnno feanno = ListaFEAnno.FirstOrDefault(x => x.IdFE == FE.Id && x.Esercizio == tabFe.Esercizio);
            bool sw = true;
            bool cancella = true;
            // A Provenienza value not listed here leaves both flags true.
            switch (tabFe.Provenienza)
            {
                case "M":
                case "H":
                case "P":
                case "C":
                    // The else-if chain stops at the first match. With swSoloXml set, or with no
                    // DocumentGuid, the document is deleted only locally and the delivery checks
                    // below are not reached. Otherwise a delivered document, Portale "TS" or one
                    // of the listed statuses blocks deletion.
                    if (feanno.swSoloXml == true)
                        sw = false;
                    else
                        if (string.IsNullOrEmpty(tabFe.DocumentGuid))
                        sw = false;
                    else
                        if (string.IsNullOrEmpty(tabFe.StatoConsegna) == false && tabFe.StatoConsegna.Contains("SI"))
                    {
                        MessageBox.Show("Documento consegnato. Non cancellabile", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                        cancella = false;
                    }
                    else
                        if (feanno.Portale == "TS")
                    {
                        MessageBox.Show("Documento non cancellabile", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                        cancella = false;
                    }
                    else
                        switch (tabFe.StatoConsegna)
                    {
                        // These statuses block deletion without a message; any other status keeps
                        // the document deletable, on the portal as well.
                        case "NS"://Notifica di scarto
                        case "MC"://Mancata consegna
                        case "NE"://Notifica di esito cedente/prestatore
                        case "AD"://Avvenuta ricezione dalla PA
                        case "DT"://Decorrenza termini 
                        case "AT"://Attestazione di avvenuta trasmissione della fattura con impossibilità di recapito
                            cancella = false;
                            break;
                    }
                    break;
                case "A":
                    // Deletion needs IdPrimanota to be null or zero. Outside Debug the user must
                    // also pass the WPFInputPassword dialog, and a cancelled or closed dialog
                    // counts as refusal.
                    if (FunzioniNumeriche.IsNullOrZero(tabFe.IdPrimanota))
                    {
                        if (Debug == false)
                        {
                            var w = new WPFInputPassword("", "RD");
                            w.ShowDialog();
                            if (w.DialogResult == null || w.DialogResult == false)
                            {
                                MessageBox.Show("Utente non abilitato alla cancellazione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                                cancella = false;
                            }
                        }
                    }
                    else
                    {
                        MessageBox.Show("Documento contabilizzato. Non cancellabile", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                        cancella = false;
                    }
                    // Records with Provenienza "A" are deleted only locally, never on the portal.
                    sw = false;
                    break;
                case "V":
                    // A record with an IdPrimanota is blocked; without a DocumentGuid the deletion
                    // is local only.
                    if (FunzioniNumeriche.IsNullOrZero(tabFe.IdPrimanota) == false)
                    {
                        MessageBox.Show("Documento contabilizzato. Non cancellabile", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                        cancella = false;
                    }
                    if (string.IsNullOrEmpty(tabFe.DocumentGuid))
                        sw = false;
                    break;
            }
            if (cancella)
            {
                // Even when deletion is allowed, the user must confirm, and No is the default
                // button.
                if (MessageBox.Show("Confermi la cancellazione? ", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
                {
                    bool conferma = true;
                    // The portal call runs only when sw is set. If it fails, the method stops
                    // before the local record and file are touched.
                    if (sw && CancellaDocumento(feanno.Portale, feanno.Username, feanno.PasswordSito, feanno.CodiceAzienda, AziendaCorrente.DatiAnagrafici.PartitaIva, swInvioTest, tabFe.DocumentGuid, tabFe.Provenienza) == false)
                    {
                        MessageBox.Show("Documento non cancellabile dal portale", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                        conferma = false;
                    }
                    if (conferma)
                    {
                        // The database row is removed before the XML file. The file path is the
                        // FormazioneDirectory folder plus NomeFile with ".xml".
                        provider.CancellaDocumento(tabFe.Id);
                        if (string.IsNullOrEmpty(tabFe.NomeFile) == false)
                        {
                            string nomefile = FormazioneDirectory() + @"\" + tabFe.NomeFile + ".xml";
                            File.Delete(nomefile);
                        }
                        // VisualizzaGestione runs only after a completed local deletion.
                        VisualizzaGestione();
                    }
                }
            }
        }

        /// <summary>
        /// Queries the portal for the document id that matches the record's date and number, and
        /// stores it. With swSoloXml set nothing is queried.
        /// </summary>
        internal void AssociaGuid(int? idtabellafe)
        {
            Tabellafe tabFe = RicercaEsistenzaDocumento(idtabellafe);
            if (tabFe == null)
                return;

            FEAnno feanno = ListaFEAnno.FirstOrDefault(x => x.IdFE == FE.Id && x.Esercizio == tabFe.Esercizio);
            if (feanno.swSoloXml == true)
                return;
            // A null result leaves the record untouched and unsaved.
            DatiDocumentoFE = RicercaGuidDocumento(feanno.Portale, feanno.Username, feanno.PasswordSito, feanno.CodiceAzienda, swInvioTest, tabFe.DataDocumento, tabFe.NumeroDocumento);
            if (DatiDocumentoFE != null)
            {
                tabFe.DocumentGuid = DatiDocumentoFE.IdDocumento;
                // For any Provenienza other than "A", a found id also marks the record as sent.
                // DataOraInvio is set to the current time only when it is empty, so an existing
                // send time is kept.
                if (tabFe.Provenienza != "A")
                {
                    tabFe.swInvio = true;
                    if (FunzioniNumeriche.IsNullOrZero(tabFe.DataOraInvio))
                        tabFe.DataOraInvio = DateTime.Now;
                }
                provider.AggiornaTabellaFE(tabFe);
            }
        }

        /// <summary>
        /// Runs only when TipoFatture is "V" and test mode is off. When CtrCollegaPortale succeeds,
        /// each listed record without a DocumentGuid goes through AssociaGuid, which looks it up
        /// again and queries the portal one record at a time. VisualizzaGestione runs afterwards
        /// even when the portal check fails.
        /// </summary>
        internal void AssociaLista()
        {
            if (TipoFatture != "V" || swInvioTest == true)
                return;
            //collego anche a portale
            if (CtrCollegaPortale(FE, null, true))
            {
                foreach (Tabellafe item in ListaTabellaFE) //solo documenti emessi
                {
                    if (string.IsNullOrEmpty(item.DocumentGuid))
                        AssociaGuid(item.Id);
                }
            }
            VisualizzaGestione();
        }

        #endregion
    }
}
