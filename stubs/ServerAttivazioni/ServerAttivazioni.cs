// Stand-in for the licence/activation web service (the outside server that the WSAttivazioni
// client of LibreriaWS calls). It serves SOAP on this machine and always refuses: an activation
// download (ScaricaAttivazioneSoftware) gets back an Attivazione that carries the licence asked
// for, no code and the reason of the refusal in Errore; every other operation gets a SOAP fault.
using System;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;
using System.Threading.Tasks;
using System.Xml.Linq;

namespace ServerAttivazioni
{
    public sealed class ServerAttivazioni : IDisposable
    {
        public const string Rifiuto = "Licenza non attivabile";

        private static readonly XNamespace Soap = "http://schemas.xmlsoap.org/soap/envelope/";
        // Namespace of the Attivazione type in the client's contract.
        private static readonly XNamespace Tipi = "http://ws.vendor.example/ws";

        private readonly HttpListener listener = new HttpListener();
        private readonly CancellationTokenSource stop = new CancellationTokenSource();

        /// <summary>Address to point the client at (http://localhost:port/WSAttivazioni.asmx).</summary>
        public string Indirizzo { get; }

        public ServerAttivazioni()
        {
            var l = new TcpListener(IPAddress.Loopback, 0);
            l.Start();
            int porta = ((IPEndPoint)l.LocalEndpoint).Port;
            l.Stop();
            Indirizzo = $"http://localhost:{porta}/WSAttivazioni.asmx";
            listener.Prefixes.Add($"http://localhost:{porta}/");
            listener.Start();
            Task.Run(Servi);
        }

        private async Task Servi()
        {
            while (!stop.IsCancellationRequested)
            {
                HttpListenerContext ctx;
                try
                {
                    ctx = await listener.GetContextAsync();
                }
                catch (Exception) when (stop.IsCancellationRequested || !listener.IsListening)
                {
                    return;
                }
                string risposta;
                int stato = 200;
                using (var reader = new StreamReader(ctx.Request.InputStream, Encoding.UTF8))
                {
                    var richiesta = XDocument.Parse(await reader.ReadToEndAsync());
                    XElement operazione = richiesta.Root.Element(Soap + "Body").Elements().First();
                    if (operazione.Name.LocalName == "ScaricaAttivazioneSoftware")
                    {
                        XNamespace ns = operazione.Name.Namespace;
                        string licenza = (string)operazione.Elements().FirstOrDefault(e => e.Name.LocalName == "LicenzaUso");
                        // Every download is refused: the result repeats the licence asked for,
                        // with NrPostazioni 0 and the refusal text in Errore, whatever else the
                        // request holds.
                        risposta = new XElement(ns + "ScaricaAttivazioneSoftwareResponse",
                            new XElement(ns + "ScaricaAttivazioneSoftwareResult",
                                new XElement(Tipi + "LicenzaUso", licenza),
                                new XElement(Tipi + "NrPostazioni", 0),
                                new XElement(Tipi + "Errore", Rifiuto))).ToString(SaveOptions.DisableFormatting);
                    }
                    else
                    {
                        stato = 500;
                        risposta = new XElement(Soap + "Fault",
                            new XElement("faultcode", "soap:Server"),
                            new XElement("faultstring", Rifiuto + ": " + operazione.Name.LocalName)).ToString(SaveOptions.DisableFormatting);
                    }
                }
                byte[] bytes = Encoding.UTF8.GetBytes("<soap:Envelope xmlns:soap=\"http://schemas.xmlsoap.org/soap/envelope/\"><soap:Body>" + risposta + "</soap:Body></soap:Envelope>");
                ctx.Response.StatusCode = stato;
                ctx.Response.ContentType = "text/xml; charset=utf-8";
                ctx.Response.ContentLength64 = bytes.Length;
                await ctx.Response.OutputStream.WriteAsync(bytes, 0, bytes.Length);
                ctx.Response.Close();
            }
        }

        public void Dispose()
        {
            stop.Cancel();
            listener.Close();
        }
    }
}
