/*
 * Points clients for several SOAP services at a local server that records each request and answers
 * with a canned reply. Each test then checks the reply as the caller gets it and the request body
 * as it left. Most clients come from the EndPoints factories and only have their address swapped;
 * the Alloggiati client is built by hand. Corpo picks the operation wrapper out of the captured
 * envelope, and the asserts compare its children with the arguments passed.
 */
using System.ServiceModel;
using System.Xml.Linq;
using LibreriaWS;

namespace LibreriaWS.Tests
{
    /// <summary>
    /// The clients that EndPoints builds, each pointed at a SOAP endpoint on this machine: the
    /// request must leave in the shape of the service's contract and the reply must come back
    /// to the caller.
    /// </summary>
    public class ClientiSoapTests
    {
        private static readonly XNamespace Sonoincloud = "http://www.sonoincloud.it/";
        private static readonly XNamespace Soap = "http://schemas.xmlsoap.org/soap/envelope/";

        /// <summary>
        /// Returns the first child of the SOAP Body, which in these calls is the operation's
        /// wrapper element; First throws if the body has no children.
        /// </summary>
        private static XElement Corpo(XDocument envelope) => envelope.Root.Element(Soap + "Body").Elements().First();

        [Fact]
        public void AliquoteImu_InviaLeCredenzialiERestituisceLoXml()
        {
            // The result text holds escaped XML, so the client must hand back the unescaped string
            // <aliquote anno="2024"/>.
            using var server = new ServerSoapLocale(req =>
                "<EstrattoXmlAliquoteImuResponse xmlns=\"http://www.sonoincloud.it/\"><EstrattoXmlAliquoteImuResult>&lt;aliquote anno=\"2024\"/&gt;</EstrattoXmlAliquoteImuResult></EstrattoXmlAliquoteImuResponse>");
            var client = EndPoints.CreaIstanzaEstrattoAddizionali();
            // Only the address is replaced, so the binding and contract set by the factory stay as
            // they are.
            client.Endpoint.Address = new EndpointAddress(server.Indirizzo);

            string xml = client.EstrattoXmlAliquoteImu("utente", "segreta", "2024", "MI", "F205");
            client.Close();

            Assert.Equal("<aliquote anno=\"2024\"/>", xml);
            var corpo = Corpo(server.Richiesta);
            Assert.Equal(Sonoincloud + "EstrattoXmlAliquoteImu", corpo.Name);
            Assert.Equal("utente", (string)corpo.Element(Sonoincloud + "Username"));
            Assert.Equal("F205", (string)corpo.Element(Sonoincloud + "Comuni"));
            // The SOAPAction header is the service namespace followed by the operation name, with
            // its surrounding quotes included.
            Assert.Equal("\"http://www.sonoincloud.it/EstrattoXmlAliquoteImu\"", server.SoapAction);
        }
    
        /// <summary>
        /// This namespace covers the wrapper and parameter elements of the interventi service and
        /// is used by the next two tests.
        /// </summary>
        private static readonly XNamespace Interventi = "http://ws.vendor.example/ws";

        [Fact]
        public void CaricaTecnico_InviaLicenzaETecnicoNelWrapperDellOperazione()
        {
            using var server = new ServerSoapLocale(req =>
                "<CaricaTecnicoResponse xmlns=\"http://ws.vendor.example/ws\"><CaricaTecnicoResult>MR</CaricaTecnicoResult></CaricaTecnicoResponse>");
            var client = EndPoints.CreaIstanzaWSInterventi();
            client.Endpoint.Address = new EndpointAddress(server.Indirizzo);

            // The licence is a string and goes out as the text of licenzauso.
            string sigla = client.CaricaTecnico("1234", null);
            client.Close();

            Assert.Equal("MR", sigla);
            var corpo = Corpo(server.Richiesta);
            Assert.Equal(Interventi + "CaricaTecnico", corpo.Name);
            Assert.Equal("1234", (string)corpo.Element(Interventi + "licenzauso"));
            // A null technician still goes out, marked nil, as the nullable parameter asks.
            Assert.Equal("true", (string)corpo.Element(Interventi + "idtecnico").Attribute(XNamespace.Get("http://www.w3.org/2001/XMLSchema-instance") + "nil"));
        }

