// Classes of the invoice-data file (DatiFattura, version DAT20), written from the public format for
// XmlSerializer: one class for each element that the file builders fill, one enum for each list of
// codes. The root is in the format's namespace, the elements below it are unqualified.
using System;
using System.Xml.Schema;
using System.Xml.Serialization;

namespace InvioDatiFatture.Model
{
    /// <summary>
    /// Serializing this type writes the root element DatiFattura in the format's namespace, and the
    /// Form and XmlType settings below keep every child unqualified.
    /// </summary>
    [XmlRoot("DatiFattura", Namespace = "http://ivaservizi.agenziaentrate.gov.it/docs/xsd/fatture/v2.0", IsNullable = false)]
    public class DatiFatturaType
    {
        /// <summary>
        /// Without Unqualified the header would inherit the root's namespace; null leaves the
        /// element out.
        /// </summary>
        [XmlElement(Form = XmlSchemaForm.Unqualified)]
        public DatiFatturaHeaderType DatiFatturaHeader { get; set; }
        /// <summary>The invoices issued (DTE), received (DTR) or the cancellation of a file (ANN).</summary>
        [XmlElement("DTE", typeof(DTEType), Form = XmlSchemaForm.Unqualified)]
        [XmlElement("DTR", typeof(DTRType), Form = XmlSchemaForm.Unqualified)]
        [XmlElement("ANN", typeof(ANNType), Form = XmlSchemaForm.Unqualified)]
        public object Item { get; set; }
        /// <summary>
        /// Written as an attribute holding the enum member's name; as DAT20 is the enum's only
        /// member and its default, the attribute always reads DAT20.
        /// </summary>
        [XmlAttribute]
        public VersioneType versione { get; set; }
    }

    /// <summary>
    /// Member names are written verbatim as the attribute's text, so renaming one changes the file.
    /// </summary>
    public enum VersioneType
    {
        DAT20,
    }

    /// <summary>
    /// An empty namespace here, on every element type below, keeps the children of each element
    /// unqualified too.
    /// </summary>
    [XmlType(Namespace = "")]
    public class DatiFatturaHeaderType
    {
        public string ProgressivoInvio { get; set; }
        public DichiaranteType Dichiarante { get; set; }
    }

    [XmlType(Namespace = "")]
    public class DichiaranteType
    {
        public string CodiceFiscale { get; set; }
        public string Carica { get; set; }
    }

    [XmlType(Namespace = "")]
    public class DTEType
    {
        public CedentePrestatoreDTEType CedentePrestatoreDTE { get; set; }
        /// <summary>
        /// An array with XmlElement writes one CessionarioCommittenteDTE element per item directly
        /// under DTE, with no wrapping element; a null array writes none.
        /// </summary>
        [XmlElement("CessionarioCommittenteDTE")]
        public CessionarioCommittenteDTEType[] CessionarioCommittenteDTE { get; set; }
        /// <summary>
        /// Null leaves Rettifica out, as for any reference-typed member here.
        /// </summary>
        public RettificaType Rettifica { get; set; }
    }

    [XmlType(Namespace = "")]
    public class CedentePrestatoreDTEType
    {
        public IdentificativiFiscaliType IdentificativiFiscali { get; set; }
        public AltriDatiIdentificativiType AltriDatiIdentificativi { get; set; }
    }

    [XmlType(Namespace = "")]
    public class CessionarioCommittenteDTEType
    {
        public IdentificativiFiscaliType IdentificativiFiscali { get; set; }
        public AltriDatiIdentificativiType AltriDatiIdentificativi { get; set; }
        [XmlElement("DatiFatturaBodyDTE")]
        public DatiFatturaBodyDTEType[] DatiFatturaBodyDTE { get; set; }
    }

    [XmlType(Namespace = "")]
    public class DatiFatturaBodyDTEType
    {
        public DatiGeneraliDTEType DatiGenerali { get; set; }
        [XmlElement("DatiRiepilogo")]
        public DatiRiepilogoType[] DatiRiepilogo { get; set; }
    }

    [XmlType(Namespace = "")]
    public class DatiGeneraliDTEType
    {
        public string TipoDocumento { get; set; }
        /// <summary>
        /// DataType date writes only the date part (yyyy-MM-dd), dropping the time; this Data has
        /// no Specified flag, so it is always written, as 0001-01-01 when unset.
        /// </summary>
        [XmlElement(DataType = "date")]
        public DateTime Data { get; set; }
        public string Numero { get; set; }
    }

    [XmlType(Namespace = "")]
    public class DTRType
    {
        public CessionarioCommittenteDTRType CessionarioCommittenteDTR { get; set; }
        /// <summary>
        /// As with the DTE customers, each supplier is a repeated element without a wrapper.
        /// </summary>
        [XmlElement("CedentePrestatoreDTR")]
        public CedentePrestatoreDTRType[] CedentePrestatoreDTR { get; set; }
        public RettificaType Rettifica { get; set; }
    }

    [XmlType(Namespace = "")]
    public class CessionarioCommittenteDTRType
    {
        public IdentificativiFiscaliType IdentificativiFiscali { get; set; }
        public AltriDatiIdentificativiType AltriDatiIdentificativi { get; set; }
    }

    [XmlType(Namespace = "")]
    public class CedentePrestatoreDTRType
    {
        public IdentificativiFiscaliType IdentificativiFiscali { get; set; }
        public AltriDatiIdentificativiType AltriDatiIdentificativi { get; set; }
        [XmlElement("DatiFatturaBodyDTR")]
        public DatiFatturaBodyDTRType[] DatiFatturaBodyDTR { get; set; }
    }

