using LibreriaWS;
using LibreriaWS.WSAttivazioni;
using Libreria;
using System;
using System.Collections.Generic;
using System.Text;
using System.Xml.Linq;
using System.IO;
using System.Net;
using System.Net.Sockets;
using FatturazioneElettronica.Model;
using System.Security.Cryptography;
using System.Collections.Specialized;
using System.Linq;
using System.Globalization;
using System.Text.RegularExpressions;
using System.Web;
using System.IO.Compression;
using Method = System.Net.WebRequestMethods;
using System.Collections.ObjectModel;
using Newtonsoft.Json;
using System.Text.Json;
using System.Text.Json.Serialization;
using Newtonsoft.Json.Linq;
using System.Windows;
using System.Net.Http;
using System.Net.Http.Headers;

namespace FatturazioneElettronica.VVModel
{
    public partial class FatturazioneElettronicaVVM : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Builds a WSDocument from one JSON entry of the AI service reply, reading each field by
        /// its JSON property name.
        /// </summary>
        private static WSDocument LeggiWsDocumentAI(Newtonsoft.Json.Linq.JToken item)
        {
            WSDocument oWsDocument2 = new WSDocument();
            // The string casts give null when a property is missing, so absent text fields stay
            // null rather than failing.
            oWsDocument2.DocumentGuid = (string)item["DocumentGuid"];
            oWsDocument2.Description = (string)item["Description"];
            oWsDocument2.DocumentState = (string)item["DocumentState"];
            oWsDocument2.ControlState = (string)item["ControlState"];
            oWsDocument2.Model = (string)item["Model"];
            oWsDocument2.Intermediary = (string)item["Intermediary"];
            oWsDocument2.IntermediaryFiscalCode = (string)item["IntermediaryFiscalCode"];
            oWsDocument2.Customer = (string)item["Customer"];
            // The JSON name here is CustomerVat, not CustomerFiscalVat, so the two names must stay
            // paired by hand if either side changes.
            oWsDocument2.CustomerFiscalVat = (string)item["CustomerVat"];
            oWsDocument2.CustomerFiscalCode = (string)item["CustomerFiscalCode"];
            oWsDocument2.Path = (string)item["Path"];
            // Unlike the string casts, the int and bool casts here and below throw if the property
            // is missing or JSON null, so Year, ConservationDocumentState and HasAttachment must
            // always be present.
            oWsDocument2.Year = (int)item["Year"];
            oWsDocument2.ConservationArea = (string)item["ConservationArea"];
            oWsDocument2.ConservationDocumentState = (int)item["ConservationDocumentState"];
            oWsDocument2.HasAttachment = (bool)item["HasAttachment"];
            oWsDocument2.ReceiptState = (string)item["ReceiptState"];
            oWsDocument2.ReceiptStatePA = (string)item["ReceiptStatePA"];
            oWsDocument2.InsertDate = (string)item["InsertDate"];
            oWsDocument2.SendDate = (string)item["SendDate"];
            oWsDocument2.SentToConservationDate = (string)item["SentToConservationDate"];
            // Both collections are created even when the JSON has no Keys or Properties, so
            // callers always get non-null, possibly empty, collections.
            oWsDocument2.Keys = new ObservableCollection<WSKey>();
            oWsDocument2.Properties = new ObservableCollection<WSProperty>();
            // A null here means the entry has no Keys property at all, and the loop is then
            // skipped.
            var Keys = item["Keys"];
            if (Keys != null)
            {
                // Keys must be a JSON object. Each property becomes one WSKey with bridator name and
                // string value.
                foreach (JProperty jproperty in Keys)
                {
                    oWsDocument2.Keys.Add(new WSKey
                    {
                        Name = jproperty.Name,
                        Value = (string)jproperty.Value
                    });
                }
            }
            var Properties = item["Properties"];
            if (Properties != null)
            {
                foreach (JProperty jproperty2 in Properties)
                {
                    oWsDocument2.Keys.Add(new WSKey
                    {
                        Name = jproperty2.Name,
                        Value = (string)jproperty2.Value
                    });
                }
            }
            return oWsDocument2;
        }

