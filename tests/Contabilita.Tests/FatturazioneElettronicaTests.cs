/*
 * Builds a sample invoice with the 1.2.3 schema classes, writes it with XmlSerializer and then
 * checks it against the XSDs embedded in the invoice assembly. It also checks reading by the older
 * classes, reading of a simplified invoice, and the XSL page. Each test writes into its own
 * temporary folder. Schema copies the signature schema there, and FirmaInCartella sends the
 * xmldsig import to that copy. ValidatoreXML keeps its result in static members, so each test
 * reads IsValid and ErroriXML right after its own Valida call. The shared xUnit collection keeps
 * these tests from running in parallel with the bill tests.
 */
using System.Reflection;
using System.Xml;
using System.Xml.Schema;
using System.Xml.Serialization;
using System.Xml.Xsl;
using Libreria;
using Fe122 = FatturazioneElettronica.ClasseFE122;
using Fe123 = FatturazioneElettronica.ClasseFE123;
using Fes101 = FatturazioneElettronica.ClasseFES101;

namespace Contabilita.Tests
{
    /// <summary>
    /// The electronic invoice that 087_FatturazioneElettronica writes and reads: its schema classes,
    /// the schemas it checks a file against before sending (as InizioCaricaXSD loads them) and the
    /// page it shows (as CreaHtml makes it).
    /// </summary>
    [Collection("Errore validazione")]
    public class FatturazioneElettronicaTests : IDisposable
    {
        /// <summary>
        /// The assembly that holds the schema classes; its manifest resources supply the XSDs and
        /// stylesheets by name, and a wrong name gives a null stream.
        /// </summary>
        private static readonly Assembly Parte = typeof(Fe123.FatturaElettronicaType).Assembly;
        /// <summary>
        /// xUnit builds a new instance for each test, so each test gets its own folder, and the
        /// fixed file names used by Scrivi and Schema never collide.
        /// </summary>
        private readonly string cartella = Directory.CreateTempSubdirectory("fe").FullName;

        /// <summary>
        /// Deletes the folder recursively, together with the written invoice and the copied
        /// signature schema.
        /// </summary>
        public void Dispose() => Directory.Delete(cartella, true);

        /// <summary>An ordinary invoice filled as ImpostaTestata and the body steps fill it.</summary>
        private static Fe123.FatturaElettronicaType Fattura()
        {
            // The same object serves as both the seller's and the buyer's registry data.
            // XmlSerializer skips the null item, so only Nome and Cognome are written and read
            // back, as the tests below check.
            var anagrafica = new Fe123.AnagraficaType
            {
                // Slot 0 the first name, slot 2 the surname, slot 1 (the company name) left empty.
                Items = new[] { "MARIO", null, "ROSSI" },
                ItemsElementName = new[] { Fe123.ItemsChoiceType.Nome, Fe123.ItemsChoiceType.Denominazione, Fe123.ItemsChoiceType.Cognome },
            };
            // The seller and the buyer share one address object.
            var sede = new Fe123.IndirizzoType { Indirizzo = "VIA ROMA 1", CAP = "47921", Comune = "RIMINI", Provincia = "RN", Nazione = "IT" };
            return new Fe123.FatturaElettronicaType
            {
                versione = Fe123.FormatoTrasmissioneType.FPR12,
                FatturaElettronicaHeader = new Fe123.FatturaElettronicaHeaderType
                {
                    DatiTrasmissione = new Fe123.DatiTrasmissioneType
                    {
                        IdTrasmittente = new Fe123.IdFiscaleType { IdPaese = "IT", IdCodice = "01234567890" },
                        ProgressivoInvio = "00001",
                        FormatoTrasmissione = Fe123.FormatoTrasmissioneType.FPR12,
                        CodiceDestinatario = "0000000",
                    },
                    CedentePrestatore = new Fe123.CedentePrestatoreType
                    {
                        DatiAnagrafici = new Fe123.DatiAnagraficiCedenteType
                        {
                            IdFiscaleIVA = new Fe123.IdFiscaleType { IdPaese = "IT", IdCodice = "01234567890" },
                            Anagrafica = anagrafica,
                            RegimeFiscale = Fe123.RegimeFiscaleType.RF20,
                        },
                        Sede = sede,
                        IscrizioneREA = new Fe123.IscrizioneREAType
                        {
                            Ufficio = "RN", NumeroREA = "123456", CapitalprineVane = 10000.00m, CapitalprineVaneSpecified = true,
                            StatoLiquidazione = Fe123.StatoLiquidazioneType.LN,
                        },
                    },
                    CessionarioCommittente = new Fe123.CessionarioCommittenteType
                    {
                        DatiAnagrafici = new Fe123.DatiAnagraficiCessionarioType { CodiceFiscale = "RSSMRA80A01H294X", Anagrafica = anagrafica },
                        Sede = sede,
                    },
                },
                FatturaElettronicaBody = new[]
                {
                    new Fe123.FatturaElettronicaBodyType
                    {
                        DatiGenerali = new Fe123.DatiGeneraliType
                        {
                            DatiGeneraliDocumento = new Fe123.DatiGeneraliDocumentoType
                            {
                                TipoDocumento = Fe123.TipoDocumentoType.TD01, Divisa = "EUR", Data = new DateTime(2025, 5, 2), Numero = "15/A",
                                Causale = new[] { "FATTURA" },
                            },
                        },
                        DatiBeniServizi = new Fe123.DatiBeniServiziType
                        {
                            DettaglioLinee = new[]
                            {
                                new Fe123.DettaglioLineeType
                                {
                                    // The Specified flags tell XmlSerializer to write the optional
                                    // value-type members; without QuantitaSpecified the quantity
                                    // would be left out.
                                    NumeroLinea = "1", Descrizione = "CONSULENZA", Quantita = 1.00m, QuantitaSpecified = true,
                                    PrezzoUnitario = 100.00m, PrezzoTotale = 100.00m, AliquotaIVA = 0.00m,
                                    Natura = Fe123.NaturaType.N22, NaturaSpecified = true,
                                },
                            },
                            DatiRiepilogo = new[]
                            {
                                new Fe123.DatiRiepilogoType
                                {
                                    // Mirrors the single line: rate 0 with nature N2.2, a taxable
                                    // amount of 100 equal to the line's PrezzoTotale, and a tax of
                                    // 0.
                                    AliquotaIVA = 0.00m, Natura = Fe123.NaturaType.N22, NaturaSpecified = true,
                                    ImponibileImporto = 100.00m, Imposta = 0.00m, RiferimentoNormativo = "Non soggetta",
                                },
                            },
                        },
                    },
                },
            };
        }

