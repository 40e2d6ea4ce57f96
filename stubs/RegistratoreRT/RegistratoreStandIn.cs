// Stand-in fiscal register (a device): a plain register that listens on 127.0.0.1 and answers the
// network commands that 138_RegistratoriCassaRT and 242_ChiusuraRT send, in three of the forms
// they speak: the Custom web service (POST /xml/printer.htm, Basic credentials serial:serial), the
// Epson fiscal web service (POST /cgi-bin/fpmate.cgi, SOAP envelope) and the Hydra web interface
// (GET /_io?cmd=4&js=0&pkt=command, replies "code/field/field..."). It keeps its own
// counters: a sale takes the next receipt number, a closure (printXZReport) takes the next closure
// number, dates it and restarts the receipts. Its address, "127.0.0.1:port", is what the programs
// take as the register's address. It is not a fiscal device and prints nothing.
using System;
using System.Globalization;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;
using System.Xml;

namespace RegistratoreRT
{
    public sealed class RegistratoreStandIn : IDisposable
    {
        private const string SoapNs = "http://schemas.xmlsoap.org/soap/envelope/";
        private readonly HttpListener listener = new HttpListener();
        private readonly Thread thread;
        private readonly object blocco = new object();

        /// <summary>Serial number: 11 characters, also the web-service user and password.</summary>
        public string Matricola { get; }
        public string Modello { get; }
        /// <summary>Last receipt issued since the last closure (0 after a closure).</summary>
        public int UltimoScontrino { get; private set; }
        /// <summary>Last closure made (0 when none yet).</summary>
        public int UltimaChiusura { get; private set; }
        public DateTime? DataUltimaChiusura { get; private set; }
        /// <summary>Number of requests answered, whatever their outcome.</summary>
        public int Richieste { get; private set; }

        public string Indirizzo { get; }

        public RegistratoreStandIn(string matricola = "99MEY123456", string modello = "RT STAND-IN", int ultimaChiusura = 0)
        {
            Matricola = matricola;
            Modello = modello;
            UltimaChiusura = ultimaChiusura;
            TcpListener libero = new TcpListener(IPAddress.Loopback, 0);
            libero.Start();
            int porta = ((IPEndPoint)libero.LocalEndpoint).Port;
            libero.Stop();
            Indirizzo = "127.0.0.1:" + porta.ToString(CultureInfo.InvariantCulture);
            listener.Prefixes.Add("http://" + Indirizzo + "/");
            listener.Start();
            thread = new Thread(Ascolta) { IsBackground = true };
            thread.Start();
        }

        private void Ascolta()
        {
            while (listener.IsListening)
            {
                HttpListenerContext ctx;
                try
                {
                    ctx = listener.GetContext();
                }
                catch (Exception)
                {
                    return;
                }
                try
                {
                    Rispondi(ctx);
                }
                catch (Exception ex)
                {
                    Scrivi(ctx.Response, 500, "text/plain", ex.Message);
                }
            }
        }

        private void Rispondi(HttpListenerContext ctx)
        {
            string corpo;
            using (StreamReader sr = new StreamReader(ctx.Request.InputStream, Encoding.ASCII))
                corpo = sr.ReadToEnd();
            lock (blocco)
            {
                Richieste++;
                switch (ctx.Request.Url.AbsolutePath)
                {
                    case "/xml/printer.htm":
                        string atteso = "Basic " + Convert.ToBase64String(Encoding.ASCII.GetBytes(Matricola + ":" + Matricola));
                        if (ctx.Request.Headers["Authorization"] != atteso)
                            Scrivi(ctx.Response, 401, "text/plain", "Unauthorized");
                        else
                            Scrivi(ctx.Response, 200, "text/xml", RispostaCustom(Carica(corpo).DocumentElement));
                        break;
                    case "/cgi-bin/fpmate.cgi":
                        XmlElement body = (XmlElement)Carica(corpo).GetElementsByTagName("Body", SoapNs)[0];
                        Scrivi(ctx.Response, 200, "text/xml", "<soapenv:Envelope xmlns:soapenv=\"" + SoapNs + "\"><soapenv:Body>"
                            + RispostaEpson(FigliElemento(body)[0]) + "</soapenv:Body></soapenv:Envelope>");
                        break;
                    case "/_io":
                        Scrivi(ctx.Response, 200, "text/plain", RispostaHydra(ctx.Request.QueryString["pkt"].Trim()));
                        break;
                    default:
                        Scrivi(ctx.Response, 404, "text/plain", "Not found");
                        break;
                }
            }
        }

        private static XmlDocument Carica(string xml)
        {
            XmlDocument doc = new XmlDocument { XmlResolver = null };
            doc.LoadXml(xml);
            return doc;
        }

