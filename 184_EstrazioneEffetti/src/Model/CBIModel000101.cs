/*
 * Maps the CBISDDReqLogMsg 00.01.01 direct debit request for XmlSerializer, with the same root,
 * header, payment-block and transaction shape as the 00.01.00 classes but under its own XML
 * namespace, so the two sets of same-named C# types produce distinct documents. Compared with
 * 00.01.00 it adds postal addresses for creditor and debtor, an organisation id for the creditor
 * and a charge bearer per transaction, and renames the debtor bank element. Null references are
 * left out, value types are always written unless a Specified flag turns them off, and elements
 * follow declaration order.
 */
namespace EstrazioneEffetti.CBIModel000101 {
    using System.Xml.Serialization;

    // The SEPA direct debit request of CBI, version 00.01.01 (CBISDDReqLogMsg), as CreaRidXsd000101
    // fills it in: the members it sets, in the element order of XSD/CBISDDReqLogMsg.00.01.01.xsd.

    [XmlType(Namespace="urn:CBI:xsd:CBISDDReqLogMsg.00.01.01")]
    [XmlRoot("CBISDDReqLogMsg", Namespace="urn:CBI:xsd:CBISDDReqLogMsg.00.01.01", IsNullable=false)]
    public class CBISDDReqLogMsg000101 {
        /// <summary>
        /// The root element is named CBISDDReqLogMsg whatever the class is called; the header comes
        /// first, then each PmtInf.
        /// </summary>
        public CBIGroupHeader2 GrpHdr { get; set; }
        [XmlElement("PmtInf")]
        public PaymentInstructionInformation2[] PmtInf { get; set; }
    }

    [XmlType(Namespace="urn:CBI:xsd:CBISDDReqLogMsg.00.01.01")]
    public class CBIGroupHeader2 {
        public string MsgId { get; set; }
        /// <summary>
        /// Full xs:dateTime, with the offset present or absent according to the DateTime Kind;
        /// unlike ReqdColltnDt it keeps the time.
        /// </summary>
        public System.DateTime CreDtTm { get; set; }
        public string NbOfTxs { get; set; }
        /// <summary>
        /// Written with a dot separator and the decimal's own scale, so 300m and 300.00m produce
        /// different text.
        /// </summary>
        public decimal CtrlSum { get; set; }
        public CBIPartyIdentification1 InitgPty { get; set; }
    }

    [XmlType(Namespace="urn:CBI:xsd:CBISDDReqLogMsg.00.01.01")]
    public class CBIPartyIdentification1 {
        public string Nm { get; set; }
        public CBIIdType1 Id { get; set; }
    }

    [XmlType(Namespace="urn:CBI:xsd:CBISDDReqLogMsg.00.01.01")]
    public class CBIIdType1 {
        [XmlElement("OrgId")]
        public CBIGenericIdentification1[] OrgId { get; set; }
    }

    [XmlType(Namespace="urn:CBI:xsd:CBISDDReqLogMsg.00.01.01")]
    public class CBIGenericIdentification1 {
        public string Id { get; set; }
        public string Issr { get; set; }
    }

    [XmlType(Namespace="urn:CBI:xsd:CBISDDReqLogMsg.00.01.01")]
    public class PaymentInstructionInformation2 {
        public string PmtInfId { get; set; }
        public PaymentMethod2Code PmtMtd { get; set; }
        public CBIPaymentTypeInformation2_1 PmtTpInf { get; set; }
        /// <summary>
        /// Only the date part is written; a default DateTime shows up as 0001-01-01.
        /// </summary>
        [XmlElement(DataType="date")]
        public System.DateTime ReqdColltnDt { get; set; }
        public CBIPartyIdentification3 Cdtr { get; set; }
        public CBICashAccount7 CdtrAcct { get; set; }
        public CBIBranchAndFinancialInstitutionIdentification1 CdtrAgt { get; set; }
        public CBIPartyIdentification2 CdtrSchmeId { get; set; }
        [XmlElement("DrctDbtTxInf")]
        public DirectDebitTransactionInformation1[] DrctDbtTxInf { get; set; }
    }

    [XmlType(Namespace="urn:CBI:xsd:CBISDDReqLogMsg.00.01.01")]
    public class CBIPaymentTypeInformation2_1 {
        public CBIServiceLevel3Choice SvcLvl { get; set; }
        public LocalInstrument1Choice LclInstrm { get; set; }
        /// <summary>
        /// Always written when PmtTpInf is set; an unset value falls to FRST, the first member.
        /// </summary>
        public SequenceType1Code SeqTp { get; set; }
    }

