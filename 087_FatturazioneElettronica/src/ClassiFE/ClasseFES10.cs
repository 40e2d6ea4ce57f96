// Classes of the simplified electronic invoice, schema version 1.0 (FSM10), for XmlSerializer:
// one class for each complex type of the schema, one enum for each list of codes.
using System.Xml.Schema;
using System.Xml.Serialization;

namespace FatturazioneElettronica.ClasseFES10
{
    [XmlRoot("FatturaElettronicaSemplificata", Namespace = "http://ivaservizi.agenziaentrate.gov.it/docs/xsd/fatture/v1.0", IsNullable = false)]
    public partial class FatturaElettronicaType
    {
        /// <summary>
        /// The header element is written without a namespace, so only the root element carries the
        /// namespace given in XmlRoot. A null header is left out of the output.
        /// </summary>
        [XmlElement(Form = XmlSchemaForm.Unqualified)]
        public FatturaElettronicaHeaderType FatturaElettronicaHeader { get; set; }
        /// <summary>
        /// Each array entry becomes one FatturaElettronicaBody element, written side by side with
        /// no wrapper element and in array order. A null or empty array writes no body.
        /// </summary>
        [XmlElement("FatturaElettronicaBody", Form = XmlSchemaForm.Unqualified)]
        public FatturaElettronicaBodyType[] FatturaElettronicaBody { get; set; }
        /// <summary>
        /// The enum has a single member, so the attribute is always written as versione="FSM10".
        /// Reading any other text makes XmlSerializer throw InvalidOperationException.
        /// </summary>
        [XmlAttribute]
        public FormatoTrasmissioneType versione { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class FatturaElettronicaHeaderType
    {
        public DatiTrasmissioneType DatiTrasmissione { get; set; }
        public CedentePrestatoreType CedentePrestatore { get; set; }
        public CessionarioCommittenteType CessionarioCommittente { get; set; }
        public string SoggettoEmittente { get; set; }
        /// <summary>
        /// XmlSerializer writes SoggettoEmittente only while this flag is true, even when the
        /// string is set. On reading, it sets the flag to true when the element is present.
        /// </summary>
        [XmlIgnore]
        public bool SoggettoEmittenteSpecified { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class FatturaElettronicaBodyType
    {
        public DatiGeneraliType DatiGenerali { get; set; }
        /// <summary>
        /// Repeated flat, one DatiBeniServizi element per entry and in array order, with no
        /// enclosing element.
        /// </summary>
        [XmlElement("DatiBeniServizi")]
        public DatiBeniServiziType[] DatiBeniServizi { get; set; }
        /// <summary>
        /// Same flat repetition as DatiBeniServizi. A null array writes no Allegati.
        /// </summary>
        [XmlElement("Allegati")]
        public AllegatiType[] Allegati { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class DatiTrasmissioneType
    {
        public IdFiscaleType IdTrasmittente { get; set; }
        [XmlElement(DataType = "normalizedString")]
        public string ProgressivoInvio { get; set; }
        /// <summary>
        /// A value type with no Specified flag, so it is always written. An unset field still gives
        /// FSM10, the enum's only member.
        /// </summary>
        public FormatoTrasmissioneType FormatoTrasmissione { get; set; }
        public string CodiceDestinatario { get; set; }
        /// <summary>
        /// Null strings are left out, so CodiceDestinatario and PECDestinatario are each written
        /// only when non-null. Nothing here stops both from being set.
        /// </summary>
        public string PECDestinatario { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class IdFiscaleType
    {
        public string IdPaese { get; set; }
        public string IdCodice { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class CedentePrestatoreType
    {
        public IdFiscaleType IdFiscaleIVA { get; set; }
        public string CodiceFiscale { get; set; }
        /// <summary>
        /// A choice of elements: Items[i] is written under the element name held in
        /// ItemsElementName[i]. For example, Items {"X","Y"} with names {Cognome, Nome} gives
        /// &lt;Cognome&gt;X&lt;/Cognome&gt;&lt;Nome&gt;Y&lt;/Nome&gt;.
        /// </summary>
        [XmlElement("Cognome", typeof(string))]
        [XmlElement("Denominazione", typeof(string))]
        [XmlElement("Nome", typeof(string))]
        [XmlChoiceIdentifier("ItemsElementName")]
        public string[] Items { get; set; }
        /// <summary>
        /// XmlIgnore keeps this array out of the XML. It must match Items in length and order.
        /// Reading fills both arrays together.
        /// </summary>
        [XmlElement("ItemsElementName")]
        [XmlIgnore]
        public ItemsChoiceType[] ItemsElementName { get; set; }
        public IndirizzoType Sede { get; set; }
        public IndirizzoType StabileOrganizzazione { get; set; }
        public RappresentanteFiscaleType RappresentanteFiscale { get; set; }
        public IscrizioneREAType IscrizioneREA { get; set; }
        /// <summary>
        /// Always written because there is no Specified flag. Left unset, it holds the enum's first
        /// member, RF01.
        /// </summary>
        public RegimeFiscaleType RegimeFiscale { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class RappresentanteFiscaleType
    {
        public IdFiscaleType IdFiscaleIVA { get; set; }
        [XmlElement("Cognome", typeof(string))]
        [XmlElement("Denominazione", typeof(string))]
        [XmlElement("Nome", typeof(string))]
        [XmlChoiceIdentifier("ItemsElementName")]
        public string[] Items { get; set; }
        [XmlElement("ItemsElementName")]
        [XmlIgnore]
        public ItemsChoiceType1[] ItemsElementName { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class CessionarioCommittenteType
    {
        public IdentificativiFiscaliType IdentificativiFiscali { get; set; }
        public AltriDatiIdentificativiType AltriDatiIdentificativi { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class IdentificativiFiscaliType
    {
        public IdFiscaleType IdFiscaleIVA { get; set; }
        public string CodiceFiscale { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class AltriDatiIdentificativiType
    {
        [XmlElement("Cognome", typeof(string))]
        [XmlElement("Denominazione", typeof(string))]
        [XmlElement("Nome", typeof(string))]
        [XmlChoiceIdentifier("ItemsElementName")]
        public string[] Items { get; set; }
        [XmlElement("ItemsElementName")]
        [XmlIgnore]
        public ItemsChoiceType2[] ItemsElementName { get; set; }
        public IndirizzoType Sede { get; set; }
        public IndirizzoType StabileOrganizzazione { get; set; }
        public RappresentanteFiscaleType RappresentanteFiscale { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class IndirizzoType
    {
        [XmlElement(DataType = "normalizedString")]
        public string Indirizzo { get; set; }
        [XmlElement(DataType = "normalizedString")]
        public string NumeroCivico { get; set; }
        public string CAP { get; set; }
        [XmlElement(DataType = "normalizedString")]
        public string Comune { get; set; }
        public string Provincia { get; set; }
        public string Nazione { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class IscrizioneREAType
    {
        public string Ufficio { get; set; }
        [XmlElement(DataType = "normalizedString")]
        public string NumeroREA { get; set; }
        /// <summary>
        /// The XML element is CapitaleSociale while the property keeps the name CapitalprineVane.
        /// It is written only when CapitalprineVaneSpecified is true, and decimals use a dot as
        /// separator whatever the culture.
        /// </summary>
        [XmlElement("CapitaleSociale")]
        public decimal CapitalprineVane { get; set; }
        [XmlIgnore]
        public bool CapitalprineVaneSpecified { get; set; }
        public SocioUnicoType SocioUnico { get; set; }
        /// <summary>
        /// Without this flag set to true, SocioUnico is not written, because the enum would
        /// otherwise always have a value.
        /// </summary>
        [XmlIgnore]
        public bool SocioUnicoSpecified { get; set; }
        /// <summary>
        /// No Specified flag, so this element is always written. Unset, it is LS.
        /// </summary>
        public StatoLiquidazioneType StatoLiquidazione { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class DatiGeneraliType
    {
        public DatiGeneraliDocumentoType DatiGeneraliDocumento { get; set; }
        public DatiFatturaRettificataType DatiFatturaRettificata { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class DatiGeneraliDocumentoType
    {
        /// <summary>
        /// Always written. An unset field gives TD07, the first member.
        /// </summary>
        public TipoDocumentoType TipoDocumento { get; set; }
        public string Divisa { get; set; }
        /// <summary>
        /// DataType "date" writes only the calendar day and drops the time of day. An unset value
        /// writes DateTime.MinValue.
        /// </summary>
        [XmlElement(DataType = "date")]
        public System.DateTime Data { get; set; }
        [XmlElement(DataType = "normalizedString")]
        public string Numero { get; set; }
        public BolloVirtualeType BolloVirtuale { get; set; }
        [XmlIgnore]
        public bool BolloVirtualeSpecified { get; set; }
        /// <summary>
        /// Without a DataType this is written as a full xs:dateTime, time included, and only when
        /// DataRicezioneSpecified is true.
        /// </summary>
        public System.DateTime DataRicezione { get; set; }
        [XmlIgnore]
        public bool DataRicezioneSpecified { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class DatiFatturaRettificataType
    {
        [XmlElement(DataType = "normalizedString")]
        public string NumeroFR { get; set; }
        /// <summary>
        /// Written as a date only. It is always present whenever DatiFatturaRettificata is
        /// non-null.
        /// </summary>
        [XmlElement(DataType = "date")]
        public System.DateTime DataFR { get; set; }
        [XmlElement(DataType = "normalizedString")]
        public string ElementiRettificati { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class DatiBeniServiziType
    {
        [XmlElement(DataType = "normalizedString")]
        public string Descrizione { get; set; }
        /// <summary>
        /// Always written. Unset, it gives 0.
        /// </summary>
        public decimal Importo { get; set; }
        public DatiIVAType DatiIVA { get; set; }
        public NaturaType Natura { get; set; }
        /// <summary>
        /// Controls whether Natura is written, and is set on reading when the element is present.
        /// </summary>
        [XmlIgnore]
        public bool NaturaSpecified { get; set; }
        [XmlElement(DataType = "normalizedString")]
        public string RiferimentoNormativo { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class DatiIVAType
    {
        public decimal Imposta { get; set; }
        /// <summary>
        /// Imposta and Aliquota are each written only when their own flag is true. For example,
        /// Aliquota = 22 with AliquotaSpecified false writes nothing.
        /// </summary>
        [XmlIgnore]
        public bool ImpostaSpecified { get; set; }
        public decimal Aliquota { get; set; }
        [XmlIgnore]
        public bool AliquotaSpecified { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class AllegatiType
    {
        [XmlElement(DataType = "normalizedString")]
        public string NomeAttachment { get; set; }
        public string AlgoritmoCompressione { get; set; }
        public string FormatoAttachment { get; set; }
        [XmlElement(DataType = "normalizedString")]
        public string DescrizioneAttachment { get; set; }
        /// <summary>
        /// The bytes are written as base64 text and decoded back into a new array on reading. A
        /// null array omits the element.
        /// </summary>
        [XmlElement(DataType = "base64Binary")]
        public byte[] Attachment { get; set; }
    }

    /// <summary>
    /// Single member, so the element can only read SI. Its presence depends on
    /// BolloVirtualeSpecified.
    /// </summary>
    public enum BolloVirtualeType
    {
        SI,
    }

    public enum FormatoTrasmissioneType
    {
        FSM10,
    }

    /// <summary>
    /// Choice identifier for CedentePrestatoreType. Member names must equal the XmlElement names on
    /// Items, or serialization fails.
    /// </summary>
    public enum ItemsChoiceType
    {
        Cognome,
        Denominazione,
        Nome,
    }

    /// <summary>
    /// Same role as ItemsChoiceType, for RappresentanteFiscaleType.
    /// </summary>
    public enum ItemsChoiceType1
    {
        Cognome,
        Denominazione,
        Nome,
    }

    /// <summary>
    /// Same role again, for AltriDatiIdentificativiType.
    /// </summary>
    public enum ItemsChoiceType2
    {
        Cognome,
        Denominazione,
        Nome,
    }

    /// <summary>
    /// Members are written by their C# names. Text not matching a member makes reading throw.
    /// </summary>
    public enum NaturaType
    {
        N1,
        N2,
        N3,
        N4,
        N5,
        N6,
    }

    /// <summary>
    /// Codes are read and written verbatim as member names.
    /// </summary>
    public enum RegimeFiscaleType
    {
        RF01,
        RF02,
        RF04,
        RF05,
        RF06,
        RF07,
        RF08,
        RF09,
        RF10,
        RF11,
        RF12,
        RF13,
        RF14,
        RF15,
        RF16,
        RF17,
        RF18,
        RF19,
    }

    /// <summary>
    /// Read and written as member names. Unknown text fails deserialization.
    /// </summary>
    public enum SocioUnicoType
    {
        SU,
        SM,
    }

    public enum StatoLiquidazioneType
    {
        LS,
        LN,
    }

    /// <summary>
    /// The document types this schema accepts. Any other code fails to deserialize.
    /// </summary>
    public enum TipoDocumentoType
    {
        TD07,
        TD08,
        TD09,
    }
}
