/*
 * Checks the SEPA credit transfer XML that Sepa.CreaFilePagamenti and CreaFilePagamenti0401 write
 * to a stream. Each test reloads the stream and looks elements up by local name, so the namespace
 * the writer uses does not matter. The tests cover the group header, payment block and
 * transactions, the case where a regulatory report is added, and the exception for a debtor IBAN
 * too short for its bank code. They also cover the 0401 variant, whose debtor data come from a
 * Transazioni object.
 */
using System.Xml.Linq;

namespace Libreria.Tests
{
    public class SepaTests
    {
        const string IbanDebitore = "IT60X0542811101000000123456";

        static XDocument Leggi(MemoryStream stream)
        {
            // Rewinds the returned stream so Load reads from the first byte, whatever position the
            // writer left it at.
            stream.Position = 0;
            return XDocument.Load(stream);
        }

        /// <summary>
        /// Matches on LocalName only, ignoring namespaces, and searches descendants at any depth.
        /// </summary>
        static IEnumerable<XElement> Tutti(XContainer x, string nome) => x.Descendants().Where(e => e.Name.LocalName == nome);
        /// <summary>
        /// Single throws when the element is missing or repeated, so each lookup also asserts
        /// exactly one occurrence in the container given.
        /// </summary>
        static XElement Uno(XContainer x, string nome) => Tutti(x, nome).Single();

        /// <summary>
        /// Builds a transfer line with only the four fields these tests read.
        /// </summary>
        static Transazioni Bonifico(string iban, decimal importo, string nome = "Rossi Mario", string descrizione = "Stipendio") =>
            new Transazioni() { IBANBeneficiario = iban, Importo = importo, NomeBeneficiario = nome, Descrizione = descrizione };

        [Fact]
        public void CreaFilePagamenti_ScriveTestataDebitoreEUnBonificoPerRiga()
        {
            var lista = new List<Transazioni>()
            {
                Bonifico("IT02L1234512345123456789012", 100.50M, "Rossi Mario", "Stipendio marzo"),
                Bonifico("IT02L1234512345123456789099", 200M, "Verdi Anna", "Stipendio marzo"),
            };

            var stream = Sepa.CreaFilePagamenti("Azienda Srl", "CUC123", IbanDebitore, "SALA", new DateTime(2025, 3, 27), lista, out string nomefile);
            var xml = Leggi(stream);

            // The message id from the group header is reused as the file name with ".xml", as
            // PmtInfId and as the stem of each EndToEndId.
            string msgid = Uno(Uno(xml, "GrpHdr"), "MsgId").Value;
            Assert.StartsWith("DistintaXml-", msgid);
            Assert.Equal(msgid + ".xml", nomefile);
            Assert.Equal("2", Uno(xml, "NbOfTxs").Value);
            // CtrlSum is 100.50 + 200 = 300.50, parsed with the invariant culture because XML
            // decimals use a dot.
            Assert.Equal(300.50M, decimal.Parse(Uno(xml, "CtrlSum").Value, System.Globalization.CultureInfo.InvariantCulture));
            var initg = Uno(xml, "InitgPty");
            Assert.Equal("Azienda Srl", Uno(initg, "Nm").Value);
            Assert.Equal("CUC123", Uno(Uno(initg, "OrgId"), "Id").Value);
            Assert.Equal("CBI", Uno(initg, "Issr").Value);

            var pmtinf = Uno(xml, "PmtInf");
            Assert.Equal(msgid, Uno(pmtinf, "PmtInfId").Value);
            Assert.Equal("TRF", Uno(pmtinf, "PmtMtd").Value);
            Assert.Equal("NORM", Uno(pmtinf, "InstrPrty").Value);
            Assert.Equal("2025-03-27", Uno(pmtinf, "ReqdExctnDt").Value);
            Assert.Equal(IbanDebitore, Uno(Uno(pmtinf, "DbtrAcct"), "IBAN").Value);
            // The member id is the five characters from index 5 of the debtor IBAN: "IT60X" is
            // skipped and "05428" is taken.
            Assert.Equal("05428", Uno(pmtinf, "MmbId").Value);
            Assert.Equal("SLEV", Uno(pmtinf, "ChrgBr").Value);

            var bonifici = Tutti(pmtinf, "CdtTrfTxInf").ToList();
            Assert.Equal(2, bonifici.Count);
            // InstrId counts transactions from 1, and EndToEndId appends the same counter padded
            // to four digits.
            Assert.Equal("1", Uno(bonifici[0], "InstrId").Value);
            Assert.Equal(msgid + "-0001", Uno(bonifici[0], "EndToEndId").Value);
            Assert.Equal(msgid + "-0002", Uno(bonifici[1], "EndToEndId").Value);
            Assert.Equal("SALA", Uno(Uno(bonifici[0], "CtgyPurp"), "Cd").Value);
            var importo = Uno(bonifici[1], "InstdAmt");
            Assert.Equal("EUR", importo.Attribute("Ccy").Value);
            Assert.Equal(200M, decimal.Parse(importo.Value, System.Globalization.CultureInfo.InvariantCulture));
            Assert.Equal("Verdi Anna", Uno(Uno(bonifici[1], "Cdtr"), "Nm").Value);
            Assert.Equal("IT02L1234512345123456789099", Uno(Uno(bonifici[1], "CdtrAcct"), "IBAN").Value);
            Assert.Equal("Stipendio marzo", Uno(bonifici[0], "Ustrd").Value);
        }

