/*
 * Talks to a remote document service through the shared RunMethodAI helper to search electronic
 * invoices, mark documents as accounted, list and download attachments and receipts, and save
 * their bytes to disk. Every method resets the shared static fields parametersToAdd and
 * sWebServiceReturnString before its call and reads bWebServiceResult and the returned JSON
 * afterwards, so overlapping calls would overwrite each other's values. Responses are JSON
 * envelopes whose ResultData is read either as a JArray of records or as a JObject turned into a
 * WSFile, whose FileData bytes go through a MemoryStream into a FileStream. Most failures are
 * shown in a modal MessageBox instead of being thrown. ListaRicevuteAI downloads each receipt
 * through DownloadRicevuteAI, which pulls the XML attachment out of .eml receipts.
 */
using Controlli;
using FatturazioneElettronica.Model;
using Libreria;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using OpenPop.Mime;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Collections.Specialized;
using System.Data;
using System.IO;
using System.IO.Compression;
using System.Linq;
using System.Runtime.Serialization.Json;
using System.Security.Principal;
using System.Text;
using System.Windows;
using Message = OpenPop.Mime.Message;

namespace FatturazioneElettronica.VVModel
{
    public partial class FatturazioneElettronicaVVM : ZENRELORModel
    {
        /// <summary>
        /// Runs two searches, one for documentYear esercizio and one for esercizio - 1, and merges
        /// them. A document from the previous year is kept only if its registration date falls in
        /// esercizio. For example, with esercizio N, a year N-1 invoice registered in year N is
        /// listed, while one registered in N-1 is dropped. TipoImportazione "A" selects passive
        /// invoices; any other value, null included, selects active ones.
        /// </summary>
        public static ObservableCollection<ElencoDocumenti> RicercaDocumentoAcquistoAI(string utente, string password, bool tipoinvio, string TipoImportazione, int esercizio)
        {
            string stipologia = string.Empty;
            sWebServiceReturnString = "";

            // A fresh collection is needed for each search because Add on an existing key appends
            // a second value instead of replacing it, so reusing the shared field would send
            // modelType and documentYear twice.
            parametersToAdd = new NameValueCollection();
            //modelType

            if (TipoImportazione == "A")
                parametersToAdd.Add("modelType", "Fatture Passive");
            else
                parametersToAdd.Add("modelType", "Fatture Attive");
            // The "0000" format pads the year to four digits, so 7 becomes "0007".
            parametersToAdd.Add("documentYear", esercizio.ToString("0000"));

            ObservableCollection<WSDocument> ListDocumenti = SearchAI(utente, password, parametersToAdd, tipoinvio);

            parametersToAdd = new NameValueCollection();
            //modelType

            if (TipoImportazione == "A")
                parametersToAdd.Add("modelType", "Fatture Passive");
            else
                parametersToAdd.Add("modelType", "Fatture Attive");
            parametersToAdd.Add("documentYear", (esercizio - 1).ToString("0000"));

            ObservableCollection<WSDocument> ListDocumenti2 = SearchAI(utente, password, parametersToAdd, tipoinvio);

            // Results of the current year come first, followed by those of the previous year.
            ListDocumenti = new ObservableCollection<WSDocument>(ListDocumenti.Concat(ListDocumenti2));

            ObservableCollection<ElencoDocumenti> Elenco = new ObservableCollection<ElencoDocumenti>();
            if (ListDocumenti != null)
            {
                foreach (WSDocument doc in ListDocumenti)
                {
                    ElencoDocumenti docs = new ElencoDocumenti();
                    {
                        docs.IdDocumento = doc.DocumentGuid;
                        docs.Esercizio = doc.Year;
                        docs.Descrizione = doc.Description;
                        docs.PartitaIVAAzienda = doc.CustomerFiscalVat;
                        docs.DenominazioneCliente = doc.Customer;

                        // Keys are looked up by exact, case-sensitive name, and only the first
                        // match is used. Convert.ToDateTime parses with the current culture and
                        // throws on text it cannot read.
                        var istfind = doc.Keys.FirstOrDefault(x => x.Name == "DATA");
                        if (istfind != null)
                            docs.Data = Convert.ToDateTime(istfind.Value);
                        istfind = doc.Keys.FirstOrDefault(x => x.Name == "NUMERO");
                        if (istfind != null)
                            docs.Numero = istfind.Value;

                        // For passive invoices the counterparty comes from the
                        // CEDENTEPRESTATORECODICE key, otherwise from CFCESSIONARIOCOMMITTENTE;
                        // both land in PartitaIVACliente.
                        if(TipoImportazione == "A")
                            istfind = doc.Keys.FirstOrDefault(x => x.Name == "CEDENTEPRESTATORECODICE");
                        else
                            istfind = doc.Keys.FirstOrDefault(x => x.Name == "CFCESSIONARIOCOMMITTENTE");
                        if (istfind != null)
                            docs.PartitaIVACliente = istfind.Value;
                        istfind = doc.Keys.FirstOrDefault(x => x.Name == "IdDocumentoSDI");
                        if (istfind != null)
                            docs.CodiceSDI = istfind.Value;
                        istfind = doc.Keys.FirstOrDefault(x => x.Name == "DATAREGISTRAZIONE");
                        // Unlike DATA, an empty DATAREGISTRAZIONE value is skipped, which leaves
                        // DataOraRicezione unset so the filter below keeps the document.
                        if (istfind != null && !string.IsNullOrEmpty(istfind.Value))
                            docs.DataOraRicezione = Convert.ToDateTime(istfind.Value);

                        // The || short-circuits, so .Value is only read when IsNullOrZero reports
                        // a reception date.
                        if (FunzioniNumeriche.IsNullOrZero(docs.DataOraRicezione) || docs.DataOraRicezione.Value.Year == esercizio)
                            Elenco.Add(docs);
                    };
                }
            }

            return Elenco;
        }