        private static XmlElement[] FigliElemento(XmlElement padre)
        {
            System.Collections.Generic.List<XmlElement> figli = new System.Collections.Generic.List<XmlElement>();
            foreach (XmlNode n in padre.ChildNodes)
                if (n is XmlElement e)
                    figli.Add(e);
            return figli.ToArray();
        }

        private static void Scrivi(HttpListenerResponse risposta, int stato, string tipo, string testo)
        {
            byte[] dati = Encoding.UTF8.GetBytes(testo);
            risposta.StatusCode = stato;
            risposta.ContentType = tipo;
            risposta.ContentLength64 = dati.Length;
            risposta.OutputStream.Write(dati, 0, dati.Length);
            risposta.Close();
        }

        private string DataChiusura()
        {
            return DataUltimaChiusura.HasValue ? DataUltimaChiusura.Value.ToString("ddMMyyHHmmss", CultureInfo.InvariantCulture) : "000000000000";
        }

        private void Chiusura()
        {
            UltimaChiusura++;
            UltimoScontrino = 0;
            DataUltimaChiusura = DateTime.Now;
        }

        /// <summary>True when the referenced document exists: a closure already made, or a
        /// receipt of the open closure.</summary>
        private bool Esiste(int chiusura, int scontrino)
        {
            return scontrino >= 1 && ((chiusura >= 1 && chiusura <= UltimaChiusura) || (chiusura == UltimaChiusura + 1 && scontrino <= UltimoScontrino));
        }

        private static string Esito(bool successo, string status, string info)
        {
            return "<response success=\"" + (successo ? "true" : "false") + "\" code=\"" + (successo ? "" : "ERROR") + "\" status=\"" + status + "\"><addInfo>" + info + "</addInfo></response>";
        }

        // The Custom web service: status 65536 (unknown command) for what this register does not know.
        private string RispostaCustom(XmlElement radice)
        {
            XmlElement[] comandi = FigliElemento(radice);
            switch (radice.Name)
            {
                case "printerFiscalReceipt":
                    if (comandi.Length == 1 && comandi[0].Name == "printDuplicateReceipt")
                        return Esito(true, "2", "<elementList>lastCommand</elementList>");
                    XmlElement reso = Array.Find(comandi, c => c.Name == "beginRtDocRefund");
                    if (reso != null && reso.GetAttribute("checkOnly") == "1")
                    {
                        bool esiste = Esiste(Convert.ToInt32(reso.GetAttribute("docRefZ")), Convert.ToInt32(reso.GetAttribute("docRefNumber")));
                        return Esito(true, "2", "<responseBuf>" + (esiste ? "1" : "0") + "</responseBuf>");
                    }
                    UltimoScontrino++;
                    return Esito(true, "2", "<nClose>" + (UltimaChiusura + 1).ToString("0000") + "</nClose><fiscalDoc>" + UltimoScontrino.ToString("0000") + "</fiscalDoc>");
                case "printerFiscalReport":
                    if (Array.Exists(comandi, c => c.Name == "printXZReport" || c.Name == "printZReport"))
                        Chiusura();
                    return Esito(true, "2", "<zRepNumber>" + UltimaChiusura.ToString("0000") + "</zRepNumber>");
                case "printerCommand":
                    if (comandi.Length == 0)
                        break;
                    switch (comandi[0].Name)
                    {
                        case "queryPrinterStatus":
                            // The status is always 00000 and the model is the constructor's text,
                            // whatever the counters hold, where a real register reports its actual
                            // printer state.
                            return Esito(true, "2", "<printerStatus>00000</printerStatus><cpuRel>" + Modello + "</cpuRel>");
                        case "getInfo":
                            return "<infoResp success=\"true\" status=\"2\"><zSetNumber>" + UltimaChiusura.ToString("0000") + "</zSetNumber></infoResp>";
                        case "directIO":
                            switch (comandi[0].GetAttribute("command"))
                            {
                                case "1106":
                                    return Esito(true, "2", "<responseBuf>" + DataChiusura() + "</responseBuf>");
                                case "1109":
                                    return Esito(true, "2", "<responseBuf>00000</responseBuf>");
                            }
                            break;
                    }
                    break;
            }
            return Esito(false, "65536", string.Empty);
        }