        /// <summary>
        /// Only an IBAN whose prefix is not "IT", with an amount below 12,500, gets the report:
        /// 12,499.99 does and 12,500 does not. The prefix check is case-sensitive, so "it02..."
        /// counts as foreign.
        /// </summary>
        [Theory]
        [InlineData("DE89370400440532013000", 100, true)]
        [InlineData("DE89370400440532013000", 12499.99, true)]
        [InlineData("DE89370400440532013000", 12500, false)]
        [InlineData("IT02L1234512345123456789012", 100, false)]
        [InlineData("it02L1234512345123456789012", 100, true)]
        public void CreaFilePagamenti_SegnalazioneValutariaSoloPerIbanEsteriSottoSoglia(string iban, double importo, bool attesa)
        {
            var stream = Sepa.CreaFilePagamenti("Azienda Srl", "CUC123", IbanDebitore, "SALA", new DateTime(2025, 3, 27),
                new List<Transazioni>() { Bonifico(iban, (decimal)importo) }, out _);
            var xml = Leggi(stream);

            var segnalazioni = Tutti(xml, "RgltryRptg").ToList();
            Assert.Equal(attesa, segnalazioni.Count == 1);
            if (attesa)
            {
                Assert.Equal("DEBT", Uno(segnalazioni[0], "DbtCdtRptgInd").Value);
                Assert.Equal("CVA", Uno(segnalazioni[0], "Cd").Value);
                Assert.Equal("07010", Uno(segnalazioni[0], "Inf").Value);
            }
        }

        [Fact]
        public void CreaFilePagamenti_IbanDebitoreTroppoCortoPerLAbi()
        {
            // "IT60X054" has 8 characters, so reading five from index 5 runs past the end and
            // throws ArgumentOutOfRangeException.
            Assert.Throws<ArgumentOutOfRangeException>(() =>
                Sepa.CreaFilePagamenti("Azienda Srl", "CUC123", "IT60X054", "SALA", DateTime.Today,
                    new List<Transazioni>() { Bonifico("IT02L1234512345123456789012", 1M) }, out _));
        }

        [Fact]
        public void CreaFilePagamenti0401_ScriveIndirizziIdentificativiECampiFacoltativi()
        {
            // In the 0401 variant the debtor is a Transazioni. Its Descrizione becomes the debtor
            // name, its address fields form the structured address, and CodiceCUC and CodiceSia
            // become the two organisation ids.
            var debitore = new Transazioni()
            {
                NomeBeneficiario = "Azienda Srl",
                Descrizione = "Azienda Srl - Sede",
                IndirizzoBeneficiario = "Via Roma 1",
                CapBeneficiario = "20100",
                CittaBeneficiario = "Milano",
                ProvinciaBeneficiario = "MI",
                StatoBeneficiario = "IT",
                CodiceCUC = "CUC123",
                CodiceSia = "SIA99",
            };
            var beneficiario = new Transazioni()
            {
                NomeBeneficiario = "Rossi Mario",
                IndirizzoBeneficiario = "Via Verdi 2",
                CapBeneficiario = "00100",
                CittaBeneficiario = "Roma",
                ProvinciaBeneficiario = "RM",
                StatoBeneficiario = "IT",
                IBANBeneficiario = "IT02L1234512345123456789012",
                Descrizione = "Stipendio",
                Importo = 1500M,
            };

            var stream = Sepa.CreaFilePagamenti0401(debitore, IbanDebitore, "SALA", new DateTime(2025, 3, 27), new List<Transazioni>() { beneficiario }, out string nomefile);
            var xml = Leggi(stream);

            var orgid = Tutti(Uno(xml, "InitgPty"), "OrgId").ToList();
            // The two OrgId entries come in order: CUC with issuer CBI first, then SIA with issuer
            // SIA.
            Assert.Equal(new[] { "CUC123", "SIA99" }, orgid.Select(o => Uno(o, "Id").Value));
            Assert.Equal(new[] { "CBI", "SIA" }, orgid.Select(o => Uno(o, "Issr").Value));
            var pmtinf = Uno(xml, "PmtInf");
            // Both optional elements are written only because their Specified flags are set.
            Assert.Equal("NORM", Uno(pmtinf, "InstrPrty").Value);
            Assert.Equal("SLEV", Uno(pmtinf, "ChrgBr").Value);
            Assert.Equal("SEPA", Uno(Uno(pmtinf, "SvcLvl"), "Cd").Value);
            Assert.Equal("2025-03-27", Uno(Uno(pmtinf, "ReqdExctnDt"), "Dt").Value);
            var dbtr = Uno(pmtinf, "Dbtr");
            Assert.Equal("Azienda Srl - Sede", Uno(dbtr, "Nm").Value);
            // The debtor address is structured, with type ADDR and with town and province as
            // separate elements.
            Assert.Equal("ADDR", Uno(Uno(dbtr, "AdrTp"), "Cd").Value);
            Assert.Equal("Milano", Uno(dbtr, "TwnNm").Value);
            Assert.Equal("MI", Uno(dbtr, "CtrySubDvsn").Value);

            var cdtr = Uno(xml, "Cdtr");
            // The creditor address is flattened into two AdrLine values: the street, then
            // postcode, city and province in brackets.
            Assert.Equal(new[] { "Via Verdi 2", "00100 Roma (RM)" }, Tutti(cdtr, "AdrLine").Select(a => a.Value));
            // The creditor's Othr id carries the debtor's CodiceSia, since the creditor record
            // sets none.
            Assert.Equal("SIA99", Uno(Uno(cdtr, "Othr"), "Id").Value);
            Assert.Equal("IT02L1234512345123456789012", Uno(Uno(xml, "CdtrAcct"), "IBAN").Value);
            // An Italian creditor IBAN gets no regulatory report here either.
            Assert.Empty(Tutti(xml, "RgltryRptg"));
        }
    }
}
