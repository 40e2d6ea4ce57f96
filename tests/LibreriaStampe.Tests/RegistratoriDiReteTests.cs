using System.Collections.ObjectModel;
using System.Globalization;
using System.Net;
using System.Text;
using System.Xml;
using Libreria;
using LibreriaModelStampe.Model;
using Documento = LibreriaModelStampe.Model.RegistratoreCassa;
using Rt = LibreriaStampe.RegistratoreCassa.Metodi;
using static LibreriaStampe.Tests.Scontrini;

namespace LibreriaStampe.Tests
{
    /// <summary>
    /// In the test, the network register: a listener on 127.0.0.1, port 80, where the registers'
    /// own address setting points. It records each request and answers what the test says.
    /// </summary>
    public sealed class Dispositivo : IDisposable
    {
        /// <summary>
        /// Started in the constructor and closed by Dispose; closing it is what ends the loop in
        /// Ciclo.
        /// </summary>
        private readonly HttpListener ascolto = new();
        /// <summary>
        /// Written by the listener thread and read by the test thread, so every access locks the
        /// list.
        /// </summary>
        private readonly List<(string Url, string Corpo, string Autorizzazione)> richieste = new();
        /// <summary>
        /// Called on the listener thread with the raw URL and the body; a test replaces it before
        /// calling the library, and the default answers with an empty body.
        /// </summary>
        public Func<string, string, string> Risposta = (url, corpo) => string.Empty;

        public Dispositivo()
        {
            ascolto.Prefixes.Add("http://127.0.0.1:80/");
            ascolto.Start();
            // A background thread does not keep the test process alive after the run.
            new Thread(Ciclo) { IsBackground = true }.Start();
        }

        private void Ciclo()
        {
            while (true)
            {
                HttpListenerContext contesto;
                // GetContext blocks until a request arrives; once Dispose closes the listener it
                // throws, and the loop returns.
                try { contesto = ascolto.GetContext(); }
                catch (Exception) { return; }
                string corpo = new StreamReader(contesto.Request.InputStream).ReadToEnd();
                string url = contesto.Request.RawUrl;
                // The request is recorded before the answer is sent, so it is already visible when
                // the library's call returns.
                lock (richieste)
                    richieste.Add((url, corpo, contesto.Request.Headers["Authorization"]));
                byte[] risposta = Encoding.UTF8.GetBytes(Risposta(url, corpo));
                // Setting the length before writing means the answer is not sent chunked, and
                // Close completes the response.
                contesto.Response.ContentLength64 = risposta.Length;
                contesto.Response.OutputStream.Write(risposta);
                contesto.Response.Close();
            }
        }

        public List<(string Url, string Corpo, string Autorizzazione)> Richieste()
        {
            // Returns a copy, so a test can enumerate it while the thread keeps adding.
            lock (richieste) return new(richieste);
        }

        public void Azzera()
        {
            lock (richieste) richieste.Clear();
            // Called for each test from the RegistratoriDiReteTests constructor, because one
            // Dispositivo serves the whole collection.
            Risposta = (url, corpo) => string.Empty;
        }

        /// <summary>The commands of a GET request of the Hydra syntax, one a request.</summary>
        public List<string> Pacchetti() => Richieste().Select(x => Uri.UnescapeDataString(x.Url.Substring(x.Url.IndexOf("pkt=") + 4)).Trim()).ToList();

        public void Dispose() => ascolto.Close();
    }

    /// <summary>
    /// xUnit creates one Dispositivo for every class in the collection, passes it to their
    /// constructors, disposes it at the end, and runs those classes one after another.
    /// </summary>
    [CollectionDefinition("Registratore")]
    public class CollezioneRegistratore : ICollectionFixture<Dispositivo> { }

    /// <summary>
    /// 187: the receipts built for each network register and sent through RegistratoreCassaRT.
    /// CollegaRT; the Custom register goes through the CeFCom stand-in, which attaches none, so
    /// its commands are read from the connection log that CollegaRT writes.
    /// </summary>
    [Collection("Registratore")]
    public class RegistratoriDiReteTests : IDisposable
    {
        private readonly Dispositivo dispositivo;
        private readonly CultureInfo culturaPrima = CultureInfo.CurrentCulture;