        /// <summary>
        /// Sets the CONTABILIZZATO key of a single document to valore. The outcome is only shown on
        /// failure and is not returned.
        /// </summary>
        public static void AcquistoScaricatoAI(string utente, string password, bool tipoinvio, string documentguid, string valore)
        {
            sWebServiceReturnString = "";
            parametersToAdd = new NameValueCollection();

            parametersToAdd.Add("documentId", documentguid.Trim());
            parametersToAdd.Add("keyName", "CONTABILIZZATO");
            parametersToAdd.Add("keyValue", valore);

            bWebServiceResult = RunMethodAI("SetKeyValue", utente, password, parametersToAdd, "", tipoinvio, out sWebServiceReturnString);

            if (!bWebServiceResult)
            {
                MessageBox.Show("Errore SetKeyValue " + sWebServiceReturnString, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            }
            else
            {
            }
        }

        /// <summary>
        /// Sets CONTABILIZZATO to valore on many documents in one SetKeyValueEx call. The key name
        /// and value travel as parameters, and the document list travels in the posted body under
        /// "documents". Returns the service result so the caller can tell whether to go on.
        /// </summary>
        public static bool AggiornaRicevuteAI(string utente, string password, bool tipoinvio, List<string> documentguid, string valore)
        {
            sWebServiceReturnString = "";
            parametersToAdd = new NameValueCollection();
            string apps = string.Empty;
            foreach (string rig in documentguid)
            {
                apps += rig + Environment.NewLine;
            }
            parametersToAdd.Add("keyName", "CONTABILIZZATO");
            parametersToAdd.Add("keyValue", valore);
            Dictionary<string, object> postData = new Dictionary<string, object>();
            // Joining with newlines and splitting again with RemoveEmptyEntries drops empty
            // entries, so ["a", "", "b"] posts ["a", "b"].
            postData.Add("documents", apps.Split(new string[] { "\r\n", "\r", "\n" }, StringSplitOptions.RemoveEmptyEntries).ToList());
            bWebServiceResult = RunMethodAI("SetKeyValueEx", utente, password, parametersToAdd, postData, "", tipoinvio, out sWebServiceReturnString);
            if (!bWebServiceResult)
                MessageBox.Show("Errore SetKeyValueEx " + sWebServiceReturnString, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);

            return bWebServiceResult;
        }

        /// <summary>
        /// Downloads the main file of a document (AttachType "2", signed content extracted) and
        /// writes it to nomefile. A non-zero ResultCode gives no file and no message.
        /// </summary>
        public static void DownloadDocumentAI(string utente, string password, bool tipoinvio, string documentguid, string nomefile)
        {
            WSFile a = new WSFile();
            sWebServiceReturnString = "";
            parametersToAdd = new NameValueCollection();
            parametersToAdd.Add("documentGuid", documentguid);
            parametersToAdd.Add("AttachType", "2");
            parametersToAdd.Add("extractSignedFile", "true");
            bWebServiceResult = RunMethodAI("DownloadDocument", utente, password, parametersToAdd, "", tipoinvio, out sWebServiceReturnString);

            if (bWebServiceResult)
            {
                dynamic typeobject = JObject.Parse(sWebServiceReturnString);
                // ResultCode and ResultData are read dynamically from the JObject, so a response
                // without these properties fails here, outside the try block below.
                int isrResultCode = Convert.ToInt32(typeobject.ResultCode);
                string sResultData = typeobject.ResultData.ToString();

                if (isrResultCode == 0)
                {
                    // ResultData is turned back into JSON text and read by DeserializeFromJson, so
                    // a WSFile without FileData throws at SetLength, which the catch turns into a
                    // message.
                    WSFile wsres = DeserializeFromJson<WSFile>(sResultData);
                    if (wsres != null)
                    {
                        try
                        {
                            MemoryStream memo = new MemoryStream();
                            memo.SetLength(wsres.FileData.Length);
                            memo.Write(wsres.FileData, 0, (int)memo.Length);
                            memo.Flush();

                            // OpenWrite does not truncate, so an existing longer file keeps bridator
                            // old trailing bytes; the attachment download deletes the target first
                            // for this reason.
                            FileStream file = System.IO.File.OpenWrite(nomefile);
                            memo.WriteTo(file);
                            file.Flush();
                            file.Close();
                        }
                        catch (Exception exx)
                        {
                            MessageBox.Show("Errore DownloadDocument salvataggio : " + exx.Message, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        }
                    }
                }
            }
            else
            {
                MessageBox.Show("Errore DownloadDocument " + sWebServiceReturnString, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            }
        }

        /// <summary>
        /// Reads a JSON string into T with DataContractJsonSerializer, so T must be a type that
        /// serializer can read; malformed JSON throws to the caller.
        /// </summary>
        public static T DeserializeFromJson<T>(string jsonString)
        {
            // The JSON is encoded as UTF-16 because DataContractJsonSerializer detects UTF-8 and
            // UTF-16 input by bridator bytes.
            using (var stream = new MemoryStream(Encoding.Unicode.GetBytes(jsonString)))
            {
                var ds = new DataContractJsonSerializer(typeof(T));
                return (T)ds.ReadObject(stream);
            }
        }
        /// <summary>
        /// Lists the attachments of one document. If ResultData is not a JSON array, for example
        /// when it is null, the returned collection is empty. When the call fails, a message is
        /// shown and the collection is also empty.
        /// </summary>
        public static ObservableCollection<ElencoAttach> ListaAttachAI(string utente, string password, bool tipoinvio, string documentguid)
        {
            ObservableCollection<ElencoAttach> ElencoAttach = new ObservableCollection<ElencoAttach>();
            sWebServiceReturnString = "";
            parametersToAdd = new NameValueCollection();
            parametersToAdd.Add("documentGuid", documentguid);
            
            bWebServiceResult = RunMethodAI("GetAttachList", utente, password, parametersToAdd, "", tipoinvio, out sWebServiceReturnString);

            if (bWebServiceResult)
            {
                WSResult wsRes = JsonConvert.DeserializeObject<WSResult>(JsonHelper.FormatJson(sWebServiceReturnString));

                JArray record = (wsRes.ResultData) as JArray;
                if (record == null)
                {
                }
                else
                {
                    foreach (JToken rig in record)
                    {
                        ElencoAttach ela = new ElencoAttach();
                        {
                            // Missing properties read as null, and Date is kept as the text the
                            // service sent.
                            ela.IdDocumento = (string)rig["DocumentGuid"];
                            ela.IdAttach = (string)rig["AttachmentGuid"];
                            ela.Nome = (string)rig["Name"];
                            ela.Note = (string)rig["Note"];
                            ela.Data = (string)rig["Date"];
                        };
                        ElencoAttach.Add(ela);
                    }
                }
            }
            else
            {
                MessageBox.Show("Errore GetAttachList " + sWebServiceReturnString, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            }
            return ElencoAttach;
        }

        /// <summary>
        /// Downloads one attachment (AttachType "6" together with attachGuid) into nomefile.
        /// Exceptions from parsing or writing are not caught here.
        /// </summary>
        public static void DownloadAttachAI(string utente, string password, bool tipoinvio, string documentguid, string attachguid, string nomefile)
        {
            WSFile a = new WSFile();
            sWebServiceReturnString = "";

            parametersToAdd = new NameValueCollection();
            // Deleting first means OpenWrite starts from an empty file, so no bytes of an older,
            // longer file are left behind.
            if (System.IO.File.Exists(nomefile))
                System.IO.File.Delete(nomefile);

            parametersToAdd.Add("documentGuid", documentguid);
            parametersToAdd.Add("AttachType", "6");
            parametersToAdd.Add("attachGuid", attachguid);
            parametersToAdd.Add("extractSignedFile", "true");
            bWebServiceResult = RunMethodAI("DownloadDocument", utente, password, parametersToAdd, "", tipoinvio, out sWebServiceReturnString);
            if (bWebServiceResult)
            {
                WSResult wsRes = JsonConvert.DeserializeObject<WSResult>(JsonHelper.FormatJson(sWebServiceReturnString));

                JObject record = (wsRes.ResultData) as JObject;
                if (record == null)
                {
                }
                else
                {
                    a.FileName = (string)record["FileName"];

                    // Same conversion as DeserializeFromJson: the JObject is written back to JSON
                    // text, encoded as UTF-16 and read into a WSFile, which replaces the FileName
                    // set just above.
                    using (MemoryStream ms1 = new MemoryStream(Encoding.Unicode.GetBytes(wsRes.ResultData.ToString())))
                    {
                        DataContractJsonSerializer ds = new DataContractJsonSerializer(typeof(WSFile));
                        a = (WSFile)ds.ReadObject(ms1);
                    }

                    MemoryStream memo = new MemoryStream();
                    memo.SetLength(a.FileData.Length);
                    memo.Write(a.FileData, 0, (int)memo.Length);
                    memo.Flush();

                    FileStream file = System.IO.File.OpenWrite(nomefile);
                    memo.WriteTo(file);
                    file.Flush();
                    file.Close();
                    memo.Flush();
                    memo.Close();
                }
            }
            else
            {
                MessageBox.Show("Errore DownloadDocument " + sWebServiceReturnString, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            }
        }

        /// <summary>
        /// Returns the receipts of one document, each one also downloaded into the emptied temp
        /// attachment folder, with NomeFile set to the base name DownloadRicevuteAI returns. An
        /// empty or null documentguid gives an empty collection, while a non-array ResultData gives
        /// null, so callers must handle both.
        /// </summary>
        public static ObservableCollection<DatiRicevuta> ListaRicevuteAI(string utente, string password, bool tipoinvio, string documentguid, bool swriscarica)
        {
            string attachmentdirectory;
            ObservableCollection<DatiRicevuta> ListaDatiRicevute;
            if (string.IsNullOrEmpty(documentguid))
                return new ObservableCollection<DatiRicevuta>();

            sWebServiceReturnString = "";
            parametersToAdd = new NameValueCollection();
            // The folder is created if needed and then emptied, so only the receipts of this call
            // are left in it.
            attachmentdirectory = CartellaTempAI(@"mail\attachments\");
            Directory.CreateDirectory(attachmentdirectory);
            Libreria.Varie.SvuotaCartella(attachmentdirectory);

            parametersToAdd.Add("documentGuid", documentguid.Trim());
            // Without swriscarica only receipts with CONTABILIZZATO=0 are requested; with it every
            // receipt of the document is requested again.
            if (!swriscarica)
                parametersToAdd.Add("keyExpression", "CONTABILIZZATO=0");
            bWebServiceResult = RunMethodAI("GetReceiptList", utente, password, parametersToAdd, "", tipoinvio, out sWebServiceReturnString);

            // The whole response is parsed before the loop, so the nested DownloadRicevuteAI calls
            // can safely overwrite the shared fields.
            WSResult wsRes = JsonConvert.DeserializeObject<WSResult>(JsonHelper.FormatJson(sWebServiceReturnString));

            JArray record = (wsRes.ResultData) as JArray;
            ListaDatiRicevute = new ObservableCollection<DatiRicevuta>();
            if (record == null)
            {
                return null;
            }
            else
            {
                DatiRicevuta ricevuta = new DatiRicevuta();
                foreach (JToken rig in record)
                {
                    ricevuta = new DatiRicevuta();
                    ricevuta.IdRicevuta = (string)rig["ReceiptGuid"];

                    ricevuta.IdDocumento = (string)rig["FatherDocumentGuid"];
                    ricevuta.DataScarico = (string)rig["InsertDate"];
                    ricevuta.TipoRicevuta = (string)rig["ReceiptType"];
                    ricevuta.MotivoRifiuto = (string)rig["ResultOrRejectReason"];
                    ricevuta.NomeFile = DownloadRicevuteAI(utente, password, tipoinvio, ricevuta.IdRicevuta, attachmentdirectory);

                    ListaDatiRicevute.Add(ricevuta);
                }
                // DataScarico holds the InsertDate text, so OrderBy compares strings, not dates.
                return new ObservableCollection<FatturazioneElettronica.Model.DatiRicevuta>(ListaDatiRicevute.OrderBy(x => x.DataScarico));
            }
        }

        /// <summary>
        /// Pages through receipts with contabilizzato=false for all documents, without downloading
        /// any files. The loop stops when the summed RecordsCount equals TotalRecordsCount.
        /// totalrecords starts at 1, so the first page is always requested. For example, with a
        /// total of 250 and pages of 100, 100 and 50, the counter goes 100, 200, 250 and stops
        /// after page 3.
        /// </summary>
        public static ObservableCollection<DatiRicevuta> ListaRicevuteAI(string utente, string password, bool tipoinvio)
        {
            int currentpage = 0;
            int totalrecords = 1;
            int counterrecord = 0;

            ObservableCollection<DatiRicevuta> ListaDatiRicevute = new ObservableCollection<DatiRicevuta>();

            string attachmentdirectory;
            attachmentdirectory = CartellaTempAI(@"mail\attachments\");
            Directory.CreateDirectory(attachmentdirectory);
            Libreria.Varie.SvuotaCartella(attachmentdirectory);


            while (counterrecord != totalrecords)
            {
                // Pages are numbered from 1, because the counter is incremented before the first
                // request.
                currentpage = currentpage + 1;
                sWebServiceReturnString = "";
                parametersToAdd = new NameValueCollection();
                parametersToAdd.Add("documentGuid", "");
                parametersToAdd.Add("contabilizzato", "false");
                parametersToAdd.Add("page", currentpage.ToString());
                bWebServiceResult = RunMethodAI("GetReceiptList", utente, password, parametersToAdd, "", tipoinvio, out sWebServiceReturnString);

                string sss = JsonHelper.FormatJson(sWebServiceReturnString);
                WSSearchResult wsRes = JsonConvert.DeserializeObject<WSSearchResult>(JsonHelper.FormatJson(sWebServiceReturnString));

                JArray record = (wsRes.ResultData) as JArray;
                if (record == null)
                {
                    // A page whose ResultData is not an array discards the receipts already
                    // gathered and returns null.
                    return null;
                }
                else
                {
                    DatiRicevuta ricevuta = new DatiRicevuta();
                    foreach (JToken rig in record)
                    {
                        ricevuta = new DatiRicevuta();
                        ricevuta.IdRicevuta = (string)rig["ReceiptGuid"];

                        ricevuta.IdDocumento = (string)rig["FatherDocumentGuid"];
                        ricevuta.DataScarico = (string)rig["InsertDate"];
                        ricevuta.TipoRicevuta = (string)rig["ReceiptType"];
                        ricevuta.MotivoRifiuto = (string)rig["ResultOrRejectReason"];

                        ListaDatiRicevute.Add(ricevuta);
                    }
                    counterrecord += wsRes.RecordsCount;
                    totalrecords = wsRes.TotalRecordsCount;
                }
            }
            return new ObservableCollection<FatturazioneElettronica.Model.DatiRicevuta>(ListaDatiRicevute.OrderBy(x => x.DataScarico));
        }

        /// <summary>
        /// Downloads one receipt and returns its file name without the last four characters. A .eml
        /// receipt is saved to a temp file, and its XML attachments are saved to
        /// attachmentdirectory under a new time-stamped name. Other receipts are saved directly in
        /// attachmentdirectory. On failure it shows a message and returns null.
        /// </summary>
        public static string DownloadRicevuteAI(string utente, string password, bool tipoinvio, string documentguid, string attachmentdirectory)
        {
            WSFile a = new WSFile();
            sWebServiceReturnString = "";
            parametersToAdd = new NameValueCollection();
            parametersToAdd.Add("receiptGuid", documentguid);
            
            bWebServiceResult = RunMethodAI("DownloadReceipt", utente, password, parametersToAdd, "", tipoinvio, out sWebServiceReturnString);

            if (bWebServiceResult)
            {
                WSResult wsRes = JsonConvert.DeserializeObject<WSResult>(JsonHelper.FormatJson(sWebServiceReturnString));
                JObject record = (wsRes.ResultData) as JObject;

                a.FileName = (string)record["FileName"];
                string finalnamefile = string.Empty;

                using (MemoryStream ms1 = new MemoryStream(Encoding.Unicode.GetBytes(wsRes.ResultData.ToString())))
                {
                    DataContractJsonSerializer ds = new DataContractJsonSerializer(typeof(WSFile));
                    a = (WSFile)ds.ReadObject(ms1);
                }
                // GetFileName keeps only the last path segment, so a name sent with folders still
                // lands directly in attachmentdirectory.
                a.FileName = Path.GetFileName(a.FileName);
                MemoryStream memo = new MemoryStream();
                memo.SetLength(a.FileData.Length);
                memo.Write(a.FileData, 0, (int)memo.Length);
                memo.Flush();

                // This test is case-sensitive, while the one further down lowercases the name
                // first.
                if (a.FileName.Contains(".eml"))
                {
                    // GetTempFileName creates an empty .tmp file; the .eml path is a different
                    // name next to it, and OpenWrite below creates it.
                    finalnamefile = Path.GetTempFileName().Replace(".tmp",".eml");
                }
                else
                {
                    finalnamefile = attachmentdirectory + a.FileName;
                }

                FileStream file = File.OpenWrite(finalnamefile);
                memo.WriteTo(file);
                file.Flush();
                file.Close();
                memo.Flush();
                memo.Close();

                if(a.FileName.ToLower().Contains(".eml"))
                {
                    FileInfo dInfo = new FileInfo(finalnamefile);
                    Message Email2 = Message.Load(dInfo);
                    List<MessagePart> attachments = Email2.FindAllAttachments();

                    // The receipt name must contain ".xml": IndexOf returns -1 otherwise, and
                    // Substring then throws.
                    int k = a.FileName.ToLower().IndexOf(".xml");
                    // For "IT01_RC_001.xml.eml" this builds "IT01_RC_001_" plus the MMddyyyyhhmmss
                    // stamp plus ".XML", all in upper case.
                    string fileXmlName = (a.FileName.Substring(0, k) + "_" + DateTime.Now.ToString("MMddyyyyhhmmss") + ".xml").ToUpper();
                    foreach(MessagePart pat in attachments)
                    {
                        // Each XML attachment is saved under the same name, so with several of
                        // them the last one saved remains. If there are none, a.FileName keeps the
                        // .eml name, and "X.xml.eml" returns "X.xml".
                        if (System.IO.Path.GetExtension(pat.FileName).ToLower() == ".xml")
                        {
                            pat.Save(new FileInfo(attachmentdirectory + fileXmlName));
                            a.FileName = fileXmlName;
                        }

                    }
                    
                }
                // The last four characters are dropped, so "X.XML" returns "X"; this assumes a
                // three-letter extension with bridator dot.
                return a.FileName.Substring(0, a.FileName.Length-4);
            }
            else
            {
                // ListaRicevuteAI stores this null as the receipt's NomeFile.
                MessageBox.Show("Errore su DownloadReceipt ricevuta " + sWebServiceReturnString, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return null;
            }
        }
    }
}
