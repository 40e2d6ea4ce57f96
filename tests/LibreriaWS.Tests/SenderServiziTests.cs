/*
 * Exercises the HTTP calls of Sender against ServerHttpLocale, a listener on a free loopback port
 * that records one request and sends back a fixed status and body. Each test checks both sides:
 * what Sender put on the wire (method, path, headers, JSON body) and how it turned the reply into
 * a result. Several Sender URLs are static settings, so the tests that point them at the local
 * server save the old value first and put it back in finally.
 */
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Text.Json;
using LibreriaWS;
using LibreriaWS.Models;
using LibreriaWS.Models.IstatSinfonia;

namespace LibreriaWS.Tests
{
    /// <summary>
    /// An HTTP endpoint on localhost for one call that keeps the method, path, headers and body it
    /// received and answers with the status and text given.
    /// </summary>
    internal sealed class ServerHttpLocale : IDisposable
    {
        private readonly HttpListener listener = new HttpListener();

        public string Indirizzo { get; }
        public string Metodo { get; private set; }
        public string Percorso { get; private set; }
        public string Testo { get; private set; }
        public System.Collections.Specialized.NameValueCollection Intestazioni { get; private set; }

        public ServerHttpLocale(int stato, string risposta)
        {
            // Binding a TcpListener to port 0 makes the system pick a free port; it is stopped at
            // once so that HttpListener can take that same port under its prefix.
            var l = new TcpListener(IPAddress.Loopback, 0);
            l.Start();
            int porta = ((IPEndPoint)l.LocalEndpoint).Port;
            l.Stop();
            Indirizzo = $"http://127.0.0.1:{porta}/";
            listener.Prefixes.Add(Indirizzo);
            listener.Start();
            // Serves exactly one request in the background; the recorded properties are set before
            // the reply is written, so once the client has the reply the test can read them.
            Task.Run(async () =>
            {
                var ctx = await listener.GetContextAsync();
                using (var reader = new StreamReader(ctx.Request.InputStream, Encoding.UTF8))
                    Testo = await reader.ReadToEndAsync();
                Metodo = ctx.Request.HttpMethod;
                Percorso = ctx.Request.Url.AbsolutePath;
                Intestazioni = ctx.Request.Headers;
                byte[] bytes = Encoding.UTF8.GetBytes(risposta);
                ctx.Response.StatusCode = stato;
                // A reply starting with '<' is sent as XML and anything else as JSON, so one class
                // serves both kinds of service.
                ctx.Response.ContentType = risposta.StartsWith("<") ? "text/xml; charset=utf-8" : "application/json";
                ctx.Response.ContentLength64 = bytes.Length;
                await ctx.Response.OutputStream.WriteAsync(bytes);
                ctx.Response.Close();
            });
        }

        public void Dispose()
        {
            // Closing the listener releases the port whether or not the single request arrived.
            listener.Close();
        }
    }

    /// <summary>
    /// xUnit never runs tests of one collection in parallel, which keeps the swaps of the static
    /// Sender URLs below from overlapping.
    /// </summary>
    [Collection("Sender")]
    public class SenderServiziTests
    {
        [Fact]
        public async Task LibroUnico_ElveTra_InviaIlJsonAllIndirizzoERestituisceLElenco()
        {
            using var server = new ServerHttpLocale(200, "AAABBB11C22D333E\r\nCCCDDD44E55F666G\r\n");

            string risposta = await Sender.ElveTraSendRequest("{\"licenzauso\":\"1\"}", server.Indirizzo + "api/containvii");

            Assert.Equal("POST", server.Metodo);
            Assert.Equal("/api/containvii", server.Percorso);
            Assert.Equal("{\"licenzauso\":\"1\"}", server.Testo);
            // The reply holds two CRLF-terminated lines; splitting without empty entries drops the
            // trailing empty piece and leaves 2.
            Assert.Equal(2, risposta.Split("\r\n", StringSplitOptions.RemoveEmptyEntries).Length);
        }

