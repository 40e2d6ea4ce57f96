/*
 * Tests the invoice-data export view model by building it without its constructor and calling its
 * non-public methods by reflection. Modello sets the two fields the checks write: the outcome flag
 * starts true and the error text starts empty, so each test sees only what its own calls add. The
 * period tests set year and period number, then read back the start date, end date and period
 * flag. The file tests fill the generated XML types, serialize them with XmlSerializer and walk
 * the result with LINQ to XML. The counterparty tests look at the returned exclusion flag, the
 * appended error text and the outcome flag.
 */
using System.Globalization;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Xml.Linq;
using System.Xml.Serialization;
using InvioDatiFatture.Model;
using InvioDatiFatture.VVModel;
using Anagrafica = GestioneAnagrafica.Model.Anagrafica;
using Soggetto = GestioneAnagrafica.Model.ClientiFornitori;

namespace Contabilita.Tests
{
    /// <summary>
    /// The invoice-data file (076, InvioDatiFattureVVM): the period the year and the period number
    /// give (CalcoloDateperiodo), the file the job serializes (FineTelematico) with its amounts
    /// written by ScriviImporto, and the checks that leave a counterparty out or fail the check
    /// (SoggettoEscluso, FornitoreCodiceFiscale, SoggettoAssociazione). The view model's
    /// constructor reads the database, so the model is made without it.
    /// </summary>
    public class InvioDatiFattureTests
    {
        /// <summary>
        /// Builds the view model without running its constructor, so every field stays at its
        /// default except the two set here; any other field a called method reads is still null or
        /// zero.
        /// </summary>
        private static InvioDatiFattureVVM Modello()
        {
            var model = (InvioDatiFattureVVM)RuntimeHelpers.GetUninitializedObject(typeof(InvioDatiFattureVVM));
            // The checks are expected to clear this flag only for a failing counterparty, so it
            // must start true for a test to tell a failure apart from an exclusion.
            model.swEsitoControllo = true;
            // Starts empty rather than null, so the messages the checks append can be tested with
            // StartsWith, Contains and Split.
            model.ErroriElaborazioni = string.Empty;
            return model;
        }

        /// <summary>
        /// Looks up a non-public instance method by name. An unknown name makes GetMethod return
        /// null and the call throw; two overloads with that name make it throw
        /// AmbiguousMatchException. An exception inside the method arrives wrapped in
        /// TargetInvocationException.
        /// </summary>
        private static object Chiama(InvioDatiFattureVVM model, string metodo, params object[] argomenti)
        {
            return typeof(InvioDatiFattureVVM).GetMethod(metodo, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(model, argomenti);
        }

        /// <summary>
        /// The same period number means different spans by year, as the cases show: in 2018 period
        /// 2 is the second half, in 2020 it is February (ending on the 29th of a leap year), and in
        /// 2021 period 3 is the third quarter.
        /// </summary>
        [Theory]
        [InlineData(2018, 2, "2018-07-01", "2018-12-31")]   // halves
        [InlineData(2020, 2, "2020-02-01", "2020-02-29")]   // months
        [InlineData(2021, 3, "2021-07-01", "2021-09-30")]   // quarters
        public void IlPeriodoDipendeDallAnno(int anno, int periodo, string inizio, string fine)
        {
            var model = Modello();
            model.AnnoInvio = anno;
            model.TrimestreInvio = periodo;

            // The return value says whether the period is valid; when it is, the dates are stored
            // in DataInizio and DataFine.
            Assert.True((bool)Chiama(model, "CalcoloDateperiodo"));

            Assert.True(model.swPeriodo);
            Assert.Equal(DateTime.Parse(inizio), model.DataInizio);
            Assert.Equal(DateTime.Parse(fine), model.DataFine);
        }