        public RegistratoriDiReteTests(Dispositivo dispositivo)
        {
            CultureInfo.CurrentCulture = new CultureInfo("it-IT");
            InfoGlobali.ModalitaDebug = false;
            InfoGlobali.LicenzaUso = "1";
            Varie.RiposizionaDirectory();
            this.dispositivo = dispositivo;
            dispositivo.Azzera();
            // Deleting the log first lets ComandiDelLog see only this test's operations.
            File.Delete(FileLog());
        }

        public void Dispose() => CultureInfo.CurrentCulture = culturaPrima;

        // The connection log, exactly as CollegaRT names it (on this machine the backslashes are
        // part of a name).
        private static string FileLog() => Environment.CurrentDirectory + "\\\\Eseguibili\\\\RegistratoriCassaRT\\" + "\\logrt.txt";

        /// <summary>
        /// No port is set here, unlike the UDP receipts; the requests still reach the listener on
        /// port 80.
        /// </summary>
        private static Documento Scontrino(TipoRegistratoreCassa tipo, string movimento, params RegistratoreCassaDettaglio[] righe) => new Documento
        {
            TipoRegistratore = tipo,
            TipoMovimento = movimento,
            DataDocumento = Data,
            IndirizzoIP = "127.0.0.1",
            Matricola = Matricola,
            ModelloRT = "KUBE",
            ListaArticoli = new ObservableCollection<RegistratoreCassaDettaglio>(righe),
            TotaleDocumento = righe.Sum(x => x.Totale),
        };

        private static Libreria.Model.stampantiruoli Stampante(string tipo) => new Libreria.Model.stampantiruoli { RTTipo = tipo, RTIndirizzoIP = "127.0.0.1", RTMatricola = Matricola, RTModello = "KUBE" };

        /// <summary>
        /// LoadXml throws on malformed XML, which fails the test.
        /// </summary>
        private static void BenFormato(string xml) => new XmlDocument().LoadXml(xml);

        /// <summary>
        /// SOAP answer with success true and a zero printer status; {0} takes the data specific to
        /// each command.
        /// </summary>
        private const string Epson = "<soapenv:Envelope xmlns:soapenv=\"http://schemas.xmlsoap.org/soap/envelope/\"><soapenv:Body><response success=\"true\" code=\"\" status=\"0\"><addInfo>{0}<printerStatus>00000</printerStatus></addInfo></response></soapenv:Body></soapenv:Envelope>";

        /// <summary>
        /// Picks the data by the command number found in the body; any other body gets the receipt
        /// answer with closure 12, receipt 34 and 30/06/2022 10:30.
        /// </summary>
        private static string RispostaEpson(string corpo)
        {
            string dati = corpo.Contains("\"1074\"") ? "<responseData>01R1.23000000</responseData>"
                : corpo.Contains("\"3217\"") ? "<responseData>0199MEX0EY12345</responseData>"
                : corpo.Contains("\"1070\"") ? "<responseData>01005000</responseData>"
                : corpo.Contains("\"2052\"") ? "<responseData>01000000000000" + "0020</responseData>"
                : "<zRepNumber>12</zRepNumber><fiscalReceiptNumber>34</fiscalReceiptNumber><fiscalReceiptDate>30/06/2022</fiscalReceiptDate><fiscalReceiptTime>10:30</fiscalReceiptTime>";
            return string.Format(Epson, dati);
        }