        /// <summary>
        /// Calcola Hash SHA256 di un file
        /// </summary>
        public static string CalcolaHashAI(string sFile)
        {
            // Reads the whole file into memory before hashing, so memory use grows with file size,
            // and a missing file throws here.
            byte[] bytes = System.IO.File.ReadAllBytes(sFile);
            SHA256 oSha = null;
            try
            {
                // The CryptoServiceProvider implementation is tried first; on platforms that
                // reject it with PlatformNotSupportedException, the managed implementation is
                // tried next.
                oSha = new SHA256CryptoServiceProvider();
            }
            catch (PlatformNotSupportedException)
            {
                try
                {
                    oSha = new SHA256Managed();
                }
                catch (Exception)
                {
                }
            }
            if (oSha != null)
            {
                // BitConverter.ToString gives uppercase hex byte pairs joined by hyphens, so a
                // 32-byte SHA-256 digest becomes a 95-character string such as "3F-A0-…".
                byte[] hashArray = oSha.ComputeHash(bytes);
                return BitConverter.ToString(hashArray);
            }
            else
                return Convert.ToBase64String(bytes);
        }
        /// <summary>
        /// Convenience overload for calls with no extra objects to serialize; it passes null for
        /// parametersToSerialize.
        /// </summary>
        private static bool RunMethodAI(string sMethodName, string utente, string password, NameValueCollection nvParametersToAdd, string sFileToUpload, bool tipoinvio, out string sWebServiceReturnString)
        {
            return RunMethodAI(sMethodName, utente, password, nvParametersToAdd, null, sFileToUpload, tipoinvio, out sWebServiceReturnString);
        }

        /// <summary>
        /// Every call sends userName and userPassword first, built by FormaUtente and FormaPassword
        /// for the "AI" service and the chosen send mode, followed by the caller's own parameters
        /// in their order.
        /// </summary>
        private static bool RunMethodAI(string sMethodName,  string utente, string password, NameValueCollection nvParametersToAdd, Dictionary<string, object> parametersToSerialize, string sFileToUpload, bool tipoinvio, out string sWebServiceReturnString)
        {
            string sErrore = "";
            string sReturn = string.Empty;
            NameValueCollection oParametersToSend = new NameValueCollection();
            oParametersToSend.Add("userName", FormaUtente("AI", utente, tipoinvio));
            oParametersToSend.Add("userPassword", FormaPassword("AI", password, tipoinvio));
            // Copies by index and key, so a key that appears twice in nvParametersToAdd is read
            // back as its comma-joined value and added once per occurrence.
            for (int i = 0; i < nvParametersToAdd.Count; i++)
            {
                oParametersToSend.Add(nvParametersToAdd.Keys[i], nvParametersToAdd[nvParametersToAdd.Keys[i]]);
            }

            // Always sent as POST with no pre-serialized body, so CallServiceMethodAI takes its
            // JSON-parameter branch, or its upload branch when sFileToUpload is set.
            bool success = CallServiceMethodAI(sMethodName, "POST", null, oParametersToSend, parametersToSerialize, sFileToUpload, tipoinvio, out sReturn);
            if (!success) sErrore = sReturn;
            // Decoding runs on error text as well as on success replies, so the caller gets
            // readable text either way; the bool result tells which it is.
            sReturn = DecodificaStringaJsonAI(sReturn);
            sWebServiceReturnString = sReturn;
            return success;
        }