        /// <summary>
        /// Serializes with the runtime type of the object passed in, so any schema version can be
        /// written. Every call uses the same path, so a later call in a test overwrites the earlier
        /// file.
        /// </summary>
        private string Scrivi(object fattura)
        {
            string file = Path.Combine(cartella, "IT01234567890_00001.xml");
            // Disposing the writer flushes it before the path is returned, so the validator reads
            // a complete file.
            using (var scrittore = new StreamWriter(file))
                new XmlSerializer(fattura.GetType()).Serialize(scrittore, fattura);
            return file;
        }

        /// <summary>The settings InizioCaricaXSD builds for one version: the schema and the signature schema from the temp folder.</summary>
        private XmlReaderSettings Schema(string versione)
        {
            // Copies the signature schema into the folder under the name the resolver maps to.
            using (var origine = Parte.GetManifestResourceStream("FatturazioneElettronica.XSD.schema1.xsd"))
            using (var destinazione = File.Create(Path.Combine(cartella, "schema1.xsd")))
                origine.CopyTo(destinazione);
            // The version string picks the resource; for example, "123" loads
            // FatturazioneElettronica.XSD.XsdFE123.xsd, which is read as an XmlSchema.
            var schema = (XmlSchema)new XmlSerializer(typeof(XmlSchema)).Deserialize(Parte.GetManifestResourceStream("FatturazioneElettronica.XSD.XsdFE" + versione + ".xsd"));
            var impostazioni = new XmlReaderSettings { ValidationType = ValidationType.Schema };
            // Set before Add, because adding the schema resolves its import of the signature
            // schema through this resolver.
            impostazioni.Schemas.XmlResolver = new FirmaInCartella(cartella);
            impostazioni.Schemas.Add(schema);
            return impostazioni;
        }

        /// <summary>
        /// Redirects only the xmldsig schema URL to the local copy; every other URI goes through
        /// the default resolution.
        /// </summary>
        private sealed class FirmaInCartella(string cartella) : XmlUrlResolver
        {
            public override Uri ResolveUri(Uri baseUri, string relativeUri) =>
                relativeUri == "http://www.w3.org/TR/2002/REC-xmldsig-core-20020212/xmldsig-core-schema.xsd"
                    ? new Uri(Path.Combine(cartella, "schema1.xsd")) : base.ResolveUri(baseUri, relativeUri);
        }

