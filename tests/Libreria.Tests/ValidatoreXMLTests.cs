using System.Xml;
using System.Xml.Schema;

namespace Libreria.Tests
{
    /// <summary>
    /// Runs ValidatoreXML.Valida with full reader settings and with a bare schema, against a small
    /// namespaced invoice schema. Each document is written to a temporary folder that Dispose
    /// deletes; xUnit builds a new instance for each test, so each test gets its own folder.
    /// IsValid and ErroriXML are static, so the assertions hold only if Valida resets them at every
    /// call.
    /// </summary>
    public class ValidatoreXMLTests : IDisposable
    {
        /// <summary>
        /// elementFormDefault='qualified' requires Numero and Importo to be in urn:prova too, which
        /// the default xmlns of the test documents gives them.
        /// </summary>
        const string Xsd = @"<xs:schema xmlns:xs='http://www.w3.org/2001/XMLSchema' targetNamespace='urn:prova' xmlns='urn:prova' elementFormDefault='qualified'>
  <xs:element name='Fattura'>
    <xs:complexType>
      <xs:sequence>
        <xs:element name='Numero' type='xs:int' />
        <xs:element name='Importo' type='xs:decimal' />
      </xs:sequence>
    </xs:complexType>
  </xs:element>
</xs:schema>";

        readonly string cartella = Directory.CreateTempSubdirectory("validatore").FullName;

        public void Dispose() => Directory.Delete(cartella, true);

        string File(string testo)
        {
            // A GUID name keeps the files within the folder from clashing.
            string nome = Path.Combine(cartella, Guid.NewGuid().ToString("N") + ".xml");
            System.IO.File.WriteAllText(nome, testo);
            return nome;
        }

        static XmlSchema Schema()
        {
            using var reader = XmlReader.Create(new StringReader(Xsd));
            // With no validation handler, an error in the schema text itself throws here.
            return XmlSchema.Read(reader, null);
        }

        static XmlReaderSettings Impostazioni()
        {
            var settings = new XmlReaderSettings() { ValidationType = ValidationType.Schema };
            settings.Schemas.Add(Schema());
            return settings;
        }

        const string Valido = "<Fattura xmlns='urn:prova'><Numero>12</Numero><Importo>10.50</Importo></Fattura>";
        const string NonValido = "<Fattura xmlns='urn:prova'><Numero>dodici</Numero><Importo>10.50</Importo></Fattura>";
        /// <summary>
        /// Malformato is cut short, so it fails well-formedness rather than the schema; the theory
        /// expects it to be reported through ErroriXML, not thrown.
        /// </summary>
        const string Malformato = "<Fattura xmlns='urn:prova'><Numero>12</Numero>";

        [Fact]
        public void Valida_ConImpostazioni_DocumentoConformeAlloSchema()
        {
            ValidatoreXML.Valida(File(Valido), Impostazioni());

            Assert.True(ValidatoreXML.IsValid);
            Assert.Equal(string.Empty, ValidatoreXML.ErroriXML.ToString());
        }

        [Theory]
        [InlineData(NonValido)]
        [InlineData(Malformato)]
        public void Valida_ConImpostazioni_RaccoglieGliErrori(string documento)
        {
            ValidatoreXML.Valida(File(documento), Impostazioni());

            Assert.False(ValidatoreXML.IsValid);
            Assert.NotEqual(string.Empty, ValidatoreXML.ErroriXML.ToString());
        }

        [Fact]
        public void Valida_ConSchema_DocumentoConformeEPoiNo()
        {
            ValidatoreXML.Valida(File(Valido), Schema());
            Assert.True(ValidatoreXML.IsValid);

            ValidatoreXML.Valida(File(NonValido), Schema());
            Assert.False(ValidatoreXML.IsValid);
            // The message names the element Numero, whose text "dodici" is not an xs:int.
            Assert.Contains("Numero", ValidatoreXML.ErroriXML.ToString());
        }
    }
}
