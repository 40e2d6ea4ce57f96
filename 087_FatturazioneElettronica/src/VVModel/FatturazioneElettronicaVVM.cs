/*
 * Holds the state of an electronic invoicing screen: filter values, lists of invoices and tables,
 * and visibility and enable flags. It also offers static helpers that call a remote document
 * service by method name through RunMethodAI and read its JSON replies with Newtonsoft.Json. The
 * helpers read usage statistics, upload sales and purchase invoices, delete documents, search with
 * paging, and save an HTML rendering of an invoice to a temporary file. Every helper rebuilds the
 * shared static parametersToAdd and reads the reply from sWebServiceReturnString and
 * bWebServiceResult. The values left in those fields therefore always belong to the most recent
 * call. Some helpers show a message box and return null when the call fails; others go straight to
 * deserializing the reply.
 */
#pragma warning disable // This directive disables all warnings in this file
using System;
using System.Collections.Generic; 
using System.Collections.ObjectModel; 
using System.Collections.Specialized;
using System.ComponentModel;
using System.Data;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows; 
using System.Windows.Controls;
using System.Windows.Threading;
using FatturazioneElettronica.DataAccess;
using FatturazioneElettronica.Model;
using Libreria;
using LibreriaWS.WSAttivazioni;
namespace FatturazioneElettronica.VVModel
{
    public partial class FatturazioneElettronicaVVM : ZENRELORModel
    {
        #region Variabili		
                private FatturazioneElettronicaProvider provider;
		/// <summary>
		/// Stack of user controls: the one pushed last is the one Peek and Pop return.
		/// </summary>
		public Stack<UserControl> ListaUC;
        public UCFatturazioneElettronicaGestione UCGE;
        public UCFatturazioneElettronicaInvio UCIN;
        public UCFatturazioneElettronicaRicevi UCRI;
        public UCFatturazioneElettronicaDatiAnagrafici UCDA;

        public WPFFatturazioneElettronicaAggiornaAllegati Wfa;
        public WPFFatturazioneElettronicaControlloJson Wfj;
        public UCVisualizzaDocumento UCVD;
        private Aziende aziendacorrente;
        private string tipofatture;
        private string tipodocumentife;
        private bool swattivafa;
        private Visibility visibilefa;
        private bool swattivanumero;
        private Visibility visibilenumero;
        private bool swinviotest;
        private string provenienza;
        private bool swimportate;
        private bool swinviotardivo;
        private string inviointermediario;
        private string documentostampato;
        private string tipodatadocumento;
        private DateTime dalladata;
        private DateTime alladata;
        private int dalnumero;
        private int alnumero;
        private string esitoinvio;
        private string esitoconsegna;
        private string codicesdi;
        private string tipofe;
        private Anagrafica anagraficafiltro ;
        private string elencomovimenti;
        private string tipodocumenti;
        /// <summary>
        /// Nullable, so null can mean that no account filter is set, as distinct from any real id.
        /// </summary>
        private int? idaccountfiltro ;
        private DateTime? dataultimaricezione;
        private bool swctrcliforsdi;
        private bool swinserimentoclifor;
        private bool swsolozip;
        private bool swriscarica;
        private bool swricevidata;
        private Int16 idsettorefiltro;
        private bool swconservazione;
        private string regimespeciale;

        private ObservableSettoriattivitaList listasettoriattivitacombo ;

