using System;
using System.Text;
using System.IO;
using System.Net;
using System.Xml;
using System.Xml.Serialization;
using System.Collections.ObjectModel;

namespace RegistratoriCassaRT
{
    partial class Program
    {
        #region Olivetti WS
        /// <summary>
        /// Reads the serial number and the last closure and receipt numbers from an Olivetti
        /// register. It sends two GETINFO_RT commands in one batch; the reply tags each result with
        /// cmdIndex 0 or 1 in the order they were sent.
        /// </summary>
        public static void LeggiScontrinoOlivettiWS(String[] parametricollegamento)
        {
            // A fresh list for each call, so commands from an earlier batch are never sent again.
            ListaComandiOlivettiWS = new ObservableCollection<String>();
            ListaComandiOlivettiWS.Add("<EcrTickets>");
            ListaComandiOlivettiWS.Add("   <CMD>");
            ListaComandiOlivettiWS.Add("      <GETINFO_RT>");
            ListaComandiOlivettiWS.Add("         <OPTYPE>2</OPTYPE>");
            ListaComandiOlivettiWS.Add("      </GETINFO_RT>");
            ListaComandiOlivettiWS.Add("      <GETINFO_RT>");
            ListaComandiOlivettiWS.Add("         <OPTYPE>6</OPTYPE>");
            ListaComandiOlivettiWS.Add("         <ATTRIBUTE>3</ATTRIBUTE>");
            ListaComandiOlivettiWS.Add("      </GETINFO_RT>");
            ListaComandiOlivettiWS.Add("   </CMD>");
            ListaComandiOlivettiWS.Add("</EcrTickets>");
            // The command file has to be written before the post, because EseguiWSOlivettiWS loads
            // it from disk by this same base name.
            PiedeOlivettiWS("scontrinoolivetti");
            EseguiWSOlivettiWS(parametricollegamento, "scontrinoolivetti");
            XmlTextReader xmlreader = new XmlTextReader("scontrinoolivetti.xml");
            // With no resolver, the reader fetches no external DTDs or entities named in the
            // device reply.
            xmlreader.XmlResolver = null;
            string ErroreOlivettiWS = String.Empty;
            string ErroreNomeOlivettiWS = String.Empty;
            string ErroreComandoOlivettiWS = String.Empty;
            while (xmlreader.Read())
            {
                switch (xmlreader.NodeType)
                {
                    case XmlNodeType.Element:
                        // Read() moves onto the child text node, so Value holds the element's
                        // text, not bridator name.
                        if (xmlreader.Name == "ActionResultCode") { xmlreader.Read(); ErroreOlivettiWS = xmlreader.Value; }
                        if (xmlreader.Name == "ActionResultStr") { xmlreader.Read(); ErroreNomeOlivettiWS = xmlreader.Value; }
                        if (xmlreader.Name == "cmdIndex") { xmlreader.Read(); ErroreComandoOlivettiWS = xmlreader.Value; }
                        if (xmlreader.Name == "extraInfo")
                        {
                            xmlreader.Read();
                            // cmdIndex 0 is the OPTYPE 2 request and gives the serial. It is only
                            // taken when Matricola is still empty, so a serial already known is
                            // kept.
                            if (ErroreComandoOlivettiWS == "0" && String.IsNullOrEmpty(Matricola)) Matricola = xmlreader.Value;
                            if (ErroreComandoOlivettiWS == "1")
                            {
                                // An empty or blank extraInfo means no closure or receipt data.
                                // Both numbers then fall back to "0000".
                                if (!String.IsNullOrEmpty(xmlreader.Value) && !String.IsNullOrEmpty(xmlreader.Value.Trim()))
                                {
                                    // extraInfo must hold at least 9 characters: closure in chars
                                    // 0-3, a separator at char 4, receipt in chars 5-8. For
                                    // example "0012-0345" gives NrChiusura "0012" and NrScontrino
                                    // "0345". A shorter value makes Substring throw, and
                                    // non-digits make Convert throw.
                                    NrChiusura = Convert.ToInt32(xmlreader.Value.Substring(0, 4)).ToString("0000");
                                    NrScontrino = Convert.ToInt32(xmlreader.Value.Substring(5, 4)).ToString("0000");
                                }
                                else
                                {
                                    NrChiusura = "0000";
                                    NrScontrino = "0000";
                                }
                            }
                        }
                        break;
                }
            }
            // "1000" is the success code. An empty code means no ActionResultCode was found, and
            // that is also treated as success.
            if (!String.IsNullOrEmpty(ErroreOlivettiWS) && (ErroreOlivettiWS != "1000"))
                ImpostaErroreOlivettiWs("Errore - Nr. Scontrino - ", ErroreNomeOlivettiWS, ErroreOlivettiWS);
            else
            {
                // The request and reply files are only removed on success, so after an error they
                // stay on disk. The reader is closed before the .xml is deleted because it still
                // holds the file open.
                File.Delete("scontrinoolivetti.txt");
                xmlreader.Close();
                File.Delete("scontrinoolivetti.xml");
            }
        }
        /// <summary>
        /// Asks the register whether the receipt in NrChiusura, NrScontrino, DataScontrino and
        /// Matricola can be voided. tipo is written verbatim as OPTYPE. The device answer ends up
        /// in EsitoOlivettiWS.
        /// </summary>
        public static void LeggiVerificaAnnulloOlivettiWS(String[] parametricollegamento, String tipo)
        {
            ListaComandiOlivettiWS = new ObservableCollection<String>();
            ListaComandiOlivettiWS.Add("<EcrTickets>");
            ListaComandiOlivettiWS.Add("   <CMD>");
            ListaComandiOlivettiWS.Add("      <CANCEL_RT>");
            ListaComandiOlivettiWS.Add("         <OPTYPE>" + tipo + "</OPTYPE>");
            ListaComandiOlivettiWS.Add("         <TYPE>1</TYPE>");
            ListaComandiOlivettiWS.Add("         <SERIES></SERIES>");
            // DOCNUM is the closure number followed by the receipt number. For example "0012" and
            // "0345" give "00120345", so both fields must already be padded to four digits.
            ListaComandiOlivettiWS.Add("         <DOCNUM>" + NrChiusura + NrScontrino + "</DOCNUM>");
            ListaComandiOlivettiWS.Add("         <DOCDATE>" + DataScontrino + "</DOCDATE>");
            ListaComandiOlivettiWS.Add("         <SERIALNUM_RT>" + Matricola + "</SERIALNUM_RT>");
            ListaComandiOlivettiWS.Add("      </CANCEL_RT>");
            ListaComandiOlivettiWS.Add("   </CMD>");
            ListaComandiOlivettiWS.Add("</EcrTickets>");
            PiedeOlivettiWS("verificaolivetti");
            EseguiWSOlivettiWS(parametricollegamento, "verificaolivetti");
            XmlTextReader xmlreader = new XmlTextReader("verificaolivetti.xml");
            xmlreader.XmlResolver = null;
            string ErroreOlivettiWS = String.Empty;
            string ErroreNomeOlivettiWS = String.Empty;
            string ErroreComandoOlivettiWS = String.Empty;
            // Cleared first, so only the first extraInfo of cmdIndex 0 in this reply is kept.
            EsitoOlivettiWS = String.Empty;
            while (xmlreader.Read())
            {
                switch (xmlreader.NodeType)
                {
                    case XmlNodeType.Element:
                        if (xmlreader.Name == "ActionResultCode") { xmlreader.Read(); ErroreOlivettiWS = xmlreader.Value; }
                        if (xmlreader.Name == "ActionResultStr") { xmlreader.Read(); ErroreNomeOlivettiWS = xmlreader.Value; }
                        if (xmlreader.Name == "cmdIndex") { xmlreader.Read(); ErroreComandoOlivettiWS = xmlreader.Value; }
                        if (xmlreader.Name == "extraInfo") { xmlreader.Read(); if (ErroreComandoOlivettiWS == "0" && String.IsNullOrEmpty(EsitoOlivettiWS)) EsitoOlivettiWS = xmlreader.Value; }
                        break;
                }
            }
            if (!String.IsNullOrEmpty(ErroreOlivettiWS) && (ErroreOlivettiWS != "1000"))
                ImpostaErroreOlivettiWs("Errore - Verifica annullo - ", ErroreNomeOlivettiWS, ErroreOlivettiWS);
            else
            {
                File.Delete("verificaolivetti.txt");
                xmlreader.Close();
                File.Delete("verificaolivetti.xml");
            }
        }
        /// <summary>
        /// Same check as the void check above, for a goods return (E_RETGOODS_RT, OPTYPE 4). It
        /// reuses the verificaolivetti files and EsitoOlivettiWS.
        /// </summary>
        public static void LeggiVerificaStornoOlivettiWS(String[] parametricollegamento)
        {
            ListaComandiOlivettiWS = new ObservableCollection<String>();
            ListaComandiOlivettiWS.Add("<EcrTickets>");
            ListaComandiOlivettiWS.Add("   <CMD>");
            ListaComandiOlivettiWS.Add("      <E_RETGOODS_RT>");
            ListaComandiOlivettiWS.Add("         <OPTYPE>4</OPTYPE>");
            ListaComandiOlivettiWS.Add("         <DOCNUM>" + NrChiusura + NrScontrino + "</DOCNUM>");
            ListaComandiOlivettiWS.Add("         <DOCDATE>" + DataScontrino + "</DOCDATE>");
            ListaComandiOlivettiWS.Add("         <SERIES></SERIES>");
            ListaComandiOlivettiWS.Add("         <TYPE>1</TYPE>");
            ListaComandiOlivettiWS.Add("         <SERIALNUM_RT>" + Matricola + "</SERIALNUM_RT>");
            ListaComandiOlivettiWS.Add("      </E_RETGOODS_RT>");
            ListaComandiOlivettiWS.Add("   </CMD>");
            ListaComandiOlivettiWS.Add("</EcrTickets>");
            PiedeOlivettiWS("verificaolivetti");
            EseguiWSOlivettiWS(parametricollegamento, "verificaolivetti");
            XmlTextReader xmlreader = new XmlTextReader("verificaolivetti.xml");
            xmlreader.XmlResolver = null;
            string ErroreOlivettiWS = String.Empty;
            string ErroreNomeOlivettiWS = String.Empty;
            string ErroreComandoOlivettiWS = String.Empty;
            EsitoOlivettiWS = String.Empty;
            while (xmlreader.Read())
            {
                switch (xmlreader.NodeType)
                {
                    case XmlNodeType.Element:
                        if (xmlreader.Name == "ActionResultCode") { xmlreader.Read(); ErroreOlivettiWS = xmlreader.Value; }
                        if (xmlreader.Name == "ActionResultStr") { xmlreader.Read(); ErroreNomeOlivettiWS = xmlreader.Value; }
                        if (xmlreader.Name == "cmdIndex") { xmlreader.Read(); ErroreComandoOlivettiWS = xmlreader.Value; }
                        if (xmlreader.Name == "extraInfo") { xmlreader.Read(); if (ErroreComandoOlivettiWS == "0" && String.IsNullOrEmpty(EsitoOlivettiWS)) EsitoOlivettiWS = xmlreader.Value; }
                        break;
                }
            }
            // The error text is the same as for the void check, so callers cannot tell the two
            // apart from Risposta alone.
            if (!String.IsNullOrEmpty(ErroreOlivettiWS) && (ErroreOlivettiWS != "1000"))
                ImpostaErroreOlivettiWs("Errore - Verifica annullo - ", ErroreNomeOlivettiWS, ErroreOlivettiWS);
            else
            {
                File.Delete("verificaolivetti.txt");
                xmlreader.Close();
                File.Delete("verificaolivetti.xml");
            }
        }
        /// <summary>
        /// Asks the electronic journal to reprint one receipt. RECFROM and RECTO are both
        /// NrScontrino, and closures 1 to 99 are searched.
        /// </summary>
        public static void CopiaScontrinoOlivettiWS(String[] parametricollegamento)
        {
            ListaComandiOlivettiWS = new ObservableCollection<String>();
            ListaComandiOlivettiWS.Add("<ElectronicJournalPrint>|");
            ListaComandiOlivettiWS.Add("   <EJPRINT>|");
            ListaComandiOlivettiWS.Add("      <TYPE>1</TYPE>|");
            // DATEFROM is today as ddMMyyyy. For example day 5 of month 3 gives "0503" followed by
            // the four-digit year. DATETO comes from DataScontrino, which must use the same
            // format.
            ListaComandiOlivettiWS.Add("      <DATEFROM>" + DateTime.Now.Date.Day.ToString("00") + 
                              DateTime.Now.Date.Month.ToString("00") +
                              DateTime.Now.Date.Year.ToString("0000") + "</DATEFROM>|");
            ListaComandiOlivettiWS.Add("      <DATETO>" + DataScontrino + "</DATETO>|");
            ListaComandiOlivettiWS.Add("      <NZFROM>1</NZFROM>|");
            ListaComandiOlivettiWS.Add("      <NZTO>99</NZTO>|");
            ListaComandiOlivettiWS.Add("      <RECFROM>" + NrScontrino + "</RECFROM>|");
            ListaComandiOlivettiWS.Add("      <RECTO>" + NrScontrino + "</RECTO>|");
            ListaComandiOlivettiWS.Add("   </EJPRINT>|");
            ListaComandiOlivettiWS.Add("</ElectronicJournalPrint>");


            PiedeOlivettiWS("copiaolivetti");
            EseguiWSOlivettiWS(parametricollegamento, "copiaolivetti");
            XmlTextReader xmlreader = new XmlTextReader("copiaolivetti.xml");
            xmlreader.XmlResolver = null;
            string ErroreOlivettiWS = String.Empty;
            string ErroreNomeOlivettiWS = String.Empty;
            string ErroreComandoOlivettiWS = String.Empty;
            EsitoOlivettiWS = String.Empty;
            while (xmlreader.Read())
            {
                switch (xmlreader.NodeType)
                {
                    case XmlNodeType.Element:
                        if (xmlreader.Name == "ActionResultCode") { xmlreader.Read(); ErroreOlivettiWS = xmlreader.Value; }
                        if (xmlreader.Name == "ActionResultStr") { xmlreader.Read(); ErroreNomeOlivettiWS = xmlreader.Value; }
                        break;
                }
            }
            if (!String.IsNullOrEmpty(ErroreOlivettiWS) && (ErroreOlivettiWS != "1000"))
                ImpostaErroreOlivettiWs("Errore - Copia scontrino - ", ErroreNomeOlivettiWS, ErroreOlivettiWS);
            else
            {
                File.Delete("copiaolivetti.txt");
                xmlreader.Close();
                File.Delete("copiaolivetti.xml");
            }
        }
        /// <summary>
        /// Returns the paper status. "1" means the register reported extraInfo 10 or 11. "0" is the
        /// default when no extraInfo arrives; any other value is returned as received.
        /// </summary>
        public static String CtrCartaOlivettiWS(String[] parametricollegamento)
        {
            ListaComandiOlivettiWS = new ObservableCollection<String>();
            ListaComandiOlivettiWS.Add("<EcrTickets>");
            ListaComandiOlivettiWS.Add("   <CMD>");
            ListaComandiOlivettiWS.Add("      <GETPRNSTATUS/>");
            ListaComandiOlivettiWS.Add("   </CMD>");
            ListaComandiOlivettiWS.Add("</EcrTickets>");
            PiedeOlivettiWS("cartaolivetti");
            EseguiWSOlivettiWS(parametricollegamento, "cartaolivetti");
            XmlTextReader xmlreader = new XmlTextReader("cartaolivetti.xml");
            xmlreader.XmlResolver = null;
            string ErroreOlivettiWS = String.Empty;
            string ErroreNomeOlivettiWS = String.Empty;
            string CartaOlivettiWS = "0";
            while (xmlreader.Read())
            {
                switch (xmlreader.NodeType)
                {
                    case XmlNodeType.Element:
                        if (xmlreader.Name == "ActionResultCode") { xmlreader.Read(); ErroreOlivettiWS = xmlreader.Value; }
                        if (xmlreader.Name == "ActionResultStr") { xmlreader.Read(); ErroreNomeOlivettiWS = xmlreader.Value; }
                        if (xmlreader.Name == "extraInfo") { xmlreader.Read(); CartaOlivettiWS = xmlreader.Value; }
                        break;
                }
            }
            if (!String.IsNullOrEmpty(ErroreOlivettiWS) && (ErroreOlivettiWS != "1000"))
                ImpostaErroreOlivettiWs("Errore - Matricola - ", ErroreNomeOlivettiWS, ErroreOlivettiWS);
            else
            {
                // Codes 10 and 11 are collapsed to "1", so callers only test for that one value.
                if (CartaOlivettiWS == "10" || CartaOlivettiWS == "11" ) CartaOlivettiWS = "1";
                File.Delete("cartaolivetti.txt");
                xmlreader.Close();
                File.Delete("cartaolivetti.xml");
            }
            return CartaOlivettiWS;
        }
        /// <summary>
        /// Posts the batch in &lt;name&gt;.txt to the register at parametricollegamento[4] and
        /// saves the reply as &lt;name&gt;.xml for the caller to parse.
        /// </summary>
        public static void EseguiWSOlivettiWS(String[] parametricollegamento, String comandiolivettiws)
        {
            XmlDocument messaggio = new XmlDocument();
            messaggio.Load(comandiolivettiws + ".txt");
            // Encoding.ASCII turns every non-ASCII character into '?'. ContentLength is set from
            // these bytes, so the two always agree.
            Byte[] request = Encoding.ASCII.GetBytes(messaggio.InnerXml);
            HttpWebRequest webrequest = WebRequest.Create("http://" + parametricollegamento[4] + "/oli_webservice.cgi") as HttpWebRequest;
            webrequest.Method = "POST";
            webrequest.ContentType = "text/xml";
            webrequest.Headers.Add("Accept-Charset", "utf-8");
            webrequest.ContentLength = request.Length;
            // This is process-wide. Every later HttpWebRequest also sends bridator body without waiting
            // for a 100-Continue reply.
            ServicePointManager.Expect100Continue = false;
            // The body is written and closed before GetResponse. Because this sits outside the
            // try, connection errors here reach the caller as exceptions instead of being put into
            // Risposta.
            Stream loXmlRequest = webrequest.GetRequestStream();
            loXmlRequest.Write(request, 0, request.Length);
            loXmlRequest.Close();
            try
            {
                HttpWebResponse webresponse = webrequest.GetResponse() as HttpWebResponse;
                StreamReader loResponseStream = new System.IO.StreamReader(webresponse.GetResponseStream());
                String lcXmlResponse = loResponseStream.ReadToEnd();
                XmlDocument xmlrisp = new XmlDocument();
                xmlrisp.LoadXml(lcXmlResponse);
                // The response is saved only if it parses as XML. On any failure, Risposta gets
                // the exception text and ChiusuraRT runs.
                xmlrisp.Save(comandiolivettiws + ".xml");
            }
            catch (Exception e)
            {
                Risposta = "Errore - " + e.Message;
                ChiusuraRT();
            }
        }
        /// <summary>
        /// Writes ListaComandiOlivettiWS one line at a time to &lt;name&gt;.txt, overwriting any
        /// earlier file.
        /// </summary>
        static private void PiedeOlivettiWS(String comandiolivetti)
        {
            StreamWriter sw = new StreamWriter(comandiolivetti + ".txt");
            foreach (String s in ListaComandiOlivettiWS)
            {
                sw.WriteLine(s);
            }
            sw.Flush();
            sw.Close();
            sw.Dispose();
            System.GC.SuppressFinalize(sw);
        }
        static private void EseguiComandiOlivettiWS(String[] parametri, String[] parametricollegamento, String comandiolivetti)
        {
            StreamWriter sw = new StreamWriter(comandiolivetti + ".txt");
            // Starts at 1, so parametri[0] is never written. Only the following entries become the
            // command file.
            for (int x = 1; x < parametri.Length; x++)
            {
                sw.WriteLine(parametri[x]);
            }
            sw.Flush();
            sw.Close();
            sw.Dispose();
            System.GC.SuppressFinalize(sw);
            EseguiWSOlivettiWS(parametricollegamento, comandiolivetti);

            XmlTextReader xmlreader = new XmlTextReader(comandiolivetti + ".xml");
            xmlreader.XmlResolver = null;
            String ErroreOlivettiWS = String.Empty;
            String ErroreNomeOlivettiWS = String.Empty;
            while (xmlreader.Read())
            {
                switch (xmlreader.NodeType)
                {
                    case XmlNodeType.Element:
                        if (xmlreader.Name == "ActionResultCode") { xmlreader.Read(); ErroreOlivettiWS = xmlreader.Value; }
                        if (xmlreader.Name == "ActionResultStr") { xmlreader.Read(); ErroreNomeOlivettiWS = xmlreader.Value; }
                        break;
                }
            }
            if (!String.IsNullOrEmpty(ErroreOlivettiWS) && (ErroreOlivettiWS != "1000"))
                ImpostaErroreOlivettiWs("Errore - Comandi - CMD - ", ErroreNomeOlivettiWS, ErroreOlivettiWS);
            else
            {
                File.Delete(comandiolivetti + ".txt");
                xmlreader.Close();
                File.Delete(comandiolivetti + ".xml");
            }
        }
        static private void ImpostaErroreOlivettiWs(string messaggio, string errore, string nrerrore)
        {
            // Builds Risposta as "<messaggio><description>,<code>", with both parts trimmed.
            Risposta = messaggio + errore.Trim() + "," + nrerrore.Trim();
        }
        #endregion
        #region Epson WS

