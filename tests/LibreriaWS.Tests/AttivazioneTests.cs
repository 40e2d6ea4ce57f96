using System.ServiceModel;
using LibreriaWS;

namespace LibreriaWS.Tests
{
    /// <summary>The activation client against the activation server's stand-in, which always refuses.</summary>
    public class AttivazioneTests
    {
        [Fact]
        public void ScaricaAttivazione_ServerRifiuta_NessunCodiceEMotivoInErrore()
        {
            using var server = new ServerAttivazioni.ServerAttivazioni();
            var client = EndPoints.CreaIstanzaWSAttivazioni();
            client.Endpoint.Address = new EndpointAddress(server.Indirizzo);

            var a = client.ScaricaAttivazioneSoftware("1234", "SERIALE");
            client.Close();

            Assert.Equal("1234", a.LicenzaUso);
            Assert.Null(a.Codice);
            Assert.Equal(ServerAttivazioni.ServerAttivazioni.Rifiuto, a.Errore);
        }

        [Fact]
        public void AltreOperazioni_ServerRifiuta_IlClientRiceveIlFault()
        {
            using var server = new ServerAttivazioni.ServerAttivazioni();
            var client = EndPoints.CreaIstanzaWSAttivazioni();
            client.Endpoint.Address = new EndpointAddress(server.Indirizzo);

            var ex = Assert.Throws<FaultException>(() => client.GetNotificheLicenza(0, "1234"));
            Assert.Contains(ServerAttivazioni.ServerAttivazioni.Rifiuto, ex.Message);
            client.Abort();
        }
    }
}
