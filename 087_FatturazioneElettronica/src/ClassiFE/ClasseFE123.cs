// Classes of the ordinary electronic invoice, schema version 1.2.3 (FPA12/FPR12), for XmlSerializer:
// one class for each complex type of the schema, one enum for each list of codes.
using System.Xml.Schema;
using System.Xml.Serialization;

namespace FatturazioneElettronica.ClasseFE123
{
    [XmlRoot("FatturaElettronica", Namespace = "http://ivaservizi.agenziaentrate.gov.it/docs/xsd/fatture/v1.2", IsNullable = false)]
    public partial class FatturaElettronicaType
    {
        /// <summary>
        /// Form Unqualified keeps this element out of the root's namespace. Together with
        /// XmlType(Namespace = "") on every nested type, only the FatturaElettronica root element
        /// is namespace-qualified; all descendants are written without a namespace. A null header
        /// writes no element.
        /// </summary>
        [XmlElement(Form = XmlSchemaForm.Unqualified)]
        public FatturaElettronicaHeaderType FatturaElettronicaHeader { get; set; }
        /// <summary>
        /// The array is written as repeated sibling FatturaElettronicaBody elements with no wrapper
        /// element, so one header can carry several bodies. A null array writes no body element at
        /// all.
        /// </summary>
        [XmlElement("FatturaElettronicaBody", Form = XmlSchemaForm.Unqualified)]
        public FatturaElettronicaBodyType[] FatturaElettronicaBody { get; set; }
        /// <summary>
        /// An enum attribute has no Specified companion, so it is always written. If it is never
        /// set, it goes out as FPA12, the first member. It uses the same enum as
        /// DatiTrasmissione.FormatoTrasmissione, so both take the same two codes.
        /// </summary>
        [XmlAttribute]
        public FormatoTrasmissioneType versione { get; set; }
        /// <summary>
        /// A string attribute is written only when non-null; null leaves the attribute off.
        /// </summary>
        [XmlAttribute]
        public string SistemaEmittente { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class FatturaElettronicaHeaderType
    {
        /// <summary>
        /// XmlSerializer writes elements in member order, and the schema defines a sequence.
        /// Reordering these properties reorders the output. Any nested object left null is simply
        /// not written.
        /// </summary>
        public DatiTrasmissioneType DatiTrasmissione { get; set; }
        public CedentePrestatoreType CedentePrestatore { get; set; }
        public RappresentanteFiscaleType RappresentanteFiscale { get; set; }
        public CessionarioCommittenteType CessionarioCommittente { get; set; }
        public TerzoIntermediarioSoggettoEmittenteType TerzoIntermediarioOSoggettoEmittente { get; set; }
        public string SoggettoEmittente { get; set; }
        /// <summary>
        /// XmlSerializer honours a Specified companion for reference members too. SoggettoEmittente
        /// is written only when this flag is true, even if the string is set. When reading, the
        /// flag becomes true if the element was present.
        /// </summary>
        [XmlIgnore]
        public bool SoggettoEmittenteSpecified { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class FatturaElettronicaBodyType
    {
        public DatiGeneraliType DatiGenerali { get; set; }
        public DatiBeniServiziType DatiBeniServizi { get; set; }
        public DatiVeicoliType DatiVeicoli { get; set; }
        /// <summary>
        /// DatiPagamento and Allegati below are repeated elements without a wrapper; each array
        /// entry becomes one element, and a null array writes none.
        /// </summary>
        [XmlElement("DatiPagamento")]
        public DatiPagamentoType[] DatiPagamento { get; set; }
        [XmlElement("Allegati")]
        public AllegatiType[] Allegati { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class DatiTrasmissioneType
    {
        public IdFiscaleType IdTrasmittente { get; set; }
        /// <summary>
        /// DataType normalizedString only types the element's text. The property remains a plain
        /// string.
        /// </summary>
        [XmlElement(DataType = "normalizedString")]
        public string ProgressivoInvio { get; set; }
        /// <summary>
        /// No Specified flag, so this element is always written, with FPA12 when unset.
        /// </summary>
        public FormatoTrasmissioneType FormatoTrasmissione { get; set; }
        public string CodiceDestinatario { get; set; }
        public ContattiTrasmittenteType ContattiTrasmittente { get; set; }
        public string PECDestinatario { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class IdFiscaleType
    {
        public string IdPaese { get; set; }
        public string IdCodice { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class ContattiTrasmittenteType
    {
        [XmlElement(DataType = "normalizedString")]
        public string Telefono { get; set; }
        public string Email { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class DatiGeneraliType
    {
        public DatiGeneraliDocumentoType DatiGeneraliDocumento { get; set; }
        /// <summary>
        /// Five lists reuse DatiDocumentiCorrelatiType. The element name comes from each property's
        /// XmlElement attribute, not from the class. The same class is written as
        /// DatiOrdineAcquisto, DatiContratto, DatiConvenzione, DatiRicezione or
        /// DatiFattureCollegate depending on which array holds it.
        /// </summary>
        [XmlElement("DatiOrdineAcquisto")]
        public DatiDocumentiCorrelatiType[] DatiOrdineAcquisto { get; set; }
        [XmlElement("DatiContratto")]
        public DatiDocumentiCorrelatiType[] DatiContratto { get; set; }
        [XmlElement("DatiConvenzione")]
        public DatiDocumentiCorrelatiType[] DatiConvenzione { get; set; }
        [XmlElement("DatiRicezione")]
        public DatiDocumentiCorrelatiType[] DatiRicezione { get; set; }
        [XmlElement("DatiFattureCollegate")]
        public DatiDocumentiCorrelatiType[] DatiFattureCollegate { get; set; }
        [XmlElement("DatiSAL")]
        public DatiSALType[] DatiSAL { get; set; }
        [XmlElement("DatiDDT")]
        public DatiDDTType[] DatiDDT { get; set; }
        public DatiTrasportoType DatiTrasporto { get; set; }
        public FatturaPrincipaleType FatturaPrincipale { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class DatiGeneraliDocumentoType
    {
        /// <summary>
        /// TipoDocumento and Data have no Specified flag and are always written. If unset, they go
        /// out as TD01 and as 0001-01-01, the date part of DateTime.MinValue.
        /// </summary>
        public TipoDocumentoType TipoDocumento { get; set; }
        public string Divisa { get; set; }
        /// <summary>
        /// DataType date writes only the yyyy-MM-dd part of the DateTime and drops the time of day.
        /// </summary>
        [XmlElement(DataType = "date")]
        public System.DateTime Data { get; set; }
        [XmlElement(DataType = "normalizedString")]
        public string Numero { get; set; }
        [XmlElement("DatiRitenuta")]
        public DatiRitenutaType[] DatiRitenuta { get; set; }
        public DatiBolloType DatiBollo { get; set; }
        [XmlElement("DatiCassaPrevidenziale")]
        public DatiCassaPrevidenzialeType[] DatiCassaPrevidenziale { get; set; }
        [XmlElement("ScontoMaggiorazione")]
        public ScontoMaggiorazioneType[] ScontoMaggiorazione { get; set; }
        public decimal ImportoTotaleDocumento { get; set; }
        /// <summary>
        /// Decimal cannot be null, so ImportoTotaleDocumento is written only while this flag is
        /// true. For example, value 100 with the flag false writes nothing; with the flag true it
        /// writes the element. On read, the flag is set when the element is found.
        /// </summary>
        [XmlIgnore]
        public bool ImportoTotaleDocumentoSpecified { get; set; }
        public decimal Arrotondamento { get; set; }
        [XmlIgnore]
        public bool ArrotondamentoSpecified { get; set; }
        /// <summary>
        /// Each array entry becomes its own Causale element, in array order.
        /// </summary>
        [XmlElement("Causale", DataType = "normalizedString")]
        public string[] Causale { get; set; }
        /// <summary>
        /// Art73Type has only SI, so the element's presence is controlled entirely by
        /// Art73Specified.
        /// </summary>
        public Art73Type Art73 { get; set; }
        [XmlIgnore]
        public bool Art73Specified { get; set; }
        /// <summary>
        /// With no DataType, this DateTime is written as xs:dateTime including the time and any
        /// offset, unlike the date-only Data above.
        /// </summary>
        public System.DateTime DataRicezione { get; set; }
        [XmlIgnore]
        public bool DataRicezioneSpecified { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class DatiRitenutaType
    {
        /// <summary>
        /// All four members are value types without flags, so every DatiRitenuta entry writes all
        /// four elements. Unset values go out as RT01, 0, 0 and A.
        /// </summary>
        public TipoRitenutaType TipoRitenuta { get; set; }
        public decimal ImportoRitenuta { get; set; }
        public decimal AliquotaRitenuta { get; set; }
        public CausalePagamentoType CausalePagamento { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class DatiBolloType
    {
        /// <summary>
        /// BolloVirtuale has no flag, so a non-null DatiBollo always writes it as SI. ImportoBollo
        /// is written only when ImportoBolloSpecified is true.
        /// </summary>
        public BolloVirtualeType BolloVirtuale { get; set; }
        public decimal ImportoBollo { get; set; }
        [XmlIgnore]
        public bool ImportoBolloSpecified { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class DatiCassaPrevidenzialeType
    {
        /// <summary>
        /// TipoCassa, AlCassa, ImportoContributoCassa and AliquotaIVA are always written.
        /// ImponibileCassa, Ritenuta and Natura each depend on their Specified flag.
        /// </summary>
        public TipoCassaType TipoCassa { get; set; }
        public decimal AlCassa { get; set; }
        public decimal ImportoContributoCassa { get; set; }
        public decimal ImponibileCassa { get; set; }
        [XmlIgnore]
        public bool ImponibileCassaSpecified { get; set; }
        public decimal AliquotaIVA { get; set; }
        /// <summary>
        /// RitenutaType has a single member, SI, so whether this element appears is decided by
        /// RitenutaSpecified alone.
        /// </summary>
        public RitenutaType Ritenuta { get; set; }
        [XmlIgnore]
        public bool RitenutaSpecified { get; set; }
        public NaturaType Natura { get; set; }
        [XmlIgnore]
        public bool NaturaSpecified { get; set; }
        [XmlElement(DataType = "normalizedString")]
        public string RiferimentoAmministrazione { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class ScontoMaggiorazioneType
    {
        /// <summary>
        /// Tipo is always written, SC when unset. Percentuale and Importo are independent optional
        /// elements, each written only when its own flag is true.
        /// </summary>
        public TipoScontoMaggiorazioneType Tipo { get; set; }
        public decimal Percentuale { get; set; }
        [XmlIgnore]
        public bool PercentualeSpecified { get; set; }
        public decimal Importo { get; set; }
        [XmlIgnore]
        public bool ImportoSpecified { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class DatiSALType
    {
        /// <summary>
        /// DataType integer is applied to a string. The text is carried as-is, with no conversion
        /// to a .NET integer type, so its size is not bound by int or long.
        /// </summary>
        [XmlElement(DataType = "integer")]
        public string RiferimentoFase { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class DatiDocumentiCorrelatiType
    {
        /// <summary>
        /// Each string is one RiferimentoNumeroLinea element holding integer text, repeated without
        /// a wrapper.
        /// </summary>
        [XmlElement("RiferimentoNumeroLinea", DataType = "integer")]
        public string[] RiferimentoNumeroLinea { get; set; }
        [XmlElement(DataType = "normalizedString")]
        public string IdDocumento { get; set; }
        /// <summary>
        /// Data is optional here. It is written only when DataSpecified is true, as yyyy-MM-dd.
        /// </summary>
        [XmlElement(DataType = "date")]
        public System.DateTime Data { get; set; }
        [XmlIgnore]
        public bool DataSpecified { get; set; }
        [XmlElement(DataType = "normalizedString")]
        public string NumItem { get; set; }
        [XmlElement(DataType = "normalizedString")]
        public string CodiceCommessaConvenzione { get; set; }
        [XmlElement(DataType = "normalizedString")]
        public string CodiceCUP { get; set; }
        [XmlElement(DataType = "normalizedString")]
        public string CodiceCIG { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class DatiDDTType
    {
        [XmlElement(DataType = "normalizedString")]
        public string NumeroDDT { get; set; }
        /// <summary>
        /// DataDDT has no flag and is always written, 0001-01-01 when unset.
        /// </summary>
        [XmlElement(DataType = "date")]
        public System.DateTime DataDDT { get; set; }
        [XmlElement("RiferimentoNumeroLinea", DataType = "integer")]
        public string[] RiferimentoNumeroLinea { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class DatiTrasportoType
    {
        public DatiAnagraficiVettoreType DatiAnagraficiVettore { get; set; }
        [XmlElement(DataType = "normalizedString")]
        public string MezzoTrasporto { get; set; }
        [XmlElement(DataType = "normalizedString")]
        public string CausaleTrasporto { get; set; }
        /// <summary>
        /// NumeroColli is integer text held in a string; null omits it.
        /// </summary>
        [XmlElement(DataType = "integer")]
        public string NumeroColli { get; set; }
        [XmlElement(DataType = "normalizedString")]
        public string Descrizione { get; set; }
        [XmlElement(DataType = "normalizedString")]
        public string UnitaMisuraPeso { get; set; }
        public decimal PesoLordo { get; set; }
        [XmlIgnore]
        public bool PesoLordoSpecified { get; set; }
        public decimal PesoNetto { get; set; }
        [XmlIgnore]
        public bool PesoNettoSpecified { get; set; }
        /// <summary>
        /// DataOraRitiro and DataOraConsegna below have no DataType, so they are written as full
        /// xs:dateTime values. DataInizioTrasporto is date-only.
        /// </summary>
        public System.DateTime DataOraRitiro { get; set; }
        [XmlIgnore]
        public bool DataOraRitiroSpecified { get; set; }
        [XmlElement(DataType = "date")]
        public System.DateTime DataInizioTrasporto { get; set; }
        [XmlIgnore]
        public bool DataInizioTrasportoSpecified { get; set; }
        public string TipoResa { get; set; }
        public IndirizzoType IndirizzoResa { get; set; }
        public System.DateTime DataOraConsegna { get; set; }
        [XmlIgnore]
        public bool DataOraConsegnaSpecified { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class IndirizzoType
    {
        [XmlElement(DataType = "normalizedString")]
        public string Indirizzo { get; set; }
        [XmlElement(DataType = "normalizedString")]
        public string NumeroCivico { get; set; }
        /// <summary>
        /// CAP is a string, so leading zeros in the postal code survive serialization unchanged.
        /// </summary>
        public string CAP { get; set; }
        [XmlElement(DataType = "normalizedString")]
        public string Comune { get; set; }
        public string Provincia { get; set; }
        public string Nazione { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class FatturaPrincipaleType
    {
        [XmlElement(DataType = "normalizedString")]
        public string NumeroFatturaPrincipale { get; set; }
        [XmlElement(DataType = "date")]
        public System.DateTime DataFatturaPrincipale { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class CedentePrestatoreType
    {
        /// <summary>
        /// Sede and StabileOrganizzazione share IndirizzoType but are written under their own
        /// element names.
        /// </summary>
        public DatiAnagraficiCedenteType DatiAnagrafici { get; set; }
        public IndirizzoType Sede { get; set; }
        public IndirizzoType StabileOrganizzazione { get; set; }
        public IscrizioneREAType IscrizioneREA { get; set; }
        public ContattiType Contatti { get; set; }
        [XmlElement(DataType = "normalizedString")]
        public string RiferimentoAmministrazione { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class DatiAnagraficiCedenteType
    {
        public IdFiscaleType IdFiscaleIVA { get; set; }
        public string CodiceFiscale { get; set; }
        /// <summary>
        /// AnagraficaType is shared by the cedente, vettore, rappresentante, cessionario and terzo
        /// intermediario party data.
        /// </summary>
        public AnagraficaType Anagrafica { get; set; }
        [XmlElement(DataType = "normalizedString")]
        public string AlboProfessionale { get; set; }
        public string ProvinciaAlbo { get; set; }
        [XmlElement(DataType = "normalizedString")]
        public string NumeroIscrizioneAlbo { get; set; }
        /// <summary>
        /// DataIscrizioneAlbo is written as yyyy-MM-dd only while DataIscrizioneAlboSpecified is
        /// true.
        /// </summary>
        [XmlElement(DataType = "date")]
        public System.DateTime DataIscrizioneAlbo { get; set; }
        [XmlIgnore]
        public bool DataIscrizioneAlboSpecified { get; set; }
        /// <summary>
        /// RegimeFiscale has no flag and is always written, RF01 when unset.
        /// </summary>
        public RegimeFiscaleType RegimeFiscale { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class AnagraficaType
    {
        /// <summary>
        /// The XmlChoiceIdentifier pairs Items[i] with ItemsElementName[i], and that enum value
        /// picks the element name. For example, Items {"A","B"} with ItemsElementName {Cognome,
        /// Nome} writes Cognome then Nome. Both arrays must be the same length and in matching
        /// order.
        /// </summary>
        [XmlElement("Cognome", typeof(string))]
        [XmlElement("Denominazione", typeof(string))]
        [XmlElement("Nome", typeof(string))]
        [XmlChoiceIdentifier("ItemsElementName")]
        public string[] Items { get; set; }
        /// <summary>
        /// XmlIgnore keeps this array out of the XML itself. It exists only to tell the serializer
        /// which element name each Items entry uses, and it is filled in again when reading.
        /// </summary>
        [XmlElement("ItemsElementName")]
        [XmlIgnore]
        public ItemsChoiceType[] ItemsElementName { get; set; }
        [XmlElement(DataType = "normalizedString")]
        public string Titolo { get; set; }
        public string CodEORI { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class DatiAnagraficiVettoreType
    {
        public IdFiscaleType IdFiscaleIVA { get; set; }
        public string CodiceFiscale { get; set; }
        public AnagraficaType Anagrafica { get; set; }
        [XmlElement(DataType = "normalizedString")]
        public string NumeroLicenzaGuida { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class IscrizioneREAType
    {
        public string Ufficio { get; set; }
        [XmlElement(DataType = "normalizedString")]
        public string NumeroREA { get; set; }
        /// <summary>
        /// The XML element is CapitaleSociale while the property is CapitalprineVane. The companion
        /// flag is matched by property name, so renaming one requires renaming the other or the
        /// value is always written.
        /// </summary>
        [XmlElement("CapitaleSociale")]
        public decimal CapitalprineVane { get; set; }
        [XmlIgnore]
        public bool CapitalprineVaneSpecified { get; set; }
        /// <summary>
        /// SocioUnico is optional through SocioUnicoSpecified. StatoLiquidazione has no flag and is
        /// always written, LS when unset.
        /// </summary>
        public SocioUnicoType SocioUnico { get; set; }
        [XmlIgnore]
        public bool SocioUnicoSpecified { get; set; }
        public StatoLiquidazioneType StatoLiquidazione { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class ContattiType
    {
        [XmlElement(DataType = "normalizedString")]
        public string Telefono { get; set; }
        [XmlElement(DataType = "normalizedString")]
        public string Fax { get; set; }
        public string Email { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class RappresentanteFiscaleType
    {
        public DatiAnagraficiRappresentanteType DatiAnagrafici { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class DatiAnagraficiRappresentanteType
    {
        public IdFiscaleType IdFiscaleIVA { get; set; }
        public string CodiceFiscale { get; set; }
        public AnagraficaType Anagrafica { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class CessionarioCommittenteType
    {
        public DatiAnagraficiCessionarioType DatiAnagrafici { get; set; }
        public IndirizzoType Sede { get; set; }
        public IndirizzoType StabileOrganizzazione { get; set; }
        /// <summary>
        /// RappresentanteFiscaleCessionarioType is a separate, flatter type from
        /// RappresentanteFiscaleType: it holds IdFiscaleIVA and the name choice directly, with no
        /// DatiAnagrafici level.
        /// </summary>
        public RappresentanteFiscaleCessionarioType RappresentanteFiscale { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class RappresentanteFiscaleCessionarioType
    {
        public IdFiscaleType IdFiscaleIVA { get; set; }
        /// <summary>
        /// This is the same name choice as AnagraficaType, but keyed by ItemsChoiceType1. The two
        /// enums are distinct types and cannot be assigned to each other.
        /// </summary>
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
    public partial class DatiAnagraficiCessionarioType
    {
        public IdFiscaleType IdFiscaleIVA { get; set; }
        public string CodiceFiscale { get; set; }
        public AnagraficaType Anagrafica { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class DatiBeniServiziType
    {
        /// <summary>
        /// Both arrays are written as repeated elements, all DettaglioLinee first and then all
        /// DatiRiepilogo, following member order.
        /// </summary>
        [XmlElement("DettaglioLinee")]
        public DettaglioLineeType[] DettaglioLinee { get; set; }
        [XmlElement("DatiRiepilogo")]
        public DatiRiepilogoType[] DatiRiepilogo { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class DatiVeicoliType
    {
        /// <summary>
        /// Data is always written as yyyy-MM-dd; TotalePercorso is omitted when null.
        /// </summary>
        [XmlElement(DataType = "date")]
        public System.DateTime Data { get; set; }
        [XmlElement(DataType = "normalizedString")]
        public string TotalePercorso { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class DatiPagamentoType
    {
        /// <summary>
        /// CondizioniPagamento has no flag and is always written, TP01 when unset.
        /// </summary>
        public CondizioniPagamentoType CondizioniPagamento { get; set; }
        [XmlElement("DettaglioPagamento")]
        public DettaglioPagamentoType[] DettaglioPagamento { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class DettaglioPagamentoType
    {
        [XmlElement(DataType = "normalizedString")]
        public string Beneficiario { get; set; }
        /// <summary>
        /// ModalitaPagamento is always written, MP01 when unset.
        /// </summary>
        public ModalitaPagamentoType ModalitaPagamento { get; set; }
        [XmlElement(DataType = "date")]
        public System.DateTime DataRiferimentoTerminiPagamento { get; set; }
        [XmlIgnore]
        public bool DataRiferimentoTerminiPagamentoSpecified { get; set; }
        /// <summary>
        /// GiorniTerminiPagamento is integer text in a string, omitted when null.
        /// </summary>
        [XmlElement(DataType = "integer")]
        public string GiorniTerminiPagamento { get; set; }
        [XmlElement(DataType = "date")]
        public System.DateTime DataScadenzaPagamento { get; set; }
        [XmlIgnore]
        public bool DataScadenzaPagamentoSpecified { get; set; }
        /// <summary>
        /// ImportoPagamento has no flag, so 0 is written when it is left unset.
        /// </summary>
        public decimal ImportoPagamento { get; set; }
        [XmlElement(DataType = "normalizedString")]
        public string CodUfficioPostale { get; set; }
        [XmlElement(DataType = "normalizedString")]
        public string CognomeQuietanzante { get; set; }
        [XmlElement(DataType = "normalizedString")]
        public string NomeQuietanzante { get; set; }
        public string CFQuietanzante { get; set; }
        [XmlElement(DataType = "normalizedString")]
        public string TitoloQuietanzante { get; set; }
        [XmlElement(DataType = "normalizedString")]
        public string IstitutoFinanziario { get; set; }
        /// <summary>
        /// The bank identifiers are plain strings, each written only when non-null.
        /// </summary>
        public string IBAN { get; set; }
        public string ABI { get; set; }
        public string CAB { get; set; }
        public string BIC { get; set; }
        public decimal ScontoPagamentoAnticipato { get; set; }
        [XmlIgnore]
        public bool ScontoPagamentoAnticipatoSpecified { get; set; }
        [XmlElement(DataType = "date")]
        public System.DateTime DataLimitePagamentoAnticipato { get; set; }
        [XmlIgnore]
        public bool DataLimitePagamentoAnticipatoSpecified { get; set; }
        public decimal PenalitaPagamentiRitardati { get; set; }
        [XmlIgnore]
        public bool PenalitaPagamentiRitardatiSpecified { get; set; }
        [XmlElement(DataType = "date")]
        public System.DateTime DataDecorrenzaPenale { get; set; }
        [XmlIgnore]
        public bool DataDecorrenzaPenaleSpecified { get; set; }
        [XmlElement(DataType = "normalizedString")]
        public string CodicePagamento { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class TerzoIntermediarioSoggettoEmittenteType
    {
        public DatiAnagraficiTerzoIntermediarioType DatiAnagrafici { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class DatiAnagraficiTerzoIntermediarioType
    {
        public IdFiscaleType IdFiscaleIVA { get; set; }
        public string CodiceFiscale { get; set; }
        public AnagraficaType Anagrafica { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class AllegatiType
    {
        [XmlElement(DataType = "normalizedString")]
        public string NomeAttachment { get; set; }
        [XmlElement(DataType = "normalizedString")]
        public string AlgoritmoCompressione { get; set; }
        [XmlElement(DataType = "normalizedString")]
        public string FormatoAttachment { get; set; }
        [XmlElement(DataType = "normalizedString")]
        public string DescrizioneAttachment { get; set; }
        /// <summary>
        /// DataType base64Binary writes the bytes as base64 text and decodes them back on read. The
        /// whole attachment is held in this array in memory.
        /// </summary>
        [XmlElement(DataType = "base64Binary")]
        public byte[] Attachment { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class DettaglioLineeType
    {
        /// <summary>
        /// NumeroLinea is a string carrying integer text, not a numeric type.
        /// </summary>
        [XmlElement(DataType = "integer")]
        public string NumeroLinea { get; set; }
        /// <summary>
        /// TipoCessionePrestazione is written only while TipoCessionePrestazioneSpecified is true.
        /// </summary>
        public TipoCessionePrestazioneType TipoCessionePrestazione { get; set; }
        [XmlIgnore]
        public bool TipoCessionePrestazioneSpecified { get; set; }
        [XmlElement("CodiceArticolo")]
        public CodiceArticoloType[] CodiceArticolo { get; set; }
        [XmlElement(DataType = "normalizedString")]
        public string Descrizione { get; set; }
        /// <summary>
        /// Quantita is written only when QuantitaSpecified is true. UnitaMisura is omitted when
        /// null.
        /// </summary>
        public decimal Quantita { get; set; }
        [XmlIgnore]
        public bool QuantitaSpecified { get; set; }
        [XmlElement(DataType = "normalizedString")]
        public string UnitaMisura { get; set; }
        [XmlElement(DataType = "date")]
        public System.DateTime DataInizioPeriodo { get; set; }
        [XmlIgnore]
        public bool DataInizioPeriodoSpecified { get; set; }
        [XmlElement(DataType = "date")]
        public System.DateTime DataFinePeriodo { get; set; }
        [XmlIgnore]
        public bool DataFinePeriodoSpecified { get; set; }
        /// <summary>
        /// PrezzoUnitario, PrezzoTotale and AliquotaIVA are always written; unset values appear as
        /// 0.
        /// </summary>
        public decimal PrezzoUnitario { get; set; }
        [XmlElement("ScontoMaggiorazione")]
        public ScontoMaggiorazioneType[] ScontoMaggiorazione { get; set; }
        public decimal PrezzoTotale { get; set; }
        public decimal AliquotaIVA { get; set; }
        public RitenutaType Ritenuta { get; set; }
        [XmlIgnore]
        public bool RitenutaSpecified { get; set; }
        /// <summary>
        /// Natura is written only with NaturaSpecified, using the XmlEnum texts for dotted codes
        /// such as N2.1.
        /// </summary>
        public NaturaType Natura { get; set; }
        [XmlIgnore]
        public bool NaturaSpecified { get; set; }
        [XmlElement(DataType = "normalizedString")]
        public string RiferimentoAmministrazione { get; set; }
        /// <summary>
        /// Each entry becomes one AltriDatiGestionali element for this line.
        /// </summary>
        [XmlElement("AltriDatiGestionali")]
        public AltriDatiGestionaliType[] AltriDatiGestionali { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class CodiceArticoloType
    {
        [XmlElement(DataType = "normalizedString")]
        public string CodiceTipo { get; set; }
        [XmlElement(DataType = "normalizedString")]
        public string CodiceValore { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class AltriDatiGestionaliType
    {
        [XmlElement(DataType = "normalizedString")]
        public string TipoDato { get; set; }
        [XmlElement(DataType = "normalizedString")]
        public string RiferimentoTesto { get; set; }
        /// <summary>
        /// RiferimentoNumero and RiferimentoData are optional, each gated by its own Specified
        /// flag.
        /// </summary>
        public decimal RiferimentoNumero { get; set; }
        [XmlIgnore]
        public bool RiferimentoNumeroSpecified { get; set; }
        [XmlElement(DataType = "date")]
        public System.DateTime RiferimentoData { get; set; }
        [XmlIgnore]
        public bool RiferimentoDataSpecified { get; set; }
    }

    [XmlType(Namespace = "")]
    public partial class DatiRiepilogoType
    {
        /// <summary>
        /// AliquotaIVA, ImponibileImporto and Imposta have no flags and are always written for each
        /// summary entry.
        /// </summary>
        public decimal AliquotaIVA { get; set; }
        public NaturaType Natura { get; set; }
        [XmlIgnore]
        public bool NaturaSpecified { get; set; }
        public decimal SpeseAccessorie { get; set; }
        [XmlIgnore]
        public bool SpeseAccessorieSpecified { get; set; }
        public decimal Arrotondamento { get; set; }
        [XmlIgnore]
        public bool ArrotondamentoSpecified { get; set; }
        public decimal ImponibileImporto { get; set; }
        public decimal Imposta { get; set; }
        /// <summary>
        /// EsigibilitaIVA is written only when EsigibilitaIVASpecified is true.
        /// </summary>
        public EsigibilitaIVAType EsigibilitaIVA { get; set; }
        [XmlIgnore]
        public bool EsigibilitaIVASpecified { get; set; }
        [XmlElement(DataType = "normalizedString")]
        public string RiferimentoNormativo { get; set; }
    }

    /// <summary>
    /// This single-member enum marks presence only; Art73Specified decides whether the element
    /// exists.
    /// </summary>
    public enum Art73Type
    {
        SI,
    }

    public enum BolloVirtualeType
    {
        SI,
    }

    /// <summary>
    /// Member names are written verbatim as XML text, so renaming a member changes the code that is
    /// written and read. Text that matches no member makes deserialization throw
    /// InvalidOperationException.
    /// </summary>
    public enum CausalePagamentoType
    {
        A,
        B,
        C,
        D,
        E,
        G,
        H,
        I,
        L,
        M,
        N,
        O,
        P,
        Q,
        R,
        S,
        T,
        U,
        V,
        W,
        X,
        Y,
        L1,
        M1,
        O1,
        V1,
        M2,
        V2,
        ZO,
    }

    public enum CondizioniPagamentoType
    {
        TP01,
        TP02,
        TP03,
    }

    public enum EsigibilitaIVAType
    {
        D,
        I,
        S,
    }

    /// <summary>
    /// The two members supply both the versione attribute and the FormatoTrasmissione element.
    /// FPA12 is the default because it is listed first.
    /// </summary>
    public enum FormatoTrasmissioneType
    {
        FPA12,
        FPR12,
    }

    /// <summary>
    /// These member names must match the element names given in AnagraficaType.Items' XmlElement
    /// attributes, because the serializer maps by name.
    /// </summary>
    public enum ItemsChoiceType
    {
        Cognome,
        Denominazione,
        Nome,
    }

    /// <summary>
    /// This enum duplicates ItemsChoiceType but is bound only to
    /// RappresentanteFiscaleCessionarioType.Items.
    /// </summary>
    public enum ItemsChoiceType1
    {
        Cognome,
        Denominazione,
        Nome,
    }

    public enum ModalitaPagamentoType
    {
        MP01,
        MP02,
        MP03,
        MP04,
        MP05,
        MP06,
        MP07,
        MP08,
        MP09,
        MP10,
        MP11,
        MP12,
        MP13,
        MP14,
        MP15,
        MP16,
        MP17,
        MP18,
        MP19,
        MP20,
        MP21,
        MP22,
        MP23,
    }

    /// <summary>
    /// Dotted codes cannot be C# identifiers, so XmlEnum maps them. For example, N21 is written as
    /// "N2.1", and reading "N2.1" yields N21. Undotted members such as N1 are written by their own
    /// name.
    /// </summary>
    public enum NaturaType
    {
        N1,
        N2,
        [XmlEnum("N2.1")]
        N21,
        [XmlEnum("N2.2")]
        N22,
        N3,
        [XmlEnum("N3.1")]
        N31,
        [XmlEnum("N3.2")]
        N32,
        [XmlEnum("N3.3")]
        N33,
        [XmlEnum("N3.4")]
        N34,
        [XmlEnum("N3.5")]
        N35,
        [XmlEnum("N3.6")]
        N36,
        N4,
        N5,
        N6,
        [XmlEnum("N6.1")]
        N61,
        [XmlEnum("N6.2")]
        N62,
        [XmlEnum("N6.3")]
        N63,
        [XmlEnum("N6.4")]
        N64,
        [XmlEnum("N6.5")]
        N65,
        [XmlEnum("N6.6")]
        N66,
        [XmlEnum("N6.7")]
        N67,
        [XmlEnum("N6.8")]
        N68,
        [XmlEnum("N6.9")]
        N69,
        N7,
    }

    /// <summary>
    /// Only names reach the XML, but numeric values follow declaration order. RF19 is listed before
    /// RF18, so (int)RF18 is 17 and (int)RF19 is 16. Any code that casts or stores these as
    /// integers depends on this order.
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
        RF19,
        RF18,
        RF20,
    }

    public enum RitenutaType
    {
        SI,
    }

    /// <summary>
    /// SocioUnico takes SU or SM and is written only when SocioUnicoSpecified is true.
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
    /// The TC01–TC22 names are the exact texts written for TipoCassa.
    /// </summary>
    public enum TipoCassaType
    {
        TC01,
        TC02,
        TC03,
        TC04,
        TC05,
        TC06,
        TC07,
        TC08,
        TC09,
        TC10,
        TC11,
        TC12,
        TC13,
        TC14,
        TC15,
        TC16,
        TC17,
        TC18,
        TC19,
        TC20,
        TC21,
        TC22,
    }

    /// <summary>
    /// SC, PR, AB and AC are the only accepted texts for TipoCessionePrestazione.
    /// </summary>
    public enum TipoCessionePrestazioneType
    {
        SC,
        PR,
        AB,
        AC,
    }

    /// <summary>
    /// Numeric values follow declaration order, not the digits in the code. TD20 is declared before
    /// TD16, so (int)TD20 is 6 and (int)TD16 is 7. XML uses only the names.
    /// </summary>
    public enum TipoDocumentoType
    {
        TD01,
        TD02,
        TD03,
        TD04,
        TD05,
        TD06,
        TD20,
        TD16,
        TD17,
        TD18,
        TD19,
        TD21,
        TD22,
        TD23,
        TD24,
        TD25,
        TD26,
        TD27,
        TD28,
        TD29,
    }

    /// <summary>
    /// RT01 is the default written when a DatiRitenuta entry leaves TipoRitenuta unset.
    /// </summary>
    public enum TipoRitenutaType
    {
        RT01,
        RT02,
        RT03,
        RT04,
        RT05,
        RT06,
    }

    /// <summary>
    /// SC and MG are the two texts written for ScontoMaggiorazioneType.Tipo, with SC as the
    /// default.
    /// </summary>
    public enum TipoScontoMaggiorazioneType
    {
        SC,
        MG,
    }
}
