using System.ServiceModel;
using LibreriaWS;

namespace LibreriaWS.Tests
{
    public class EndPointsTests
    {
        [Fact]
        public void SiteMinder_IndirizzoMalformato_FallisceFinDaEndPoints()
        {
            Assert.Throws<UriFormatException>(() => EndPoints.CreaIstanzaWSSiteMinder("non un indirizzo"));
        }

        [Fact]
        public void SiteMinderPmsXchange_IndirizzoHttp_VieneRifiutatoDalTrasportoSicuro()
        {
            // The binding carries Transport security, so a plain http address on this machine
            // is refused when the channel is opened.
            var client = EndPoints.CreaIstanzaWSSiteMinderPmsXchange("http://localhost:1/pmsxchange");
            Assert.Equal(int.MaxValue, ((BasicHttpBinding)client.Endpoint.Binding).MaxReceivedMessageSize);
            var ex = Assert.Throws<ArgumentException>(() => client.Open());
            Assert.Contains("https", ex.Message);
            client.Abort();
        }
    }
}
