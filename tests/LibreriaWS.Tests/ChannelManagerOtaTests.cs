/*
 * Sends one OTA inventory-count notification through the generated OTA_PMS client to a local SOAP
 * server, then checks both the parsed reply and the envelope the server captured. The server
 * answers with a fixed OTA_HotelInvCountNotifRS holding Success. The client writes the WS-Security
 * and WS-Addressing headers from its arguments and puts the OTA request in the body. The asserts
 * find these elements through the namespaces declared as fields.
 */
using System.ServiceModel;
using System.Xml;
using System.Xml.Linq;
using welbeza = LibreriaWS.welbeza;

namespace LibreriaWS.Tests
{
    public class ChannelManagerOtaTests
    {
        /// <summary>
        /// These namespaces locate elements in the captured envelope: SOAP 1.1 envelope, OTA
        /// 2003/05, WS-Addressing 2004/08 and WS-Security extension.
        /// </summary>
        private static readonly XNamespace Soap = "http://schemas.xmlsoap.org/soap/envelope/";
        private static readonly XNamespace Ota = "http://www.opentravel.org/OTA/2003/05";
        private static readonly XNamespace Wsa = "http://schemas.xmlsoap.org/ws/2004/08/addressing";
        private static readonly XNamespace Wsse = "http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-wssecurity-secext-1.0.xsd";

        [Fact]
        public void InvCountNotif_InviaDisponibilitaConIntestazioniELeggeLEsito()
        {
            using var server = new ServerSoapLocale(req =>
                "<OTA_HotelInvCountNotifRS xmlns=\"http://www.opentravel.org/OTA/2003/05\"><Success/></OTA_HotelInvCountNotifRS>");
            // The client is built with a plain BasicHttpBinding pointed straight at the local
            // server's address.
            var client = new welbeza.OTA_PMS_PortTypeClient(new BasicHttpBinding(), new EndpointAddress(server.Indirizzo));

            var request = new welbeza.OTA_HotelInvCountNotifRQ { Version = 1 };
            request.Inventories = new welbeza.InvCountType { HotelCode = "H01" };
            var stato = new welbeza.StatusApplicationControlType { Start = "2024-08-01", End = "2024-08-01", InvTypeCode = "DBL" };
            request.Inventories.Inventory = new[]
            {
                new welbeza.BaseInvCountType { StatusApplicationControl = stato, InvCounts = new[] { new welbeza.BaseInvCountTypeInvCount { CountType = "1", Count = "4" } } }
            };
            var doc = new XmlDocument();
            // The security header carries a bare UsernameToken element with no namespace, and the
            // assert below looks for it under Security with no namespace either.
            var header = new welbeza.SecurityHeaderType { Any = new[] { doc.CreateElement("UsernameToken") } };
            var messageId = new welbeza.AttributedURI { Value = "urn:uuid:1" };
            var to = new welbeza.AttributedURI { Value = server.Indirizzo };
            var from = new welbeza.EndpointReferenceType { Address = new welbeza.AttributedURI { Value = "http://schemas.xmlsoap.org/ws/2004/08/addressing/role/anonymous" } };
            var action = new welbeza.AttributedURI { Value = "OTA_HotelInvCountNotif" };

            // The addressing values pass by ref and the parsed reply comes back through out; the
            // client is closed only after the call returns.
            client.OTA_HotelInvCountNotif_Request(header, ref messageId, ref to, ref from, ref action, request, out welbeza.OTA_HotelInvCountNotifRS risposta);
            client.Close();

            // Items must hold exactly one entry, of type SuccessType, parsed from the <Success/>
            // in the canned reply.
            Assert.IsType<welbeza.SuccessType>(Assert.Single(risposta.Items));
            var env = server.Richiesta.Root;
            Assert.NotNull(env.Element(Soap + "Header").Element(Wsse + "Security").Element("UsernameToken"));
            Assert.Equal("urn:uuid:1", (string)env.Element(Soap + "Header").Element(Wsa + "MessageID"));
            var inv = env.Element(Soap + "Body").Element(Ota + "OTA_HotelInvCountNotifRQ").Element(Ota + "Inventories");
            Assert.Equal("H01", (string)inv.Attribute("HotelCode"));
            Assert.Equal("4", (string)inv.Element(Ota + "Inventory").Element(Ota + "InvCounts").Element(Ota + "InvCount").Attribute("Count"));
        }
    }
}