        /// <summary>
        /// Turns a device code into an Italian message. The switch keys on the third argument,
        /// which ModelEpson fills from response.status. A code not listed here keeps the trimmed
        /// device text.
        /// </summary>
        static private void ImpostaErroreEpson(string messaggio, string errore, string nrerrore)
        {
            String NomeErrore = errore.Trim();
            switch (nrerrore)
            {
                case "02":
                    NomeErrore = "Controllare carta RT";
                    break;
                case "03":
                    NomeErrore = "RT offline";
                    break;
                case "07":
                    NomeErrore = "Errore di comunicazione";
                    break;
                case "08":
                    NomeErrore = "Tasto errato";
                    break;
                case "10":
                    NomeErrore = "Formato data errata";
                    break;
                case "11":
                    NomeErrore = "Comando con sequenza errata";
                    break;
                case "12":
                    NomeErrore = "Dati inesistenti";
                    break;
                case "13":
                    NomeErrore = "Valore errato";
                    break;
                case "14":
                    NomeErrore = "Manca matricola";
                    break;
                case "15":
                    NomeErrore = "PLU gia' esistente";
                    break;
                case "16":
                    NomeErrore = "Errore non previsto";
                    break;
                case "17":
                    NomeErrore = "Operazione non eseguibile adesso";
                    break;
                case "18":
                    NomeErrore = "Operazione non possibile";
                    break;
                case "19":
                    NomeErrore = "Comando Obsoleto";
                    break;
                case "20":
                    NomeErrore = "Superato valore massimo comando";
                    break;
                case "21":
                    NomeErrore = "Superato valore massimo";
                    break;
                case "22":
                    NomeErrore = "Comando non programmato";
                    break;
                case "23":
                    NomeErrore = "Superato limite massimo righi(1000)";
                    break;
                case "24":
                    NomeErrore = "Superato limite massico righi(1000)";
                    break;
                case "25":
                    NomeErrore = "Manca operatore";
                    break;
                case "26":
                    NomeErrore = "Prelievo valore massimo in cassa";
                    break;
                case "27":
                    NomeErrore = "Valore vendita maggiore valore massimo reparto";
                    break;
                case "28":
                    NomeErrore = "PC non connesso";
                    break;
                case "29":
                    NomeErrore = "Manca modulo";
                    break;
                case "30":
                    NomeErrore = "CheckSum errato";
                    break;
                case "34":
                    NomeErrore = "Manca attivazione";
                    break;
                case "35":
                    NomeErrore = "Problema di connessione";
                    break;
                case "37":
                    NomeErrore = "Rimuovere modulo";
                    break;
                case "38":
                    NomeErrore = "EFT-POS in errore";
                    break;
                case "39":
                    NomeErrore = "Documento gia' annullato";
                    break;
                case "40":
                    NomeErrore = "Documenti gia' reso";
                    break;
                case "41":
                    NomeErrore = "Documento di annullo : tipo non valido";
                    break;
                case "42":
                    NomeErrore = "Documento di annullo : tipo non valido";
                    break;
                // These codes map to a fixed "Non usato" label instead of the device text.
                case "01":
                case "04":
                case "05":
                case "06":
                case "31":
                case "32":
                case "33":
                case "36":
                    NomeErrore = "Non usato";
                    break;
            }
            Risposta = messaggio + NomeErrore.Trim() + "," + nrerrore.Trim();
        }
        /// <summary>
        /// Posts the file comandiepson to the Epson fiscal web service with a timeout of 10000 in
        /// the query. It then parses the reply into the Command* field chosen by modello, and
        /// returns null after a failure.
        /// </summary>
        static public XmlDocument EseguiWSEpson(String[] parametricollegamento, String comandiepson, String modello)
        {
            XmlDocument messaggio = new XmlDocument();
            messaggio.Load(comandiepson);
            Byte[] request = Encoding.ASCII.GetBytes(messaggio.InnerXml);
            HttpWebRequest webrequest = WebRequest.Create("http://" + parametricollegamento[4] + "/cgi-bin/fpmate.cgi?devid=local_printer&timeout=10000") as HttpWebRequest;
            webrequest.Method = "POST";
            webrequest.ContentType = "text/xml";
            webrequest.Headers.Add("Accept-Charset", "utf-8");
            webrequest.ContentLength = request.Length;
            Stream loXmlRequest = webrequest.GetRequestStream();
            loXmlRequest.Write(request, 0, request.Length);
            loXmlRequest.Close();
            try
            {
                HttpWebResponse webresponse = webrequest.GetResponse() as HttpWebResponse;
                StreamReader loResponseStream = new System.IO.StreamReader(webresponse.GetResponseStream());
                String lcXmlResponse = loResponseStream.ReadToEnd();
                XmlDocument xmlrisp = new XmlDocument();
                xmlrisp.LoadXml(lcXmlResponse);
                // epson.xml is overwritten on every call. ModelEpson reads it back straight away.
                xmlrisp.Save("epson.xml");
                ModelEpson(modello);
                return xmlrisp;
            }
            catch (Exception e)
            {
                Risposta = "Errore - " + e.Message;
                ChiusuraRT();
                return null;
            }
        }
        /// <summary>
        /// Deserializes epson.xml into the envelope type named by modello. Any other modello leaves
        /// every Command* field as it was. Only Items[0] is checked; if it reports failure,
        /// Risposta is set and ChiusuraRT runs.
        /// </summary>
        static private void ModelEpson(String modello)
        {
            FileStream fStream = new FileStream("epson.xml", System.IO.FileMode.Open);
            XmlTextReader xmlReader = new XmlTextReader(fStream);
            xmlReader.XmlResolver = null;
            XmlSerializer serializer = null;
            switch (modello)
            {
                case "IO":
                    serializer = new XmlSerializer(typeof(RegistratoriCassaRT.CommandIO.Envelope));
                    CommandIO = (RegistratoriCassaRT.CommandIO.Envelope)serializer.Deserialize(xmlReader);
                    if (CommandIO.Items[0].response.success != "true")
                    {
                        ImpostaErroreEpson("Errore - WS - ", CommandIO.Items[0].response.code, CommandIO.Items[0].response.status);
                        ChiusuraRT();
                    }
                    break;
                case "queryPrinterStatus":
                    serializer = new XmlSerializer(typeof(RegistratoriCassaRT.CommandqueryPrinterStatus.Envelope));
                    CommandqueryPrinterStatus = (RegistratoriCassaRT.CommandqueryPrinterStatus.Envelope)serializer.Deserialize(xmlReader);
                    if (CommandqueryPrinterStatus.Items[0].response.success != "true")
                    {
                        ImpostaErroreEpson("Errore - WS - ", CommandqueryPrinterStatus.Items[0].response.code, CommandqueryPrinterStatus.Items[0].response.status);
                        ChiusuraRT();
                    }
                    break;
                case "CG":
                    serializer = new XmlSerializer(typeof(RegistratoriCassaRT.CommandCG.Envelope));
                    CommandCG = (RegistratoriCassaRT.CommandCG.Envelope)serializer.Deserialize(xmlReader);
                    if (CommandCG.Items[0].response.success != "true")
                    {
                        ImpostaErroreEpson("Errore - WS - ", CommandCG.Items[0].response.code, CommandCG.Items[0].response.status);
                        ChiusuraRT();
                    }
                    break;
                case "Void":
                    serializer = new XmlSerializer(typeof(RegistratoriCassaRT.CommandVoid.Envelope));
                    CommandVoid = (RegistratoriCassaRT.CommandVoid.Envelope)serializer.Deserialize(xmlReader);
                    if (CommandVoid.Items[0].response.success != "true")
                    {
                        ImpostaErroreEpson("Errore - WS - ", CommandVoid.Items[0].response.code, CommandVoid.Items[0].response.status);
                        ChiusuraRT();
                    }
                    break;
            }
            // The stream is closed here, so epson.xml is free for the next call to overwrite.
            fStream.Close();
            xmlReader.Close();
        }
        static public void EseguiComandiEpson(String[] parametricollegamento, String modello)
        {
            // Sends a scontrino.txt prepared elsewhere. The returned document is not used; results
            // are read from the Command* fields.
            XmlDocument loDocument = EseguiWSEpson(parametricollegamento, "scontrino.txt", modello);
        }
        /// <summary>
        /// Reads the serial and the model from directIO 3217, then the firmware release from
        /// directIO 1074.
        /// </summary>
        public static void LeggiMatricolaEpson(String[] parametricollegamento)
        {
            //Legge la matricola e il modello RT
            ListaComandiEpson = new ObservableCollection<String>();
            TestataEpson();
            ListaComandiEpson.Add("<printerCommand>");
            ListaComandiEpson.Add("<directIO command=\"3217\" data =\"01\"/>");
            ListaComandiEpson.Add("</printerCommand>");
            PiedeEpson();
            XmlDocument xmlrispEpson = EseguiWSEpson(parametricollegamento, "scontrinoepson.txt", "IO");
            // Assumes the 3217 reply succeeded and holds at least 12 characters. Chars 2-11 are
            // used below.
            string stringaepson = CommandIO.Items[0].response.addInfo[0].responseData;
            if (String.IsNullOrEmpty(Matricola))
            {
                ListaComandiEpson = new ObservableCollection<String>();
                TestataEpson();
                ListaComandiEpson.Add("<printerCommand>");
                ListaComandiEpson.Add("<queryPrinterStatus operator=\"1\" statusType =\"1\"/>");
                ListaComandiEpson.Add("</printerCommand>");
                PiedeEpson();
                xmlrispEpson = EseguiWSEpson(parametricollegamento, "scontrinoepson.txt", "queryPrinterStatus");
                // The serial is assembled as chars 10-11, then rtType from the status query, then
                // chars 8-9, then chars 2-7. For example "xx123456EMAB" with rtType "R" gives
                // "ABREM123456".
                Matricola = stringaepson.Substring(10, 2);
                Matricola += CommandqueryPrinterStatus.Items[0].response.addInfo[0].rtType;
                Matricola += stringaepson.Substring(8, 2);
                Matricola += stringaepson.Substring(2, 6);
            }
            // Chars 8-9 identify the model. An unknown code leaves ModelloRT unchanged, and the
            // release is still appended.
            switch (stringaepson.Substring(8, 2))
            {
                case "EM":
                    ModelloRT = "FP-90 II";
                    break;
                case "EO":
                    ModelloRT = "FP-81";
                    break;
                case "ER":
                    ModelloRT = "FP-H6000";
                    break;
                case "EX":
                    ModelloRT = "FP-81II";
                    break;
                case "EY":
                    ModelloRT = "FP-90III";
                    break;
                case "EA":
                    ModelloRT = "RT Server";
                    break;
                case "EB":
                    ModelloRT = "FP-81II RT NATIVO";
                    break;
                case "EC":
                    ModelloRT = "FP-90III RT NATIVO";
                    break;
            }
            ListaComandiEpson = new ObservableCollection<String>();
            TestataEpson();
            ListaComandiEpson.Add("<printerCommand>");
            ListaComandiEpson.Add("<directIO command=\"1074\" data =\"01\"/>");
            ListaComandiEpson.Add("</printerCommand>");
            PiedeEpson();
            xmlrispEpson = EseguiWSEpson(parametricollegamento, "scontrinoepson.txt", "IO");
            // The release is the 5 characters starting at char 2 of the 1074 reply, appended after
            // " Rel.  ".
            ModelloRT = ModelloRT + " Rel.  " + CommandIO.Items[0].response.addInfo[0].responseData.Substring(2, 5);
        }
        public static String DataEpson(String[] parametricollegamento)
        {
            ListaComandiEpson = new ObservableCollection<String>();
            TestataEpson();
            ListaComandiEpson.Add("<printerCommand>");
            ListaComandiEpson.Add("<directIO command=\"4201\"/>");
            ListaComandiEpson.Add("</printerCommand>");
            PiedeEpson();
            XmlDocument loDocument = EseguiWSEpson(parametricollegamento, "scontrinoepson.txt", "IO");
            // Returns the first 6 characters of the directIO 4201 reply.
            return CommandIO.Items[0].response.addInfo[0].responseData.Substring(0, 6);
        }
        public static String UltChiusuraEpson(String[] parametricollegamento)
        {
            ListaComandiEpson = new ObservableCollection<String>();
            TestataEpson();
            ListaComandiEpson.Add("<printerCommand>");
            ListaComandiEpson.Add("<directIO command=\"2052\"/>");
            ListaComandiEpson.Add("</printerCommand>");
            PiedeEpson();
            XmlDocument loDocument = EseguiWSEpson(parametricollegamento, "scontrinoepson.txt", "IO");
            // Returns chars 14-17 of the directIO 2052 reply.
            return CommandIO.Items[0].response.addInfo[0].responseData.Substring(14, 4);
        }
        public static String UltScontrinoEpson(String[] parametricollegamento)
        {
            ListaComandiEpson = new ObservableCollection<String>();
            TestataEpson();
            ListaComandiEpson.Add("<printerCommand>");
            ListaComandiEpson.Add("<directIO command=\"1070\" data=\"01\" />");
            ListaComandiEpson.Add("</printerCommand>");
            PiedeEpson();
            XmlDocument loDocument = EseguiWSEpson(parametricollegamento, "scontrinoepson.txt", "IO");
            // Returns chars 2-5 of the directIO 1070 reply.
            return CommandIO.Items[0].response.addInfo[0].responseData.Substring(2, 4);
        }
        public static void RistampaScontrinoEpson(String[] parametricollegamento)
        {
            ListaComandiEpson = new ObservableCollection<String>();
            TestataEpson();
            ListaComandiEpson.Add("<printerCommand>");
            ListaComandiEpson.Add("<printDuplicateReceipt operator=\"\" />");
            ListaComandiEpson.Add("</printerCommand>");
            PiedeEpson();
            XmlDocument loDocument = EseguiWSEpson(parametricollegamento, "scontrinoepson.txt", "IO");
        }

