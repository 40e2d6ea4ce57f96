/*
 * Checks that the generated pmsSoapClient reads a DataSet reply. The local SOAP server returns a
 * hand-built diffgram with a Tipologie table, and the test reads its rows by column name. It also
 * checks that the other table comes back empty and inspects the SOAPAction and envelope sent.
 */
using System.Data;
using LibreriaWS.wssoltourism;

namespace LibreriaWS.Tests
{
    public class SoltourismTests
    {
        /// <summary>The reply of an operation that returns the data set: its schema and its rows as a diffgram.</summary>
        private static string Risposta(string operazione, DataTable tabella)
        {
            var ds = new DataSet("xsdService");
            ds.Tables.Add(tabella);
            string schema = ds.GetXmlSchema();
            // GetXmlSchema yields a whole XML document; cutting from <xs:schema drops the
            // declaration so the schema can sit inside the Result element.
            schema = schema.Substring(schema.IndexOf("<xs:schema"));
            var sw = new StringWriter();
            ds.WriteXml(sw, XmlWriteMode.DiffGram);
            // The wrapper declares tempuri.org as its default namespace; xmlns="" keeps the
            // xsdService data element out of it.
            return $"<{operazione}Response xmlns=\"http://tempuri.org/\"><{operazione}Result>{schema}{sw.ToString().Replace("<xsdService>", "<xsdService xmlns=\"\">")}</{operazione}Result></{operazione}Response>";
        }

        [Fact]
        public void ChannelManager_Tipologie_LeRigheSiLeggonoPerNomeDiColonna()
        {
            var tabella = new DataTable("Tipologie");
            tabella.Columns.Add("IDTipologia", typeof(int));
            tabella.Columns.Add("CodTipologia", typeof(string));
            tabella.Columns.Add("DesTipologia", typeof(string));
            tabella.Rows.Add(7, "DBL", "Doppia");
            tabella.Rows.Add(8, "SGL", "Singola");
            using var server = new ServerSoapLocale(_ => Risposta("Tipologia", tabella));
            var ws = new pmsSoapClient(pmsSoapClient.EndpointConfiguration.pmsSoap, server.Indirizzo);

            xsdService risultato = ws.Tipologia(1234, "token");

            var righe = risultato.Tipologie.ToList();
            Assert.Equal(2, righe.Count);
            Assert.Equal(7, Convert.ToInt32(righe[0]["IDTipologia"]));
            Assert.Equal("Singola", righe[1]["DesTipologia"].ToString());
            Assert.Empty(risultato.Fatturazione);
            // The SOAPAction header arrives in quotes, hence the Trim.
            Assert.Equal("http://tempuri.org/Tipologia", server.SoapAction.Trim('"'));
            Assert.Contains("1234", server.Richiesta.ToString());
        }
    }
}