        [Fact]
        public void CaricaRichiesteCliente_LeggeLeRichiesteConIloroInterventi()
        {
            // The reply nests one Assistenza holding one Interventi inside ListaInterventi; the
            // asserts read back its Id, a boolean flag and the operator's initials.
            using var server = new ServerSoapLocale(req =>
                "<CaricaRichiesteClienteResponse xmlns=\"http://ws.vendor.example/ws\"><CaricaRichiesteClienteResult>" +
                "<Assistenza><Id>7</Id><LicenzaUso>1234</LicenzaUso><DataRichiesta>2024-03-01T09:30:00</DataRichiesta><Descrizione>Stampa</Descrizione>" +
                "<Priorita>2</Priorita><swUrgenza>true</swUrgenza><swRichiestaAPagamento>true</swRichiestaAPagamento>" +
                "<ListaInterventi><Interventi><Id>70</Id><IdAssistenza>7</IdAssistenza><DataIntervento>2024-03-02T10:00:00</DataIntervento><Descrizione>Fatto</Descrizione><SiglaOperatore>MR</SiglaOperatore></Interventi></ListaInterventi>" +
                "</Assistenza></CaricaRichiesteClienteResult></CaricaRichiesteClienteResponse>");
            var client = EndPoints.CreaIstanzaWSInterventi();
            client.Endpoint.Address = new EndpointAddress(server.Indirizzo);

            var filtro = new LibreriaWS.WSInterventi.Cliente { LicenzaUso = 1234, RagionprineVane = "Rossi" };
            // The arguments follow contract order: the third is null, and the last is the filter
            // object, which goes out as ClienteFiltro.
            var richieste = client.CaricaRichiesteCliente("99", new DateTime(2024, 1, 1), null, "A", 1, filtro);
            client.Close();

            var a = Assert.Single(richieste);
            Assert.Equal(7, a.Id);
            Assert.True(a.swRichiestaAPagamento);
            var i = Assert.Single(a.ListaInterventi);
            Assert.Equal("MR", i.SiglaOperatore);
            var corpo = Corpo(server.Richiesta);
            Assert.Equal("Rossi", (string)corpo.Element(Interventi + "ClienteFiltro").Element(Interventi + "RagionprineVane"));
        }

        [Fact]
        public void EseguiBackup_InviaIlGruppoELeggeLEsito()
        {
            // The result element declares an empty namespace, unlike its wrapper, and the client
            // must still read it as true.
            using var server = new ServerSoapLocale(req =>
                "<EseguiBackupResponse xmlns=\"http://tempuri.org/\"><EseguiBackupResult xmlns=\"\">true</EseguiBackupResult></EseguiBackupResponse>");
            var client = EndPoints.CreaIstanzaWSCloud();
            client.Endpoint.Address = new EndpointAddress(server.Indirizzo);

            bool esito = client.EseguiBackup("copia_2024");
            client.Close();

            Assert.True(esito);
            // The backup service uses the tempuri namespace for both the wrapper and the
            // parameter.
            XNamespace t = "http://tempuri.org/";
            var corpo = Corpo(server.Richiesta);
            Assert.Equal(t + "EseguiBackup", corpo.Name);
            Assert.Equal("copia_2024", (string)corpo.Element(t + "nomegruppo"));
        }