        public static String CtrCartaEpson(String[] parametricollegamento)
        {
            ListaComandiEpson = new ObservableCollection<String>();
            TestataEpson();
            ListaComandiEpson.Add("<printerCommand>");
            ListaComandiEpson.Add("<directIO command=\"1074\" data =\"01\"/>");
            ListaComandiEpson.Add("</printerCommand>");
            PiedeEpson();
            XmlDocument loDocument = EseguiWSEpson(parametricollegamento, "scontrinoepson.txt", "IO");
            string carta = "0";
            // Char 12 of the 1074 reply equal to "2" gives "1". Anything else gives "0".
            if (CommandIO.Items[0].response.addInfo[0].responseData.Substring(12, 1) == "2") carta = "1";
            return carta;
        }
        /// <summary>
        /// Sends a void prepared elsewhere in Scontrino.txt, a name Windows treats the same as
        /// scontrino.txt. It updates NrScontrino and NrChiusura from the reply and always returns
        /// null.
        /// </summary>
        public static object VoidEpson(String[] parametricollegamento)
        {
            XmlDocument loDocument = EseguiWSEpson(parametricollegamento, "Scontrino.txt", "Void");
            // On a failed post, the two numbers keep their previous values.
            if (loDocument != null)
            {
                NrScontrino = CommandVoid.Items[0].response.addInfo[0].fiscalReceiptNumber;
                NrChiusura = CommandVoid.Items[0].response.addInfo[0].zRepNumber;
            }
            return null;
        }
        /// <summary>
        /// Opens the SOAP Envelope and Body. PiedeEpson closes them, so the two must be called as a
        /// pair, with this one first.
        /// </summary>
        static private void TestataEpson()
        {
            ListaComandiEpson.Add("<s:Envelope xmlns:s=\"http://schemas.xmlsoap.org/soap/envelope/\">");
            ListaComandiEpson.Add("<s:Body>");
        }