        // The Epson fiscal web service: status 22 (command not programmed) for what this register
        // does not know. directIO replies are the device's fixed-position strings.
        private string RispostaEpson(XmlElement radice)
        {
            XmlElement[] comandi = FigliElemento(radice);
            switch (radice.Name)
            {
                case "printerFiscalReceipt":
                    UltimoScontrino++;
                    return Esito(true, "2", "<fiscalReceiptNumber>" + UltimoScontrino.ToString("0000") + "</fiscalReceiptNumber><zRepNumber>" + (UltimaChiusura + 1).ToString("0000") + "</zRepNumber>");
                case "printerFiscalReport":
                    if (Array.Exists(comandi, c => c.Name == "printXZReport" || c.Name == "printZReport"))
                        Chiusura();
                    // The daily amount is always 0,00 in this stub, whatever receipts were issued,
                    // where a real register reports the takings of the day being closed.
                    return Esito(true, "2", "<zRepNumber>" + UltimaChiusura.ToString("0000") + "</zRepNumber><dailyAmount>0,00</dailyAmount>");
                case "printerCommand":
                    if (comandi.Length == 0)
                        break;
                    XmlElement c0 = comandi[0];
                    if (c0.Name == "queryPrinterStatus")
                        return Esito(true, "2", "<rtType>" + Matricola.Substring(2, 1) + "</rtType><rtMainStatus>02</rtMainStatus><rtSubStatus>08</rtSubStatus><rtFileToSend>0</rtFileToSend><rtOldFileToSend>0</rtOldFileToSend><rtFileRejected>0</rtFileRejected>");
                    if (c0.Name == "printDuplicateReceipt")
                        return Esito(true, "2", "");
                    if (c0.Name == "directIO")
                    {
                        string dati = null;
                        switch (c0.GetAttribute("command"))
                        {
                            case "3217":
                                // digits of the serial at 2, model code at 8, country at 10
                                dati = "01" + Matricola.Substring(5, 6) + Matricola.Substring(3, 2) + Matricola.Substring(0, 2);
                                break;
                            case "1074":
                                // release at 2, paper state at 12 (0 = paper present)
                                dati = "01" + "09.01" + "00000" + "0";
                                break;
                            case "2052":
                                dati = "00000000000000" + UltimaChiusura.ToString("0000");
                                break;
                            case "1070":
                                dati = "01" + (UltimoScontrino + 1).ToString("0000");
                                break;
                            case "4201":
                                dati = DateTime.Now.ToString("ddMMyy", CultureInfo.InvariantCulture);
                                break;
                        }
                        if (dati != null)
                            return Esito(true, "2", "<responseCommand>" + c0.GetAttribute("command") + "</responseCommand><responseData>" + dati + "</responseData>");
                    }
                    break;
            }
            return Esito(false, "22", string.Empty);
        }

        private bool scontrinoAperto;

        // The Hydra web interface: a reply starts with a two-digit hexadecimal code, "00" when the
        // command went well, "06" for a command this register does not know and "14" for a
        // receipt command with no receipt open. Fields follow, separated by "/". The serial is
        // sent as its digits (fourth field) and its model code (sixth field).
        private string RispostaHydra(string comando)
        {
            string[] campi = comando.Split('/');
            switch (campi[0])
            {
                case "a":
                    return "00/0/0/" + Matricola.Substring(0, 2) + Matricola.Substring(5) + "/0/" + Matricola.Substring(3, 2) + "/";
                case "v":
                    return "00/0/0/ 3.02 /";
                case "?":
                    return "00/";
                case "0":
                    return "00/0/" + (campi.Length > 1 ? campi[1] : "") + "/" + UltimaChiusura.ToString("0000") + "/";
                case ",":
                    if (campi[1] == "105")
                        return "00/0/105/0/" + (UltimaChiusura + 1).ToString("0000") + "/" + UltimoScontrino.ToString("0000") + "/"
                            + DateTime.Now.ToString("ddMMyy", CultureInfo.InvariantCulture) + "/" + DateTime.Now.ToString("HHmm", CultureInfo.InvariantCulture) + "/";
                    return "00/";
                case "*":
                    // The closure record: its number, then the date as yyMMdd, a separator and hhmmss at 13.
                    string data = DataUltimaChiusura.HasValue ? DataUltimaChiusura.Value.ToString("yyMMdd-HHmmss", CultureInfo.InvariantCulture) : "000000-000000";
                    return "00/0/1/" + ("Z" + UltimaChiusura.ToString("0000")).PadRight(13) + data + "/";
                case "x":
                    if (campi[1] == "7")
                        Chiusura();
                    return "00/";
                case ">":
                    scontrinoAperto = true;
                    return "00/";
                case "3":
                case "4":
                case "I":
                    return scontrinoAperto ? "00/" : "14/";
                case "5":
                    if (!scontrinoAperto)
                        return "14/";
                    scontrinoAperto = false;
                    UltimoScontrino++;
                    return "00/";
                case "7":
                case "q":
                case "@":
                    return "00/";
            }
            return "06/";
        }

        public void Dispose()
        {
            listener.Close();
        }
    }
}
