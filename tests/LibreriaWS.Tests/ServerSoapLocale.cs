using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Xml.Linq;

namespace LibreriaWS.Tests
{
    /// <summary>
    /// A SOAP endpoint on localhost for one call: it keeps the envelope the client sent and
    /// answers with the body that the test builds from that envelope.
    /// </summary>
    internal sealed class ServerSoapLocale : IDisposable
    {
        private readonly HttpListener listener = new HttpListener();
        private readonly Task servizio;

        public string Indirizzo { get; }
        public XDocument Richiesta { get; private set; }
        public string SoapAction { get; private set; }
        public string Testo { get; private set; }

        public ServerSoapLocale(Func<XDocument, string> risposta) : this(risposta, true)
        {
        }

        /// <summary>With busta false the request is read as plain text and the reply goes out as it is.</summary>
        public ServerSoapLocale(Func<XDocument, string> risposta, bool busta)
        {
            int porta = PortaLibera();
            Indirizzo = $"http://localhost:{porta}/ws/";
            listener.Prefixes.Add(Indirizzo);
            listener.Start();
            servizio = Task.Run(async () =>
            {
                var ctx = await listener.GetContextAsync();
                using (var reader = new StreamReader(ctx.Request.InputStream, Encoding.UTF8))
                    Testo = await reader.ReadToEndAsync();
                Richiesta = busta ? XDocument.Parse(Testo) : null;
                SoapAction = ctx.Request.Headers["SOAPAction"];
                string body = risposta(Richiesta);
                string envelope = !busta ? body : "<s:Envelope xmlns:s=\"http://schemas.xmlsoap.org/soap/envelope/\"><s:Body>" + body + "</s:Body></s:Envelope>";
                byte[] bytes = Encoding.UTF8.GetBytes(envelope);
                ctx.Response.ContentType = busta ? "text/xml; charset=utf-8" : "application/json";
                ctx.Response.ContentLength64 = bytes.Length;
                await ctx.Response.OutputStream.WriteAsync(bytes);
                ctx.Response.Close();
            });
        }

        private static int PortaLibera()
        {
            var l = new TcpListener(IPAddress.Loopback, 0);
            l.Start();
            int porta = ((IPEndPoint)l.LocalEndpoint).Port;
            l.Stop();
            return porta;
        }

        public void Dispose()
        {
            listener.Close();
        }
    }
}