        private ObservableCollection<Tabellafe> listatabellafe;
        private Tabellafe documentotabfe;
         private ObservableCollection<Tabellafericevute> elencoricevute;
        private Contatori contatori;
        private ObservableCollection<FE> listafe ;
        private ObservableCollection<FEAnno> listafeanno ;
        private string resoconto;
        private bool swsezionefe;
        private LibreriaMagazzino.Model.Datifedocumenti datifedoc;
        private string regimefiscale;
         private Visibility swdatiinvioricezione;
         private bool swrichiamoesterno;
        private bool swregistrapn;
        private string nomefilexml;
        private string nomefilehtml;
         private WPFVisualizzaDocumento wdoc;
        private string fileimport;
        private string directoryzip;
        private bool swtuttacartella;
        private int annoimportazione;
        private bool swimportinvio;
        private Int16 idsettoreimport;
         private Visibility swcontabilita;
        private bool swstampaabilita;
        private bool swstampadisabilita;
        private bool swcontabilitaabilita;
        private bool swcontabilitadisabilita;
        private bool swintermediarioabilita;
        private bool swintermediariodisabilita;
        private bool swinvioabilita;
        private bool swinviodisabilita;
        private bool swconsegnaabilita;
        private bool swconsegnadisabilita;
        private string riscaricaxmltesto;
        private string ragioneazienda;
        private DatiClienteFE datianagraficilicenza ;
        private string tipodocumentoparcella;
        #endregion
        #region Costruttore

        #endregion

        #region Funzioni per Accesso WS
        
        #region funzioni apertura