        [Fact]
        public void Epson_Vendita_MandaLaRicevutaELeggeNumeroEChiusura()
        {
            dispositivo.Risposta = (url, corpo) => RispostaEpson(corpo);
            // A deposit row with a negative total and reparto 0; the expected adjustment line
            // sends 20,00 on department 1.
            var caparra = new RegistratoreCassaDettaglio { TipoRigo = "H", DescrizioneRigo = "Caparra", Totale = -20m, RepartoIva = 0 };
            var scontrino = Scontrino(TipoRegistratoreCassa.EPSON, "V", Riga("Caffe", 2, 1.50m, 2), caparra);
            scontrino.TotaleDocumento = 3m;
            // With swStampaQuantita the quantity goes into a message line ('2 x 1,50'), and the
            // item is sent as quantity 1 at 3,00.
            scontrino.swStampaQuantita = true;
            scontrino.ListaIncassi = new ObservableCollection<RegistratoreCassaIncasso> { new RegistratoreCassaIncasso { TipoIncasso = 4, ImportoIncasso = 3m, DescrizioneIncasso = "Carta" } };

            RispostaRT risposta = Rt.RegistratoreCassaRT(scontrino);

            Assert.True(string.IsNullOrEmpty(risposta.Risposta), risposta.Risposta);
            var richieste = dispositivo.Richieste();
            // Every request goes to the same CGI URL, and the sale is checked as the last request.
            Assert.All(richieste, x => Assert.StartsWith("/cgi-bin/fpmate.cgi?devid=local_printer", x.Url));
            string vendita = richieste.Last().Corpo;
            BenFormato(vendita);
            Assert.Equal(new[]
            {
                "<s:Envelope xmlns:s=\"http://schemas.xmlsoap.org/soap/envelope/\">", "<s:Body>", "<printerFiscalReceipt>",
                "<beginFiscalReceipt operator=\"1\"/>",
                "<printRecMessage Ope=\"1\" message=\"2 x 1,50\" Type=\"4\" Index=\"1\" Font=\"1\"/>",
                "<printRecItem Ope=\"1\" Text=\"Caffe\" Qty=\"1\" UnitCost=\"3,00\" Dep=\"2\" Just=\"1\"/>",
                "<printRecItemAdjustment description=\"Caparra\" amount=\"20,00\" Dep=\"1\" adjustmentType=\"3\"/>",
                "<printRecTotal Ope=\"1\" Text=\"Carta\" Amount=\"3\" Type=\"2\" Index=\"1\" Just=\"1\"/>",
                "<endFiscalReceipt operator=\"1\"/>", "</printerFiscalReceipt>", "</s:Body>", "</s:Envelope>",
            }, vendita.Split(Environment.NewLine, StringSplitOptions.RemoveEmptyEntries));
            // The numbers come zero-padded to four digits from zRepNumber and fiscalReceiptNumber,
            // and DataScontrino joins the receipt date and time into an ISO string.
            Assert.Equal("0034", risposta.NrScontrino);
            Assert.Equal("0012", risposta.NrChiusura);
            Assert.Equal("2022-06-30T10:30:00", risposta.DataScontrino);
        }

        [Fact]
        public void Epson_AnnulloDalleFunzioni_RiferimentoENumeriDelDocumentoDiAnnullo()
        {
            dispositivo.Risposta = (url, corpo) => RispostaEpson(corpo);

            // The reference string is split into closure 0012, number 0034, date 10/06/2022 and
            // serial, and sent in a directIO command with the date as 10062022.
            RispostaRT risposta = Rt.RegistratoreCassaFunzioni("AN", Stampante("EPSRT"), "0012003410/06/2022" + Matricola, Data);

            Assert.True(string.IsNullOrEmpty(risposta.Risposta), risposta.Risposta);
            Assert.Contains(dispositivo.Richieste(), x => x.Corpo.Contains("<directIO command=\"1078\" data=\"0140001VOID 0012 0034 10062022 " + Matricola + "\" />"));
            // The void's own numbers: the next receipt number less one, the last closure plus one.
            Assert.Equal("0049", risposta.NrScontrino);
            // The same answers give a last closure of 20 in the reading test, so 20 + 1 gives
            // 0021.
            Assert.Equal("0021", risposta.NrChiusura);
        }

