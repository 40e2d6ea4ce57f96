/*
 * Declares the classes that XmlSerializer turns into a CBI payment request message of version
 * 00.04.01, with the request types in the urn:CBI:xsd:CBIPaymentRequest.00.04.01 namespace. The
 * message holds two headers taken from Libreria.CBIModel and an envelope list. Each request in
 * that list pairs one group header with one payment information block, which carries the debtor
 * data and an array of credit transfers. Properties are written as elements in declaration order,
 * so reordering them changes the XML. Reference properties left null are left out, and value types
 * are always written unless a matching Specified flag says otherwise. Names shared with
 * Libreria.CBIModel are separate classes here.
 */
namespace Libreria.CBIModel0401 {
    using System.Xml.Serialization;

    // The message, the envelope and the parts of the payment request 00.04.01 that Sepa fills in,
    // in the element order of the CBI schema. The service header is the one of CBIModel.

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(TypeName="CBIPaymentRequestMsg.00.04.01", Namespace="urn:CBI:xsd:CBIPaymentRequestMsg.00.04.01")]
    [System.Xml.Serialization.XmlRootAttribute("CBIPaymentRequestMsg", Namespace="urn:CBI:xsd:CBIPaymentRequestMsg.00.04.01", IsNullable=false)]
    public class CBIPaymentRequestMsg000401 {

        /// <summary>
        /// This header type is shared with the 00.04.00 message in Libreria.CBIModel; it declares
        /// no members, so it serializes as an element with no children.
        /// </summary>
        public Libreria.CBIModel.CBIHdrTrt001 CBIHdrTrt { get; set; }

        public Libreria.CBIModel.CBIHdrSrv00107 CBIHdrSrv { get; set; }

        /// <summary>
        /// The envelope is written as a CBIBdyPaymentRequest element that wraps one
        /// CBIPaymentRequest element per list item, in the 00.04.01 request namespace; an empty
        /// list gives an empty wrapper, and null leaves the wrapper out.
        /// </summary>
        [System.Xml.Serialization.XmlArrayItemAttribute("CBIPaymentRequest", Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.01", IsNullable=false)]
        public CBIEnvelPaymentRequest000401 CBIBdyPaymentRequest { get; set; }
    }

    /// <summary>
    /// Deriving from List gives the envelope its own type while XmlSerializer still treats it as a
    /// collection of requests.
    /// </summary>
    [System.SerializableAttribute()]
    public class CBIEnvelPaymentRequest000401 : System.Collections.Generic.List<CBIPaymentRequest000401> {
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(TypeName="CBIPaymentRequest.00.04.01", Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.01")]
    public class CBIPaymentRequest000401 {

        /// <summary>
        /// A request holds exactly one PmtInf, so more payment information blocks mean more
        /// requests in the envelope.
        /// </summary>
        public CBIGroupHeader GrpHdr { get; set; }

        public CBIPaymentInstructionInformation PmtInf { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.01")]
    public class CBIGroupHeader {

        public string MsgId { get; set; }

        /// <summary>
        /// With no DataType, the creation time is written as a full XML dateTime, with date and
        /// time together.
        /// </summary>
        public System.DateTime CreDtTm { get; set; }

        /// <summary>
        /// Kept as text: nothing in these classes ties it to the length of CdtTrfTxInf, or ties
        /// CtrlSum to the sum of the amounts, so the code that fills them must keep both
        /// consistent.
        /// </summary>
        public string NbOfTxs { get; set; }

        /// <summary>
        /// Written as the decimal stands, with no rounding here: 150.5m gives 150.5 and 150.50m
        /// gives 150.50.
        /// </summary>
        public decimal CtrlSum { get; set; }

        public CBIPartyIdentification1 InitgPty { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.01")]
    public class CBIPartyIdentification1 {

        public string Nm { get; set; }

        public CBIIdType1 Id { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.01")]
    public class CBIIdType1 {

        /// <summary>
        /// With XmlElement on the array, each identification is written as a repeated OrgId element
        /// directly inside Id, with no wrapper; a null array writes no OrgId at all.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("OrgId")]
        public CBIGenericIdentification1[] OrgId { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.01")]
    public class CBIGenericIdentification1 {

        public string Id { get; set; }

        public string Issr { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.01")]
    public class CBIPaymentInstructionInformation {

        public string PmtInfId { get; set; }

        public PaymentMethod3Code PmtMtd { get; set; }

        public CBIPaymentTypeInformation1 PmtTpInf { get; set; }

        /// <summary>
        /// The date goes through a choice wrapper whose only branch is Dt, so the XML reads
        /// ReqdExctnDt containing Dt.
        /// </summary>
        public DateAndDateTime2Choice ReqdExctnDt { get; set; }

        public CBIPartyIdentification4 Dbtr { get; set; }

        public CBICashAccount2 DbtrAcct { get; set; }

        public CBIBranchAndFinancialInstitutionIdentification2 DbtrAgt { get; set; }

        public CBIChargeBearerTypeCode ChrgBr { get; set; }

        /// <summary>
        /// XmlSerializer writes ChrgBr only when this flag is true; it starts false, so the charge
        /// bearer is left out until the caller sets it, and XmlIgnore keeps the flag itself out of
        /// the XML.
        /// </summary>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool ChrgBrSpecified { get; set; }

        /// <summary>
        /// Each transfer becomes a repeated CdtTrfTxInf element inside PmtInf, placed after ChrgBr
        /// as declared.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("CdtTrfTxInf")]
        public CBICreditTransferTransactionInformation[] CdtTrfTxInf { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.01")]
    public class CBIPaymentTypeInformation1 {

        public Priority2Code InstrPrty { get; set; }

        /// <summary>
        /// Follows the same Specified rule as ChrgBrSpecified: InstrPrty appears only when this
        /// flag is true.
        /// </summary>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool InstrPrtySpecified { get; set; }

        public CBIServiceLevel1 SvcLvl { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.01")]
    public class CBIServiceLevel1 {

        public CBIServiceLevel1Code Cd { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.01")]
    public class DateAndDateTime2Choice {

        /// <summary>
        /// DataType date writes only the calendar part, so any time of day set on Item is dropped
        /// from the XML.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("Dt", DataType="date")]
        public System.DateTime Item { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.01")]
    public class CBIPartyIdentification4 {

        public string Nm { get; set; }

        public CBIPostalAddress24 PstlAdr { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.01")]
    public class CBIPostalAddress24 {

        public AddressType3Choice AdrTp { get; set; }

        public string StrtNm { get; set; }

        public string PstCd { get; set; }

        public string TwnNm { get; set; }

        public string CtrySubDvsn { get; set; }

        public string Ctry { get; set; }

        /// <summary>
        /// Address lines are repeated AdrLine elements written after the structured fields; a null
        /// array writes none.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("AdrLine")]
        public string[] AdrLine { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.01")]
    public class AddressType3Choice {

        /// <summary>
        /// Whenever AdrTp is set, the address type is written as a Cd element, the only branch of
        /// this choice.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("Cd")]
        public AddressType2Code Item { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.01")]
    public class CBICashAccount2 {

        public CBIAccountIdentification1 Id { get; set; }
    }

    /// <summary>
    /// It has the same shape as CBICashAccount2 but is a separate type: CdtrAcct uses it, while
    /// DbtrAcct uses CBICashAccount2.
    /// </summary>
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.01")]
    public class CBICashAccount3 {

        public CBIAccountIdentification1 Id { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.01")]
    public class CBIAccountIdentification1 {

        public string IBAN { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.01")]
    public class CBIBranchAndFinancialInstitutionIdentification2 {

        public CBIFinancialInstitutionIdentification3 FinInstnId { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.01")]
    public class CBIFinancialInstitutionIdentification3 {

        public CBIClearingSystemMemberIdentification1 ClrSysMmbId { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.01")]
    public class CBIClearingSystemMemberIdentification1 {

        public string MmbId { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.01")]
    public class CBICreditTransferTransactionInformation {

        public PaymentIdentification1 PmtId { get; set; }

        public CBIPaymentTypeInformation2 PmtTpInf { get; set; }

        public CBIAmountType1 Amt { get; set; }

        public CBIPartyIdentification3 Cdtr { get; set; }

        public CBICashAccount3 CdtrAcct { get; set; }

        [System.Xml.Serialization.XmlElementAttribute("RgltryRptg")]
        public CBIRegulatoryReporting1[] RgltryRptg { get; set; }

        public RemittanceInformation16 RmtInf { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.01")]
    public class PaymentIdentification1 {

        public string InstrId { get; set; }

        public string EndToEndId { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.01")]
    public class CBIPaymentTypeInformation2 {

        public CategoryPurpose1Choice CtgyPurp { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.01")]
    public class CategoryPurpose1Choice {

        /// <summary>
        /// The category purpose code is free text rather than an enum, so it is written exactly as
        /// given.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("Cd")]
        public string Item { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.01")]
    public class CBIAmountType1 {

        public ActiveOrHistoricCurrencyAndAmount InstdAmt { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.01")]
    public class ActiveOrHistoricCurrencyAndAmount {

        /// <summary>
        /// Ccy becomes an attribute and Value becomes the element text, so Ccy "EUR" with Value
        /// 12.50m gives InstdAmt Ccy="EUR" containing 12.50.
        /// </summary>
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string Ccy { get; set; }

        [System.Xml.Serialization.XmlTextAttribute()]
        public decimal Value { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.01")]
    public class CBIPartyIdentification3 {

        public string Nm { get; set; }

        public CBIPostalAddress24 PstlAdr { get; set; }

        public CBIParty1Choice Id { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.01")]
    public class CBIParty1Choice {

        /// <summary>
        /// This object slot accepts only CBIOrganisationIdentification2, written as OrgId;
        /// XmlSerializer fails if any other type is assigned.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("OrgId", typeof(CBIOrganisationIdentification2))]
        public object Item { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.01")]
    public class CBIOrganisationIdentification2 {

        public CBIGenericIdentification1 Othr { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.01")]
    public class CBIRegulatoryReporting1 {

        public CBIRegulatoryReportingType1Code DbtCdtRptgInd { get; set; }

        public CBIStructuredRegulatoryReporting1 Dtls { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.01")]
    public class CBIStructuredRegulatoryReporting1 {

        public CBIStructuredRegulatoryReporting1CD Cd { get; set; }

        public string Inf { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.01")]
    public class RemittanceInformation16 {

        /// <summary>
        /// Each unstructured remittance line becomes a repeated Ustrd element.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("Ustrd")]
        public string[] Ustrd { get; set; }
    }

    /// <summary>
    /// The enums here serialize by member name, so PaymentMethod3Code.TRF is written as TRF;
    /// renaming a member changes the XML.
    /// </summary>
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.01")]
    public enum PaymentMethod3Code { CHK, TRF, TRA, }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.01")]
    public enum Priority2Code { HIGH, NORM, }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.01")]
    public enum CBIServiceLevel1Code { SEPA, URGP, }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.01")]
    public enum AddressType2Code { ADDR, PBOX, HOME, BIZZ, MLTO, DLVY, }

    /// <summary>
    /// With a single member, ChrgBr can only be written as SLEV.
    /// </summary>
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.01")]
    public enum CBIChargeBearerTypeCode { SLEV, }

    /// <summary>
    /// DEBT is the only member, so every regulatory report written carries that indicator.
    /// </summary>
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.01")]
    public enum CBIRegulatoryReportingType1Code { DEBT, }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.01")]
    public enum CBIStructuredRegulatoryReporting1CD { INF, SNR, CVA, }
}