        static private void PiedeEpson()
        {
            ListaComandiEpson.Add("</s:Body>");
            ListaComandiEpson.Add("</s:Envelope>");
            // Always written to scontrinoepson.txt, overwriting any earlier batch.
            StreamWriter sw = new StreamWriter("scontrinoepson.txt");
            foreach (String s in ListaComandiEpson)
            {
                sw.WriteLine(s);
            }
            sw.Flush();
            sw.Close();
            sw.Dispose();
            System.GC.SuppressFinalize(sw);
        }
        #endregion
        #region Comandi Hydra
        /// <summary>
        /// Takes the error number and description from the last Hydra status. With swesito true
        /// they go to Risposta; otherwise they are written to the SwRt log.
        /// </summary>
        private static void ImpostaErroreHyd(string messaggio, string errore, bool swesito)
        {
            string nroerr;
            string descerr;
            string errpostazione;
            nroerr = HYDRT._Pstatus.reply.ErrorNumber;
            descerr = HYDRT._Pstatus.reply.ErrorDescription;
            errpostazione = HYDRT._Pstatus.reply.ErrorPostAction;
            if (swesito)
                Risposta = messaggio + " - " + nroerr.Trim() + "-" + descerr.Trim();
            else
                SwRt.WriteLine(messaggio + " - " + nroerr.Trim() + "-" + descerr.Trim());
        }
        /// <summary>
        /// Opens a Hydra connection. Index 4 holds the address, index 5 the port, and index 6 the
        /// protocol.
        /// </summary>
        private static void CollegamentoHydRT(String[] parametricollegamento)
        {
            Risposta = String.Empty;
            HYDRT = new SF20_NETc.SF20_NETc();
            // Any value other than "UDP" selects TCP.
            if (parametricollegamento[6] == "UDP")
                HYDRT.Dest = SF20_NETc.SF20_NETc.PortTypeEnum.ETH_UDP;
            else
                HYDRT.Dest = SF20_NETc.SF20_NETc.PortTypeEnum.ETH_TCP;
            HYDRT.TCPAddress = parametricollegamento[4];
            // A non-numeric port makes Convert throw before any connection is tried.
            HYDRT.TCPPort = Convert.ToInt32(parametricollegamento[5]);
            bool bb;
            String NomeErrore;
            bb = HYDRT.InitCommunication(out NomeErrore);
            // Matricola is only read after a successful initialisation.
            if (!bb)
                ImpostaErroreHyd("Errore - APERTURA : ", NomeErrore, true);
            else Matricola = HYDRT.Serial_Number_Info;
        }
        /// <summary>
        /// Checks the Hydra status and reports the first problem found, in this order: end of
        /// paper, then door open, then display disconnected.
        /// </summary>
        private static void StatoRTHydra()
        {
            string statort = string.Empty;
            if (HYDRT.Stato_NonOK_Info)
            {
                if (HYDRT.Fine_Carta_Info) statort = "Fine carta";
                else if (HYDRT.Sportello_Aperto_Info) statort = "Sportello aperto";
                else if (HYDRT.Display_Disconnesso_Info) statort = "Display disconnesso";
            }
            // Risposta is only overwritten when one of the three known conditions was found.
            if (!string.IsNullOrEmpty(statort)) Risposta = "Errore stato stampante :" + statort;
        }
        #endregion
    }
}