        [Fact]
        public void FatturaScrittaValidaPerLoSchema()
        {
            string file = Scrivi(Fattura());

            // Valida stores its outcome in static members, and the error text is passed as the
            // message so that a failure shows what the schema rejected.
            ValidatoreXML.Valida(file, Schema("123"));
            Assert.True(ValidatoreXML.IsValid, ValidatoreXML.ErroriXML.ToString());

            var xml = new XmlDocument();
            xml.Load(file);
            // Only the root element is qualified; the test below checks that its children are
            // written in no namespace.
            Assert.Equal("http://ivaservizi.agenziaentrate.gov.it/docs/xsd/fatture/v1.2", xml.DocumentElement.NamespaceURI);
            Assert.Equal("", xml.DocumentElement.FirstChild.NamespaceURI);
            // The decimal keeps its two-place scale, so 10000.00m is written as "10000.00".
            Assert.Equal("10000.00", xml.SelectSingleNode("//CapitaleSociale").InnerText);
            // The enum member N22 is written as the XML text "N2.2".
            Assert.Equal("N2.2", xml.SelectSingleNode("//DatiRiepilogo/Natura").InnerText);
            // An element that was never set is left out of the file.
            Assert.Null(xml.SelectSingleNode("//SoggettoEmittente"));
            Assert.Equal(new[] { "Nome", "Cognome" }, xml.SelectSingleNode("//CedentePrestatore//Anagrafica").ChildNodes.Cast<XmlNode>().Select(n => n.Name));
        }

        [Fact]
        public void CodiciDiUnaVersionePiuNuovaRifiutati()
        {
            // The regime RF20 came with 1.2.3: the 1.2.2 schema refuses the file that 1.2.3 accepts.
            string file = Scrivi(Fattura());

            // The unchanged invoice from the valid test, checked here against the 1.2.2 schema.
            ValidatoreXML.Valida(file, Schema("122"));

            Assert.False(ValidatoreXML.IsValid);
            Assert.Contains("RF20", ValidatoreXML.ErroriXML.ToString());
        }

        [Fact]
        public void FatturaSenzaNumeroNonValida()
        {
            var fattura = Fattura();
            // With Numero null, the element is left out, and the schema reports the missing
            // element by its name.
            fattura.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero = null;

            ValidatoreXML.Valida(Scrivi(fattura), Schema("123"));

            Assert.False(ValidatoreXML.IsValid);
            Assert.Contains("Numero", ValidatoreXML.ErroriXML.ToString());
        }

        [Fact]
        public void FatturaRicevutaLettaDallaVersioneCheNeHaICodici()
        {
            // The reading tries the newest classes first and falls back on the older ones: a TD29
            // document reads as 1.2.3 only.
            var fattura = Fattura();
            // RF20 is replaced by RF01 so that the 1.2.3-only document type is the code the older
            // classes meet.
            fattura.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.TipoDocumento = Fe123.TipoDocumentoType.TD29;
            fattura.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.RegimeFiscale = Fe123.RegimeFiscaleType.RF01;
            string file = Scrivi(fattura);

            // Deserialize wraps the unknown enum text in an InvalidOperationException. A fresh
            // reader is needed for each attempt, since a reader is consumed.
            using (var lettore = XmlReader.Create(file))
                Assert.Throws<InvalidOperationException>(() => new XmlSerializer(typeof(Fe122.FatturaElettronicaType)).Deserialize(lettore));
            Fe123.FatturaElettronicaType letta;
            using (var lettore = XmlReader.Create(file))
                letta = (Fe123.FatturaElettronicaType)new XmlSerializer(typeof(Fe123.FatturaElettronicaType)).Deserialize(lettore);

            var documento = letta.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento;
            Assert.Equal(("15/A", new DateTime(2025, 5, 2)), (documento.Numero, documento.Data));
            // The registry data reads back as two items, because the null slot was never written.
            Assert.Equal(new[] { "MARIO", "ROSSI" }, letta.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.Anagrafica.Items);
            Assert.Equal(10000m, letta.FatturaElettronicaHeader.CedentePrestatore.IscrizioneREA.CapitalprineVane);
        }