        /// <summary>
        /// Year and period pairs the method rejects: period 3 in 2018, whose periods are halves,
        /// period 5 in 2022 and period 1 in 2016.
        /// </summary>
        [Theory]
        [InlineData(2018, 3)]
        [InlineData(2022, 5)]
        [InlineData(2016, 1)]
        public void UnPeriodoErratoBloccaIComandi(int anno, int periodo)
        {
            var model = Modello();
            model.AnnoInvio = anno;
            model.TrimestreInvio = periodo;

            // A rejected period must also clear swPeriodo, the flag the test's name ties to the
            // commands.
            Assert.False((bool)Chiama(model, "CalcoloDateperiodo"));
            Assert.False(model.swPeriodo);
        }

        [Fact]
        public void IlFileDatiFattureHaIlTracciatoDAT20()
        {
            // An Italian culture uses a comma as decimal separator, so the point expected below
            // shows ScriviImporto does not follow the current culture.
            CultureInfo.CurrentCulture = new CultureInfo("it-IT");
            var model = Modello();
            // Shortcut to the view model's amount formatter; the expectations below show two
            // decimals and a point, so 1234.5 becomes 1234.50 and -22 becomes -22.00.
            string Importo(decimal importo) => (string)Chiama(model, "ScriviImporto", importo);
            // A zero-rate summary line with a Natura and no EsigibilitaIVA; each *Specified flag
            // set true is what makes XmlSerializer write the optional element paired with it.
            var riepilogo = new DatiRiepilogoType { ImponibileImporto = Importo(1234.5m), DatiIVA = new DatiIVAType { Imposta = Importo(0), ImpostaSpecified = true, Aliquota = "0.00", AliquotaSpecified = true }, Natura = NaturaType.N3, NaturaSpecified = true };
            // A 22% line with negative amounts and EsigibilitaIVA; Natura is left unset here, so
            // that element must be absent from the output.
            var ordinario = new DatiRiepilogoType { ImponibileImporto = Importo(-100), DatiIVA = new DatiIVAType { Imposta = Importo(-22), ImpostaSpecified = true, Aliquota = "22.00", AliquotaSpecified = true }, EsigibilitaIVA = "S", EsigibilitaIVASpecified = true };
            var dati = new DatiFatturaType
            {
                DatiFatturaHeader = new DatiFatturaHeaderType { ProgressivoInvio = 12.ToString("0000000000"), Dichiarante = new DichiaranteType { CodiceFiscale = "RSSMRA80A01H501U", Carica = "1" } },
                Item = new DTEType
                {
                    CedentePrestatoreDTE = new CedentePrestatoreDTEType { IdentificativiFiscali = new IdentificativiFiscaliType { IdFiscaleIVA = new IdFiscaleType { IdPaese = "IT", IdCodice = "01234567890" } } },
                    CessionarioCommittenteDTE = new[]
                    {
                        new CessionarioCommittenteDTEType
                        {
                            // The document date carries a time of day that the serialized Data
                            // must drop.
                            IdentificativiFiscali = new IdentificativiFiscaliType { IdFiscaleIVA = new IdFiscaleType { IdPaese = "DE", IdCodice = "123456789" } },
                            DatiFatturaBodyDTE = new[] { new DatiFatturaBodyDTEType { DatiGenerali = new DatiGeneraliDTEType { TipoDocumento = "TD01", Data = new DateTime(2022, 3, 15, 10, 30, 0), Numero = "15" }, DatiRiepilogo = new[] { riepilogo, ordinario } } },
                        },
                    },
                },
            };

            var testo = new StringWriter();
            // The serialization attributes on the generated types alone decide the root namespace,
            // the versione attribute and the element order checked below.
            new XmlSerializer(dati.GetType()).Serialize(testo, dati);
            XElement radice = XElement.Parse(testo.ToString());

            // Only the root is matched with its namespace; the lookups below use bare names, so
            // they find the children only because these are written without a namespace.
            Assert.Equal(XName.Get("DatiFattura", "http://ivaservizi.agenziaentrate.gov.it/docs/xsd/fatture/v2.0"), radice.Name);
            Assert.Equal("DAT20", radice.Attribute("versione").Value);
            Assert.Equal("0000000012", radice.Element("DatiFatturaHeader").Element("ProgressivoInvio").Value);
            Assert.Equal("RSSMRA80A01H501U", radice.Element("DatiFatturaHeader").Element("Dichiarante").Element("CodiceFiscale").Value);
            XElement cliente = radice.Element("DTE").Element("CessionarioCommittenteDTE");
            Assert.Equal("DE", cliente.Element("IdentificativiFiscali").Element("IdFiscaleIVA").Element("IdPaese").Value);
            XElement documento = cliente.Element("DatiFatturaBodyDTE");
            // Data is expected as a date only: year, month and day.
            Assert.Equal("2022-03-15", documento.Element("DatiGenerali").Element("Data").Value);
            var righe = documento.Elements("DatiRiepilogo").ToList();
            // The order of elements is checked too: taxable amount, then the VAT block, then
            // Natura.
            Assert.Equal(new[] { "ImponibileImporto", "DatiIVA", "Natura" }, righe[0].Elements().Select(x => x.Name.LocalName));
            Assert.Equal("1234.50", righe[0].Element("ImponibileImporto").Value);
            Assert.Equal("0.00", righe[0].Element("DatiIVA").Element("Imposta").Value);
            Assert.Equal("N3", righe[0].Element("Natura").Value);
            Assert.Equal("-100.00", righe[1].Element("ImponibileImporto").Value);
            Assert.Equal("-22.00", righe[1].Element("DatiIVA").Element("Imposta").Value);
            // NaturaSpecified is false on this line, so no Natura element is written.
            Assert.Null(righe[1].Element("Natura"));
            Assert.Equal("S", righe[1].Element("EsigibilitaIVA").Value);
            // An amount read back for a merge is the one written.
            Assert.Equal(1234.5m, (decimal)Chiama(model, "LeggiImporto", "1234.50"));
        }