    [XmlType(Namespace = "")]
    public class DatiFatturaBodyDTRType
    {
        public DatiGeneraliDTRType DatiGenerali { get; set; }
        [XmlElement("DatiRiepilogo")]
        public DatiRiepilogoType[] DatiRiepilogo { get; set; }
    }

    [XmlType(Namespace = "")]
    public class DatiGeneraliDTRType
    {
        public string TipoDocumento { get; set; }
        [XmlElement(DataType = "date")]
        public DateTime Data { get; set; }
        /// <summary>
        /// XmlSerializer writes Data only when DataSpecified is true; left false, as by default,
        /// the element is omitted.
        /// </summary>
        [XmlIgnore]
        public bool DataSpecified { get; set; }
        public string Numero { get; set; }
        /// <summary>
        /// Always written, with no Specified flag, so an unset value appears as 0001-01-01.
        /// </summary>
        [XmlElement(DataType = "date")]
        public DateTime DataRegistrazione { get; set; }
    }

    [XmlType(Namespace = "")]
    public class DatiRiepilogoType
    {
        /// <summary>
        /// Amounts are strings, so the builder sets their text and decimal places before
        /// serializing.
        /// </summary>
        public string ImponibileImporto { get; set; }
        public DatiIVAType DatiIVA { get; set; }
        /// <summary>
        /// Without NaturaSpecified the enum's default N1 would be written for every row; it appears
        /// only when the flag is true.
        /// </summary>
        public NaturaType Natura { get; set; }
        [XmlIgnore]
        public bool NaturaSpecified { get; set; }
        /// <summary>
        /// Written only when DetraibileSpecified is true; a decimal is written with invariant
        /// formatting, a point as separator.
        /// </summary>
        public decimal Detraibile { get; set; }
        [XmlIgnore]
        public bool DetraibileSpecified { get; set; }
        /// <summary>
        /// Follows the same Specified pattern: a null string is left out, and so is a set one while
        /// the flag is false.
        /// </summary>
        public string EsigibilitaIVA { get; set; }
        [XmlIgnore]
        public bool EsigibilitaIVASpecified { get; set; }
    }

    [XmlType(Namespace = "")]
    public class DatiIVAType
    {
        /// <summary>
        /// Written only with ImpostaSpecified true, so a row can carry the rate without the tax.
        /// </summary>
        public string Imposta { get; set; }
        [XmlIgnore]
        public bool ImpostaSpecified { get; set; }
        /// <summary>
        /// Like Imposta, left out while AliquotaSpecified is false.
        /// </summary>
        public string Aliquota { get; set; }
        [XmlIgnore]
        public bool AliquotaSpecified { get; set; }
    }

    /// <summary>
    /// Each member's name is the code written in Natura; the first member is the value of an unset
    /// field.
    /// </summary>
    public enum NaturaType
    {
        N1,
        N2,
        N3,
        N4,
        N5,
        N6,
        N7,
    }

    [XmlType(Namespace = "")]
    public class IdentificativiFiscaliType
    {
        /// <summary>
        /// The VAT identifier and the tax code are separate elements; either can be null and is
        /// then omitted.
        /// </summary>
        public IdFiscaleType IdFiscaleIVA { get; set; }
        public string CodiceFiscale { get; set; }
    }

    [XmlType(Namespace = "")]
    public class IdFiscaleType
    {
        public string IdPaese { get; set; }
        public string IdCodice { get; set; }
    }

    /// <summary>A company's name (Denominazione) or a person's (Nome, Cognome), seat and representative.</summary>
    [XmlType(Namespace = "")]
    public class AltriDatiIdentificativiType
    {
        /// <summary>
        /// Null members are omitted, so filling Denominazione or Nome with Cognome decides which
        /// form the file carries.
        /// </summary>
        public string Denominazione { get; set; }
        public string Nome { get; set; }
        public string Cognome { get; set; }
        public IndirizzoType Sede { get; set; }
        /// <summary>
        /// Null for most parties, which leaves the element out.
        /// </summary>
        public IndirizzoType StabileOrganizzazione { get; set; }
        public RappresentanteFiscaleType RappresentanteFiscale { get; set; }
    }

    [XmlType(Namespace = "")]
    public class IndirizzoType
    {
        public string Indirizzo { get; set; }
        public string CAP { get; set; }
        public string Comune { get; set; }
        public string Provincia { get; set; }
        public string Nazione { get; set; }
    }

    [XmlType(Namespace = "")]
    public class RappresentanteFiscaleType
    {
        /// <summary>
        /// Shares IdFiscaleType with the party's own VAT identifier, so both are written as IdPaese
        /// plus IdCodice.
        /// </summary>
        public IdFiscaleType IdFiscaleIVA { get; set; }
        public string Denominazione { get; set; }
        public string Nome { get; set; }
        public string Cognome { get; set; }
    }

    /// <summary>The file (IdFile) and position of the document that a replacement corrects.</summary>
    [XmlType(Namespace = "")]
    public class RettificaType
    {
        public string IdFile { get; set; }
        public string Posizione { get; set; }
    }

    /// <summary>The file (IdFile) and, optionally, the position of the document to cancel.</summary>
    [XmlType(Namespace = "")]
    public class ANNType
    {
        public string IdFile { get; set; }
        /// <summary>
        /// Null leaves Posizione out.
        /// </summary>
        public string Posizione { get; set; }
    }
}