        [Fact]
        public void Epson_LetturaDalleFunzioni_ModelloReleaseEUltimaChiusura()
        {
            dispositivo.Risposta = (url, corpo) => RispostaEpson(corpo);

            RispostaRT risposta = Rt.RegistratoreCassaFunzioni("RT", Stampante("EPSRT"), "", Data);

            Assert.True(string.IsNullOrEmpty(risposta.Risposta), risposta.Risposta);
            // Model and release come from the answers to the command numbers above, joined into
            // one string.
            Assert.Equal("FP-90III Rel.  R1.23", risposta.Modello);
            Assert.Equal(Matricola, risposta.Matricola);
            Assert.Equal(20, risposta.NumeroUltimaChiusura);
        }

        [Fact]
        public void ChiusuraGiornalieraDalleFunzioni_RaggiungeIlRegistratoreAlSuoIndirizzo()
        {
            dispositivo.Risposta = (url, corpo) => RispostaEpson(corpo);

            Rt.RegistratoreCassaFunzioni("CG", Data, Stampante("EPSRT"));

            // A daily closure through Funzioni sends printXZReport to the address in the
            // stampantiruoli record.
            Assert.Contains(dispositivo.Richieste(), x => x.Corpo.Contains("<printXZReport Ope=\"1\"/>"));
        }

        private const string CustomWS = "<response success=\"{0}\" status=\"{1}\"><addInfo>{2}</addInfo></response>";

        /// <summary>
        /// Answers by body: a status query, command 1309, a checkOnly verification whose result is
        /// verifica (the default "1" lets the refund go on), or otherwise the document answer with
        /// closure 0012 and number 0034.
        /// </summary>
        private static string RispostaCustomWS(string corpo, string verifica = "1")
        {
            if (corpo.Contains("queryPrinterStatus")) return string.Format(CustomWS, "true", "0", "<receiptStep>0</receiptStep><cpuRel>KUBE</cpuRel>");
            if (corpo.Contains("\"1309\"")) return string.Format(CustomWS, "true", "0", "<responseBuf>000</responseBuf>");
            if (corpo.Contains("checkOnly=\"1\"")) return string.Format(CustomWS, "true", "0", "<responseBuf>" + verifica + "</responseBuf>");
            return string.Format(CustomWS, "true", "0", "<nClose>0012</nClose><fiscalDoc>0034</fiscalDoc><dateTime>2022-06-30T10:30:00</dateTime><printerStatus>00000</printerStatus><receiptStep>0</receiptStep>");
        }

        [Fact]
        public void CustomWS_Vendita_ComandiXmlConLeCredenzialiDellaMatricola()
        {
            dispositivo.Risposta = (url, corpo) => RispostaCustomWS(corpo);
            // The '&' in the description has to be escaped as &amp; for the body to load as XML.
            var scontrino = Scontrino(TipoRegistratoreCassa.CUSTOM_WS, "V", Riga("Cena & vino", 2, 12.50m, 0));
            scontrino.ScontoCassa = 1m;

            RispostaRT risposta = Rt.RegistratoreCassaRT(scontrino);

            Assert.True(string.IsNullOrEmpty(risposta.Risposta), risposta.Risposta);
            var vendita = dispositivo.Richieste().Last();
            Assert.Equal("/xml/printer.htm", vendita.Url);
            // Basic authentication with the serial as both user name and password.
            Assert.Equal("Basic " + Convert.ToBase64String(Encoding.ASCII.GetBytes(Matricola + ":" + Matricola)), vendita.Autorizzazione);
            BenFormato(vendita.Corpo);
            // Amounts are in cents with no separator: 2 x 12.50 is one item of 2500, the 1.00 cash
            // discount is 100 with payment type 14, and cash pays 2500 - 100 = 2400; reparto 0
            // becomes department 1.
            Assert.Equal(new[]
            {
                "<?xml version=\"1.0\" encoding=\"utf-8\"?>", "<printerFiscalReceipt>", "<beginFiscalReceipt/>",
                "<printRecItem description=\"Cena &amp; vino\" quantity=\"1\" unitPrice=\"2500\" department=\"1\"/>",
                "<printRecTotal description=\"Sconto cassa\" payment=\"100\" paymentType=\"14\" paymentQty=\"1\"/>",
                "<printRecTotal description=\"Contanti\" payment=\"2400\" paymentType=\"1\" paymentQty=\"1\"/>",
                "<endFiscalReceiptCut/>", "</printerFiscalReceipt>",
            }, vendita.Corpo.Split(Environment.NewLine, StringSplitOptions.RemoveEmptyEntries));
            Assert.Equal("0034", risposta.NrScontrino);
            Assert.Equal("0012", risposta.NrChiusura);
        }