    [XmlType(Namespace="urn:CBI:xsd:CBISDDReqLogMsg.00.01.01")]
    public class CBIServiceLevel3Choice {
        public CBIServiceLevel2Code Cd { get; set; }
    }

    [XmlType(Namespace="urn:CBI:xsd:CBISDDReqLogMsg.00.01.01")]
    public class LocalInstrument1Choice {
        public string Cd { get; set; }
    }

    [XmlType(Namespace="urn:CBI:xsd:CBISDDReqLogMsg.00.01.01")]
    public class CBIPartyIdentification3 {
        public string Nm { get; set; }
        /// <summary>
        /// The creditor may carry a postal address and an identifier; leaving either null drops its
        /// element.
        /// </summary>
        public CBIPostalAddress24 PstlAdr { get; set; }
        public CBIParty1Choice Id { get; set; }
    }

    [XmlType(Namespace="urn:CBI:xsd:CBISDDReqLogMsg.00.01.01")]
    public class CBIPostalAddress24 {
        public AddressType3Choice AdrTp { get; set; }
        public string PstCd { get; set; }
        public string TwnNm { get; set; }
        public string CtrySubDvsn { get; set; }
        public string Ctry { get; set; }
        /// <summary>
        /// Each array item becomes one AdrLine element, written after Ctry because of declaration
        /// order.
        /// </summary>
        [XmlElement("AdrLine")]
        public string[] AdrLine { get; set; }
    }

    [XmlType(Namespace="urn:CBI:xsd:CBISDDReqLogMsg.00.01.01")]
    public class AddressType3Choice {
        /// <summary>
        /// Serialized as a Cd element holding the enum name, so the property name Item never
        /// appears in the XML; the enum is not nullable, so a present AdrTp always has a Cd, ADDR
        /// by default.
        /// </summary>
        [XmlElement("Cd")]
        public AddressType2Code Item { get; set; }
    }

    [XmlType(Namespace="urn:CBI:xsd:CBISDDReqLogMsg.00.01.01")]
    public class CBIParty1Choice {
        /// <summary>
        /// Typed object: the only type accepted here is CBIOrganisationIdentification2, written as
        /// OrgId; any other type makes serialization throw, and null writes no OrgId.
        /// </summary>
        [XmlElement("OrgId", typeof(CBIOrganisationIdentification2))]
        public object Item { get; set; }
    }

    [XmlType(Namespace="urn:CBI:xsd:CBISDDReqLogMsg.00.01.01")]
    public class CBIOrganisationIdentification2 {
        /// <summary>
        /// Reuses CBIGenericIdentification1, so Othr gets Id and Issr children.
        /// </summary>
        public CBIGenericIdentification1 Othr { get; set; }
    }

    [XmlType(Namespace="urn:CBI:xsd:CBISDDReqLogMsg.00.01.01")]
    public class CBICashAccount7 {
        public AccountIdentification3Choice Id { get; set; }
    }

    [XmlType(Namespace="urn:CBI:xsd:CBISDDReqLogMsg.00.01.01")]
    public class AccountIdentification3Choice {
        public string IBAN { get; set; }
    }

    [XmlType(Namespace="urn:CBI:xsd:CBISDDReqLogMsg.00.01.01")]
    public class CBIBranchAndFinancialInstitutionIdentification1 {
        public CBIFinancialInstitutionIdentification1 FinInstnId { get; set; }
    }

    [XmlType(Namespace="urn:CBI:xsd:CBISDDReqLogMsg.00.01.01")]
    public class CBIFinancialInstitutionIdentification1 {
        public CBIClearingSystemMemberIdentification1 ClrSysMmbId { get; set; }
    }

    [XmlType(Namespace="urn:CBI:xsd:CBISDDReqLogMsg.00.01.01")]
    public class CBIClearingSystemMemberIdentification1 {
        public string MmbId { get; set; }
    }

    [XmlType(Namespace="urn:CBI:xsd:CBISDDReqLogMsg.00.01.01")]
    public class CBIPartyIdentification2 {
        public string Nm { get; set; }
        public CBIParty4Choice Id { get; set; }
    }

    [XmlType(Namespace="urn:CBI:xsd:CBISDDReqLogMsg.00.01.01")]
    public class CBIParty4Choice {
        public CBIPersonIdentification2 PrvtId { get; set; }
    }

    [XmlType(Namespace="urn:CBI:xsd:CBISDDReqLogMsg.00.01.01")]
    public class CBIPersonIdentification2 {
        public CBIGenericIdentification2 Othr { get; set; }
    }

