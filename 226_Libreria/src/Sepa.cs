/*
 * Builds a CBI credit-transfer request as XML in memory from a list of Transazioni, in two schema
 * variants, 000400 and 000401. Both methods follow the same path: a message id from the current
 * time, a group header with the transaction count and the sum of amounts, one payment-information
 * block for the debtor and its account, then one credit-transfer entry per transaction in list
 * order. XmlSerializer then writes the whole tree as UTF-8 into a MemoryStream. The 000401 variant
 * also carries postal addresses and, for foreign creditors, looks up a country description in the
 * database through GetDescrizioneStato.
 */
using Libreria.CBIModel;
using Libreria.DataContext;
using System.Xml.Serialization;

namespace Libreria
{
    public static class Sepa
    {
        /// <summary>
        /// Returns the serialized 000400 message and, through nomefile, a file name derived from
        /// the same message id. nomeazienda fills both the initiating party and the debtor name,
        /// and causale is copied onto every transfer.
        /// </summary>
        public static MemoryStream CreaFilePagamenti(string nomeazienda, string codicecuc, string ibandebitore, string causale, DateTime dataesecuzione, List<Transazioni> listatransazioni, out string nomefile)
        {
            var dataordine = DateTime.Now;

            // The timestamp has minute resolution, so two calls within the same minute yield the
            // same msgid, PmtInfId and file name.
            var msgid = "DistintaXml-" + dataordine.ToString("yyyyMMdd-HHmm");

            nomefile = msgid + ".xml";

            var cbipmt = new CBIPaymentRequestMsg000400();
            cbipmt.CBIHdrSrv = null;
            cbipmt.CBIHdrTrt = null;
            var cbienvel = new CBIEnvelPaymentRequest000400();
            var cbipaymentrequest = new CBIPaymentRequest000400();
            cbienvel.Add(cbipaymentrequest);
            cbipmt.CBIBdyPaymentRequest = cbienvel;
            cbipaymentrequest.GrpHdr.MsgId = msgid;
            cbipaymentrequest.GrpHdr.CreDtTm = dataordine;
            // NbOfTxs and CtrlSum are computed from the same list the loop walks, so they match
            // the entries written below. An empty list gives "0" and 0.
            cbipaymentrequest.GrpHdr.NbOfTxs = listatransazioni.Count().ToString();
            cbipaymentrequest.GrpHdr.CtrlSum = listatransazioni.Sum(x => x.Importo);
            cbipaymentrequest.GrpHdr.InitgPty.Nm = nomeazienda;
            cbipaymentrequest.GrpHdr.InitgPty.Id = new CBIIdType1();
            // The CUC code, issued by "CBI", is the only organisation identifier in this variant;
            // the 000401 method adds a second one with the SIA code.
            cbipaymentrequest.GrpHdr.InitgPty.Id.OrgId = new List<CBIGenericIdentification1>(new CBIGenericIdentification1[] { new CBIGenericIdentification1() { Id= codicecuc, Issr="CBI" } });

            cbipaymentrequest.PmtInf.PmtInfId = msgid;
            cbipaymentrequest.PmtInf.PmtMtd = PaymentMethod3Code.TRF;

            cbipaymentrequest.PmtInf.PmtTpInf.InstrPrty = Priority2Code.NORM;
            cbipaymentrequest.PmtInf.ReqdExctnDt = dataesecuzione;

            cbipaymentrequest.PmtInf.Dbtr.Nm = nomeazienda;

            cbipaymentrequest.PmtInf.DbtrAcct.Id.IBAN = ibandebitore;
            // Takes the five characters after the country code, the check digits and one more
            // character. For an Italian IBAN such as IT60X0542811101000000123456 that yields
            // 05428. An IBAN shorter than ten characters throws ArgumentOutOfRangeException.
            cbipaymentrequest.PmtInf.DbtrAgt.FinInstnId.ClrSysMmbId.MmbId = ibandebitore.Substring(5, 5); //Specificato abi a partire dall'iban indicato
            cbipaymentrequest.PmtInf.ChrgBr = CBIChargeBearerTypeCode.SLEV;
            

            cbipaymentrequest.PmtInf.CdtTrfTxInf = new List<CBICreditTransferTransactionInformation>();
            
            //Ogni singolo bonifico
            foreach (var trans in listatransazioni)
            {
                var t = new CBICreditTransferTransactionInformation();
                t.PmtId = new PaymentIdentification1();
                // InstrId is the 1-based position of the transaction in the list, found by
                // IndexOf. EndToEndId appends the same position padded to four digits, so the
                // first transfer gets msgid + "-0001".
                t.PmtId.InstrId = (listatransazioni.IndexOf(trans) + 1).ToString();
                t.PmtId.EndToEndId = msgid + "-" + (listatransazioni.IndexOf(trans) + 1).ToString("0000");

                t.PmtTpInf = new CBIPaymentTypeInformation2();
                t.PmtTpInf.CtgyPurp = new CategoryPurpose1Choice();
                t.PmtTpInf.CtgyPurp.Item = causale;

                t.Amt = new CBIAmountType1()
                {
                    InstdAmt = new ActiveOrHistoricCurrencyAndAmount()
                    {
                        Ccy = "EUR",
                        Value = trans.Importo
                    }
                };

                t.Cdtr = new CBIPartyIdentification3()
                {
                    Nm = trans.NomeBeneficiario
                };

                t.CdtrAcct = new CBICashAccount2()
                {
                    Id = new CBIAccountIdentification1()
                    {
                        IBAN = trans.IBANBeneficiario
                    }
                };


                // Regulatory reporting is added only when the beneficiary IBAN does not start with
                // "IT" and the amount is below 12500. Italian IBANs and larger foreign amounts get
                // no RgltryRptg. The check is case-sensitive, and a null IBANBeneficiario throws
                // NullReferenceException here.
                if (!trans.IBANBeneficiario.StartsWith("IT") && trans.Importo < 12500)
                {
                    var regolamentazione = new CBIRegulatoryReporting1();
                    regolamentazione.DbtCdtRptgInd = CBIRegulatoryReportingType1Code.DEBT;
                    regolamentazione.Dtls = new CBIStructuredRegulatoryReporting1();
                    regolamentazione.Dtls.Cd = CBIStructuredRegulatoryReporting1CD.CVA;
                    regolamentazione.Dtls.Inf = "07010";
                    t.RgltryRptg = new List<CBIRegulatoryReporting1>() { regolamentazione };
                }

                // Descrizione becomes the single unstructured remittance line.
                t.RmtInf = new RemittanceInformation5() { Ustrd = new List<string>() { trans.Descrizione } };

                cbipaymentrequest.PmtInf.CdtTrfTxInf.Add(t);
            }


            // Serialization goes through a UTF-8 StreamWriter into the MemoryStream that is
            // returned to the caller.
            var xs = new XmlSerializer(typeof(CBIPaymentRequestMsg000400));
            var memoryStream = new MemoryStream();
            StreamWriter XmlStreamWriter = new StreamWriter(memoryStream, System.Text.Encoding.UTF8);
            xs.Serialize(XmlStreamWriter, cbipmt);

            return memoryStream;
        }