        [Fact]
        public void CustomWS_Reso_PrimaLaVerificaPoiIlResoDalRiferimento()
        {
            dispositivo.Risposta = (url, corpo) => RispostaCustomWS(corpo);
            var scontrino = Scontrino(TipoRegistratoreCassa.CUSTOM_WS, "RS", Riga("Maglia", 1, 25m, 1));
            scontrino.DataScontrino = new DateTime(2022, 6, 10);
            scontrino.ChiusuraScontrino = 12;
            scontrino.NumeroScontrino = 34;

            RispostaRT risposta = Rt.RegistratoreCassaRT(scontrino);

            Assert.True(string.IsNullOrEmpty(risposta.Risposta), risposta.Risposta);
            var corpi = dispositivo.Richieste().Select(x => x.Corpo).ToList();
            // The reference sends closure and number zero-padded and the date as ddMMyy (10 June
            // 2022 becomes 100622).
            const string riferimento = " docRefZ=\"0012\" docRefNumber=\"0034\" docDate=\"100622\" printPreview=\"0\" fiscalSerial=\"" + Matricola + "\"";
            // The first request is the verification (checkOnly 1); the refund itself repeats the
            // reference with checkOnly 0 and carries no payment totals.
            Assert.Contains("<beginRtDocRefund" + riferimento + " checkOnly=\"1\"/>", corpi[0]);
            string reso = corpi.Last();
            Assert.Contains("<beginRtDocRefund" + riferimento + " checkOnly=\"0\"/>", reso);
            Assert.Contains("<printRecItem description=\"Maglia\" quantity=\"1\" unitPrice=\"2500\" department=\"1\"/>", reso);
            Assert.DoesNotContain("printRecTotal", reso);
            Assert.Equal("0034", risposta.NrScontrino);
        }

        [Theory]
        [InlineData("0", "Errore - annullamento : Documento non trovato")]
        [InlineData("2", "Errore - annullamento : Operazione non permessa")]
        public void CustomWS_Reso_RifiutatoDallaVerifica(string verifica, string errore)
        {
            dispositivo.Risposta = (url, corpo) => RispostaCustomWS(corpo, verifica);
            var scontrino = Scontrino(TipoRegistratoreCassa.CUSTOM_WS, "RS", Riga("Maglia", 1, 25m, 1));
            scontrino.DataScontrino = new DateTime(2022, 6, 10);

            RispostaRT risposta = Rt.RegistratoreCassaRT(scontrino);

            // A verification answer of 0 or 2 stops the refund: its text is returned, and no
            // request follows the verification.
            Assert.Equal(errore, risposta.Risposta);
            Assert.Single(dispositivo.Richieste());
        }

        [Fact]
        public void Hydra_Vendita_UnComandoARichiestaPoiNumeroECopie()
        {
            // Only the ',/105' command gets the data answer; the check accepts that packet with
            // the comma percent-encoded or plain.
            dispositivo.Risposta = (url, corpo) => url.Contains("pkt=%2C%2F105") || url.Contains("pkt=,%2F105") ? "00/0/0/0/12/34/300622/103015" : "00";
            var scontrino = Scontrino(TipoRegistratoreCassa.RCHNETTIS100, "V", Riga("Caffe", 1, 1.20m, 0));
            // Two copies give one extra command at the end, after a second ?/ request.
            scontrino.NumeroCopie = 2;

            RispostaRT risposta = Rt.RegistratoreCassaRT(scontrino);

            Assert.True(string.IsNullOrEmpty(risposta.Risposta), risposta.Risposta);
            Assert.All(dispositivo.Richieste(), x => Assert.StartsWith("/_io?cmd=4&js=0&pkt=", x.Url));
            // One command per GET request, in this order; the final command uses receipt number
            // 0034 taken from the ,/105 answer.
            Assert.Equal(new[] { "?/", ">////", "3/S/Caffe//1.00/1.20/1////", "5/1/0///////", ",/105", "?/", "@/1/1//0034/0034///1/" }, dispositivo.Pacchetti());
            Assert.Equal("0034", risposta.NrScontrino);
            Assert.Equal("0012", risposta.NrChiusura);
            // From the answer 12/34/300622/103015: closure 12, receipt 34, and 30 June 2022 at
            // 10:30, with the seconds (15) dropped.
            Assert.Equal("2022-06-30T10:30:00", risposta.DataScontrino);
        }