    [XmlType(Namespace="urn:CBI:xsd:CBISDDReqLogMsg.00.01.01")]
    public class CBIGenericIdentification2 {
        public string Id { get; set; }
    }

    [XmlType(Namespace="urn:CBI:xsd:CBISDDReqLogMsg.00.01.01")]
    public class DirectDebitTransactionInformation1 {
        public CBIPaymentIdentification1 PmtId { get; set; }
        public ActiveOrHistoricCurrencyAndAmount InstdAmt { get; set; }
        /// <summary>
        /// ChrgBr sits between the amount and the mandate data by declaration order; it is written,
        /// always as SLEV, only when ChrgBrSpecified is true.
        /// </summary>
        public CBIChargeBearerTypeCode ChrgBr { get; set; }
        [XmlIgnore]
        public bool ChrgBrSpecified { get; set; }
        public DirectDebitTransaction1 DrctDbtTx { get; set; }
        public CBIBranchAndFinancialInstitutionIdentification3 DbtrAgt { get; set; }
        public CBIPartyIdentification4 Dbtr { get; set; }
        public CBICashAccount7 DbtrAcct { get; set; }
    }

    [XmlType(Namespace="urn:CBI:xsd:CBISDDReqLogMsg.00.01.01")]
    public class CBIPaymentIdentification1 {
        public string InstrId { get; set; }
        public string EndToEndId { get; set; }
    }

    [XmlType(Namespace="urn:CBI:xsd:CBISDDReqLogMsg.00.01.01")]
    public class ActiveOrHistoricCurrencyAndAmount {
        [XmlAttribute]
        public string Ccy { get; set; }
        [XmlText]
        public decimal Value { get; set; }
    }

    [XmlType(Namespace="urn:CBI:xsd:CBISDDReqLogMsg.00.01.01")]
    public class DirectDebitTransaction1 {
        public MandateRelatedInformation1 MndtRltdInf { get; set; }
    }

    [XmlType(Namespace="urn:CBI:xsd:CBISDDReqLogMsg.00.01.01")]
    public class MandateRelatedInformation1 {
        public string MndtId { get; set; }
        [XmlElement(DataType="date")]
        public System.DateTime DtOfSgntr { get; set; }
        /// <summary>
        /// Written only when AmdmntIndSpecified is set; otherwise the mandate carries just its id
        /// and signature date.
        /// </summary>
        public bool AmdmntInd { get; set; }
        [XmlIgnore]
        public bool AmdmntIndSpecified { get; set; }
    }

    [XmlType(Namespace="urn:CBI:xsd:CBISDDReqLogMsg.00.01.01")]
    public class CBIBranchAndFinancialInstitutionIdentification3 {
        public CBIFinancialInstitutionIdentification5Choice FinInstnId { get; set; }
    }

    [XmlType(Namespace="urn:CBI:xsd:CBISDDReqLogMsg.00.01.01")]
    public class CBIFinancialInstitutionIdentification5Choice {
        /// <summary>
        /// Named BICFI here where 00.01.00 uses BIC, so code filling one model set cannot be copied
        /// to the other unchanged.
        /// </summary>
        public string BICFI { get; set; }
    }

    [XmlType(Namespace="urn:CBI:xsd:CBISDDReqLogMsg.00.01.01")]
    public class CBIPartyIdentification4 {
        public string Nm { get; set; }
        /// <summary>
        /// The debtor can carry the same address type as the creditor; null leaves it out.
        /// </summary>
        public CBIPostalAddress24 PstlAdr { get; set; }
    }

    [XmlType(Namespace="urn:CBI:xsd:CBISDDReqLogMsg.00.01.01")]
    public enum PaymentMethod2Code { DD, }

    [XmlType(Namespace="urn:CBI:xsd:CBISDDReqLogMsg.00.01.01")]
    public enum CBIServiceLevel2Code { SEPA, }

    [XmlType(Namespace="urn:CBI:xsd:CBISDDReqLogMsg.00.01.01")]
    public enum SequenceType1Code { FRST, RCUR, FNAL, OOFF, }

    /// <summary>
    /// Members are written as their names; the Cd inside AdrTp takes one of these six.
    /// </summary>
    [XmlType(Namespace="urn:CBI:xsd:CBISDDReqLogMsg.00.01.01")]
    public enum AddressType2Code { ADDR, PBOX, HOME, BIZZ, MLTO, DLVY, }

    /// <summary>
    /// One member, so ChrgBr can only be SLEV whenever it is written.
    /// </summary>
    [XmlType(Namespace="urn:CBI:xsd:CBISDDReqLogMsg.00.01.01")]
    public enum CBIChargeBearerTypeCode { SLEV, }
}