        [Fact]
        public async Task ChannelManager_OctoRate_InviaIlTelegrammaPerLOperazioneESalvaLaRisposta()
        {
            string cartella = Directory.CreateTempSubdirectory().FullName;
            string url = Sender.OctoRateUrl;
            try
            {
                using var server = new ServerHttpLocale(200, "<RoomTypes><RoomType><Id>1</Id></RoomType></RoomTypes>");
                // The operation name is appended to this base, as the asserted path
                // /xml/GetRoomTypes shows.
                Sender.OctoRateUrl = server.Indirizzo + "xml/";

                string risposta = await Sender.OctoRateSendRequest("<GetRoomTypes/>", "GetRoomTypes", cartella);

                Assert.Equal("/xml/GetRoomTypes", server.Percorso);
                Assert.Equal("<GetRoomTypes/>", server.Testo);
                Assert.Contains("<Id>1</Id>", risposta);
                // The reply is also written to the given folder as its only file, with the same
                // text that was returned.
                Assert.Equal(risposta, File.ReadAllText(Directory.GetFiles(cartella).Single()));
            }
            finally
            {
                Sender.OctoRateUrl = url;
                Directory.Delete(cartella, true);
            }
        }

        [Fact]
        public async Task IstatHotel_Sinfonia_InviaLeGiornateConLeCredenzialiDellaStruttura()
        {
            string url = Sender.IstatSinfoniaUrl;
            try
            {
                using var server = new ServerHttpLocale(200, "{\"esito\":true}");
                Sender.IstatSinfoniaUrl = server.Indirizzo;
                var movimentazione = new MovimentazioneRequest
                {
                    giornate = new List<Giornate> { new Giornate { dataRilevazione = "15032025", camereOccupate = 4, movimentazioni = new List<Movimentazioni> { new Movimentazioni { codiceProvincia = "058", arrivi = 3, partenze = 2, presentiNottePrecedente = 9 } } } }
                };

                // INVIO goes out as a POST, with the first two arguments in the CUSR and x-api-key
                // headers.
                var esito = await Sender.IstatSinfoniaInviaMovimentazione("CUSR1", "chiave", Sender.TipoOperazioneSinfonia.INVIO, movimentazione);

                Assert.True(esito.esito);
                Assert.Equal("POST", server.Metodo);
                Assert.Equal("CUSR1", server.Intestazioni["CUSR"]);
                Assert.Equal("chiave", server.Intestazioni["x-api-key"]);
                // Reading the body back as MovimentazioneRequest shows the nested day and province
                // values survive serialization, e.g. presentiNottePrecedente 9.
                var inviata = JsonSerializer.Deserialize<MovimentazioneRequest>(server.Testo);
                Assert.Equal("058", inviata.giornate[0].movimentazioni[0].codiceProvincia);
                Assert.Equal(9, inviata.giornate[0].movimentazioni[0].presentiNottePrecedente);
            }
            finally
            {
                Sender.IstatSinfoniaUrl = url;
            }
        }

        [Fact]
        public async Task IstatHotel_Sinfonia_ReinvioRifiutato_DaEsitoFalsoConLErrore()
        {
            string url = Sender.IstatSinfoniaUrl;
            try
            {
                using var server = new ServerHttpLocale(400, "{\"errore\":\"giornata non inviata\"}");
                Sender.IstatSinfoniaUrl = server.Indirizzo;

                // REINVIO uses PUT; a 400 reply does not throw but gives esito false with errore
                // taken from the JSON body.
                var esito = await Sender.IstatSinfoniaInviaMovimentazione("CUSR1", "chiave", Sender.TipoOperazioneSinfonia.REINVIO, new MovimentazioneRequest { giornate = new List<Giornate>() });

                Assert.Equal("PUT", server.Metodo);
                Assert.False(esito.esito);
                Assert.Equal("giornata non inviata", esito.errore);
            }
            finally
            {
                Sender.IstatSinfoniaUrl = url;
            }
        }