        [Fact]
        public void Hydra_LetturaDalleFunzioni_MatricolaModelloEUltimaChiusura()
        {
            // Answers are keyed by the unescaped packet, one for each command that the reading
            // sends.
            var risposte = new Dictionary<string, string>
            {
                ["a"] = "00/0/0/12345678/0/TN", ["v"] = "00/0/0/ 2.05 ", ["0/2"] = "00/0/0/0041",
                [",/101/0/0/41/41"] = "00", ["*/1"] = "00/0/0/" + "0000000000000" + "220615-233010",
            };
            dispositivo.Risposta = (url, corpo) => risposte[Uri.UnescapeDataString(url.Substring(url.IndexOf("pkt=") + 4)).Trim()];
            var stampante = Stampante("HWSRT");
            // With no serial on the record, the serial is built from the answers: 12 + M + TN +
            // 345678 gives 12MTN345678.
            stampante.RTMatricola = null;

            RispostaRT risposta = Rt.RegistratoreCassaFunzioni("RT", stampante, "", Data);

            Assert.True(string.IsNullOrEmpty(risposta.Risposta), risposta.Risposta);
            Assert.Equal("12MTN345678", risposta.Matricola);
            // The version answer ' 2.05 ' is trimmed and appended to the model name; the 0041
            // answer gives closure 41, whose date 220615-233010 (yyMMdd-HHmmss) is 15 June 2022
            // 23:30:10.
            Assert.Equal("Hydra 2.05", risposta.Modello);
            Assert.Equal(41, risposta.NumeroUltimaChiusura);
            Assert.Equal(new DateTime(2022, 6, 15, 23, 30, 10), risposta.DataUltimaChiusura);
        }

        [Fact]
        public void Hydra_ErroreDelRegistratore_FermaLaRicevuta()
        {
            // Error code 14 is returned only for the packet containing '>'; the expected text
            // names the failing command, and no later packet is sent.
            dispositivo.Risposta = (url, corpo) => url.Contains("%3E") || url.Contains(">") ? "14" : "00";

            RispostaRT risposta = Rt.RegistratoreCassaRT(Scontrino(TipoRegistratoreCassa.RCHNETTIS100, "V", Riga("Caffe", 1, 1.20m, 1)));

            Assert.Equal("Errore - >//// - A transaction is open, close the transaction first", risposta.Risposta);
            Assert.Equal(new[] { "?/", ">////" }, dispositivo.Pacchetti());
        }

        /// <summary>
        /// SOAP envelope with result code 1000 and OK; {0} takes the command results.
        /// </summary>
        private const string Olivetti = "<soap:Envelope xmlns:soap=\"http://schemas.xmlsoap.org/soap/envelope/\"><soap:Body><EcrTickets><ActionResultCode>1000</ActionResultCode><ActionResultStr>OK</ActionResultStr>{0}</EcrTickets></soap:Body></soap:Envelope>";