        [Fact]
        public void AlloggiatiWeb_GenerateTokenETest_TokenEdEsitiTornanoAlChiamante()
        {
            // The Alloggiati service uses the plain string AlloggiatiService as its namespace, not
            // a URI.
            XNamespace a = "AlloggiatiService";
            // Besides GenerateTokenResult the reply carries a result element, which the client
            // writes into the ref esito argument.
            using var serverToken = new ServerSoapLocale(req =>
                "<GenerateTokenResponse xmlns=\"AlloggiatiService\"><GenerateTokenResult><token>T0K3N</token></GenerateTokenResult>" +
                "<result><esito>true</esito></result></GenerateTokenResponse>");
            // The service's own binding asks for https; here the same client goes over http.
            var client = new LibreriaWS.WSAlloggiatiWeb.ServiceSoapClient(new BasicHttpBinding(), new EndpointAddress(serverToken.Indirizzo));
            var esito = new LibreriaWS.WSAlloggiatiWeb.EsitoOperazioneServizio();
            // esito goes in empty and comes back holding the outcome parsed from result.
            var token = client.GenerateToken("utente", "segreta", "chiave", ref esito);
            client.Close();

            Assert.Equal("T0K3N", token.token);
            Assert.True(esito.esito);
            Assert.Equal("chiave", (string)Corpo(serverToken.Richiesta).Element(a + "WsKey"));

            // The schedules go out one per <string>; the count of valid ones and the error of the
            // wrong one come back in the ref argument.
            using var serverTest = new ServerSoapLocale(req =>
                "<TestResponse xmlns=\"AlloggiatiService\"><TestResult><esito>false</esito></TestResult>" +
                "<result><SchedineValide>1</SchedineValide><Dettaglio><EsitoOperazioneServizio><esito>true</esito></EsitoOperazioneServizio>" +
                "<EsitoOperazioneServizio><esito>false</esito><ErroreCod>E12</ErroreCod><ErroreDettaglio>Data di nascita errata</ErroreDettaglio></EsitoOperazioneServizio></Dettaglio></result></TestResponse>");
            // A new client is needed for the second server, because the first client is closed and
            // points at the other address.
            client = new LibreriaWS.WSAlloggiatiWeb.ServiceSoapClient(new BasicHttpBinding(), new EndpointAddress(serverTest.Indirizzo));
            var schedine = new LibreriaWS.WSAlloggiatiWeb.ArrayOfString();
            schedine.Add("16...ROSSI");
            schedine.Add("16...BIANCHI");
            var elenco = new LibreriaWS.WSAlloggiatiWeb.ElencoSchedineEsito();
            // The returned TestResult is the overall outcome, false here, while the per-schedule
            // details arrive through ref elenco.
            var esitoTest = client.Test("utente", token.token, schedine, ref elenco);
            client.Close();

            Assert.False(esitoTest.esito);
            Assert.Equal(1, elenco.SchedineValide);
            // Dettaglio keeps reply order, so index 1 is the second schedule, the failed one with
            // code E12.
            Assert.Equal("E12", elenco.Dettaglio[1].ErroreCod);
            // The request's ElencoSchedine children are read in document order to check that they
            // match what was added.
            var righe = Corpo(serverTest.Richiesta).Element(a + "ElencoSchedine").Elements().Select(e => (string)e).ToArray();
            Assert.Equal(new[] { "16...ROSSI", "16...BIANCHI" }, righe);
        }

        [Fact]
        public void UpdateContratti_GetUpdateContrattoByDecorrenza_LeggeContrattoLivelliEValori()
        {
            // One reply fills three lists: the contract with its levels, the pay values and the
            // pay elements.
            using var server = new ServerSoapLocale(req =>
                "<GetUpdateContrattoByDecorrenzaResponse xmlns=\"http://tempuri.org/\"><GetUpdateContrattoByDecorrenzaResult>" +
                "<Contratto><Id>3</Id><Descrizione>Commercio</Descrizione><CCNL>H011</CCNL><Livelli><Livello><Id>31</Id><Codice>4</Codice><Descrizione>Quarto</Descrizione><IdContratto>3</IdContratto></Livello></Livelli></Contratto>" +
                "<Valori><ValorePaga><IdContratto>3</IdContratto><IdLivello>31</IdLivello><IdElemento>1</IdElemento><Decorrenza>2024-04-01T00:00:00</Decorrenza><Valore>1850.55</Valore></ValorePaga></Valori>" +
                "<Elementi><ElementoRetributivo><Id>1</Id><Codice>PB</Codice><Descrizione>Paga base</Descrizione></ElementoRetributivo></Elementi>" +
                "</GetUpdateContrattoByDecorrenzaResult></GetUpdateContrattoByDecorrenzaResponse>");
            var client = EndPoints.CreaIstanzaWSUpdateContratti();
            client.Endpoint.Address = new EndpointAddress(server.Indirizzo);

            // The arguments are 3, 1 and 1 April 2024; the last assert checks how that date went
            // out in the request.
            var agg = client.GetUpdateContrattoByDecorrenza(3, 1, new DateTime(2024, 4, 1));
            client.Close();

            Assert.Equal("H011", agg.Contratto.CCNL);
            Assert.Equal("4", Assert.Single(agg.Contratto.Livelli).Codice);
            // 1850.55 is parsed as a decimal, so the comparison is exact.
            Assert.Equal(1850.55m, Assert.Single(agg.Valori).Valore);
            Assert.Equal("PB", Assert.Single(agg.Elementi).Codice);
            XNamespace t = "http://tempuri.org/";
            // The date must go out as 2024-04-01T00:00:00, with no offset or Z suffix.
            Assert.Equal("2024-04-01T00:00:00", (string)Corpo(server.Richiesta).Element(t + "decorrenza"));
        }
    }
}