        /// <summary>
        /// Sends one request to the AI service URL for the send mode plus methodName and returns
        /// true unless an exception is thrown. The reply body, or error text, comes back in
        /// sResponse.
        /// </summary>
        private static bool CallServiceMethodAI(string methodName, string requestMethod,
                               byte[] serializedObject, NameValueCollection parameters,
                               Dictionary<string, object> parametersToSerialize,
                               string sFileToUpload,
                               bool tipoinvio,
                               out string sResponse)
        {
            sResponse = string.Empty;
            DateTime dpartenza = DateTime.Now;
            // One hour, in milliseconds, used for the request and read timeouts.
            int iMilliRead = 3600000;
            string urlservice = ImpostaUrl("AI", tipoinvio);
            try
            {
                // The service base URL and the method name are joined by plain concatenation, so
                // the base URL must end with whatever separator the method path needs.
                Uri address = new Uri(urlservice + methodName);
                
                // With a raw byte body, the body is posted as JSON over HTTP/1.0 with no
                // keep-alive. If parameters are also given, the branches below then send a second
                // request that overwrites sResponse.
                if (serializedObject != null)
                {
                    // Create the web request  
                    HttpWebRequest request = WebRequest.Create(address) as HttpWebRequest;
                    request.Timeout = iMilliRead;
                    request.ReadWriteTimeout = iMilliRead;
                    request.ServicePoint.MaxIdleTime = iMilliRead;
                    request.ServicePoint.ConnectionLeaseTimeout = -1;
                    // TCP keep-alive probes start after 20 seconds of idle time and repeat every
                    // 10 seconds, so long server-side work does not drop the connection.
                    request.ServicePoint.SetTcpKeepAlive(true, 20000, 10000);
                    request.KeepAlive = false;
                    request.Accept = "application/json";
                    // Set POST or PUT method  
                    request.Method = requestMethod;
                    request.ProtocolVersion = HttpVersion.Version10;
                    request.ContentType = "application/json;charset=utf-8";

                    request.Headers.Add("Content-Transfer-Encoding", "binary");
                    request.ContentLength = serializedObject.Length;
                    // Get the request stream  
                    using (Stream postStream = request.GetRequestStream())
                    {
                        // Write the object to the request stream  
                        postStream.Write(serializedObject, 0, serializedObject.Length);
                    }

                    // Get the response

                    using (var webResponse = (HttpWebResponse)request.GetResponse())
                    {
                        using (var reader = new StreamReader(webResponse.GetResponseStream()))
                        {
                            sResponse = reader.ReadToEnd();
                        }
                    }
                }
                // String parameters become one flat JSON object. For example, userName=u and
                // userPassword=p give {"userName":"u","userPassword":"p"}. Values are URL-encoded
                // inside the quotes, so "a b" is sent as "a+b".
                if (parameters != null && string.IsNullOrEmpty(sFileToUpload))
                {
                    // invio con parametri stringa
                    string strParameters = string.Empty;
                    for (int iPar = 0, loopTo = parameters.Keys.Count - 1; iPar <= loopTo; iPar++)
                        strParameters += ",\"" + parameters.Keys[iPar] + "\":\"" + System.Web.HttpUtility.UrlEncode(parameters[parameters.Keys[iPar]]) + "\"";
                    if (parametersToSerialize != null)
                    {
                        // Objects are written as JSON through Newtonsoft without quotes around
                        // them, so nested objects and arrays keep their structure next to the
                        // string fields.
                        foreach (KeyValuePair<string, object> obj in parametersToSerialize)
                            strParameters += ",\"" + obj.Key + "\":" + JsonConvert.SerializeObject(obj.Value);
                    }

                    // Removes the leading comma before wrapping in braces. When there are no
                    // parameters at all, the body is sent as an empty string.
                    if (strParameters.Length > 0)
                        strParameters = "{" + strParameters.Substring(1) + "}";
                    using (ExtendedWebClient client = new ExtendedWebClient())
                    {
                        client.Timeout = iMilliRead;
                        client.Headers[HttpRequestHeader.ContentType] = "application/json";
                        sResponse = client.UploadString(address, strParameters);
                    }
                }
                else if (parameters != null && !string.IsNullOrEmpty(sFileToUpload))
                {
                    // invio file
                    CookieContainer cntCookie = new CookieContainer();
                    // The file is posted as a multipart form field named "file", and the
                    // parameters go in the query string instead of the body.
                    sResponse = UploadFileExAI(sFileToUpload, urlservice + methodName, "file", null, parameters, cntCookie);
                }

                return true;
            }
            catch (Exception ex)
            {
                DateTime dfine = DateTime.Now;
                // The error text carries the exception message plus the seconds elapsed since the
                // call began, for example "The operation has timed out - 3600.12", which helps
                // tell a timeout from an immediate failure.
                sResponse = ex.Message + " - " + (dfine - dpartenza).TotalSeconds.ToString();
                // Stored in a static member shared by every caller, so a later failing call
                // replaces the value.
                InnerException = ex.InnerException?.ToString();
                return false;
            }
        }

        public static string DecodificaStringaJsonAI(string value)
        {
            string s = value;
            s = Regex.Replace(value, @"\\u(?<Value>[a-zA-Z0-9]{4})", m => { return ((char)int.Parse(m.Groups["Value"].Value, NumberStyles.HexNumber)).ToString(); });
            return s;
        }