        [Fact]
        public void FatturaSemplificataLetta()
        {
            // A simplified invoice: the prefix qualifies only the root, and it has two lines,
            // 12.20 with 2.20 of tax, and 1.50 with empty VAT data and nature N2.2.
            const string xml = "<p:FatturaElettronicaSemplificata xmlns:p='http://ivaservizi.agenziaentrate.gov.it/docs/xsd/fatture/v1.0' versione='FSM10'>"
                + "<FatturaElettronicaHeader><DatiTrasmissione><IdTrasmittente><IdPaese>IT</IdPaese><IdCodice>01234567890</IdCodice></IdTrasmittente>"
                + "<ProgressivoInvio>7</ProgressivoInvio><FormatoTrasmissione>FSM10</FormatoTrasmissione><CodiceDestinatario>0000000</CodiceDestinatario></DatiTrasmissione>"
                + "<CedentePrestatore><IdFiscaleIVA><IdPaese>IT</IdPaese><IdCodice>01234567890</IdCodice></IdFiscaleIVA><Denominazione>BAR SPORT</Denominazione>"
                + "<Sede><Indirizzo>VIA MARE 3</Indirizzo><CAP>47921</CAP><Comune>RIMINI</Comune><Nazione>IT</Nazione></Sede><RegimeFiscale>RF01</RegimeFiscale></CedentePrestatore>"
                + "<CessionarioCommittente><IdentificativiFiscali><CodiceFiscale>RSSMRA80A01H294X</CodiceFiscale></IdentificativiFiscali></CessionarioCommittente></FatturaElettronicaHeader>"
                + "<FatturaElettronicaBody><DatiGenerali><DatiGeneraliDocumento><TipoDocumento>TD07</TipoDocumento><Divisa>EUR</Divisa><Data>2025-03-01</Data><Numero>9</Numero></DatiGeneraliDocumento></DatiGenerali>"
                + "<DatiBeniServizi><Descrizione>CAFFE</Descrizione><Importo>12.20</Importo><DatiIVA><Imposta>2.20</Imposta></DatiIVA></DatiBeniServizi>"
                + "<DatiBeniServizi><Descrizione>GIORNALE</Descrizione><Importo>1.50</Importo><DatiIVA/><Natura>N2.2</Natura></DatiBeniServizi></FatturaElettronicaBody></p:FatturaElettronicaSemplificata>";

            var letta = (Fes101.FatturaElettronicaType)new XmlSerializer(typeof(Fes101.FatturaElettronicaType)).Deserialize(new StringReader(xml));

            // The seller's name comes back as the one item of its choice array.
            Assert.Equal("BAR SPORT", letta.FatturaElettronicaHeader.CedentePrestatore.Items.Single());
            Assert.Equal("RSSMRA80A01H294X", letta.FatturaElettronicaHeader.CessionarioCommittente.IdentificativiFiscali.CodiceFiscale);
            var righe = letta.FatturaElettronicaBody[0].DatiBeniServizi;
            // The two amounts add up: 12.20 + 1.50 = 13.70.
            Assert.Equal(13.70m, righe.Sum(r => r.Importo));
            // The text "N2.2" reads back as the enum member N22.
            Assert.Equal(Fes101.NaturaType.N22, righe[1].Natura);
        }

        [Fact]
        public void PaginaDelDocumentoConLaDataDiRicezione()
        {
            // VisualizzaDocumento writes the reception date into the stored invoice and CreaHtml
            // turns it into the page through the invoice layout.
            var fattura = Fattura();
            var documento = fattura.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento;
            documento.DataRicezione = new DateTime(2025, 5, 3, 10, 30, 0);
            // Without the Specified flag, the reception date would not be written, and the page
            // could not show it.
            documento.DataRicezioneSpecified = true;
            string file = Scrivi(fattura);

            var xsl = new XslCompiledTransform();
            // The stylesheet is loaded from the same assembly's resources.
            xsl.Load(XmlReader.Create(Parte.GetManifestResourceStream("FatturazioneElettronica.StileXml.EasyInvoice.xsl")));
            var pagina = new StringWriter();
            // Transforms the written file with no arguments into a string.
            xsl.Transform(new System.Xml.XPath.XPathDocument(file), null, pagina);

            string html = pagina.ToString();
            Assert.Contains("15/A", html);
            // The reception date appears in the page in the xs:dateTime form in which it was
            // serialized.
            Assert.Contains("2025-05-03T10:30:00", html);
            // Only checks that the stylesheets for these other messages exist as resources; none
            // of them is applied here.
            foreach (var messaggio in new[] { "MC", "MT", "NS", "RC" })
                Assert.NotNull(Parte.GetManifestResourceStream("FatturazioneElettronica.StileXml." + messaggio + ".xsl"));
        }
    }
}