        [Fact]
        public async Task IstatHotel_Sinfonia_UltimaRilevazione_PortaleIrraggiungibile_DaDataVuota()
        {
            string url = Sender.IstatSinfoniaUrl;
            try
            {
                // An address where no service is expected to answer; the call must still return a
                // result, with an empty date, rather than throw.
                Sender.IstatSinfoniaUrl = "http://127.0.0.1:1/";
                var risultato = await Sender.IstatSinfoniaUltimaMovimentazione("CUSR1", "chiave");
                Assert.True(string.IsNullOrEmpty(risultato.dataUltimaRilevazione));
            }
            finally
            {
                Sender.IstatSinfoniaUrl = url;
            }
        }

        [Fact]
        public async Task Arrivi_Airvent_LaCartaScrittaTornaConIlSuoId()
        {
            using var server = new ServerHttpLocale(200, "{\"Success\":true,\"Id\":12}");
            // AirventAddLog takes an IP and a port instead of a URL, so the port is read back from
            // the server address.
            var porta = new Uri(server.Indirizzo).Port;
            var request = new AirventRequest { IndirizzoIP = "127.0.0.1", Porta = porta, Tipo = "KR", Camera = "101", Nome = "Rossi" };

            var risposta = await Sender.AirventAddLog(request);

            Assert.True(risposta.Success);
            Assert.Equal(12, risposta.Id);
            // Checks that the request body carries the card type given in the request.
            Assert.Equal("KR", JsonDocument.Parse(server.Testo).RootElement.GetProperty("Tipo").GetString());
        }

        [Fact]
        public async Task Arrivi_Airvent_ServerSpento_CartaNonAttivata()
        {
            // With nothing answering on port 1, AirventAddLog must return an unsuccessful result
            // instead of throwing.
            var risposta = await Sender.AirventAddLog(new AirventRequest { IndirizzoIP = "127.0.0.1", Porta = 1, Tipo = "KR" });

            Assert.False(risposta.Success);
        }

        [Theory]
        [InlineData(200, true)]
        [InlineData(401, false)]
        public async Task TassaSoggiorno_Paytourist_LEsitoSegueLoStatoDellaRisposta(int stato, bool atteso)
        {
            string url = Sender.PaytouristUrl;
            try
            {
                using var server = new ServerHttpLocale(stato, "{}");
                // The {0} in the base is filled with the first argument in lower case: Sorrento,
                // S01 and reservations give the asserted path /sorrento/S01/reservations.
                Sender.PaytouristUrl = server.Indirizzo + "{0}/";

                // The result follows the status alone: 200 gives true and 401 false; the token
                // goes out as a Bearer Authorization header.
                bool esito = await Sender.PaytouristSendRequest("Sorrento", "tok", "S01", "reservations", "[]");

                Assert.Equal(atteso, esito);
                Assert.Equal("/sorrento/S01/reservations", server.Percorso);
                Assert.Equal("Bearer tok", server.Intestazioni["Authorization"]);
            }
            finally
            {
                Sender.PaytouristUrl = url;
            }
        }

        [Theory]
        [InlineData(200, "{}", null)]
        [InlineData(422, "targa non valida", "targa non valida")]
        public void SchedeNotifica_PermessoZtl_NullSeConcessoAltrimentiLErrore(int stato, string risposta, string atteso)
        {
            string url = Sender.ZtlUrl;
            try
            {
                using var server = new ServerHttpLocale(stato, risposta);
                Sender.ZtlUrl = server.Indirizzo + "permessi";

                // Synchronous call that returns null when the reply is 200, and otherwise the
                // reply body as the error text, e.g. 422 with "targa non valida".
                string errore = Sender.RilascioPermessi("utente", "pwd", "01234567890", "AB123CD", 1, 2);

                Assert.Equal(atteso, errore);
                // The plate is sent in the JSON body under targa.
                Assert.Equal("AB123CD", JsonDocument.Parse(server.Testo).RootElement.GetProperty("targa").GetString());
            }
            finally
            {
                Sender.ZtlUrl = url;
            }
        }
    }
}
