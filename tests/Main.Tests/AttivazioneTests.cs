/*
 * Starts a local activation server and points a client from EndPoints at its address. It then
 * checks that CodiceConfermato returns false for a code and serial with no earlier activation.
 */
using System.ServiceModel;
using LibreriaWS;

namespace Main.Tests
{
    /// <summary>Main's activation check against the activation server's stand-in, which always refuses.</summary>
    public class AttivazioneTests
    {
        [Fact]
        public void Il_servizio_che_rifiuta_non_conferma_nemmeno_una_licenza_mai_attivata()
        {
            // using disposes the server when the test ends.
            using var server = new ServerAttivazioni.ServerAttivazioni();
            var client = EndPoints.CreaIstanzaWSAttivazioni();
            // Only the address changes, so calls keep the client's binding but reach the local
            // server.
            client.Endpoint.Address = new EndpointAddress(server.Indirizzo);

            Assert.False(ControlloAttivazione.CodiceConfermato(client, "1234", "SERIALE", null));
        }
    }
}