        /// <summary>
        /// Only a GETINFO_RT body gets results: the serial, closure-number 0012-0034, and the date
        /// 30062022103000 as ddMMyyyyHHmmss.
        /// </summary>
        private static string RispostaOlivetti(string corpo) => string.Format(Olivetti, corpo.Contains("GETINFO_RT")
            ? "<cmdResult><cmdIndex>0</cmdIndex><extraInfo>" + Matricola + "</extraInfo></cmdResult><cmdResult><cmdIndex>1</cmdIndex><extraInfo>0012-0034</extraInfo></cmdResult><cmdResult><cmdIndex>2</cmdIndex><extraInfo>30062022103000</extraInfo></cmdResult>"
            : string.Empty);

        [Fact]
        public void Olivetti_Vendita_TicketXmlPoiLaLetturaDelDocumento()
        {
            dispositivo.Risposta = (url, corpo) => RispostaOlivetti(corpo);
            // An O row is sent as a DISCOUNT of its full 12,00, with type 3 and the text SCONTO.
            var omaggio = Riga("Vino", 1, 12m, 1, "O");
            var scontrino = Scontrino(TipoRegistratoreCassa.OLIVETTICD600, "V", Riga("Caffe", 1, 1.20m, 2), omaggio);

            RispostaRT risposta = Rt.RegistratoreCassaRT(scontrino);

            Assert.True(string.IsNullOrEmpty(risposta.Risposta), risposta.Risposta);
            var richieste = dispositivo.Richieste();
            Assert.All(richieste, x => Assert.Equal("/oli_webservice.cgi", x.Url));
            // The ticket is the first request; the reading of the document follows it.
            string vendita = richieste[0].Corpo;
            BenFormato(vendita);
            string righe = string.Join("|", vendita.Split(Environment.NewLine, StringSplitOptions.RemoveEmptyEntries));
            // Descriptions are padded to 20 characters and amounts use the it-IT comma; reparto 2
            // goes into NUMBER.
            Assert.StartsWith("<EcrTickets>|<FISCALOPEN_RT>|<OPTYPE>1</OPTYPE>|</FISCALOPEN_RT>|<CMD>|<E_SALE>|<OPTYPE>1</OPTYPE>|<BARCODETYPE></BARCODETYPE>|<NUMBER>2</NUMBER>|<LISTPRICE></LISTPRICE>|<SALETYPE></SALETYPE>|<DESCRIPTION>Caffe               </DESCRIPTION>|<AMOUNT>1,20</AMOUNT>|<QUANTITY_1>1,00</QUANTITY_1>|</E_SALE>|</CMD>", righe);
            Assert.Contains("|<CMD>|<DISCOUNT>|<AMOUNT>12,00</AMOUNT>|<DESCRIPTION>SCONTO</DESCRIPTION>|<TYPE>3</TYPE>|</DISCOUNT>|</CMD>|", righe);
            // The payment has an empty amount, and it is followed by FISCALCLOSE and the drawer
            // opening.
            Assert.EndsWith("|<CMD>|<PAYMENT>|<AMOUNT></AMOUNT>|<DESCRIPTION>11</DESCRIPTION>|</PAYMENT>|</CMD>|<CMD>|<FISCALCLOSE/>|</CMD>|<CMD>|<OPENDRAWER>|<DRAWER>1</DRAWER>|</OPENDRAWER>|</CMD>|</EcrTickets>", righe);
            Assert.Equal("0034", risposta.NrScontrino);
            Assert.Equal("0012", risposta.NrChiusura);
            Assert.Equal("2022-06-30T10:30:00", risposta.DataScontrino);
        }

