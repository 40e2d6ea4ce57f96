/*
 * Adds the view-model operations for yearly document counters, for viewing, rendering and printing
 * invoice XML, for editing stored document data and for managing extra document sections.
 * RicercaEsistenzaDocumento resolves a record by id and sets FEAnno for its year, and the printing
 * loop and RicercaDocumento then read that state. XML files are turned into temporary HTML by
 * CreaHtml, and signed .p7m files are first unwrapped by ConvertiP7mXml. The HTML is shown either
 * docked in UCGE through UCDocumento or in a separate window. Editing methods work on
 * DocumentoTabFe, DatiFe and DatiFeDoc, and each one persists its changes through provider.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Windows;
using System.Windows.Forms;
using Controlli;
using FatturazioneElettronica.DataAccess;
using FatturazioneElettronica.Model;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using LibreriaWS.WSAttivazioni;
using Org.BouncyCastle.Cms;
using Org.BouncyCastle.X509.Store;
using static Org.BouncyCastle.Math.EC.ECCurve;
using Datifedocumenti = LibreriaMagazzino.Model.Datifedocumenti;
using Datiferighimovimenti = LibreriaMagazzino.Model.Datiferighimovimenti;

namespace FatturazioneElettronica.VVModel
{
    public partial class FatturazioneElettronicaVVM : Libreria.ZENRELORModel
    {
        #region DATI CONTATORI 
        /// <summary>
        /// Asks for a year, which defaults to the current one, then builds Statistche for that year
        /// and opens the counters window. From 2022 on, the purchased count comes from
        /// WSFE.GetAttivazioneFEAnno and the residual count is purchased minus used. For example,
        /// 500 purchased and 120 used give 380 residual. For XML-only years the portal query is
        /// skipped and a fresh StatisticheFE is used instead.
        /// </summary>
        internal void GestioneContatori()
        {
            var dlg = new InputBox("Esercizio", TipoTexbox.Intero, 4)
            {
                ValoreIntero = DateTime.Now.Year,
                Valore = DateTime.Now.Year
            };
            dlg.ShowDialog();
            // Valore is an integer, so bridator string is never empty; the body always runs once the
            // dialog closes.
            if (!string.IsNullOrEmpty(dlg.Valore.ToString()))
            {
                int anno = Convert.ToInt32(dlg.Valore);
                // ListaFEAnno must hold an entry for FE.Id and the chosen year, because FEAnno is
                // dereferenced on the following lines.
                FEAnno = ListaFEAnno.FirstOrDefault(x => x.IdFE == FE.Id && x.Esercizio == anno); ;
                Statistche = new Model.StatisticheFE();
                if (FEAnno.swSoloXml == null || FEAnno.swSoloXml == false)
                    Statistche = DocumentiDisponibili(FEAnno.Portale, FEAnno.Username, FEAnno.PasswordSito, FEAnno.CodiceAzienda, AziendaCorrente.DatiAnagrafici.PartitaIva, swInvioTest, FEAnno.Esercizio);
                if (FEAnno.Esercizio >= 2022)
                {
                    if (FEAnno.swSoloXml == true)
                        Statistche = new Model.StatisticheFE();
                    Statistche.DocumentiAcquistati = WSFE.GetAttivazioneFEAnno(FEAnno.Utente, FEAnno.Esercizio);
                    Statistche.DocumentiResidui = Statistche.DocumentiAcquistati - Statistche.DocumentiUtilizzati;
                }
                // The counters window reads Contatori and Statistche through this view model, so
                // both must be set before it opens.
                Contatori = provider.Contatori(AziendaCorrente.Id, anno, FEAnno.NumeroDocumenti, FEAnno.swSoloXml);
                var w = new WPFFatturazioneElettronicaContatori(this)
                {
                };
                w.ShowDialog();
            }
        }

        /// <summary>
        /// Does the same calculation as GestioneContatori without any dialog. Test mode is passed
        /// to DocumentiDisponibili as false, and for years from 2022 on the purchased count is the
        /// numerodocumenti argument rather than a web-service call. The result is returned and is
        /// also left in Statistche.
        /// </summary>
        public Model.StatisticheFE LeggiContatori(string portale, string username, string passwordsito, string codiceazienda, string partitaiva, int esercizio, int numerodocumenti, bool? swsoloxml)
        {
            Statistche = new Model.StatisticheFE();
            if (swsoloxml == null || swsoloxml == false)
                Statistche = DocumentiDisponibili(portale, username, passwordsito, codiceazienda, partitaiva, false, esercizio);
            if (esercizio >= 2022)
            {
                if (FEAnno.swSoloXml == true)
                    Statistche = new Model.StatisticheFE();
                Statistche.DocumentiAcquistati = numerodocumenti;
                Statistche.DocumentiResidui = Statistche.DocumentiAcquistati - Statistche.DocumentiUtilizzati;
            }
            return Statistche;
        }
        #endregion

        /// <summary>
        /// Wraps ListaAziendeAttive and passes false as its second argument.
        /// </summary>
        public DatiAziende ElencoAziendeAttive(string portale)
        {
            return ListaAziendeAttive(portale, false);
        }

        /// <summary>
        /// Lets the user pick an .xml or .p7m file under DirectoryFE. A signed file is first
        /// unwrapped to plain XML. When the call is not external, only NomeFileXML is set. When it
        /// is external, the XML is rendered to HTML and displayed.
        /// </summary>
        public void VisualizzaXML()
        {
            NomeFileHtml = string.Empty;
            NomeFileXML = string.Empty;
            var filename = Libreria.Varie.SceltaFile(DirectoryFE, "xml;*.p7m");
            // Both file names were cleared above, so a null selection or an empty first path ends
            // the method with no file set.
            if (filename == null) return;
            string documento = filename[0];
            if (string.IsNullOrEmpty(documento))
                return;
            FileInfo fi;
            fi = new FileInfo(documento);
            if (swRichiamoEsterno == false)
            {
                // The extension is lower-cased first, so ".P7M" is also unwrapped.
                if (fi.Extension.ToLower() == ".p7m")
                    documento = ConvertiP7mXml(documento);
                NomeFileXML = documento;
            }
            else
            {
                if (fi.Extension.ToLower() == ".p7m")
                    documento = ConvertiP7mXml(documento);
                string htmlfilename = CreaHtml(documento, "FE");
                VisualizzazioneDocumento(htmlfilename, null);
            }
        }

        /// <summary>
        /// Parses the CMS signed envelope with BouncyCastle and writes the embedded content to a
        /// new file. The new name is the input path lower-cased with every ".p7m" removed. For
        /// example, "Inv_01.xml.p7m" becomes "inv_01.xml" in the same folder. FileMode.Create
        /// overwrites any file that already has that name. The plain XML path is returned for
        /// rendering.
        /// </summary>
        private string ConvertiP7mXml(string percorsoFile)
        {
            string nomefilexml = percorsoFile.ToLower().Replace(".p7m", "");
            try
            {
                byte[] binaryFileData = File.ReadAllBytes(percorsoFile);
                CmsSignedData signedData = new CmsSignedData(binaryFileData);

                CmsProcessable originalData = signedData.SignedContent;
                using (Stream fileStream = new FileStream(nomefilexml, FileMode.Create))
                {
                    byte[] bytes = ((CmsProcessableByteArray)originalData).GetByteArray();
                    fileStream.Write(bytes, 0, bytes.Length);
                }
            }
            catch (Exception ex)
            {
                throw ex;
            }
            return nomefilexml;
        }

        #region DOCUMENTO
        /// <summary>
        /// Decides whether the document can be docked beside the grid. Docking needs
        /// swvisualizzazione true and a license other than "1042". It also needs a usable
        /// primary-screen width of at least 1768, which is the 900-wide panel plus the 868-wide
        /// document column. On success it returns true and leaves a fresh UCVD in grdDocumento.
        /// Otherwise it resets to the 900 layout and returns false.
        /// </summary>
        internal bool UCDocumento(bool swvisualizzazione)
        {
            if ((!swvisualizzazione || Libreria.InfoGlobali.LicenzaUso == "1042"))
            {
                UCGE.Width = 900;
                UCGE.grdDoc.Width = new GridLength(0);
                return false;
            }
            else
            {
                // The usable width is the screen width minus 50, minus whatever the working area
                // gives up on the right. For example, a 1920-wide screen with nothing on the right
                // gives 1870, so the document docks. A 1680-wide screen gives 1630, so it does
                // not.
                double realprimaryscreenwidth = SystemParameters.PrimaryScreenWidth - 50 - (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Right - System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Right);
                if (realprimaryscreenwidth < 1768)
                {
                    UCGE.Width = 900;
                    UCGE.grdDoc.Width = new GridLength(0);
                    return false;
                }
                else
                {
                    UCGE.Width = 1768;
                    UCGE.grdDoc.Width = new GridLength(868);
                    // Any earlier viewer is removed first, so grdDocumento only ever holds the
                    // newly created UCVD.
                    UCGE.grdDocumento.Children.Clear();
                    UCVD = new UCVisualizzaDocumento(this)
                    {
                    };
                    UCGE.grdDocumento.Children.Add(UCVD);
                    return true;
                }
            }
        }

        /// <summary>
        /// Restores the undocked layout set by UCDocumento: the panel goes back to a width of 900
        /// and the document column to zero.
        /// </summary>
        internal void ChiudiDocumento()
        {
            UCGE.grdDocumento.Children.Clear();
            UCGE.Width = 900;
            UCGE.grdDoc.Width = new GridLength(0);
        }

        /// <summary>
        /// Shows the HTML file docked when the screen allows it, otherwise in bridator own window. The
        /// attachments button is shown only for a document flagged as having attachments.
        /// </summary>
        public void VisualizzazioneDocumento(string filename, Tabellafe fe)
        {
            // UCDocumento(true) also creates UCVD when it returns true, so the else branch can use
            // UCVD immediately.
            if (!UCDocumento(true))
            {
                WDoc = new WPFVisualizzaDocumento(this);
                WDoc.btnAllegati.Visibility = Visibility.Collapsed;
                WDoc.idfe = 0;
                if (fe != null && fe.swAllegato == true)
                {
                    WDoc.btnAllegati.Visibility = Visibility.Visible;
                    WDoc.idfe = fe.Id;
                }
                WDoc.webDocumento.Navigate(new Uri("file:///" + filename));
                // For an external call the window is modal, so control returns to the caller only
                // after the user closes it.
                if (swRichiamoEsterno == true)
                    WDoc.ShowDialog();
                else
                    WDoc.Show();
            }
            else
            {
                UCVD.btnAllegati.Visibility = Visibility.Collapsed;
                UCVD.idfe = 0;
                if (fe != null && fe.swAllegato == true)
                {
                    UCVD.btnAllegati.Visibility = Visibility.Visible;
                    UCVD.idfe = fe.Id;
                }
                UCVD.webDocumento.Navigate(new Uri("file:///" + filename));
            }
        }

        /// <summary>
        /// Uses the same window path as VisualizzazioneDocumento but never tries to dock, so the
        /// document always opens in its own WPFVisualizzaDocumento.
        /// </summary>
        public void VisualizzazioneDocumentoEsterno(string filename, Tabellafe fe)
        {
            WDoc = new WPFVisualizzaDocumento(this);
            WDoc.btnAllegati.Visibility = Visibility.Collapsed;
            WDoc.idfe = 0;
            if (fe != null && fe.swAllegato == true)
            {
                WDoc.btnAllegati.Visibility = Visibility.Visible;
                WDoc.idfe = fe.Id;
            }
            WDoc.webDocumento.Navigate(new Uri("file:///" + filename));
            if (swRichiamoEsterno == true)
                WDoc.ShowDialog();
            else
                WDoc.Show();
        }
        #endregion

        #region STAMPA 
        /// <summary>
        /// Prints the rows of ListaTabellaFE that have Selezione set. The chosen printer is made
        /// the system default for the run, because WebBrowser.Print sends output to the default
        /// printer. The default that was read before the dialog is put back at the end, and also if
        /// starting a print thread throws.
        /// </summary>
        internal void StampaDocumenti()
        {
            if (ListaTabellaFE == null || ListaTabellaFE.Count() == 0)
                return;
            NomeStampante = Libreria.Stampante.CercaStampanteDefault();
            string nomestampantecorrente = NomeStampante;
            var dlg = new WPFSelezioneStampante(this);
            dlg.ShowDialog();
            if (dlg.DialogResult == null || dlg.DialogResult == false)
                return;
            // NomeStampante holds whatever the selection dialog left in it through this view
            // model. It is applied only after OK, and then there is a 3-second wait.
            FatturazioneElettronicaVVM.myPrinters.SetDefaultPrinter(NomeStampante);
            System.Threading.Thread.Sleep(3000);
            foreach (var item in ListaTabellaFE.Where(x => x.Selezione == true))
            {
                var elementosel = RicercaEsistenzaDocumento(item.Id);
                // A row that cannot be found, or whose year fails activation, returns from the
                // whole method, so the rows after it are not printed.
                if (elementosel == null)
                    return;
                string documento = string.Empty;
                NomeFileHtml = string.Empty;
                NomeFileXML = string.Empty;
                string nomefilexmlconascendenti = FormazioneDirectory() + "\\" + elementosel.NomeFile + ".xml";
                string nomefilexmlconascendentisozo = CreaPercorsoXML(item);
                // When a receipt date is stored, it is set on the first body of the import object
                // for the record's Versione, using whatever that object currently holds. That
                // object is then serialized over the file at CreaPercorsoXML, so the printed HTML
                // carries the date. A version not listed here leaves the file as it is.
                if (Libreria.FunzioniNumeriche.IsNullOrZero(elementosel.DataOraRicezione) == false)
                {
                    switch (elementosel.Versione)
                    {
                        case "v1.2":
                            Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DataRicezione = elementosel.DataOraRicezione.Value;
                            Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DataRicezioneSpecified = true;
                            System.Xml.Serialization.XmlSerializer serializer12 = new System.Xml.Serialization.XmlSerializer(Fe12Import.GetType());
                            // Passing false to StreamWriter overwrites the file instead of
                            // appending to it.
                            StreamWriter sw12 = new StreamWriter(nomefilexmlconascendentisozo, false);
                            serializer12.Serialize(sw12, Fe12Import);
                            sw12.Close();
                            break;
                        case "v1.2.1":
                            Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DataRicezione = elementosel.DataOraRicezione.Value;
                            Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DataRicezioneSpecified = true;
                            System.Xml.Serialization.XmlSerializer serializer121 = new System.Xml.Serialization.XmlSerializer(Fe121Import.GetType());
                            StreamWriter sw121 = new StreamWriter(nomefilexmlconascendentisozo, false);
                            serializer121.Serialize(sw121, Fe121Import);
                            sw121.Close();
                            break;
                        case "v1.2.2":
                            Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DataRicezione = elementosel.DataOraRicezione.Value;
                            Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DataRicezioneSpecified = true;
                            System.Xml.Serialization.XmlSerializer serializer122 = new System.Xml.Serialization.XmlSerializer(Fe122Import.GetType());
                            StreamWriter sw122 = new StreamWriter(nomefilexmlconascendentisozo, false);
                            serializer122.Serialize(sw122, Fe122Import);
                            sw122.Close();
                            break;
                        case "v1.2.3":
                            Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DataRicezione = elementosel.DataOraRicezione.Value;
                            Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DataRicezioneSpecified = true;
                            System.Xml.Serialization.XmlSerializer serializer123 = new System.Xml.Serialization.XmlSerializer(Fe123Import.GetType());
                            StreamWriter sw123 = new StreamWriter(nomefilexmlconascendentisozo, false);
                            serializer123.Serialize(sw123, Fe123Import);
                            sw123.Close();
                            break;
                        case "v1.0":
                            Fes10Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DataRicezione = elementosel.DataOraRicezione.Value;
                            Fes10Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DataRicezioneSpecified = true;
                            System.Xml.Serialization.XmlSerializer serializers10 = new System.Xml.Serialization.XmlSerializer(Fes10Import.GetType());
                            StreamWriter sws10 = new StreamWriter(nomefilexmlconascendentisozo, false);
                            serializers10.Serialize(sws10, Fes10Import);
                            sws10.Close();
                            break;
                        case "v1.0.1":
                            Fes101Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DataRicezione = elementosel.DataOraRicezione.Value;
                            Fes101Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DataRicezioneSpecified = true;
                            System.Xml.Serialization.XmlSerializer serializers101 = new System.Xml.Serialization.XmlSerializer(Fes101Import.GetType());
                            StreamWriter sws101 = new StreamWriter(nomefilexmlconascendentisozo, false);
                            serializers101.Serialize(sws101, Fes101Import);
                            sws101.Close();
                            break;
                        case "v1.0.2":
                            Fes102Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DataRicezione = elementosel.DataOraRicezione.Value;
                            Fes102Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DataRicezioneSpecified = true;
                            System.Xml.Serialization.XmlSerializer serializers102 = new System.Xml.Serialization.XmlSerializer(Fes102Import.GetType());
                            StreamWriter sws102 = new StreamWriter(nomefilexmlconascendentisozo, false);
                            serializers102.Serialize(sws102, Fes102Import);
                            sws102.Close();
                            break;
                    }
                }
                // The HTML is always rendered with the "FE" stylesheet, whichever version was
                // rewritten above.
                documento = CreaHtml(nomefilexmlconascendentisozo, "FE");

                if (documento != null)
                {
                    try
                    {
                        // Each document is printed on bridator own STA thread, because the WinForms
                        // WebBrowser needs a single-threaded apartment and a message loop.
                        System.Threading.Thread threadPrint = new System.Threading.Thread(new System.Threading.ThreadStart(start_browser_thread));
                        threadPrint.SetApartmentState(System.Threading.ApartmentState.STA);
                        threadPrint.Name = "WebBrowserPrint";
                        threadPrint.Start();
                        // The document is marked printed and saved as soon as bridator print thread
                        // starts, not when the page has actually printed.
                        elementosel.swStampato = true;
                        provider.AggiornaTabellaFE(elementosel);
                    }
                    catch (Exception ex)
                    {
                        // Only thread start-up errors reach this catch. It restores the previous
                        // default printer, and the loop then continues with the next selected row.
                        FatturazioneElettronicaVVM.myPrinters.SetDefaultPrinter(nomestampantecorrente);
                    }

                    // The local function captures this iteration's documento. Application.Run
                    // keeps a message loop alive on the thread, which lets DocumentCompleted fire.
                    // The loop runs until IE_OnPrintTemplateTeardown calls ExitThread.
                    void start_browser_thread()
                    {
                        var _wb = new System.Windows.Forms.WebBrowser();
                        _wb.DocumentCompleted += Wb_DocumentCompleted;
                        _wb.Navigate(documento);
                        System.Windows.Forms.Application.Run();
                    }
                }
            }
            // Print threads run independently, so this message and the printer restore that
            // follows can happen before every page has printed.
            System.Windows.MessageBox.Show("Fine Stampa", Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, MessageBoxImage.Information);
            System.Threading.Thread.Sleep(3000);
            FatturazioneElettronicaVVM.myPrinters.SetDefaultPrinter(nomestampantecorrente);
        }
        /// <summary>
        /// Once the page is loaded it is printed on the default printer; the browser's print
        /// template events reach IE_OnPrintTemplateInstantiation and IE_OnPrintTemplateTeardown.
        /// </summary>
        private static void Wb_DocumentCompleted(object sender, System.Windows.Forms.WebBrowserDocumentCompletedEventArgs e)
        {
            var wb = (System.Windows.Forms.WebBrowser)sender;
            dynamic ie = wb.ActiveXInstance;
            // ActiveXInstance is used dynamically so that the browser's COM print-template events
            // can be attached before Print starts.
            ie.PrintTemplateInstantiation += new Action<object>(IE_OnPrintTemplateInstantiation);
            ie.PrintTemplateTeardown += new Action<object>(IE_OnPrintTemplateTeardown);
            wb.Print();
        }
        private static void IE_OnPrintTemplateInstantiation(object pDisp)
        {
        }
        /// <summary>
        /// Ends one print thread once the print template is torn down. It gets the WinForms
        /// WebBrowser back from the browser object, disposes it, and exits the message loop started
        /// in start_browser_thread.
        /// </summary>
        private static void IE_OnPrintTemplateTeardown(object pDisp)
        {
            dynamic browser = pDisp;
            System.Windows.Forms.WebBrowser wb = (System.Windows.Forms.WebBrowser)browser.GetProperty("WebBrowserControl");
            wb.Dispose();
            System.Windows.Forms.Application.ExitThread();
        }
        #endregion

        /// <summary>
        /// Finds a record by id in ListaTabellaFE, or from the provider when that list is null or
        /// empty. It returns null when the record is missing or its year fails
        /// ControlloAttivazione. On success it also sets FEAnno for the record's year, which
        /// callers then read.
        /// </summary>
        private Tabellafe RicercaEsistenzaDocumento(int? idtabellafe)
        {
            Tabellafe elementosel = new Tabellafe();
            if (ListaTabellaFE == null || ListaTabellaFE.Count() == 0)
                elementosel = provider.GetTabellaFe(idtabellafe.Value);
            else
                elementosel = ListaTabellaFE.FirstOrDefault(x => x.Id == idtabellafe);
            if (elementosel == null)
                return null;
            else
                if (!ControlloAttivazione(elementosel.Esercizio))
                return null;
            else
            {
                FEAnno = ListaFEAnno.FirstOrDefault(x => x.IdFE == FE.Id && x.Esercizio == elementosel.Esercizio);
                return elementosel;
            }
        }

        #region CREAZIONE DOCUMENTO HTML
        /// <summary>
        /// Applies the XSL stylesheet embedded in the assembly for tipo to the XML at percorsoFile.
        /// The result is written to a temp file whose ".tmp" is changed to ".html"; for example,
        /// "tmp3F2A.tmp" becomes "tmp3F2A.html". Only FE, MC, MT, NS and RC are matched. Any other
        /// tipo leaves xslStream null, and XmlReader.Create then throws ArgumentNullException.
        /// </summary>
        public string CreaHtml(string percorsoFile, string tipo)
        {
            var xpathDoc = new System.Xml.XPath.XPathDocument(percorsoFile);
            var xsl = new System.Xml.Xsl.XslCompiledTransform();
            var assembly = this.GetType().Assembly;

            Stream xslStream = null;
            switch (tipo)
            {
                case "FE":
                    xslStream = assembly.GetManifestResourceStream("FatturazioneElettronica.StileXml.EasyInvoice.xsl");
                    break;
                case "MC":
                    xslStream = assembly.GetManifestResourceStream("FatturazioneElettronica.StileXml.MC.xsl");
                    break;
                case "MT":
                    xslStream = assembly.GetManifestResourceStream("FatturazioneElettronica.StileXml.MT.xsl");
                    break;
                case "NS":
                    xslStream = assembly.GetManifestResourceStream("FatturazioneElettronica.StileXml.NS.xsl");
                    break;
                case "RC":
                    xslStream = assembly.GetManifestResourceStream("FatturazioneElettronica.StileXml.RC.xsl");
                    break;
            }
            var rdr = System.Xml.XmlReader.Create(xslStream);
            string tempFileName = Path.GetTempFileName().Replace(".tmp", ".html");

            xsl.Load(rdr);
            var writer = new System.Xml.XmlTextWriter(tempFileName, null);
            xsl.Transform(xpathDoc, null, writer);
            writer.Flush();
            writer.Close();
            // The source and output paths are kept on the view model only for external calls.
            if (swRichiamoEsterno == true)
            {
                NomeFileXML = percorsoFile;
                NomeFileHtml = tempFileName;
            }
            return tempFileName;
        }
        #endregion

        #region DATIDOCUMENTO
        /// <summary>
        /// Opens the document-data window for one record. The registration date and number are
        /// cleared first, then filled from the GetPN accounting entry. This happens only when the
        /// record has a source id, its Provenienza is not "H", and the entry's Id is non-zero.
        /// </summary>
        public void RicercaDocumento(int? idtabellafe)
        {
            var elementosel = RicercaEsistenzaDocumento(idtabellafe);
            if (elementosel == null)
                return;
            DataRegistrazione = null;
            Numeroregistrazione = null;
            if (elementosel.IdProvenienza != 0 && elementosel.Provenienza != "H")
            {
                var primanota = LibreriaContabilita.MovimentiContabili.GetPN(elementosel.IdProvenienza);
                if (primanota.Id != 0)
                {
                    DataRegistrazione = primanota.DataRegistrazione;
                    Numeroregistrazione = primanota.NumeroRegistrazione;
                }
            }
            swDatiInvioRicezione = Visibility.Visible;
            // The send/receive data section stays visible only for portal "AI" up to year 2024.
            // For example, an "AI" record from 2025, or a record from any other portal, hides it.
            if (FEAnno.Portale != "AI" || FEAnno.Esercizio > 2024)
                swDatiInvioRicezione = Visibility.Collapsed;
            var w = new WPFDatiDocumento(this);
            w.ShowDialog();
        }

        /// <summary>
        /// Edits the registry record with that id in the GestioneAnagrafica window, with TipoClifor
        /// set to 0 and swAbilitaRegistraClifor set to false. Cancelling or closing the window
        /// without OK changes nothing. CliforFE must be set before the call, because its
        /// IdAnagrafica is compared afterwards.
        /// </summary>
        internal void ModificaDatiAnagrafici(int? idAnagrafica)
        {
            var anagrafica = GestioneAnagraficaProvider.GetAnagrafica(idAnagrafica.Value);
            var anagraficaWindow = new GestioneAnagrafica.WPFNuovaAnagrafica(anagrafica)
            {
                TipoClifor = 0,
                swAbilitaRegistraClifor = false
            };
            anagraficaWindow.ShowDialog();
            if (anagraficaWindow.DialogResult == null || anagraficaWindow.DialogResult == false)
                return;
            // Only a change of record is carried back: the new id and bridator reloaded data replace
            // those on CliforFE.
            if (CliforFE.IdAnagrafica != anagraficaWindow.AnagraficaCorrente.Id)
            {
                CliforFE.IdAnagrafica = anagraficaWindow.AnagraficaCorrente.Id;
                CliforFE.DatiAnagrafici = provider.GetAnagrafica(CliforFE.IdAnagrafica);
            }
        }

        /// <summary>
        /// Takes CliforFE from ListaClifor for the document's registry id and refreshes its data,
        /// then runs the editor. If the editor switched to a different record, the new id and
        /// RagionprineVane are copied onto tabfe and it is saved. tabfe.IdAnagrafica must have a
        /// value, because .Value is read.
        /// </summary>
        internal void ModificaDatiAnagrafici(Tabellafe tabfe)
        {
            CliforFE = ListaClifor.FirstOrDefault(x => x.IdAnagrafica == tabfe.IdAnagrafica);
            if (CliforFE != null)
                CliforFE.DatiAnagrafici = provider.GetAnagrafica(tabfe.IdAnagrafica.Value);
            ModificaDatiAnagrafici(tabfe.IdAnagrafica);
            if (tabfe.IdAnagrafica != CliforFE.IdAnagrafica)
            {
                tabfe.IdAnagrafica = CliforFE.IdAnagrafica;
                tabfe.RagionprineVane = CliforFE.DatiAnagrafici.RagionprineVane;
                provider.AggiornaTabellaFE(tabfe);
            }
        }

        /// <summary>
        /// Refreshes tabfe's document date and number from its stored XML, then opens the edit
        /// window. FEAnno is set for the record's year before the path helpers run, and the
        /// directory is created if it is missing. If the XML file does not exist, no window opens.
        /// </summary>
        internal void ModificaDatiDocumento(Tabellafe tabfe)
        {
            FEAnno = ListaFEAnno.FirstOrDefault(x => x.IdFE == FE.Id && x.Esercizio == tabfe.Esercizio);
            string nomefilexmlconascendenti = FormazioneDirectory();
            if (!Directory.Exists(nomefilexmlconascendenti))
                Directory.CreateDirectory(nomefilexmlconascendenti);
            string nomefilexmlconascendentisozo = CreaPercorsoXML(tabfe);
            if (File.Exists(nomefilexmlconascendentisozo))
            {
                string jsonDatiSDI = provider.LeggiJson(tabfe.Id);
                DeserializeFE(nomefilexmlconascendentisozo, jsonDatiSDI, tabfe.Versione, tabfe.TipoDocumento);
                // DeserializeFE fills the import objects, and then FormatoXml and VersioneXml
                // select which one to read. ORD reads the v1.2 to v1.2.3 objects and SEM reads the
                // v1.0 to v1.0.2 objects. Any other combination leaves tabfe's date and number
                // unchanged.
                switch (FormatoXml)
                {
                    case "ORD":
                        switch (VersioneXml)
                        {
                            case "v1.2":
                                tabfe.DataDocumento = Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                tabfe.NumeroDocumento = Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                break;
                            case "v1.2.1":
                                tabfe.DataDocumento = Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                tabfe.NumeroDocumento = Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                break;
                            case "v1.2.2":
                                tabfe.DataDocumento = Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                tabfe.NumeroDocumento = Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                break;
                            case "v1.2.3":
                                tabfe.DataDocumento = Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                tabfe.NumeroDocumento = Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                break;
                        }
                        break;
                    case "SEM":
                        switch (VersioneXml)
                        {
                            case "v1.0":
                                tabfe.DataDocumento = Fes10Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                tabfe.NumeroDocumento = Fes10Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                break;
                            case "v1.0.1":
                                tabfe.DataDocumento = Fes101Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                tabfe.NumeroDocumento = Fes101Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                break;
                            case "v1.0.2":
                                tabfe.DataDocumento = Fes102Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                tabfe.NumeroDocumento = Fes102Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                break;
                        }
                        break;
                }
                // The window edits a copy, so the list item keeps bridator values until
                // AgiornaDatiDocumento saves the copy.
                DocumentoTabFe = new Tabellafe();
                Libreria.GestioneDB.CopiaProprieta(tabfe, DocumentoTabFe);
                var w = new WPFFatturazioneElettronicaDatiDocumento(this);
                w.ShowDialog();
            }
        }

        /// <summary>
        /// Saves only the edited copy in DocumentoTabFe. The in-memory list item is not updated by
        /// this call.
        /// </summary>
        internal void AgiornaDatiDocumento()
        {
            provider.AggiornaTabellaFE(DocumentoTabFe);
        }
        #endregion

        #region DATI AGGIUNTIVI
        /// <summary>
        /// DocumentoTabFe here is the list's own object, not a copy as in ModificaDatiDocumento,
        /// and First throws if the id is not in ListaTabellaFE. DatiFe is reloaded only when the
        /// provider returns an id for the document's source; otherwise the previous DatiFe is kept.
        /// </summary>
        internal void VisualizzaAltriDati(Tabellafe documento)
        {
            DocumentoTabFe = ListaTabellaFE.First(x => x.Id == documento.Id);
            var iddatifeb2b = provider.LeggiIdDatiFE(documento.Provenienza, documento.IdProvenienza);
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(iddatifeb2b))
                DatiFe = provider.LeggiDatiFe(iddatifeb2b.Value);
            // swSezioneFE is cleared before the window opens. NuovoFeDoc and ModificaFeDoc set it,
            // and AggiornaFeDoc and CancellaFeDoc clear it again.
            swSezioneFE = false;
            var w = new WPFFatturazioneElettronicaDatiFE(this);
            w.ShowDialog();
        }

        internal void AggiornaDatiFe()
        {
            provider.AggiornaDatiFe(DatiFe);
        }

        /// <summary>
        /// Makes sure DatiFeDoc exists before the attachments window binds to it. DatiFe is saved
        /// only when the window closes with OK.
        /// </summary>
        internal void AllegatiFE()
        {
            if (DatiFeDoc == null)
                DatiFeDoc = new Datifedocumenti();
            var w = new WPFFatturazioneElettronicaAllegatiFe(this);
            w.ShowDialog();
            if(!w.DialogResult.HasValue || !(bool)w.DialogResult)
                return;
            AggiornaDatiFe();
        }

        /// <summary>
        /// Starts a new section entry linked to DatiFe.Id, with Sezione "BO" and an empty row list.
        /// DatiFe must already be loaded. The entry joins DatiFe.ListaDocumenti only when
        /// AggiornaFeDoc saves it.
        /// </summary>
        internal void NuovoFeDoc()
        {
            DatiFeDoc = new Datifedocumenti();
            DatiFeDoc.IdDatiFE = DatiFe.Id;
            DatiFeDoc.Sezione = "BO";
            DatiFeDoc.ListaRighi = new System.Collections.ObjectModel.ObservableCollection<Datiferighimovimenti>();
            swSezioneFE = true;
        }

        internal void AggiornaFeDoc()
        {
            if (DatiFeDoc == null)
                return;
            // An Id of 0 marks an entry that has not been saved, so it is added to the list once,
            // before saving. An edited entry is already in the list and is not added again.
            if(DatiFeDoc.Id == 0)
                DatiFe.ListaDocumenti.Add(DatiFeDoc);
            provider.AggiornaDatiFeDoc(DatiFeDoc);
            swSezioneFE = false;
            DatiFeDoc = null;
        }

        /// <summary>
        /// Selects the list's own entry whose Id matches the selected item, so edits change
        /// DatiFe.ListaDocumenti in place. First throws if no entry has that Id.
        /// </summary>
        internal void ModificaFeDoc(object documentoselezionato)
        {
            if (documentoselezionato == null)
                return;
            DatiFeDoc = new Datifedocumenti();
            DatiFeDoc = DatiFe.ListaDocumenti.First(x => x.Id == ((Datifedocumenti)documentoselezionato).Id);
            swSezioneFE = true;
        }

        /// <summary>
        /// Asks for confirmation with No as the default answer. Any answer other than No deletes
        /// DatiFeDoc from storage and from the list, then clears the editing state.
        /// </summary>
        internal void CancellaFeDoc()
        {
            if (System.Windows.MessageBox.Show("Confermi la cancellazione del documento?", Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.YesNo,
                MessageBoxImage.Question, System.Windows.MessageBoxResult.No) == MessageBoxResult.No)
                return;
            provider.CancellaFeDoc(DatiFeDoc);
            DatiFe.ListaDocumenti.Remove(DatiFeDoc);
            swSezioneFE = false;
            DatiFeDoc = null;
        }
        #endregion
    }
}
