/*
 * Checks Sender's payment calls. NexiSendRequest posts JSON to a given address and returns the
 * reply text, and both it and GestPaySendRequest turn an unreachable service into an error string
 * instead of an exception.
 */
using LibreriaWS;

namespace LibreriaWS.Tests
{
    public class SenderTests
    {
        [Fact]
        public void Nexi_InviaIlJsonERestituisceLaRisposta()
        {
            // With busta false the local server answers with plain JSON and keeps the raw request
            // body in Testo.
            using var server = new ServerSoapLocale(_ => "{\"esito\":\"OK\",\"paymentLink\":\"https://pay/1\"}", false);

            string risposta = Sender.NexiSendRequest(server.Indirizzo, "{\"importo\":1500}");

            Assert.Equal("{\"esito\":\"OK\",\"paymentLink\":\"https://pay/1\"}", risposta);
            Assert.Equal("{\"importo\":1500}", server.Testo);
        }

        [Fact]
        public void Nexi_ServizioIrraggiungibile_RispondeConIlPrefissoDErrore()
        {
            string risposta = Sender.NexiSendRequest("http://localhost:1/richiestaPayMail", "{}");

            Assert.StartsWith("ERR - ", risposta);
        }

        [Fact]
        public async Task GestPay_ServizioIrraggiungibile_RispondeConErrore()
        {
            // GestPayUrl is static, so the test restores it in finally.
            string url = Sender.GestPayUrl;
            try
            {
                Sender.GestPayUrl = "http://localhost:1/api/v1/payment/create/";
                string risposta = await Sender.GestPaySendRequest("{}", "chiave");
                Assert.StartsWith("Errore", risposta);
            }
            finally
            {
                Sender.GestPayUrl = url;
            }
        }
    }
}