        [Fact]
        public void Olivetti_Reso_RigheAccorpatePerRepartoSenzaRigheAZero()
        {
            // Every answer also carries a result with extraInfo 0 in place of the OK text.
            dispositivo.Risposta = (url, corpo) => RispostaOlivetti(corpo).Replace("<ActionResultStr>OK</ActionResultStr>", "<cmdResult><cmdIndex>0</cmdIndex><extraInfo>0</extraInfo></cmdResult>");
            // Summed by reparto: 25 + 2 x 5 + 30 (reparto 0 counted as 1) = 65, while the reparto
            // 2 row is worth 0.
            var scontrino = Scontrino(TipoRegistratoreCassa.OLIVETTICD600, "RS", Riga("Maglia", 1, 25m, 1), Riga("Calze", 2, 5m, 1), Riga("Omaggio", 1, 0m, 2), Riga("Borsa", 1, 30m, 0));
            scontrino.DataScontrino = new DateTime(2022, 6, 10);
            scontrino.ChiusuraScontrino = 12;
            scontrino.NumeroScontrino = 34;

            RispostaRT risposta = Rt.RegistratoreCassaRT(scontrino);

            Assert.True(string.IsNullOrEmpty(risposta.Risposta), risposta.Risposta);
            var corpi = dispositivo.Richieste().Select(x => x.Corpo).ToList();
            // The first request checks the original document: DOCNUM is the closure followed by
            // the number, 0012 then 0034.
            Assert.Contains("<E_RETGOODS_RT>", corpi[0]);
            Assert.Contains("<OPTYPE>4</OPTYPE>", corpi[0]);
            Assert.Contains("<DOCNUM>00120034</DOCNUM>", corpi[0]);
            string reso = corpi[1];
            Assert.Contains("<DESCRIPTION>Reparto 1           </DESCRIPTION>" + Environment.NewLine + "<AMOUNT>65,00</AMOUNT>", reso);
            // A reparto whose total is zero gets no line in the refund.
            Assert.DoesNotContain("Reparto 2", reso);
            Assert.Contains("<E_TICKETOPEN>", reso);
            Assert.Equal("0034", risposta.NrScontrino);
        }

        private List<string> ComandiDelLog(string operazione)
        {
            // Takes the lines after 'Operazione : ' plus the operation, up to the answer or the
            // end of the connection; an operation that is not in the log gives an empty list.
            string[] log = File.ReadAllLines(FileLog());
            return log.SkipWhile(x => x != "Operazione : " + operazione).Skip(1).TakeWhile(x => !x.StartsWith("Risposta : ") && !x.StartsWith("Fine collegamento")).ToList();
        }

        [Fact]
        public void Custom_Vendita_ComandiNumericiEConnessioneRifiutataDalloStandIn()
        {
            var scontrino = Scontrino(TipoRegistratoreCassa.BRT, "V", Riga("Caffe", 2, 1.50m, 2), Riga("Pranzo lungo", 1, 10m, 0));
            scontrino.CodiceFiscale = "RSSMRA80A01H501U";

            RispostaRT risposta = Rt.RegistratoreCassaRT(scontrino);

            // Items are '33011' followed by: the quantity with three decimals (2 becomes
            // 000002000), the reparto on three digits (0 sent as 001), the description with a
            // trailing space and its length in front (06Caffe ), the price in cents on nine
            // digits, then '00'. The payment line carries CONTANTI and 1300, that is 2 x 1.50 +
            // 10.00 in cents.
            Assert.Equal(new[]
            {
                "33011" + "000002000" + "002" + "06Caffe " + "000000150" + "00",
                "33011" + "000001000" + "001" + "13Pranzo lungo " + "000001000" + "00",
                "3010B16RSSMRA80A01H501U",
                "300409CONTANTI " + "000001300",
                "3011", "3013",
            }, ComandiDelLog("V"));
            // The commands are logged even though the APERTURA step fails, and that failure is
            // what the receipt returns.
            Assert.Equal("Errore - APERTURA :  - 1 - ", risposta.Risposta);
        }

        [Fact]
        public void Custom_ChiusuraGiornalieraEAnnulloDalleFunzioni()
        {
            // The daily closure and the void through Funzioni log their commands under CG and AN;
            // the void reference goes out as closure, number and ddMMyy date (0012, 0034, 100622),
            // with the serial on its own line.
            Rt.RegistratoreCassaFunzioni("CG", Data, Stampante("CUSRT"));
            Rt.RegistratoreCassaFunzioni("AN", Stampante("CUSRT"), "0012003410/06/2022" + Matricola, Data);

            Assert.Equal(new[] { "2002" }, ComandiDelLog("CG"));
            Assert.Equal(new[] { "7101A00120034100622", Matricola }, ComandiDelLog("AN"));
        }
    }
}
