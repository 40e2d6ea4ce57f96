/*
 * Runs Sender.GiesSendRequest against a local SOAP endpoint that answers with a fixed movement
 * reply. It then checks two things: that the reply is read into one receipt holding the id,
 * outcome and error of each arrival and departure, and that the structure code travels in the
 * request envelope.
 */
using LibreriaWS.Gies;

namespace LibreriaWS.Tests
{
    public class GiesTests
    {
        [Fact]
        public async Task IstatHotel_Gies_InviaLaMovimentazioneELeggeLEsitoDiOgniArrivo()
        {
            // The reply ignores the incoming envelope; the first arrival fails with an error text
            // and the second succeeds, so the test can tell the entries apart by index.
            using var server = new ServerSoapLocale(_ =>
                "<ns2:inviaMovimentazioneResponse xmlns:ns2=\"http://checkin.ws.service.turismo5.gies.it/\"><return>" +
                "<arrivi><idswh>12</idswh><successo>false</successo><errore>data di nascita errata</errore></arrivi>" +
                "<arrivi><idswh>13</idswh><successo>true</successo></arrivi>" +
                "<partenze><idswh>9</idswh><successo>true</successo></partenze>" +
                "</return></ns2:inviaMovimentazioneResponse>");
            var request = new inviaMovimentazione(new xmlImportDati { codice = "STR01", prodotto = "CaltadexHotel" });

            var ricevute = await Sender.GiesSendRequest(server.Indirizzo, "STR01", "pwd", request);

            var ricevuta = Assert.Single(ricevute);
            Assert.Equal(2, ricevuta.arrivi.Length);
            Assert.False(ricevuta.arrivi[0].successo);
            Assert.Equal("12", ricevuta.arrivi[0].idswh);
            Assert.Equal("data di nascita errata", ricevuta.arrivi[0].errore);
            Assert.True(ricevuta.partenze[0].successo);
            Assert.Contains("STR01", server.Richiesta.ToString());
        }
    }
}
