// Stand-in for the EnoWeb portal (an outside server), which 304_EnoWeb reaches at the address of
// its IndirizzoEnoweb setting: it listens on 127.0.0.1 and answers the movement upload,
// POST /pub/upmov/it/, a multipart form (read with MimeKit) of Login, Password, Azienda and either a
// new movement (Data yyyy-MM-dd, idCausale, Magazzino, Note, and the file Dettagli: one
// tab-separated line a row, "N", code, quantity, price) or the cancellation of one (IdMovimento,
// the movement's id made negative). It keeps the movements it was sent, numbered from 1, and
// replies <risposta> with <testata><idMovimento> or <errori><errore codice="...">. It is not the
// portal: no price lists, stock or articles.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Security;
using System.Text;
using System.Threading;
using MimeKit;

namespace PortaleEnoweb
{
    public sealed class PortaleStandIn : IDisposable
    {
        public sealed class Riga
        {
            public string Codice { get; set; }
            public decimal Quantita { get; set; }
            public decimal? Prezzo { get; set; }
        }

        public sealed class Movimento
        {
            public DateTime Data { get; set; }
            public string Causale { get; set; }
            public int Magazzino { get; set; }
            public string Note { get; set; }
            public List<Riga> Righe { get; } = new List<Riga>();
        }

        private readonly HttpListener listener = new HttpListener();
        private readonly object blocco = new object();
        private readonly string login, password, azienda;
        private int ultimoId;

        /// <summary>The movements received and not cancelled, by their id.</summary>
        public Dictionary<int, Movimento> Movimenti { get; } = new Dictionary<int, Movimento>();

        /// <summary>"http://127.0.0.1:port", the value for the IndirizzoEnoweb setting.</summary>
        public string Indirizzo { get; }

        public PortaleStandIn(string login, string password, int azienda)
        {
            this.login = login;
            this.password = password;
            this.azienda = azienda.ToString(CultureInfo.InvariantCulture);
            TcpListener libero = new TcpListener(IPAddress.Loopback, 0);
            libero.Start();
            int porta = ((IPEndPoint)libero.LocalEndpoint).Port;
            libero.Stop();
            Indirizzo = "http://127.0.0.1:" + porta.ToString(CultureInfo.InvariantCulture);
            listener.Prefixes.Add(Indirizzo + "/");
            listener.Start();
            new Thread(Ascolta) { IsBackground = true }.Start();
        }

        private void Ascolta()
        {
            while (listener.IsListening)
            {
                HttpListenerContext ctx;
                try
                {
                    ctx = listener.GetContext();
                }
                catch (Exception)
                {
                    return;
                }
                int stato = 200;
                string testo;
                try
                {
                    if (ctx.Request.HttpMethod != "POST" || ctx.Request.Url.AbsolutePath != "/pub/upmov/it/")
                    {
                        stato = 404;
                        testo = "Not found";
                    }
                    else
                    {
                        Dictionary<string, byte[]> campi = LeggiForm(ctx.Request.ContentType, ctx.Request.InputStream);
                        lock (blocco)
                            testo = Carica(campi);
                    }
                }
                catch (Exception ex)
                {
                    stato = 500;
                    testo = ex.Message;
                }
                byte[] dati = Encoding.UTF8.GetBytes(testo);
                ctx.Response.StatusCode = stato;
                ctx.Response.ContentType = stato == 200 ? "text/xml" : "text/plain";
                ctx.Response.ContentLength64 = dati.Length;
                ctx.Response.OutputStream.Write(dati, 0, dati.Length);
                ctx.Response.Close();
            }
        }

        private static Dictionary<string, byte[]> LeggiForm(string tipo, Stream corpo)
        {
            Dictionary<string, byte[]> campi = new Dictionary<string, byte[]>();
            if (MimeEntity.Load(ContentType.Parse(tipo), corpo) is Multipart form)
                foreach (MimeEntity parte in form)
                    if (parte is MimePart mp && mp.ContentDisposition?.Parameters["name"] is string nome)
                        using (MemoryStream ms = new MemoryStream())
                        {
                            mp.Content.DecodeTo(ms);
                            campi[nome.Trim('"')] = ms.ToArray();
                        }
            return campi;
        }

        private string Carica(Dictionary<string, byte[]> campi)
        {
            string Campo(string nome) => campi.TryGetValue(nome, out byte[] v) ? Encoding.UTF8.GetString(v) : null;

            if (Campo("Login") != login || Campo("Password") != password || Campo("Azienda") != azienda)
                return Errore("1", "Credenziali non valide");

            if (Campo("IdMovimento") is string daCancellare)
            {
                if (!int.TryParse(daCancellare, NumberStyles.AllowLeadingSign, CultureInfo.InvariantCulture, out int id) || !Movimenti.Remove(-id))
                    return Errore("3", "Movimento " + daCancellare + " inesistente");
                return Testata(-id);
            }

            if (!DateTime.TryParseExact(Campo("Data"), "yyyy-MM-dd", CultureInfo.InvariantCulture, DateTimeStyles.None, out DateTime data))
                return Errore("2", "Data non valida");
            if (!int.TryParse(Campo("idCausale"), NumberStyles.None, CultureInfo.InvariantCulture, out _))
                return Errore("2", "Causale non valida");
            if (!int.TryParse(Campo("Magazzino"), NumberStyles.None, CultureInfo.InvariantCulture, out int magazzino))
                return Errore("2", "Magazzino non valido");

            Movimento movimento = new Movimento { Data = data, Causale = Campo("idCausale"), Magazzino = magazzino, Note = Campo("Note") };
            foreach (string linea in (Campo("Dettagli") ?? string.Empty).Split('\n'))
            {
                string[] c = linea.Split('\t');
                if (c[0] != "N")
                    continue;
                if (c.Length < 4 || !decimal.TryParse(c[2], NumberStyles.Integer, CultureInfo.InvariantCulture, out decimal quantita))
                    return Errore("4", "Riga non valida: " + linea);
                Riga riga = new Riga { Codice = c[1], Quantita = quantita };
                if (c[3].Length > 0)
                {
                    if (!decimal.TryParse(c[3], NumberStyles.Number, CultureInfo.InvariantCulture, out decimal prezzo))
                        return Errore("4", "Prezzo non valido: " + linea);
                    riga.Prezzo = prezzo;
                }
                movimento.Righe.Add(riga);
            }
            if (movimento.Righe.Count == 0)
                return Errore("4", "Nessun articolo");

            Movimenti[++ultimoId] = movimento;
            return Testata(ultimoId);
        }

        private static string Testata(int id) => "<risposta><testata><idMovimento>" + id.ToString(CultureInfo.InvariantCulture) + "</idMovimento></testata></risposta>";

        private static string Errore(string codice, string messaggio) =>
            "<risposta><errori><errore codice=\"" + codice + "\">" + SecurityElement.Escape(messaggio) + "</errore></errori></risposta>";

        public void Dispose()
        {
            listener.Close();
        }
    }
}