        /// <summary>
        /// Covers the two other choices of the file's Item: purchases (DTR) and cancellation (ANN);
        /// the element written follows the object assigned to Item.
        /// </summary>
        [Fact]
        public void AcquistiEAnnullamentoSonoLeAltreScelteDelFile()
        {
            var acquisti = new DatiFatturaType
            {
                Item = new DTRType
                {
                    CedentePrestatoreDTR = new[] { new CedentePrestatoreDTRType { DatiFatturaBodyDTR = new[] { new DatiFatturaBodyDTRType { DatiGenerali = new DatiGeneraliDTRType { TipoDocumento = "TD11", Numero = "0", DataRegistrazione = new DateTime(2019, 5, 2) } } } } },
                    Rettifica = new RettificaType { IdFile = "1234567", Posizione = "3" },
                },
            };
            var annullamento = new DatiFatturaType { Item = new ANNType { IdFile = "1234567" } };

            // Serializes by the declared type; the Item choice still comes out as DTR or ANN
            // according to the object assigned.
            XElement Scrivi(DatiFatturaType dati) { var testo = new StringWriter(); new XmlSerializer(typeof(DatiFatturaType)).Serialize(testo, dati); return XElement.Parse(testo.ToString()); }
            XElement dtr = Scrivi(acquisti).Element("DTR");
            XElement ann = Scrivi(annullamento).Element("ANN");

            XElement generali = dtr.Element("CedentePrestatoreDTR").Element("DatiFatturaBodyDTR").Element("DatiGenerali");
            // Purchase documents carry the registration date; Data is never set here, so it is
            // absent.
            Assert.Null(generali.Element("Data"));
            Assert.Equal("2019-05-02", generali.Element("DataRegistrazione").Value);
            // The rectification block points at an earlier file by IdFile and at the position
            // within it.
            Assert.Equal("3", dtr.Element("Rettifica").Element("Posizione").Value);
            Assert.Equal("1234567", ann.Element("IdFile").Value);
            // A cancellation sets only IdFile, so no Posizione is written.
            Assert.Null(ann.Element("Posizione"));
        }

