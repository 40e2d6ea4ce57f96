/*
 * Runs the real send path of EnoWebVVM against PortaleStandIn, a local HTTP portal that stores the
 * movements it receives by id. The constructor is skipped, so each test sets only the credentials
 * and the address. Invia calls the private ImpostaDati to build the multipart form, then
 * EseguiComandi to post it, and the outcome is left in IdMovimento and NumeroErrore. The tests
 * then read what the portal stored, or the error code and message when the post fails.
 */
using System.Collections.ObjectModel;
using System.Globalization;
using System.Net.Http;
using System.Net.Sockets;
using System.Reflection;
using System.Runtime.CompilerServices;
using EnoWeb.Model;
using EnoWeb.VVModel;
using PortaleEnoweb;

namespace Magazzino.Tests
{
    /// <summary>
    /// What 304_EnoWeb sends to the EnoWeb portal when it sends or cancels the orders of a day
    /// (InviaComande, CancellaComande) or a warehouse document (InviaMovimenti, CancellaMovimenti):
    /// the form that ImpostaDati builds, posted by EseguiComandi to the portal's stand-in at the
    /// address of the IndirizzoEnoweb setting, and the reply it reads back.
    /// </summary>
    public class EnoWebTests : IDisposable
    {
        /// <summary>
        /// xUnit builds a new instance for each test, so each test gets its own portal with an
        /// empty store whose first id is 1, and Dispose stops it.
        /// </summary>
        private readonly PortaleStandIn portale = new PortaleStandIn("cantina", "segreta", 123);
        private readonly EnoWebVVM model;

        public EnoWebTests()
        {
            model = (EnoWebVVM)RuntimeHelpers.GetUninitializedObject(typeof(EnoWebVVM));
            // These must match the credentials the portal was started with; the error test changes
            // the password to get a refusal.
            model.ObviTix = new Obvitix { EnowebLogin = "cantina", EnowebPassword = "segreta", EnowebIdAzienda = 123 };
            model.IndirizzoEnoweb = portale.Indirizzo;
        }

        public void Dispose() => portale.Dispose();

        private static object Chiama(EnoWebVVM model, string metodo, params object[] argomenti) =>
            typeof(EnoWebVVM).GetMethod(metodo, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, argomenti);

        /// <summary>The send of InviaComande/InviaMovimenti, or with an id the cancellation.</summary>
        private void Invia(DateTime? data, string causale, string note, int? magazzino, ObservableCollection<Addebiti> righe, int? idmovimento)
        {
            var form = (MultipartFormDataContent)Chiama(model, "ImpostaDati", data, causale, note, magazzino, righe, idmovimento);
            // The path is appended to IndirizzoEnoweb here, so a test that changes that address
            // changes where every later post goes.
            Chiama(model, "EseguiComandi", model.IndirizzoEnoweb + "/pub/upmov/it/", form);
        }

        private static ObservableCollection<Addebiti> Righe(params (string codice, decimal quantita, decimal? prezzo)[] righe) =>
            new ObservableCollection<Addebiti>(righe.Select(r => new Addebiti { CodiceArticolo = r.codice, Quantita = r.quantita, PrezzoUnitario = r.prezzo }));

        [Fact]
        public void Comande_del_giorno_inviate_con_data_causale_magazzino_e_bottiglie()
        {
            Invia(new DateTime(2024, 3, 5), "20", "Bar", 7,
                Righe(("001.GV.2005.0000", 2m, 9.5m), ("001.GV.2005.0000.1", 3m, null), ("001.BI.0000.0002", 1.5m, null)), null);

            // An empty NumeroErrore means success, and the portal's first id comes back as
            // IdMovimento.
            Assert.Equal(string.Empty, model.NumeroErrore);
            Assert.Equal(1, model.IdMovimento);
            var movimento = portale.Movimenti[1];
            Assert.Equal(new DateTime(2024, 3, 5), movimento.Data);
            Assert.Equal("20", movimento.Causale);
            Assert.Equal(7, movimento.Magazzino);
            Assert.Equal("Bar", movimento.Note);
            // Glasses (five-part codes) are not sent, quantities go as whole numbers, and a sale
            // carries no price.
            Assert.Equal(new[] { "001.GV.2005.0000", "001.BI.0000.0002" }, movimento.Righe.Select(r => r.Codice));
            // The third row's 1.5 arrives as 2, and the first row's 9.5 price is not stored.
            Assert.Equal(new[] { 2m, 2m }, movimento.Righe.Select(r => r.Quantita));
            Assert.All(movimento.Righe, r => Assert.Null(r.Prezzo));
        }

        [Fact]
        public void Carico_di_acquisto_porta_il_prezzo_col_punto_decimale()
        {
            // Under it-IT the decimal separator is a comma, so a price formatted with the current
            // culture would read 12,5 instead of 12.5.
            CultureInfo.CurrentCulture = new CultureInfo("it-IT");

            Invia(new DateTime(2024, 3, 5), "10", string.Empty, 7, Righe(("001.GV.2005.0000", 6m, 12.5m)), null);

            var movimento = portale.Movimenti[model.IdMovimento];
            // The empty note is not kept: the portal records it as null.
            Assert.Null(movimento.Note);
            Assert.Equal(12.5m, movimento.Righe.Single().Prezzo);
        }

        [Fact]
        public void Cancellazione_manda_il_movimento_negativo_e_il_portale_lo_toglie()
        {
            Invia(new DateTime(2024, 3, 5), "20", "Bar", 7, Righe(("001.GV.2005.0000", 2m, null)), null);
            int id = model.IdMovimento;

            // A null date and no rows, together with an id, turn the form into a cancellation of
            // that movement.
            Invia(null, string.Empty, string.Empty, null, null, id);

            Assert.Equal(string.Empty, model.NumeroErrore);
            Assert.Equal(id, model.IdMovimento);
            Assert.Empty(portale.Movimenti);
        }

        [Fact]
        public void Errori_del_portale_http_e_rete_lasciano_il_codice_e_nessun_movimento()
        {
            var righe = Righe(("001.GV.2005.0000", 2m, null));
            Invia(new DateTime(2024, 3, 5), "20", null, 7, righe, null);
            Assert.Equal(1, model.IdMovimento);

            model.ObviTix.EnowebPassword = "errata";
            Invia(new DateTime(2024, 3, 5), "20", null, 7, righe, null);
            Assert.Equal("1", model.NumeroErrore);
            // The refused post resets IdMovimento to 0, and the message shows the portal's code 1
            // and its text.
            Assert.Equal(0, model.IdMovimento);
            lock (System.Windows.MessageBox.Shown)
                Assert.Contains("Errore su download listino : 1 - Credenziali non valide", System.Windows.MessageBox.Shown);

            model.IndirizzoEnoweb = portale.Indirizzo + "/altro";
            Invia(new DateTime(2024, 3, 5), "20", null, 7, righe, null);
            Assert.Equal("999", model.NumeroErrore);

            // Port 0 lets the system pick a free port, and stopping the listener leaves nothing
            // there. The post then fails at the network level, and the test expects 997.
            var libero = new TcpListener(System.Net.IPAddress.Loopback, 0);
            libero.Start();
            model.IndirizzoEnoweb = "http://127.0.0.1:" + ((System.Net.IPEndPoint)libero.LocalEndpoint).Port;
            libero.Stop();
            Invia(new DateTime(2024, 3, 5), "20", null, 7, righe, null);
            Assert.Equal("997", model.NumeroErrore);
            // Only the first successful send is stored; none of the three failed posts added a
            // movement.
            Assert.Single(portale.Movimenti);
        }
    }
}