        /// <summary>
        /// Asks the service for the statistics of one year and reduces them to purchased, used and
        /// remaining document counts. It returns null after an error message when the call fails,
        /// and null without a message when ResultData is not a JSON object.
        /// </summary>
        public static StatisticheFE DocumentiDisponibiliAI(string utente, string password, bool tipoinvio, int esercizio)
        {
            // A new collection for each call, so parameters from an earlier request are not sent
            // again.
            parametersToAdd = new NameValueCollection();
            parametersToAdd.Add("year", esercizio.ToString());
            // The year goes out as plain integer text, for example 2024 becomes "2024".
            bWebServiceResult = RunMethodAI("GetStatistics", utente, password, parametersToAdd, "", tipoinvio, out sWebServiceReturnString);
            if (!bWebServiceResult)
            {
                MessageBox.Show("Errore su GetStatistiche documento " + sWebServiceReturnString, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return null;
            }
            // The reply is passed through JsonHelper.FormatJson before deserializing, and
            // ResultData is then read as a loose JObject rather than as a typed class.
            WSResult wsrresult = Newtonsoft.Json.JsonConvert.DeserializeObject<WSResult>(JsonHelper.FormatJson(sWebServiceReturnString));
            Object t = wsrresult.ResultData as Newtonsoft.Json.Linq.JObject;
            if (!(t is Newtonsoft.Json.Linq.JObject)) return null;
            WSStatistics wdoc = new WSStatistics();
                    wdoc = new WSStatistics();
                    wdoc.UserId = (string)((Newtonsoft.Json.Linq.JObject)t)["UserId"];
                    wdoc.UserName = (string)((Newtonsoft.Json.Linq.JObject)t)["UserName"];
                    wdoc.Domain = (string)((Newtonsoft.Json.Linq.JObject)t)["Domain"];
                    wdoc.Year = (string)((Newtonsoft.Json.Linq.JObject)t)["Year"];
                    // MyFattura must be present, and each of bridator fields must convert to int. A
                    // missing counter throws when it is cast.
                    Newtonsoft.Json.Linq.JObject r = ((Newtonsoft.Json.Linq.JObject)t)["MyFattura"] as Newtonsoft.Json.Linq.JObject;
                    wdoc.MyFattura = new WSMyFatturaStatistics();
                    wdoc.MyFattura.MaxInvoices = (int)r["MaxInvoices"];
                    wdoc.MyFattura.ActiveInvoices = (int)r["ActiveInvoices"];
                    wdoc.MyFattura.PassiveInvoices = (int)r["PassiveInvoices"];
                    wdoc.MyFattura.MaxCompanies = (int)r["MaxCompanies"];
                    wdoc.MyFattura.Companies = (int)r["Companies"];
                    wdoc.MyFattura.InvoicesArchiviata = (int)r["InvoicesArchiviata"];
                    wdoc.MyFattura.InvoicesFirmata = (int)r["InvoicesFirmata"];
                    wdoc.MyFattura.InvoicesInviata = (int)r["InvoicesInviata"];
                    wdoc.MyFattura.InvoicesAccettataDestinatario = (int)r["InvoicesAccettataDestinatario"];
                    wdoc.MyFattura.InvoicesRifiutataDestinatario = (int)r["InvoicesRifiutataDestinatario"];
                    wdoc.MyFattura.InvoicesDecorrenzaTermini = (int)r["InvoicesDecorrenzaTermini"];
                    wdoc.MyFattura.InvoicesMancataConsegna = (int)r["InvoicesMancataConsegna"];
                    wdoc.MyFattura.InvoicesScartata = (int)r["InvoicesScartata"];
                    wdoc.MyFattura.InvoicesConsegnataDestinatario = (int)r["InvoicesConsegnataDestinatario"];
                    wdoc.MyFattura.InvoicesImpossibilitaRecapito = (int)r["InvoicesImpossibilitaRecapito"];
                    // Remaining documents are computed here, not read from the reply: with
                    // MaxInvoices 1000 and ActiveInvoices 350 this gives 650.
                    wdoc.MyFattura.InvoicesResidue = wdoc.MyFattura.MaxInvoices - wdoc.MyFattura.ActiveInvoices;


            
                    // Only three of the parsed counters reach the caller; the others stay in the
                    // local WSStatistics.
                    StatisticheFE statistiche=new StatisticheFE();
                    statistiche.DocumentiAcquistati = wdoc.MyFattura.MaxInvoices;
                    statistiche.DocumentiUtilizzati = wdoc.MyFattura.ActiveInvoices ;
                    statistiche.DocumentiResidui = wdoc.MyFattura.InvoicesResidue;
            return statistiche;
        }
        #endregion
        #region funzioni invio
        /// <summary>
        /// Uploads the file at momefile as an active (sales) invoice and returns the id, error code
        /// and message of the first invoice in the reply. It returns null after a message box when
        /// the call fails, and null without one when InvoicesInfo is not an array.
        /// </summary>
        public static InvioDocumento InvioDocumentovenditaAI(string momefile, string utente, string password, bool tipoinvio)
        {
            parametersToAdd = new NameValueCollection();
            sWebServiceReturnString = "";
            // These flags go with every sales upload; isActive is always "true" here.
            parametersToAdd.Add("changeTrasmissionData", "true");
            parametersToAdd.Add("changeThirdSubject", "true");
            parametersToAdd.Add("isActive", "true");
            bWebServiceResult = RunMethodAI("ImportInvoiceEx", utente, password, parametersToAdd, momefile, tipoinvio, out sWebServiceReturnString);
            if (!bWebServiceResult)
            {
                MessageBox.Show("Errore invio documento. Riprovare " + sWebServiceReturnString , InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return null;
            }
            WSImportInvoiceResult wsrresult = Newtonsoft.Json.JsonConvert.DeserializeObject<WSImportInvoiceResult>(JsonHelper.FormatJson(sWebServiceReturnString));
            WSInvoiceInfo wsdocument = new WSInvoiceInfo();
            Newtonsoft.Json.Linq.JArray t = wsrresult.InvoicesInfo as Newtonsoft.Json.Linq.JArray;
            // In this branch the method returns null, and the WSInvoiceInfo filled with an
            // all-zero id and a generic message does not reach the caller.
            if (!(t is Newtonsoft.Json.Linq.JArray))
            {
                wsdocument = new WSInvoiceInfo();
                wsdocument.InvoiceId = "00000000-0000-0000-0000-000000000000" ;
                wsdocument.OriginalFileName = "";
                wsdocument.FileName = "";
                wsdocument.ErrorCode = -1;
                wsdocument.ErrorMessage = "Errore generico";
                return null;
            }
            // Only the first entry is read because of the break. If the array is empty, wsdocument
            // stays the fresh WSInvoiceInfo built above, so the result carries its default values.
            foreach (Newtonsoft.Json.Linq.JToken wsinvoice in t)
            {
                wsdocument = new WSInvoiceInfo();
                wsdocument.InvoiceId = (string)wsinvoice["InvoiceId"];
                wsdocument.OriginalFileName = (string)wsinvoice["OriginalFileName"];
                wsdocument.FileName = (string)wsinvoice["FileName"];
                wsdocument.ErrorCode = (int)wsinvoice["ErrorCode"];
                wsdocument.ErrorMessage = (string)wsinvoice["ErrorMessage"];
                break;
            }
            InvioDocumento idocumento = new InvioDocumento();
            idocumento.IdInvio = wsdocument.InvoiceId;
            idocumento.CodiceErrore = wsdocument.ErrorCode;
            idocumento.MessaggioErrore = wsdocument.ErrorMessage;
            return idocumento;
        }
        /// <summary>
        /// Uploads a document and returns an InvioDocumento holding the service id, or the error
        /// code and message. It returns null when the ImportInvoiceEx reply has no InvoicesInfo
        /// array.
        /// </summary>
        public static InvioDocumento InvioDocumentoAcquistoAI(string momefile, string utente, string password, bool tipoinvio, string tipofatture, bool swconservazione)
        {
            parametersToAdd = new NameValueCollection();
            sWebServiceReturnString = "";
            InvioDocumento idocumento = new InvioDocumento();
            // Branch choice: "A" uses ImportInvoiceEx with isActive false, and "V" without
            // swconservazione uses ImportInvoiceEx with isActive true. "V" with swconservazione,
            // and any other tipofatture value, go to ImportSDIInvoice.
            if (tipofatture == "A" || (tipofatture == "V" && !swconservazione))
            {
                if (tipofatture == "A") parametersToAdd.Add("isActive", "false");
                else parametersToAdd.Add("isActive", "true");
                bWebServiceResult = RunMethodAI("ImportInvoiceEx", utente, password, parametersToAdd, momefile, tipoinvio, out sWebServiceReturnString);
                WSImportInvoiceResult wsrresult = Newtonsoft.Json.JsonConvert.DeserializeObject<WSImportInvoiceResult>(JsonHelper.FormatJson(sWebServiceReturnString));
                Newtonsoft.Json.Linq.JArray t = wsrresult.InvoicesInfo as Newtonsoft.Json.Linq.JArray;
                // An empty array returns the InvioDocumento with IdInvio still unset; a missing
                // array returns null.
                if (!(t is Newtonsoft.Json.Linq.JArray)) return null;
                foreach (Newtonsoft.Json.Linq.JToken wsinvoice in t)
                {
                    idocumento.IdInvio = (string)wsinvoice["InvoiceId"];
                    break;
                }
            }
            else
            {
                // The document name is the file name without bridator extension. CalcolaHashAI reads
                // the same file that is sent.
                parametersToAdd.Add("documentName", System.IO.Path.GetFileNameWithoutExtension(momefile));
                parametersToAdd.Add("documentHash", CalcolaHashAI(momefile));
                bWebServiceResult = RunMethodAI("ImportSDIInvoice", utente, password, parametersToAdd, momefile, tipoinvio, out sWebServiceReturnString);
                WSResult wsrresult = Newtonsoft.Json.JsonConvert.DeserializeObject<WSResult>(JsonHelper.FormatJson(sWebServiceReturnString));
                // ResultCode 0 means ResultData is the new document id. Any other code is copied
                // together with ResultData as the error message, and IdInvio stays unset.
                if (wsrresult.ResultCode == 0)
                {
                    idocumento.IdInvio = (string)wsrresult.ResultData;
                }
                else
                {
                    idocumento.CodiceErrore = wsrresult.ResultCode;
                    idocumento.MessaggioErrore = (string)wsrresult.ResultData;
                }
            }
            return idocumento ;
        }
        #endregion
        #region Funzioni cancellazione
        /// <summary>
        /// Deletes a document by guid. It returns false only when the reply's ResultCode is not 0;
        /// the reply must still deserialize, since bWebServiceResult is not read here.
        /// </summary>
        public static bool CancellaDocumentoAI(string utente, string password, bool tipoinvio, string documentguid)
        {
            bool swret = true;
            parametersToAdd = new NameValueCollection();
            sWebServiceReturnString = "";
            parametersToAdd.Add("documentId", documentguid);
            bWebServiceResult = RunMethodAI("DeleteDocument", utente, password, parametersToAdd, "", tipoinvio, out sWebServiceReturnString);
            WSResult wsrresult = Newtonsoft.Json.JsonConvert.DeserializeObject<WSResult>(JsonHelper.FormatJson(sWebServiceReturnString));
            if (wsrresult.ResultCode != 0) swret = false;
            return swret;
        }
        #endregion
        #region funzioni download
        #region RicercaDocumentoAI

        /// <summary>
        /// Looks up one document by guid and returns it as DatiDocumento, or null when the search
        /// fails or finds nothing. documentguid must not be null, because Trim is called on it.
        /// </summary>
        public static DatiDocumento RicercaDocumentoAI(string utente, string password, bool tipoinvio, string documentguid)
        {
            sWebServiceReturnString = "";
            parametersToAdd = new NameValueCollection();
            parametersToAdd.Add("documentGuid", documentguid.Trim());
            WSDocument wsdocument = new WSDocument();
            ObservableCollection<WSDocument> wsdocuments= SearchAI(utente, password, parametersToAdd, tipoinvio);
            // With several matches only the first is used; null flows on to LeggiDatiDocumento,
            // which maps it to null.
            if (wsdocuments != null && wsdocuments.Count() != 0) wsdocument = wsdocuments.First(); else wsdocument = null; 
            DatiDocumento datidocumento = LeggiDatiDocumento(wsdocument);
            return datidocumento;
        }
        /// <summary>
        /// Copies a WSDocument field by field into DatiDocumento; a null input gives null. Keys and
        /// Properties must be non-null, because both are enumerated.
        /// </summary>
        private static DatiDocumento LeggiDatiDocumento(WSDocument wsdocument)
        {
            DatiDocumento datidocumento = null;
            if (wsdocument != null ) {
                datidocumento = new DatiDocumento();
                datidocumento.IdDocumento = wsdocument.DocumentGuid;
                datidocumento.Descrizione = wsdocument.Description;
                datidocumento.Stato = wsdocument.DocumentState;
                datidocumento.StatoControllo = wsdocument.ControlState;
                datidocumento.Chiavi = new ObservableCollection<DocumentoChiavi>();
                // Each key and property becomes a name/value pair in a new collection, keeping the
                // service order.
                foreach (WSKey wskey in wsdocument.Keys)
                {
                    datidocumento.Chiavi.Add(new DocumentoChiavi { Nome = wskey.Name, Valore = wskey.Value });
                }
                datidocumento.Proprieta = new ObservableCollection<DocumentoProprieta>();
                foreach (WSProperty wspro in wsdocument.Properties)
                {
                    datidocumento.Proprieta.Add(new DocumentoProprieta { Nome = wspro.Name, Valore = wspro.Value });
                }
                datidocumento.Modello = wsdocument.Model;
                datidocumento.Intermediario = wsdocument.Intermediary;
                datidocumento.CodiceFiscaleIntermediario = wsdocument.IntermediaryFiscalCode;
                datidocumento.DenominazioneCliente = wsdocument.Customer;
                datidocumento.PartitaIVACliente = wsdocument.CustomerFiscalVat;
                datidocumento.CodiceFiscaleCliente = wsdocument.CustomerFiscalCode;
                datidocumento.NomeFile = wsdocument.Path;
                datidocumento.Esercizio = wsdocument.Year;
                datidocumento.AreaConservazione = wsdocument.ConservationArea;
                datidocumento.StatoConservazione = wsdocument.ConservationDocumentState;
                datidocumento.PresenzaAllegati = wsdocument.HasAttachment;
                datidocumento.StatoRicevute = wsdocument.ReceiptState;
                datidocumento.StatoRicevutePA = wsdocument.ReceiptStatePA;
                datidocumento.DataInserimento = wsdocument.InsertDate;
                datidocumento.DataInvio = wsdocument.SendDate;
                datidocumento.DataInvioConservazione = wsdocument.SentToConservationDate;
                }

            return datidocumento;
        }

        /// <summary>
        /// Runs Search page by page and gathers every document into one collection. It returns null
        /// when a call fails (after a message box) or when any page comes back empty or not an
        /// array, even if earlier pages had rows.
        /// </summary>
        private static ObservableCollection<WSDocument> SearchAI(string utente, string password, NameValueCollection parametersToAdd,bool tipoinvio)
        {
            // Pages are numbered from 1; npagina is incremented before the first request.
            Int32 npagina = 0;
            Int32 ntotalepagine = 1;
            Int32 nrighetotali = 0;
            WSDocument wsdocument = new WSDocument();
            ObservableCollection<WSDocument> wsdocuments= new ObservableCollection<WSDocument>();
            // Loop runs until the rows collected equal the total the service reports.
            // ntotalepagine starts at 1 only so that the loop is entered. Example: total 45 with
            // 20 rows per page gives counts 20, 40, 45, which means three calls.
            while (nrighetotali != ntotalepagine)
            {
                npagina += 1;
                // Copying the caller's parameters for each page keeps "page" from being appended
                // again; NameValueCollection.Add on an existing key adds a second value instead of
                // replacing it.
                NameValueCollection parametersToAdd1 = new NameValueCollection(parametersToAdd);
                parametersToAdd1.Add("page", npagina.ToString());                
                bWebServiceResult = RunMethodAI("Search", utente, password, parametersToAdd1, "", tipoinvio, out sWebServiceReturnString);
                if (!bWebServiceResult)
                {
                    // InnerException is concatenated as it is; while it is null it adds nothing
                    // after the dash.
                    MessageBox.Show("Errore ricerca documento. Riprovare " + sWebServiceReturnString + "-" + InnerException, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return null ;
                }
                WSSearchResult wsresult = Newtonsoft.Json.JsonConvert.DeserializeObject<WSSearchResult>(JsonHelper.FormatJson(sWebServiceReturnString));
                Newtonsoft.Json.Linq.JArray t = wsresult.ResultData as Newtonsoft.Json.Linq.JArray;
                // A result with no records ends in null rather than an empty collection, so
                // callers must test for null.
                if (! (t is Newtonsoft.Json.Linq.JArray) || t.Count() == 0) return null;
                foreach ( Newtonsoft.Json.Linq.JToken wsdoc in t)
                {
                    wsdocument =LeggiWsDocumentAI(wsdoc);
                    wsdocuments.Add(wsdocument);
                }
                // RecordsCount is the row count of this page and TotalRecordsCount is the overall
                // count, despite the variable names.
                nrighetotali += wsresult.RecordsCount;
                ntotalepagine = wsresult.TotalRecordsCount;
            }
            return wsdocuments;
        }

        #endregion

        #region RicercaGuidDocumentoAI
        /// <summary>
        /// Finds an active invoice from bridator number and date. The date is written with
        /// ToShortDateString, so bridator text follows the current culture.
        /// </summary>
        public static DatiDocumento RicercaGuidDocumentoAI(string utente, string password, bool tipoinvio,DateTime datadocumento,string numerodocumento)
        {
            sWebServiceReturnString = "";
            parametersToAdd = new NameValueCollection();
            // The search key joins number and date, for example "NUMERO=15&DATA=" followed by the
            // date in the current culture's short format.
            string keyexpression="NUMERO=" + numerodocumento +"&DATA=" + datadocumento.ToShortDateString();
            // The model type text here is "Fatture attive", with a lower-case a; the purchase
            // search sends "Fatture Attive".
            parametersToAdd.Add("modelType", "Fatture attive");
            parametersToAdd.Add("keyExpression", keyexpression.Trim());
            WSDocument wsdocument = new WSDocument();
            ObservableCollection<WSDocument> wsdocuments= SearchAI(utente, password, parametersToAdd, tipoinvio);
            // Only the first match is returned; no match or a failed search gives null through
            // LeggiDatiDocumento.
            if (wsdocuments != null && wsdocuments.Count() != 0) wsdocument = wsdocuments.First(); else wsdocument = null; 
            DatiDocumento datidocumento = null;
            datidocumento = LeggiDatiDocumento(wsdocument);
            return datidocumento;
        }
        #endregion

        #region Scaricaprincipale
        /// <summary>
        /// Downloads the HTML rendering of a document and writes it to a temporary .html file whose
        /// path is returned. It returns null after a message box when the call fails.
        /// </summary>
        public static string DownloadHtmlInvoiceAI(string utente, string password, bool tipoinvio, string documentguid)
        {
            WSFile wsfile = new WSFile();
            sWebServiceReturnString = "";
            parametersToAdd = new NameValueCollection();
            parametersToAdd.Add("documentGuid", documentguid.Trim());
            // sheetType is sent as the fixed value "1".
            parametersToAdd.Add("sheetType","1");
            bWebServiceResult = RunMethodAI("DownloadHTMLFormattedInvoice", utente, password, parametersToAdd, "", tipoinvio, out sWebServiceReturnString);
            if (!bWebServiceResult)
            {
                MessageBox.Show("Errore su Download documento " + sWebServiceReturnString, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return null;
            }
            WSResult wsrresult = Newtonsoft.Json.JsonConvert.DeserializeObject<WSResult>(JsonHelper.FormatJson(sWebServiceReturnString));
            Newtonsoft.Json.Linq.JObject t = wsrresult.ResultData as Newtonsoft.Json.Linq.JObject;
            // ResultData must be a JSON object here; otherwise t is null and this line throws.
            wsfile.FileName = (string) t["FileName"];
            // The object is turned back into JSON text and read a second time with
            // DataContractJsonSerializer as a WSFile. This replaces the instance that had only
            // FileName set.
            using (MemoryStream ms = new MemoryStream(Encoding.Unicode.GetBytes(wsrresult.ResultData.ToString())))
            {
                System.Runtime.Serialization.Json.DataContractJsonSerializer deserializer = new
                System.Runtime.Serialization.Json.DataContractJsonSerializer(typeof(WSFile));
                wsfile = (WSFile)deserializer.ReadObject(ms);
            }
            // The memory stream is sized to FileData and filled in one write, so WriteTo copies
            // exactly the file bytes.
            MemoryStream memStream = new MemoryStream();
            memStream.SetLength(wsfile.FileData.Length);
            memStream.Write(wsfile.FileData, 0, (int)memStream.Length);
            memStream.Flush();
            // GetTempFileName creates an empty .tmp file and returns its path. Replacing ".tmp"
            // with ".html" gives a second path, and that is where the content is written.
            string nomefile = System.IO.Path.GetTempFileName().Replace(".tmp",".html");
            FileStream fileStream = File.OpenWrite(nomefile);
            memStream.WriteTo(fileStream);
            fileStream.Flush();
            fileStream.Close();
            memStream.Flush();
            memStream.Close();

            return nomefile;
        }
        #endregion

        /// <summary>
        /// Searches passive ("A") or active invoices and returns them as ElencoDocumenti, leaving
        /// out documents in state "scartata". A failed or empty search yields an empty collection,
        /// not null.
        /// </summary>
        public static ObservableCollection<ElencoDocumenti> RicercaDocumentoAcquistoAI(string utente, string password, bool tipoinvio,string TipoImportazione, bool swriscarica,bool swricevidata,DateTime DallaData,DateTime AllaData,Anagrafica anagrafica)
        {
            sWebServiceReturnString = "";
            parametersToAdd = new NameValueCollection();
            // Any TipoImportazione other than "A" is treated as active invoices.
            if ( TipoImportazione == "A" ) parametersToAdd.Add("modelType", "Fatture Passive"); 
            else parametersToAdd.Add("modelType", "Fatture Attive");

            string keyexpression= string.Empty;
            // Without swriscarica, only documents with CONTABILIZZATO=0 are requested. With it,
            // the filter is by insertion date instead, from DallaData to the end of AllaData.
            if ( ! swriscarica)
                keyexpression = "CONTABILIZZATO=0";
            else keyexpression = "dateInsertedFrom=" + DallaData.ToShortDateString() + "&dateInsertedTo=" + AllaData.AddDays(1).AddMilliseconds(-1) ;
            // This replaces the whole expression built above, so swricevidata wins over
            // swriscarica. It filters on registration date using the same end-of-day rule.
            if (swricevidata)
            {
                keyexpression = "CONTABILIZZATO=0";
                keyexpression = keyexpression + "&registrationDateFrom=" + DallaData.ToShortDateString() + "&registrationDateTo=" + AllaData.AddDays(1).AddMilliseconds(-1);
            }
            // The supplier VAT filter is appended only when an Anagrafica with a non-empty
            // PartitaIva is given, and it is trimmed first.
            if (anagrafica != null && !String.IsNullOrEmpty(anagrafica.PartitaIva)) keyexpression = keyexpression + "&CEDENTEPRESTATORECODICE=" + anagrafica.PartitaIva.Trim();
            parametersToAdd.Add("keyExpression", keyexpression);
            ObservableCollection<WSDocument> wsdocuments= SearchAI(utente, password, parametersToAdd, tipoinvio);
            ObservableCollection<FatturazioneElettronica.Model.ElencoDocumenti> elencodocumenti = new ObservableCollection<FatturazioneElettronica.Model.ElencoDocumenti>();
            if (wsdocuments != null)
            {
                foreach (WSDocument wsdocument in wsdocuments)
                {
                    // The comparison ignores case, because DocumentState is lowered first;
                    // DocumentState must not be null.
                    if (wsdocument.DocumentState.ToLower() != "scartata")
                    {
                        ElencoDocumenti elencodocumento = new ElencoDocumenti();
                        elencodocumento.IdDocumento = wsdocument.DocumentGuid;
                        elencodocumento.Esercizio = wsdocument.Year;
                        elencodocumento.Descrizione = wsdocument.Description;
                        elencodocumento.PartitaIVAAzienda = wsdocument.CustomerFiscalVat;
                        elencodocumento.DenominazioneCliente = wsdocument.Customer;
                        WSKey wskey = wsdocument.Keys.FirstOrDefault(x => x.Name == "DATA");
                        // The DATA value is parsed with the current culture and must be valid date
                        // text; a missing key just leaves Data unset.
                        if (wskey != null) elencodocumento.Data = Convert.ToDateTime(wskey.Value);
                        wskey = wsdocument.Keys.FirstOrDefault(x => x.Name == "NUMERO");
                        if (wskey != null) elencodocumento.Numero = wskey.Value;
                        // For purchases the counterpart code is CEDENTEPRESTATORECODICE, for sales
                        // CFCESSIONARIOCOMMITTENTE. Either one lands in PartitaIVACliente.
                        if (TipoImportazione == "A") wskey = wsdocument.Keys.FirstOrDefault(x => x.Name == "CEDENTEPRESTATORECODICE");
                        else wskey = wsdocument.Keys.FirstOrDefault(x => x.Name == "CFCESSIONARIOCOMMITTENTE");
                        if (wskey != null) elencodocumento.PartitaIVACliente = wskey.Value;
                        wskey = wsdocument.Keys.FirstOrDefault(x => x.Name == "IdDocumentoSDI");
                        if (wskey != null) elencodocumento.CodiceSDI = wskey.Value;
                        wskey = wsdocument.Keys.FirstOrDefault(x => x.Name == "DATAREGISTRAZIONE");
                        // Unlike DATA, an empty DATAREGISTRAZIONE value is skipped rather than
                        // parsed.
                        if (wskey != null && !string.IsNullOrEmpty(wskey.Value)) elencodocumento.DataOraRicezione = Convert.ToDateTime(wskey.Value);
                        elencodocumenti.Add(elencodocumento);
                    }
                }
            }
            return elencodocumenti;
        }
        #endregion



        #endregion
        /// <summary>
        /// Static text that SearchAI appends to its error message; it starts as null and is only
        /// read in the code shown.
        /// </summary>
        public static string InnerException
        {
            get;
            set;
        }

    }
}
#pragma warning restore // Restore warnings to default state