        /// <summary>
        /// The payer arrives as a Transazioni. NomeBeneficiario is the initiating party name,
        /// Descrizione is the debtor name, the address fields give the debtor address, and
        /// CodiceCUC and CodiceSia give bridator identifiers.
        /// </summary>
        public static MemoryStream CreaFilePagamenti0401(Transazioni datidebitore, string ibandebitore , string causale, DateTime dataesecuzione, List<Transazioni> listatransazioni, out string nomefile)
        {
            var dataordine = DateTime.Now;

            var msgid = "DistintaXml-" + dataordine.ToString("yyyyMMdd-HHmm");

            nomefile = msgid + ".xml";

            var cbipmt = new CBIModel0401.CBIPaymentRequestMsg000401();
            cbipmt.CBIHdrSrv = null;
            cbipmt.CBIHdrTrt = null;
            var cbienvel = new CBIModel0401.CBIEnvelPaymentRequest000401();
            var cbipaymentrequest = new CBIModel0401.CBIPaymentRequest000401();
            cbienvel.Add(cbipaymentrequest);
            cbipmt.CBIBdyPaymentRequest = cbienvel;
            // Unlike the 000400 method, every nested object is created explicitly here before its
            // fields are set.
            cbipaymentrequest.GrpHdr = new CBIModel0401.CBIGroupHeader();
            cbipaymentrequest.GrpHdr.MsgId = msgid;
            cbipaymentrequest.GrpHdr.CreDtTm = dataordine;
            cbipaymentrequest.GrpHdr.NbOfTxs = listatransazioni.Count().ToString();
            cbipaymentrequest.GrpHdr.CtrlSum = listatransazioni.Sum(x => x.Importo);
            cbipaymentrequest.GrpHdr.InitgPty = new CBIModel0401.CBIPartyIdentification1();
            cbipaymentrequest.GrpHdr.InitgPty.Nm = datidebitore.NomeBeneficiario;
            cbipaymentrequest.GrpHdr.InitgPty.Id = new CBIModel0401.CBIIdType1();
            // Two organisation identifiers are sent, both taken from datidebitore: the CUC code
            // issued by "CBI" and the SIA code issued by "SIA".
            cbipaymentrequest.GrpHdr.InitgPty.Id.OrgId = new CBIModel0401.CBIGenericIdentification1[]
            {
                new CBIModel0401.CBIGenericIdentification1() { Id = datidebitore.CodiceCUC, Issr = "CBI" },
                new CBIModel0401.CBIGenericIdentification1() { Id = datidebitore.CodiceSia, Issr = "SIA" }
            };

            cbipaymentrequest.PmtInf = new CBIModel0401.CBIPaymentInstructionInformation();
            cbipaymentrequest.PmtInf.PmtInfId = msgid;
            cbipaymentrequest.PmtInf.PmtMtd = CBIModel0401.PaymentMethod3Code.TRF;

            cbipaymentrequest.PmtInf.PmtTpInf = new CBIModel0401.CBIPaymentTypeInformation1();

            cbipaymentrequest.PmtInf.PmtTpInf.InstrPrty = CBIModel0401.Priority2Code.NORM;
            // XmlSerializer emits an optional value-type member only when its companion Specified
            // flag is true; without this line InstrPrty would be left out of the XML.
            // ChrgBrSpecified below works the same way.
            cbipaymentrequest.PmtInf.PmtTpInf.InstrPrtySpecified = true;

            // The service level is set to SEPA here; the 000400 method sets no service level.
            cbipaymentrequest.PmtInf.PmtTpInf.SvcLvl = new CBIModel0401.CBIServiceLevel1() { Cd = CBIModel0401.CBIServiceLevel1Code.SEPA };

            cbipaymentrequest.PmtInf.ReqdExctnDt = new CBIModel0401.DateAndDateTime2Choice();
            cbipaymentrequest.PmtInf.ReqdExctnDt.Item = dataesecuzione;

            cbipaymentrequest.PmtInf.Dbtr = new CBIModel0401.CBIPartyIdentification4();
            cbipaymentrequest.PmtInf.Dbtr.Nm = datidebitore.Descrizione;

            cbipaymentrequest.PmtInf.Dbtr.PstlAdr = new CBIModel0401.CBIPostalAddress24();
            cbipaymentrequest.PmtInf.Dbtr.PstlAdr.AdrTp = new CBIModel0401.AddressType3Choice();
            // The debtor address is typed as ADDR and filled from the Beneficiario fields of
            // datidebitore as separate structured elements. Creditor addresses below use two free
            // address lines instead.
            cbipaymentrequest.PmtInf.Dbtr.PstlAdr.AdrTp.Item = CBIModel0401.AddressType2Code.ADDR;

            cbipaymentrequest.PmtInf.Dbtr.PstlAdr.StrtNm = datidebitore.IndirizzoBeneficiario;
            cbipaymentrequest.PmtInf.Dbtr.PstlAdr.PstCd = datidebitore.CapBeneficiario;
            cbipaymentrequest.PmtInf.Dbtr.PstlAdr.TwnNm = datidebitore.CittaBeneficiario;
            cbipaymentrequest.PmtInf.Dbtr.PstlAdr.CtrySubDvsn = datidebitore.ProvinciaBeneficiario;
            cbipaymentrequest.PmtInf.Dbtr.PstlAdr.Ctry = datidebitore.StatoBeneficiario;

            cbipaymentrequest.PmtInf.DbtrAcct = new CBIModel0401.CBICashAccount2();
            cbipaymentrequest.PmtInf.DbtrAcct.Id = new CBIModel0401.CBIAccountIdentification1();
            cbipaymentrequest.PmtInf.DbtrAcct.Id.IBAN = ibandebitore;

            cbipaymentrequest.PmtInf.DbtrAgt = new CBIModel0401.CBIBranchAndFinancialInstitutionIdentification2();
            cbipaymentrequest.PmtInf.DbtrAgt.FinInstnId = new CBIModel0401.CBIFinancialInstitutionIdentification3();
            cbipaymentrequest.PmtInf.DbtrAgt.FinInstnId.ClrSysMmbId = new CBIModel0401.CBIClearingSystemMemberIdentification1();
            // Same ABI extraction as the 000400 method; it needs at least ten characters in
            // ibandebitore.
            cbipaymentrequest.PmtInf.DbtrAgt.FinInstnId.ClrSysMmbId.MmbId = ibandebitore.Substring(5, 5); //Specificato abi a partire dall'iban indicato

            cbipaymentrequest.PmtInf.ChrgBr = CBIModel0401.CBIChargeBearerTypeCode.SLEV;
            cbipaymentrequest.PmtInf.ChrgBrSpecified = true;

            // The array is sized to the list once and filled in order through count, which stays
            // equal to the loop position.
            cbipaymentrequest.PmtInf.CdtTrfTxInf = new CBIModel0401.CBICreditTransferTransactionInformation[listatransazioni.Count()];
            
            //Ogni singolo bonifico
            int count = 0;
            foreach (var trans in listatransazioni)
            {
                var t = new CBIModel0401.CBICreditTransferTransactionInformation();
                t.PmtId = new CBIModel0401.PaymentIdentification1();
                t.PmtId.InstrId = (listatransazioni.IndexOf(trans) + 1).ToString();
                t.PmtId.EndToEndId = msgid + "-" + (listatransazioni.IndexOf(trans) + 1).ToString("0000");

                t.PmtTpInf = new CBIModel0401.CBIPaymentTypeInformation2();
                t.PmtTpInf.CtgyPurp = new CBIModel0401.CategoryPurpose1Choice();
                t.PmtTpInf.CtgyPurp.Item = causale;

                t.Amt = new CBIModel0401.CBIAmountType1()
                {
                    InstdAmt = new CBIModel0401.ActiveOrHistoricCurrencyAndAmount()
                    {
                        Ccy = "EUR",
                        Value = trans.Importo
                    }
                };

                t.Cdtr = new CBIModel0401.CBIPartyIdentification3();
                t.Cdtr.Nm = trans.NomeBeneficiario;

                t.Cdtr.PstlAdr = new CBIModel0401.CBIPostalAddress24();
                t.Cdtr.PstlAdr.AdrLine = new string[2];
                t.Cdtr.PstlAdr.AdrLine[0] = trans.IndirizzoBeneficiario;
                // Builds the second address line from postcode, town, and either the province or
                // the country name. For StatoBeneficiario "IT", CapBeneficiario "00100",
                // CittaBeneficiario "Roma" and ProvinciaBeneficiario "RM", it reads "00100 Roma
                // (RM)". Any other code gives postcode, town, " - " and the description from
                // GetDescrizioneStato; that description is empty when the code is not found,
                // leaving a trailing " - ". The comparison is exact, so "it" takes the foreign
                // branch.
                if (trans.StatoBeneficiario == "IT")
                    t.Cdtr.PstlAdr.AdrLine[1] = trans.CapBeneficiario + " " + trans.CittaBeneficiario + " (" + trans.ProvinciaBeneficiario + ")";
                else
                    t.Cdtr.PstlAdr.AdrLine[1] = trans.CapBeneficiario + " " + trans.CittaBeneficiario + " - " + GetDescrizioneStato(trans.StatoBeneficiario);
                t.Cdtr.PstlAdr.Ctry = trans.StatoBeneficiario;

                t.Cdtr.Id = new CBIModel0401.CBIParty1Choice();
                var cbiOrganisationIdentification = new CBIModel0401.CBIOrganisationIdentification2();
                // Every creditor is identified with the debtor's SIA code from datidebitore, not
                // with a value from the transaction.
                cbiOrganisationIdentification.Othr = new CBIModel0401.CBIGenericIdentification1() { Id = datidebitore.CodiceSia, Issr = "SIA" };
                t.Cdtr.Id.Item= cbiOrganisationIdentification;

                t.CdtrAcct = new CBIModel0401.CBICashAccount3();
                t.CdtrAcct.Id = new CBIModel0401.CBIAccountIdentification1()
                {
                    IBAN = trans.IBANBeneficiario
                };


                // Same rule as the 000400 method: reporting only for IBANs not starting with "IT"
                // with an amount below 12500.
                if (!trans.IBANBeneficiario.StartsWith("IT") && trans.Importo < 12500)
                {
                    var regolamentazione = new CBIModel0401.CBIRegulatoryReporting1();
                    regolamentazione.DbtCdtRptgInd = CBIModel0401.CBIRegulatoryReportingType1Code.DEBT;
                    regolamentazione.Dtls = new CBIModel0401.CBIStructuredRegulatoryReporting1();
                    regolamentazione.Dtls.Cd = CBIModel0401.CBIStructuredRegulatoryReporting1CD.CVA;
                    regolamentazione.Dtls.Inf = "07010";
                    t.RgltryRptg = new CBIModel0401.CBIRegulatoryReporting1[] { regolamentazione };
                }

                t.RmtInf = new CBIModel0401.RemittanceInformation16() { Ustrd = new string[] { trans.Descrizione } };

                cbipaymentrequest.PmtInf.CdtTrfTxInf[count] = t;
                count += 1;
            }


            // Serializes the 000401 tree the same way as the 000400 one, as UTF-8 into the
            // returned MemoryStream.
            var xs = new XmlSerializer(typeof(CBIModel0401.CBIPaymentRequestMsg000401));
            var memoryStream = new MemoryStream();
            StreamWriter XmlStreamWriter = new StreamWriter(memoryStream, System.Text.Encoding.UTF8);
            xs.Serialize(XmlStreamWriter, cbipmt);

            return memoryStream;
        }