        [Fact]
        public void UnSoggettoSenzaInvioEsclusoSenzaFallireIlControllo()
        {
            var model = Modello();

            // A counterparty without swInvioDatiFatture is excluded: the method returns true and
            // appends a message with its code and company name, but swEsitoControllo stays true,
            // so an exclusion is not a failure.
            Assert.True((bool)Chiama(model, "SoggettoEscluso", new Soggetto { Codice = 7, RagionprineVane = "Rossi" }));
            // With the send flag set the counterparty is kept, and the error text must still start
            // with the first message.
            Assert.False((bool)Chiama(model, "SoggettoEscluso", new Soggetto { Codice = 8, swInvioDatiFatture = true }));

            Assert.StartsWith("Soggetto escluso dall'invio 7 - Rossi", model.ErroriElaborazioni);
            Assert.True(model.swEsitoControllo);
        }

        [Fact]
        public void UnFornitoreConSoloCodiceFiscaleEEscluso()
        {
            var model = Modello();
            var fornitore = new Soggetto { Codice = 3, CodiceFiscale = "RSSMRA80A01H501U" };

            // A supplier (F) with a tax code and no VAT number is excluded; the same subject as a
            // customer (C) is not, nor is a supplier that also has a VAT number.
            Assert.True((bool)Chiama(model, "FornitoreCodiceFiscale", fornitore, "F"));
            Assert.False((bool)Chiama(model, "FornitoreCodiceFiscale", fornitore, "C"));
            Assert.False((bool)Chiama(model, "FornitoreCodiceFiscale", new Soggetto { CodiceFiscale = "RSSMRA80A01H501U", PartitaIva = "01234567890" }, "F"));

            // Only the excluded supplier adds a line to the error text, and none of the three
            // calls fails the check.
            Assert.Single(model.ErroriElaborazioni.Split(Environment.NewLine, StringSplitOptions.RemoveEmptyEntries));
            Assert.True(model.swEsitoControllo);
        }

        [Fact]
        public void UnEnteNonCommercialeConPartitaIvaFallisceIlControllo()
        {
            var model = Modello();
            // Second argument of SoggettoAssociazione, with a municipality code and subject type
            // set; the last case swaps it for a foreign code.
            var italiano = new Anagrafica { ComuneLegale = "H501", TipoSoggetto = "1" };
            var ente = new Soggetto { Codice = 5, PartitaIva = "80012345678" };

            // A VAT number here fails the whole check: the method returns true, clears
            // swEsitoControllo and marks the counterparty's own swControllo.
            Assert.True((bool)Chiama(model, "SoggettoAssociazione", ente, italiano));
            Assert.False(model.swEsitoControllo);
            Assert.True(ente.swControllo);

            // With the code as tax code it is only told to set the type, and is sent.
            model = Modello();
            // With the number in the tax-code field the method returns false, appends a hint to
            // set the subject type, and the check still passes.
            Assert.False((bool)Chiama(model, "SoggettoAssociazione", new Soggetto { Codice = 6, CodiceFiscale = "91234567890" }, italiano));
            Assert.Contains("Impostare tipo soggetto", model.ErroriElaborazioni);
            Assert.True(model.swEsitoControllo);

            // A foreign counterparty is not checked.
            model = Modello();
            // Under a foreign code the method returns false and appends nothing, even for the
            // counterparty that failed above.
            Assert.False((bool)Chiama(model, "SoggettoAssociazione", ente, new Anagrafica { ComuneLegale = "Z112" }));
            Assert.Equal(string.Empty, model.ErroriElaborazioni);
        }
    }
}