        /// <summary>
        /// Posts one file as multipart/form-data. The fields in querystring are sent in the URL,
        /// and the server's reply body is returned as text.
        /// </summary>
        public static string UploadFileExAI(string uploadfile, string url, string fileFormName, string contenttype, NameValueCollection querystring, CookieContainer cookies)
        {

            if ((fileFormName == null) || fileFormName.Length == 0)
            {
                fileFormName = "file";
            }
            if ((contenttype == null) || contenttype.Length == 0)
            {
                contenttype = "application/octet-stream";
            }
            string postdata;
            postdata = "?";
            if (querystring != null)
            {
                // Builds "?k1=v1&k2=v2&" with the values as given and no encoding, so values
                // containing & or = change the query the server sees.
                for (int i = 0, loopTo = querystring.Keys.Count - 1; i <= loopTo; i++)
                {
                    postdata = postdata + querystring.Keys[i] + "=" + querystring[querystring.Keys[i]] + "&";
                }
            }
            Uri uri = new Uri(url + postdata);
            // The boundary is derived from the current tick count in hex, which keeps it different
            // from call to call.
            string boundary = "----------" + DateTime.Now.Ticks.ToString("x");
            HttpWebRequest webrequest = (HttpWebRequest)WebRequest.Create(uri);
            webrequest.CookieContainer = cookies;
            webrequest.ContentType = "multipart/form-data; boundary=" + boundary;
            webrequest.Method = "POST";
            // Thirty minutes, in milliseconds, for large uploads.
            webrequest.Timeout = 1800000;
            webrequest.ReadWriteTimeout = 1800000;
            // Build up the post message header
            StringBuilder sb = new StringBuilder();
            sb.Append("--");
            sb.Append(boundary);
            sb.Append("\r\n");
            sb.Append(@"Content-Disposition: form-data; name=""");
            sb.Append(fileFormName);
            sb.Append(@"""; filename=""");
            // Only the file name, without its folder, is sent as the filename attribute.
            sb.Append(Path.GetFileName(uploadfile));
            sb.Append(@"""");
            sb.Append("\r\n");
            sb.Append("Content-Type: ");
            sb.Append(contenttype);
            sb.Append("\r\n");
            sb.Append("\r\n");

            string postHeader = sb.ToString();
            byte[] postHeaderBytes = Encoding.UTF8.GetBytes(postHeader);

            // Build the trailing boundary string as a byte array

            byte[] boundaryBytes = Encoding.ASCII.GetBytes("\r\n--" + boundary + "\r\n");

            using (FileStream fileStream = new FileStream(uploadfile, FileMode.Open, FileAccess.Read))
            {
                // ContentLength must equal the exact byte count written below: the header bytes,
                // then the file bytes, then the trailing boundary bytes. Any difference makes the
                // request fail.
                long length = postHeaderBytes.Length + fileStream.Length + boundaryBytes.Length;
                string sResponse = "";
                webrequest.ContentLength = length;

                using (Stream requestStream = webrequest.GetRequestStream())
                {
                    // Write out our post header
                    requestStream.Write(postHeaderBytes, 0, postHeaderBytes.Length);

                    // Write out the file contents
                    byte[] buffer = new Byte[checked((uint)Math.Min(4096, (int)fileStream.Length))];
                    // The buffer holds at most 4096 bytes and shrinks to the file size for small
                    // files. For an empty file it has zero length, the first Read returns 0 and
                    // nothing is copied.
                    int bytesRead = 0;
                    while ((bytesRead = fileStream.Read(buffer, 0, buffer.Length)) != 0)
                        requestStream.Write(buffer, 0, bytesRead);

                    // Write out the trailing boundary
                    requestStream.Write(boundaryBytes, 0, boundaryBytes.Length);

                    // The response is read while the request stream is still open, inside its
                    // using block.
                    using (WebResponse responce = webrequest.GetResponse())
                    {
                        using (Stream s = responce.GetResponseStream())
                        {
                            using (StreamReader sr = new StreamReader(s))
                            {

                                sResponse = sr.ReadToEnd();
                            }
                        }
                    }
                }
                return sResponse;
            }
        }
        /// <summary>
        /// Builds a UNC path of the form \\server\share\DNRCOPIETEMP\terminal\nomecartella, so each
        /// terminal gets its own temporary area on the shared folder.
        /// </summary>
        private static string CartellaTempAI(string nomecartella)
        {
            return "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\DNRCOPIETEMP\\" + InfoGlobali.NomeTerminale + "\\" + nomecartella;
        }
        #region Procedure easy invoice
        /// <summary>
        /// Asks the counter endpoint for the number of active and passive invoices in calendar year
        /// esercizio. Returns an empty StatisticheFE when no token is available or the reply holds
        /// no data.
        /// </summary>
        public static StatisticheFE DocumentiDisponibiliEI(string username, string passwordsito, string codiceazienda, bool tipoinvio, int esercizio)
        {
            StatisticheFE mydocumenti = new StatisticheFE();
            string token = CalcoloTokenEI();
            if (!string.IsNullOrEmpty(token))
            {
                string method = "https://api.easyinvoice.it/invoiceCounter";
                var multiForm = new MultipartFormDataContent();
                multiForm.Add(new StringContent(token), "token");
                multiForm.Add(new StringContent(codiceazienda), "azienda");
                // The year is padded to four digits, so esercizio 2024 sends the range 2024-01-01
                // to 2024-12-31.
                multiForm.Add(new StringContent(esercizio.ToString("0000") + "-01-01"), "data_da");
                multiForm.Add(new StringContent(esercizio.ToString("0000") + "-12-31"), "data_a");
                string myrisposta = EseguiComandoEI(method, multiForm);
                // RispostaErroreEI is the shared error slot read after each service call, and null
                // is taken as success.
                if (RispostaErroreEI == null)
                {
                    if (!string.IsNullOrEmpty(myrisposta))
                    {
                        // The reply is passed through JsonHelper.FormatJson before being
                        // deserialized into the counter model.
                        var risposta = JsonConvert.DeserializeObject<RispostaContatore>(JsonHelper.FormatJson(myrisposta));
                        var mydati = risposta.dati.FirstOrDefault();
                        if (mydati != null)
                        {
                            var mytipologie = mydati.TipologieDocumenti.FirstOrDefault();
                            if (mytipologie != null)
                            {
                                // Only the first data entry and bridator first document type are
                                // counted. The used total is active plus passive.
                                mydocumenti.DocumentiUtilizzati = mytipologie.Attivi + mytipologie.Passivi;
                                mydocumenti.DocumentiAttivi = mytipologie.Attivi;
                                mydocumenti.DocumentiPassivi = mytipologie.Passivi;
                            }
                        }
                    }
                }
                else
                    MessageBox.Show("DocumentiDisponibiliEI - " + RispostaErroreEI.CodiceErrore.ToString() + "-" + RispostaErroreEI.MessaggioErrore, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);

            }
            return mydocumenti;
        }
        /// <summary>
        /// Returns the list of companies known to the service, or an empty DatiAziende when no
        /// token is available or the call reports an error.
        /// </summary>
        public static DatiAziende ListaAziendeAttiveEI(bool tipoinvio)
        {
            DatiAziende mydatiaziende = new DatiAziende();

            string token = CalcoloTokenEI();

            if (!string.IsNullOrEmpty(token))
            {
                string method = "https://api.easyinvoice.it/listaAziende";
                var multiForm = new MultipartFormDataContent();
                multiForm.Add(new StringContent(token), "token");
                multiForm.Add(new StringContent("utente-demo"), "username");
                string myrisposta = EseguiComandoEI(method, multiForm);
                if (RispostaErroreEI == null)
                    mydatiaziende = JsonConvert.DeserializeObject<DatiAziende>(JsonHelper.FormatJson(myrisposta));
                else
                    MessageBox.Show("ListaAziendeEI - " + RispostaErroreEI.CodiceErrore.ToString() + "-" + RispostaErroreEI.MessaggioErrore, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            }
            return mydatiaziende;
        }

        /// <summary>
        /// Uploads one sales invoice file as a multipart form with the user name and token. On
        /// success, the document is identified by its file name rather than by any value from the
        /// reply.
        /// </summary>
        public static InvioDocumento InvioDocumentovenditaEI(string momefile, string username, string passwordsito, string codiceazienda, bool tipoinvio)
        {
            InvioDocumento invio = new InvioDocumento();
            string token = CalcoloTokenEI();
            string method = "https://api.easyinvoice.it/upload";
            var multiForm = new MultipartFormDataContent();
            multiForm.Add(new StringContent(username), "username");
            multiForm.Add(new StringContent(token), "token");
            // The FileStream is handed to StreamContent, and the file stays open for reading while
            // EseguiComandoEI sends the form.
            multiForm.Add(new StreamContent(new FileStream(momefile, FileMode.Open)), "file", Path.GetFileName(momefile));
            string myrisposta = EseguiComandoEI(method, multiForm);
            if (RispostaErroreEI == null)
            {
                var risposta = JsonConvert.DeserializeObject<RichiestaToken>(JsonHelper.FormatJson(myrisposta));
                invio.IdInvio = Path.GetFileName(momefile);
            }
            else
            {
                // On error, the service error code and message are copied into the result and
                // written to the operation log, and no message box is shown.
                invio.CodiceErrore = RispostaErroreEI.CodiceErrore;
                invio.MessaggioErrore = RispostaErroreEI.MessaggioErrore;
                Varie.RegistraLogOperazione("FE", "Errore - InvioDocumentovenditaEI : " + RispostaErroreEI.CodiceErrore.ToString() + " - " + RispostaErroreEI.MessaggioErrore);

            }
            return invio;
        }

        /// <summary>
        /// Makes no service call. For sales invoices sent to conservation it only records the file
        /// name as the send id, and every other combination shows a message box.
        /// </summary>
        public static InvioDocumento InvioDocumentoAcquistoEI(string momefile, string username, string passwordsito, string codiceazienda, bool tipoinvio, string tipofatture, bool swconservazione)
        {
            InvioDocumento invio = new InvioDocumento();
            if (tipofatture == "V" && swconservazione)
            {
                invio.IdInvio = Path.GetFileName(momefile);
            }
            else
                MessageBox.Show("InvioDocumentoAcquistoEI - Funzione non implementata", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);

            return invio;
        }

        /// <summary>
        /// Only shows a message box and always returns true.
        /// </summary>
        public static bool CancellaDocumentoEI(string username, string passwordsito, string codiceazienda, bool tipoinvio, string documentguid)
        {
            bool retval = true;
            MessageBox.Show("CancellaDocumentoEI - Funzione non implementata", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            return retval;
        }

        /// <summary>
        /// Only shows a message box and returns an empty DatiDocumento.
        /// </summary>
        public static DatiDocumento RicercaGuidDocumentoEI(string username, string passwordsito, string codiceazienda, bool tipoinvio, DateTime datadocumento, string numerodocumento)
        {
            DatiDocumento datidocumento = new DatiDocumento();
            MessageBox.Show("RicercaGuidDocumentoEI - Funzione non implementata", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            return datidocumento;
        }
        /// <summary>
        /// Downloads an invoice archive and lists the invoices described in its QUADRATURA.XML. The
        /// first element returned is not an invoice: it carries the archive path in IdDocumento and
        /// 0 in Esercizio.
        /// </summary>
        public static ObservableCollection<ElencoDocumenti> RicercaDocumentoAcquistoEI(string username, string passwordsito, string codiceazienda, bool tipoinvio, string TipoImportazione, bool swriscarica, bool swricevidata, DateTime DallaData, DateTime AllaData, Anagrafica anagrafica)
        {
            Varie.RegistraLogOperazione("FE", "Inizio - RicercaDocumentoAcquistoEI : ");
            ObservableCollection<ElencoDocumenti> mydocumenti = new ObservableCollection<ElencoDocumenti>();
            string token = CalcoloTokenEI();
            string method = "https://api.easyinvoice.it/downloadNewPassiveInvoices";
            var multiForm = new MultipartFormDataContent();
            multiForm.Add(new StringContent(token), "token");
            multiForm.Add(new StringContent(codiceazienda), "azienda");
            // The endpoint is chosen in steps. By default it fetches new passive invoices;
            // swriscarica switches to re-downloading passive invoices in a date range. Any
            // TipoImportazione other than "A" then switches to active invoices by date, and the
            // date fields are still sent only when swriscarica is set.
            if (swriscarica)
            {
                method = "https://api.easyinvoice.it/redownloadPassiveInvoicesByDates";
                multiForm.Add(new StringContent(Invertidata(DallaData)), "data_da");
                multiForm.Add(new StringContent(Invertidata(AllaData)), "data_a");
            }
            if (TipoImportazione != "A")
                method = "https://api.easyinvoice.it/downloadActiveInvoicesByDates";

            // Here the result is used as a path to a ZIP archive on disk.
            string myrisposta = EseguiComandoEIDownloadSync(method, multiForm); //File zip di QUADRATURA.XML
            if (RispostaErroreEI == null)
            {
                using (var archive = ZipFile.OpenRead(myrisposta))
                {
                    var list = archive.GetEntry("QUADRATURA.XML");
                    if (list is not null)
                        list.ExtractToFile(Path.Combine(CartellaTempEI("FP"), list.FullName), true);
                }
                string mefile = CartellaTempEI("FP\\QUADRATURA.XML");
                if (!File.Exists(mefile))
                {
                    // Returns null instead of an empty collection when the summary file is absent,
                    // so callers must check for null.
                    return null;
                }
                mydocumenti.Add(new ElencoDocumenti { IdDocumento = myrisposta, Esercizio = 0 });
                XDocument xml = XDocument.Load(mefile);
                var documenti = XMLHelper.getDescendants(xml, "Fattura");
                string strdata = string.Empty;
                foreach (var documento in documenti)
                {
                    ElencoDocumenti ed = new ElencoDocumenti();
                    ed.PartitaIVAAzienda = XMLHelper.getDescendantValue(documento, "PartitaIVAAzienda").ToUpper();
                    // Drops a signed-file suffix in either case, so "IT01_x.xml.p7m" becomes
                    // "IT01_x.xml".
                    ed.IdDocumento = XMLHelper.getDescendantValue(documento, "NomeFile").Replace(".P7M", "").Replace(".p7m", "");
                    strdata = XMLHelper.getDescendantValue(documento, "DataNodo");
                    // DataNodo and DataDoc are read as yyyyMMdd, so "20240315" becomes 15 March
                    // 2024. A shorter or non-numeric value throws and stops the whole list.
                    ed.DataOraRicezione = new DateTime(Convert.ToInt32(strdata.Substring(0, 4)), Convert.ToInt32(strdata.Substring(4, 2)), Convert.ToInt32(strdata.Substring(6, 2)));
                    // The supplier name is stored in the DenominazioneCliente field.
                    ed.DenominazioneCliente = XMLHelper.getDescendantValue(documento, "Fornitore");
                    ed.Numero = XMLHelper.getDescendantValue(documento, "NrDoc");
                    strdata = XMLHelper.getDescendantValue(documento, "DataDoc");
                    ed.Esercizio = Convert.ToInt32(strdata.Substring(0, 4));
                    ed.Data = new DateTime(Convert.ToInt32(strdata.Substring(0, 4)), Convert.ToInt32(strdata.Substring(4, 2)), Convert.ToInt32(strdata.Substring(6, 2)));
                    ed.PartitaIVACliente = XMLHelper.getDescendantValue(documento, "PartitaIVA");
                    mydocumenti.Add(ed);
                }
            }
            else
            {
                MessageBox.Show("RicercaDocumentoAcquistoEI - " + RispostaErroreEI.CodiceErrore.ToString() + "-" + RispostaErroreEI.MessaggioErrore, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                Varie.RegistraLogOperazione("FE", "Errore - RicercaDocumentoAcquistoEI : " + RispostaErroreEI.CodiceErrore.ToString() + " - " + RispostaErroreEI.MessaggioErrore);
            }
            return mydocumenti;
        }

        /// <summary>
        /// Only shows a message box and returns an empty collection.
        /// </summary>
        public static ObservableCollection<ElencoDocumenti> RicercaDocumentoAcquistoEI(string username, string passwordsito, string codiceazienda, bool tipoinvio, string TipoImportazione, int esercizio)
        {
            ObservableCollection<ElencoDocumenti> mydocumenti = new ObservableCollection<ElencoDocumenti>();
            MessageBox.Show("RicercaDocumentoAcquistoEI - Funzione non implementata", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            return mydocumenti;
        }

        /// <summary>
        /// Moves a file already present in the FP temporary folder under the name documentguid to
        /// nomefile, overwriting the target. File.Copy throws if the source is missing, and the
        /// source is deleted only after a successful copy.
        /// </summary>
        public static void DownloadDocumentEI(string username, string passwordsito, string codiceazienda, bool tipoinvio, string documentguid, string nomefile)
        {
            string mefile = CartellaTempEI("FP\\") + documentguid;
            File.Copy(mefile, nomefile, true);
            File.Delete(mefile);
        }
        /// <summary>
        /// Downloads the receipts for one sent document, identified by its file name, and returns
        /// one DatiRicevuta per receipt file, sorted by DataScarico. An empty documentguid returns
        /// an empty collection without any call.
        /// </summary>
        public static ObservableCollection<DatiRicevuta> ListaRicevuteEI(string username, string passwordsito, string codiceazienda, bool tipoinvio, string documentguid, bool swriscarica, DateTime datadocumento, string numerodocumento)
        {
            if (string.IsNullOrEmpty(documentguid))
                return new ObservableCollection<DatiRicevuta>();
            ObservableCollection<DatiRicevuta> mydati = new ObservableCollection<DatiRicevuta>();

            string token = CalcoloTokenEI();
            string method = "https://api.easyinvoice.it/downloadByNames";
            var multiForm = new MultipartFormDataContent();
            multiForm.Add(new StringContent(token), "token");
            multiForm.Add(new StringContent(documentguid), "file_names");
            multiForm.Add(new StringContent(codiceazienda), "azienda");

            string myrisposta = EseguiComandoEIDownloadSync(method, multiForm);
            if (RispostaErroreEI == null)
            {
                if (!string.IsNullOrEmpty(myrisposta))
                {
                    // The RFA folder is emptied before unzipping, so only receipts from this
                    // download are read.
                    string cartelladocumento = CartellaTempEI("RFA\\");
                    string mydoc = numerodocumento.Trim().Replace(" ", "-");
                    // The folder expected inside the archive is named from the document date and
                    // number. For example, 5 March 2024 and number " 12/A " give
                    // Attiva_20240305_12-A, because spaces, slashes and backslashes all become
                    // hyphens.
                    string cartellarisposta = "Attiva_" + datadocumento.Year.ToString("0000") + datadocumento.Month.ToString("00") + datadocumento.Day.ToString("00") + "_" + mydoc.Replace("/", "-").Replace("\\", "-").Trim();
                    Varie.SvuotaCartella(cartelladocumento);
                    Zip.UnZipFiles(myrisposta, CartellaTempEI("RFA\\"), "", false);


                    // If the archive has no folder with that name, the method returns an empty
                    // list without reporting an error.
                    if (Directory.Exists(cartelladocumento + cartellarisposta))
                    {
                        string[] filesNames = Directory.GetFiles(cartelladocumento + cartellarisposta, "*.*");
                        DatiRicevuta mdr = new DatiRicevuta();
                        string mydocnome = documentguid.Substring(0, documentguid.Length - 4);
                        foreach (string nomefile in filesNames)
                        {
                            XDocument risposta = XDocument.Load(nomefile);
                            // The receipt type is the two characters right after the document name
                            // and bridator separator in the receipt file name. The name is taken from
                            // documentguid minus bridator last four characters, so documentguid must
                            // carry a four-character extension such as ".xml". A file name shorter
                            // than that throws.
                            var tiporisposta = Path.GetFileNameWithoutExtension(nomefile).Substring(mydocnome.Length + 1, 2);
                            if (tiporisposta.ToUpper() == "MT")
                            {
                                // Receipt files of type MT are not listed.
                                continue;
                            }
                            mdr = new DatiRicevuta();
                            mdr.IdRicevuta = Path.GetFileName(nomefile);
                            mdr.IdDocumento = documentguid;
                            // For NE and DT receipts, DataScarico is today's date in long form;
                            // the committente outcome code is read when present.
                            if (tiporisposta == "NE" || tiporisposta == "DT")
                            {
                                mdr.DataScarico = DateTime.Now.ToLongDateString();
                                var mydata = from h in XMLHelper.getDescendants(risposta, "EsitoCommittente") select h;
                                if (mydata.FirstOrDefault() is not null)
                                    mdr.Esito = XMLHelper.getDescendantValue(mydata.FirstOrDefault(), "Esito");
                            }
                            else
                            {
                                // For other types, the first 19 characters of DataOraRicezione are
                                // kept with the T replaced by a space, so
                                // "2024-03-05T10:20:30.000+01:00" becomes "2024-03-05 10:20:30". A
                                // receipt without that element throws.
                                mdr.DataScarico = XMLHelper.getDescendants(risposta, "DataOraRicezione").FirstOrDefault().Value.Substring(0, 19).Replace("T", " ");
                            }

                            switch (tiporisposta)
                            {
                                case "NS":
                                    mdr.TipoRicevuta = "scartata";
                                    break;
                                case "RC":
                                    mdr.TipoRicevuta = "consegnata al destinatario";
                                    break;
                                case "MC":
                                    mdr.TipoRicevuta = "mancata consegna";
                                    break;
                                case "AD":
                                    mdr.TipoRicevuta = "accettata dal destinatario";
                                    break;
                                case "DT":
                                    mdr.TipoRicevuta = "decorrenza termini";
                                    break;
                                case "NE":
                                    mdr.TipoRicevuta = "rifiutata dal destinatario";
                                    // An NE receipt whose outcome is EC01 counts as accepted; any
                                    // other outcome counts as rejected.
                                    if (mdr.Esito == "EC01")
                                        mdr.TipoRicevuta = "accettata dal destinatario";
                                    break;
                                case "AT":
                                    mdr.TipoRicevuta = "impossibilita' di recapito";
                                    // Codes not listed here leave TipoRicevuta null.
                                    break;
                            }
                            // When the receipt has a ListaErrori element, the description of its
                            // first Errore becomes the rejection reason.
                            var mymotivo = XMLHelper.getDescendants(risposta, "ListaErrori");
                            if (mymotivo.FirstOrDefault() is not null)
                            {
                                var mycodice = XMLHelper.getExactDescendants(mymotivo.FirstOrDefault(), "Errore");
                                mdr.MotivoRifiuto = XMLHelper.getDescendantValue(mycodice.FirstOrDefault(), "Descrizione");
                            }

                            mdr.NomeFile = mdr.IdRicevuta;
                            mydati.Add(mdr);
                        }
                    }
                }
            }
            else
            {
                MessageBox.Show("ListaRicevuteEI - " + RispostaErroreEI.CodiceErrore.ToString() + "-" + RispostaErroreEI.MessaggioErrore, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                Varie.RegistraLogOperazione("FE", "Errore - ListaRicevuteEI : " + RispostaErroreEI.CodiceErrore.ToString() + " - " + RispostaErroreEI.MessaggioErrore);
            }
            // Sorts by the DataScarico string, so ISO-style timestamps sort by time, but long-form
            // dates from NE and DT receipts are compared as plain text with them.
            return new ObservableCollection<DatiRicevuta>(mydati.OrderBy(x => x.DataScarico));

        }
        /// <summary>
        /// Builds the same per-terminal UNC path as CartellaTempAI, so both services share one
        /// temporary area.
        /// </summary>
        private static string CartellaTempEI(string nomecartella)
        {
            return "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\DNRCOPIETEMP\\" + InfoGlobali.NomeTerminale + "\\" + nomecartella;
        }
        #endregion
    }
}