        /// <summary>
        /// Returns the Descrizione of the first comuni row whose CodiceIso2 equals the given code,
        /// or an empty string when none matches. Each call opens and disposes its own
        /// LibreriaFilesContext, so a batch makes one query per foreign creditor.
        /// </summary>
        private static string GetDescrizioneStato(string statoBeneficiario)
        {
            using (var db = new LibreriaFilesContext())
            {
                var paese = db.comuni.FirstOrDefault(x => x.CodiceIso2 == statoBeneficiario);
                if (paese == null)
                    return string.Empty;
                return paese.Descrizione;
            }
        }
    }

    /// <summary>
    /// Carries one transfer: creditor name, address, IBAN, remittance text and amount. The 000401
    /// method also uses an instance to carry the debtor's data. CodiceSia and CodiceCUC are read
    /// only from that debtor instance.
    /// </summary>
    public class Transazioni
    {
        public string NomeBeneficiario { get; set; }
        public string IndirizzoBeneficiario { get; set; }
        public string CapBeneficiario { get; set; }
        public string CittaBeneficiario { get; set; }
        public string ProvinciaBeneficiario { get; set; }
        public string StatoBeneficiario { get; set; }
        public string IBANBeneficiario { get; set; }
        public string Descrizione { get; set; }
        /// <summary>
        /// Importo is summed into CtrlSum, written as the euro amount, and compared against the
        /// 12500 threshold.
        /// </summary>
        public decimal Importo { get; set; }

        public string CodiceSia { get; set; }

        public string CodiceCUC { get; set; }

    }
}
