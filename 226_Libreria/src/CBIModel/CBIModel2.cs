/*
 * Declares the classes that XmlSerializer turns into a CBI payment request message of version
 * 00.04.00: two headers, then the envelope, with each item written as a CBIPaymentRequest element.
 * Compared with the 00.04.01 classes, repeated parts are List properties, debtor and creditor
 * carry only a name, and the execution date is a plain date with no choice wrapper. The payment
 * information constructor also creates its nested debtor objects up front. Properties are written
 * in declaration order, and value-type members have no Specified flags, so they are always
 * written.
 */
namespace Libreria.CBIModel {
    using System.Collections.Generic;
    using System.Xml.Serialization;

    // The message, the envelope and the parts of the payment request 00.04.00 that Sepa fills in,
    // in the element order of the CBI schema.

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(TypeName="CBIPaymentRequestMsg.00.04.00", Namespace="urn:CBI:xsd:CBIPaymentRequestMsg.00.04.00")]
    [System.Xml.Serialization.XmlRootAttribute("CBIPaymentRequestMsg", Namespace="urn:CBI:xsd:CBIPaymentRequestMsg.00.04.00", IsNullable=false)]
    public class CBIPaymentRequestMsg000400 {

        public CBIHdrTrt001 CBIHdrTrt { get; set; }

        public CBIHdrSrv00107 CBIHdrSrv { get; set; }

        /// <summary>
        /// Each envelope item is written as a CBIPaymentRequest element in the 00.04.00 request
        /// namespace, inside a CBIBdyPaymentRequest wrapper.
        /// </summary>
        [System.Xml.Serialization.XmlArrayItemAttribute("CBIPaymentRequest", Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.00", IsNullable=false)]
        public CBIEnvelPaymentRequest000400 CBIBdyPaymentRequest { get; set; }
    }

    /// <summary>
    /// With no members, CBIHdrTrt serializes as an element with no children; the 00.04.01 message
    /// uses this same type.
    /// </summary>
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(TypeName="CBIHdrTrt.001.07", Namespace="urn:CBI:xsd:CBIHdrTrt.001.07")]
    public class CBIHdrTrt001 {
    }

    /// <summary>
    /// The initiating party pairs a name with the OrgId list below.
    /// </summary>
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.00")]
    public class CBIPartyIdentification1 {

        public string Nm { get; set; }

        public CBIIdType1 Id { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.00")]
    public class CBIIdType1 {

        /// <summary>
        /// A List with XmlElement writes each identification as a repeated OrgId element with no
        /// wrapper; a null or empty list writes none.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("OrgId")]
        public List<CBIGenericIdentification1> OrgId { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.00")]
    public class CBIGenericIdentification1 {

        public string Id { get; set; }

        public string Issr { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.00")]
    public class CBIBranchAndFinancialInstitutionIdentification1 {

        public CBIFinancialInstitutionIdentification1 FinInstnId { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.00")]
    public class CBIFinancialInstitutionIdentification1 {

        public CBIClearingSystemMemberIdentification1 ClrSysMmbId { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.00")]
    public class CBIClearingSystemMemberIdentification1 {

        public string MmbId { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.00")]
    public class CBIPaymentInstructionInformation {

        /// <summary>
        /// Creates the debtor side ahead of time so callers can assign nested values such as
        /// DbtrAcct.Id.IBAN without null checks; unless the objects are replaced, their elements
        /// are always written, even when empty, and XmlSerializer runs this constructor when
        /// reading too.
        /// </summary>
        public CBIPaymentInstructionInformation() {
            PmtTpInf = new CBIPaymentTypeInformation1();
            Dbtr = new CBIPartyIdentification4();
            DbtrAcct = new CBICashAccount2() { Id = new CBIAccountIdentification1() };
            // The agent is built three levels deep so that only MmbId is left to fill, using the
            // Identification2 and Identification3 types rather than the Identification1 variants
            // declared above.
            DbtrAgt = new CBIBranchAndFinancialInstitutionIdentification2() { FinInstnId = new CBIFinancialInstitutionIdentification3() { ClrSysMmbId = new CBIClearingSystemMemberIdentification1() } };
        }

        public string PmtInfId { get; set; }

        public PaymentMethod3Code PmtMtd { get; set; }

        public CBIPaymentTypeInformation1 PmtTpInf { get; set; }

        /// <summary>
        /// DataType date writes ReqdExctnDt directly as a date, dropping any time of day.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute(DataType="date")]
        public System.DateTime ReqdExctnDt { get; set; }

        public CBIPartyIdentification4 Dbtr { get; set; }

        public CBICashAccount2 DbtrAcct { get; set; }

        public CBIBranchAndFinancialInstitutionIdentification2 DbtrAgt { get; set; }

        /// <summary>
        /// There is no ChrgBrSpecified here, so ChrgBr is always written with whatever value it
        /// holds.
        /// </summary>
        public CBIChargeBearerTypeCode ChrgBr { get; set; }

        /// <summary>
        /// The constructor does not create this list: the caller supplies it, and while it is null
        /// no CdtTrfTxInf element is written.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("CdtTrfTxInf")]
        public List<CBICreditTransferTransactionInformation> CdtTrfTxInf { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.00")]
    public class CBIPaymentTypeInformation1 {

        /// <summary>
        /// There is no Specified flag, so once PmtTpInf exists (the constructor creates it) the
        /// priority is always written.
        /// </summary>
        public Priority2Code InstrPrty { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.00")]
    public class CBIPartyIdentification4 {

        /// <summary>
        /// In this version the debtor carries only a name; no postal address is declared.
        /// </summary>
        public string Nm { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.00")]
    public class CBICashAccount2 {

        public CBIAccountIdentification1 Id { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.00")]
    public class CBIAccountIdentification1 {

        public string IBAN { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.00")]
    public class CBIBranchAndFinancialInstitutionIdentification2 {

        public CBIFinancialInstitutionIdentification3 FinInstnId { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.00")]
    public class CBIFinancialInstitutionIdentification3 {

        public CBIClearingSystemMemberIdentification1 ClrSysMmbId { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.00")]
    public class CBICreditTransferTransactionInformation {

        public PaymentIdentification1 PmtId { get; set; }

        public CBIPaymentTypeInformation2 PmtTpInf { get; set; }

        public CBIAmountType1 Amt { get; set; }

        public CBIPartyIdentification3 Cdtr { get; set; }

        /// <summary>
        /// Creditor accounts reuse CBICashAccount2, the debtor account type; nothing creates it
        /// here, so the caller builds both it and its Id.
        /// </summary>
        public CBICashAccount2 CdtrAcct { get; set; }

        [System.Xml.Serialization.XmlElementAttribute("RgltryRptg")]
        public List<CBIRegulatoryReporting1> RgltryRptg { get; set; }

        public RemittanceInformation5 RmtInf { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.00")]
    public class PaymentIdentification1 {

        public string InstrId { get; set; }

        public string EndToEndId { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.00")]
    public class CBIPaymentTypeInformation2 {

        public CategoryPurpose1Choice CtgyPurp { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.00")]
    public class CategoryPurpose1Choice {

        /// <summary>
        /// The category purpose is plain text written as given, not an enum value.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("Cd")]
        public string Item { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.00")]
    public class CBIAmountType1 {

        public ActiveOrHistoricCurrencyAndAmount InstdAmt { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.00")]
    public class ActiveOrHistoricCurrencyAndAmount {

        /// <summary>
        /// Ccy is an attribute and Value is the element text, so Ccy "EUR" with Value 1234.56m is
        /// written as InstdAmt Ccy="EUR" containing 1234.56.
        /// </summary>
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string Ccy { get; set; }

        [System.Xml.Serialization.XmlTextAttribute()]
        public decimal Value { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.00")]
    public class CBIPartyIdentification3 {

        public string Nm { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.00")]
    public class CBIRegulatoryReporting1 {

        /// <summary>
        /// DbtCdtRptgInd and Cd are value types with no Specified flags, so every report writes
        /// both.
        /// </summary>
        public CBIRegulatoryReportingType1Code DbtCdtRptgInd { get; set; }

        public CBIStructuredRegulatoryReporting1 Dtls { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.00")]
    public class CBIStructuredRegulatoryReporting1 {

        public CBIStructuredRegulatoryReporting1CD Cd { get; set; }

        public string Inf { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.00")]
    public class RemittanceInformation5 {

        /// <summary>
        /// Each remittance line becomes a repeated Ustrd element; a null or empty list writes none.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("Ustrd")]
        public List<string> Ustrd { get; set; }
    }
}
