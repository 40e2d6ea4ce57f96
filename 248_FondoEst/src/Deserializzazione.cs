using System.Xml.Serialization;

[System.SerializableAttribute()]
[System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true)]
[System.Xml.Serialization.XmlRootAttribute(Namespace="", IsNullable=false)]
public partial class AnagraficaDipendenti
{
    private tAzienda[] aziendaField;
    
    private string versioneField;
    
    private string produttoreField;

    private string periodoContribuzioneField;

    public AnagraficaDipendenti()
    {
        this.versioneField = "3.0";
    }
    
    [System.Xml.Serialization.XmlElementAttribute("Azienda", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
    public tAzienda[] Azienda
    {
        get
        {
            return this.aziendaField;
        }
        set
        {
            this.aziendaField = value;
        }
    }

    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string Versione
    {
        get
        {
            return this.versioneField;
        }
        set
        {
            this.versioneField = value;
        }
    }

    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string Produttore
    {
        get
        {
            return this.produttoreField;
        }
        set
        {
            this.produttoreField = value;
        }
    }

    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string PeriodoContribuzione
    {
        get
        {
            return this.periodoContribuzioneField;
        }
        set
        {
            this.periodoContribuzioneField = value;
        }
    }
}

[System.SerializableAttribute()]
[System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
public partial class tAzienda {
    
    private tDipendente[] dipendenteField;
    
    private string identificativoField;
    
    private string bancaField;
    
    private string aBIField;
    
    private string cABField;
    
    private string cINField;
    
    private string ccField;
    
    private string iBANField;

    [System.Xml.Serialization.XmlElementAttribute("Dipendente", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
    public tDipendente[] Dipendente {
        get {
            return this.dipendenteField;
        }
        set {
            this.dipendenteField = value;
        }
    }

    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string Identificativo {
        get {
            return this.identificativoField;
        }
        set {
            this.identificativoField = value;
        }
    }

    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string Banca {
        get {
            return this.bancaField;
        }
        set {
            this.bancaField = value;
        }
    }

    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string ABI {
        get {
            return this.aBIField;
        }
        set {
            this.aBIField = value;
        }
    }

    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string CAB {
        get {
            return this.cABField;
        }
        set {
            this.cABField = value;
        }
    }

    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string CIN {
        get {
            return this.cINField;
        }
        set {
            this.cINField = value;
        }
    }

    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string CC {
        get {
            return this.ccField;
        }
        set {
            this.ccField = value;
        }
    }

    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string IBAN {
        get {
            return this.iBANField;
        }
        set {
            this.iBANField = value;
        }
    }
}

[System.SerializableAttribute()]
[System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
public enum tIDContratto {
    
    [System.Xml.Serialization.XmlEnumAttribute("1")]
    Item1,
    
    [System.Xml.Serialization.XmlEnumAttribute("2")]
    Item2,
    
    [System.Xml.Serialization.XmlEnumAttribute("3")]
    Item3,
    
    [System.Xml.Serialization.XmlEnumAttribute("4")]
    Item4,
    
    [System.Xml.Serialization.XmlEnumAttribute("5")]
    Item5,
    
    [System.Xml.Serialization.XmlEnumAttribute("6")]
    Item6,
    
    [System.Xml.Serialization.XmlEnumAttribute("7")]
    Item7,
    
    [System.Xml.Serialization.XmlEnumAttribute("8")]
    Item8,
    
    [System.Xml.Serialization.XmlEnumAttribute("9")]
    Item9,
    
    [System.Xml.Serialization.XmlEnumAttribute("10")]
    Item10,
    
    [System.Xml.Serialization.XmlEnumAttribute("11")]
    Item11,
}

[System.SerializableAttribute()]
[System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
public enum tIDTipologiaLavoro {
    
    [System.Xml.Serialization.XmlEnumAttribute("1")]
    Item1,
    
    [System.Xml.Serialization.XmlEnumAttribute("2")]
    Item2,
    
    [System.Xml.Serialization.XmlEnumAttribute("")]
    Item,
}

[System.SerializableAttribute()]
[System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
public enum tLivello {
    
    [System.Xml.Serialization.XmlEnumAttribute("1")]
    Item1,
    
    [System.Xml.Serialization.XmlEnumAttribute("2")]
    Item2,
    
    [System.Xml.Serialization.XmlEnumAttribute("3")]
    Item3,
    
    [System.Xml.Serialization.XmlEnumAttribute("4")]
    Item4,
    
    [System.Xml.Serialization.XmlEnumAttribute("4S")]
    Item4S,
    
    [System.Xml.Serialization.XmlEnumAttribute("5")]
    Item5,
    
    [System.Xml.Serialization.XmlEnumAttribute("6")]
    Item6,
    
    [System.Xml.Serialization.XmlEnumAttribute("6S")]
    Item6S,
    
    [System.Xml.Serialization.XmlEnumAttribute("7")]
    Item7,
    
    [System.Xml.Serialization.XmlEnumAttribute("1VP")]
    Item1VP,
    
    [System.Xml.Serialization.XmlEnumAttribute("2VP")]
    Item2VP,
    
    A,
    
    A1,
    
    A2,
    
    B1,
    
    B2,
    
    C1,
    
    C2,
    
    A1N,
    
    A2N,
    
    B1N,
    
    B2N,
    
    C1N,
    
    Q1,
    
    Q2,
    
    [System.Xml.Serialization.XmlEnumAttribute("1+2")]
    Item12,
    
    [System.Xml.Serialization.XmlEnumAttribute("1+12")]
    Item112,
    
    [System.Xml.Serialization.XmlEnumAttribute("1S")]
    Item1S,
    
    [System.Xml.Serialization.XmlEnumAttribute("")]
    Item,
}

[System.SerializableAttribute()]
[System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
public enum tFlag {
    
    S,
    
    N,
}

[System.SerializableAttribute()]
[System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
public enum tSosp {
    
    S,
    
    N,
    
    C,
}

[System.SerializableAttribute()]
[System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
public enum tTIPOCONTRATTO {
    
    [System.Xml.Serialization.XmlEnumAttribute("1")]
    Item1,
    
    [System.Xml.Serialization.XmlEnumAttribute("2")]
    Item2,
}

[System.SerializableAttribute()]
[System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
public enum tTipoAssunzione {
    
    [System.Xml.Serialization.XmlEnumAttribute("")]
    Item,
    
    [System.Xml.Serialization.XmlEnumAttribute("1")]
    Item1,
    
    [System.Xml.Serialization.XmlEnumAttribute("1E")]
    Item1E,
    
    [System.Xml.Serialization.XmlEnumAttribute("1M")]
    Item1M,
    
    [System.Xml.Serialization.XmlEnumAttribute("1N")]
    Item1N,
    
    [System.Xml.Serialization.XmlEnumAttribute("1P")]
    Item1P,
    
    [System.Xml.Serialization.XmlEnumAttribute("1R")]
    Item1R,
    
    [System.Xml.Serialization.XmlEnumAttribute("1S")]
    Item1S,
    
    [System.Xml.Serialization.XmlEnumAttribute("2")]
    Item2,
    
    [System.Xml.Serialization.XmlEnumAttribute("2T")]
    Item2T,
    
    [System.Xml.Serialization.XmlEnumAttribute("3")]
    Item3,
    
    [System.Xml.Serialization.XmlEnumAttribute("3D")]
    Item3D,
    
    [System.Xml.Serialization.XmlEnumAttribute("3E")]
    Item3E,
    
    [System.Xml.Serialization.XmlEnumAttribute("3S")]
    Item3S,
    
    [System.Xml.Serialization.XmlEnumAttribute("9")]
    Item9,
}

[System.SerializableAttribute()]
[System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
public enum tTipoCessazione {
    
    [System.Xml.Serialization.XmlEnumAttribute("")]
    Item,
    
    [System.Xml.Serialization.XmlEnumAttribute("1A")]
    Item1A,
    
    [System.Xml.Serialization.XmlEnumAttribute("1B")]
    Item1B,
    
    [System.Xml.Serialization.XmlEnumAttribute("1C")]
    Item1C,
    
    [System.Xml.Serialization.XmlEnumAttribute("1D")]
    Item1D,
    
    [System.Xml.Serialization.XmlEnumAttribute("1E")]
    Item1E,
    
    [System.Xml.Serialization.XmlEnumAttribute("1F")]
    Item1F,
    
    [System.Xml.Serialization.XmlEnumAttribute("1G")]
    Item1G,
    
    [System.Xml.Serialization.XmlEnumAttribute("1H")]
    Item1H,
    
    [System.Xml.Serialization.XmlEnumAttribute("1L")]
    Item1L,
    
    [System.Xml.Serialization.XmlEnumAttribute("1M")]
    Item1M,
    
    [System.Xml.Serialization.XmlEnumAttribute("1N")]
    Item1N,
    
    [System.Xml.Serialization.XmlEnumAttribute("1P")]
    Item1P,
    
    [System.Xml.Serialization.XmlEnumAttribute("1Q")]
    Item1Q,
    
    [System.Xml.Serialization.XmlEnumAttribute("1R")]
    Item1R,
    
    [System.Xml.Serialization.XmlEnumAttribute("1S")]
    Item1S,
    
    [System.Xml.Serialization.XmlEnumAttribute("1T")]
    Item1T,
    
    [System.Xml.Serialization.XmlEnumAttribute("1U")]
    Item1U,
    
    [System.Xml.Serialization.XmlEnumAttribute("1V")]
    Item1V,
    
    [System.Xml.Serialization.XmlEnumAttribute("1Z")]
    Item1Z,
    
    [System.Xml.Serialization.XmlEnumAttribute("2")]
    Item2,
    
    [System.Xml.Serialization.XmlEnumAttribute("2A")]
    Item2A,
    
    [System.Xml.Serialization.XmlEnumAttribute("2E")]
    Item2E,
    
    [System.Xml.Serialization.XmlEnumAttribute("2T")]
    Item2T,
    
    [System.Xml.Serialization.XmlEnumAttribute("3")]
    Item3,
    
    [System.Xml.Serialization.XmlEnumAttribute("3D")]
    Item3D,
    
    [System.Xml.Serialization.XmlEnumAttribute("3E")]
    Item3E,
    
    [System.Xml.Serialization.XmlEnumAttribute("3S")]
    Item3S,
    
    [System.Xml.Serialization.XmlEnumAttribute("4")]
    Item4,
    
    [System.Xml.Serialization.XmlEnumAttribute("5")]
    Item5,
    
    [System.Xml.Serialization.XmlEnumAttribute("9")]
    Item9,
}

[System.SerializableAttribute()]
[System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
public enum tTipoRapporto {
    
    I,
    
    A,
    
    B,
    
    D,
    
    E,
    
    T,
    
    G,
    
    S,
    
    X,
}

[System.SerializableAttribute()]
[System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
public partial class tDipendente
{
    
    private string cognomeField;
    
    private string nomeField;
    
    private string cfField;
    
    private string sessoField;
    
    private string luogoNascitaField;
    
    private string dataNascitaField;
    
    private tIDContratto iDContrattoField;
    
    private tIDTipologiaLavoro iDTipologiaLavoroField;
    
    private tLivello livelloField;
    
    private bool livelloFieldSpecified;
    
    private string dataAssunzioneField;
    
    private string dataFineContrattoField;
    
    private string dataCessazioneField;
    
    private string telefonoField;
    
    private string mailField;
    
    private string indirizzoField;
    
    private string civicoField;
    
    private string cAPField;
    
    private string codiceComuneField;
    
    private string localitaField;
    
    private string prvLavorativaField;
    
    private tFlag contrIntegrativoField;
    
    private bool contrIntegrativoFieldSpecified;
    
    private tSosp sospensioneField;
    
    private bool sospensioneFieldSpecified;
    
    private tTIPOCONTRATTO tipoContrattoField;
    
    private string codiceContrattoField;
    
    private tTipoRapporto tipoRapportoField;
    
    private string codComuneSedeLavorativaField;
    
    private tTipoAssunzione tipoAssunzioneField;
    
    private bool tipoAssunzioneFieldSpecified;
    
    private tTipoCessazione tipoCessazioneField;
    
    private bool tipoCessazioneFieldSpecified;
    
    private string cFprecedenteField;
    
    private string matricolaINPSField;

    private tFondoIntegrativo fondoIntegrativoField;

    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string Cognome
    {
        get
        {
            return this.cognomeField;
        }
        set
        {
            this.cognomeField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string Nome
    {
        get
        {
            return this.nomeField;
        }
        set
        {
            this.nomeField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string CF
    {
        get
        {
            return this.cfField;
        }
        set
        {
            this.cfField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string Sesso
    {
        get
        {
            return this.sessoField;
        }
        set
        {
            this.sessoField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string LuogoNascita
    {
        get
        {
            return this.luogoNascitaField;
        }
        set
        {
            this.luogoNascitaField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string DataNascita
    {
        get
        {
            return this.dataNascitaField;
        }
        set
        {
            this.dataNascitaField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public tIDContratto IDContratto
    {
        get
        {
            return this.iDContrattoField;
        }
        set
        {
            this.iDContrattoField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public tIDTipologiaLavoro IDTipologiaLavoro
    {
        get
        {
            return this.iDTipologiaLavoroField;
        }
        set
        {
            this.iDTipologiaLavoroField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public tLivello Livello
    {
        get
        {
            return this.livelloField;
        }
        set
        {
            this.livelloField = value;
        }
    }
    
    [System.Xml.Serialization.XmlIgnoreAttribute()]
    public bool LivelloSpecified
    {
        get
        {
            return this.livelloFieldSpecified;
        }
        set
        {
            this.livelloFieldSpecified = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string DataAssunzione
    {
        get
        {
            return this.dataAssunzioneField;
        }
        set
        {
            this.dataAssunzioneField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string DataFineContratto
    {
        get
        {
            return this.dataFineContrattoField;
        }
        set
        {
            this.dataFineContrattoField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string DataCessazione
    {
        get {
            return this.dataCessazioneField;
        }
        set {
            this.dataCessazioneField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string Telefono {
        get {
            return this.telefonoField;
        }
        set {
            this.telefonoField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string Mail
    {
        get
        {
            return this.mailField;
        }
        set
        {
            this.mailField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string Indirizzo
    {
        get
        {
            return this.indirizzoField;
        }
        set
        {
            this.indirizzoField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string Civico
    {
        get
        {
            return this.civicoField;
        }
        set
        {
            this.civicoField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string CAP
    {
        get
        {
            return this.cAPField;
        }
        set
        {
            this.cAPField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string CodiceComune
    {
        get
        {
            return this.codiceComuneField;
        }
        set
        {
            this.codiceComuneField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string Localita
    {
        get
        {
            return this.localitaField;
        }
        set
        {
            this.localitaField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string PrvLavorativa
    {
        get
        {
            return this.prvLavorativaField;
        }
        set
        {
            this.prvLavorativaField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public tFlag ContrIntegrativo
    {
        get
        {
            return this.contrIntegrativoField;
        }
        set
        {
            this.contrIntegrativoField = value;
        }
    }
    
    [System.Xml.Serialization.XmlIgnoreAttribute()]
    public bool ContrIntegrativoSpecified
    {
        get
        {
            return this.contrIntegrativoFieldSpecified;
        }
        set
        {
            this.contrIntegrativoFieldSpecified = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public tSosp Sospensione
    {
        get
        {
            return this.sospensioneField;
        }
        set
        {
            this.sospensioneField = value;
        }
    }
    
    [System.Xml.Serialization.XmlIgnoreAttribute()]
    public bool SospensioneSpecified
    {
        get
        {
            return this.sospensioneFieldSpecified;
        }
        set
        {
            this.sospensioneFieldSpecified = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public tTIPOCONTRATTO TipoContratto
    {
        get
        {
            return this.tipoContrattoField;
        }
        set {
            this.tipoContrattoField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string CodiceContratto {
        get {
            return this.codiceContrattoField;
        }
        set {
            this.codiceContrattoField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public tTipoRapporto TipoRapporto {
        get {
            return this.tipoRapportoField;
        }
        set {
            this.tipoRapportoField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string CodComuneSedeLavorativa
    {
        get
        {
            return this.codComuneSedeLavorativaField;
        }
        set
        {
            this.codComuneSedeLavorativaField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public tTipoAssunzione TipoAssunzione {
        get {
            return this.tipoAssunzioneField;
        }
        set {
            this.tipoAssunzioneField = value;
        }
    }
    
    [System.Xml.Serialization.XmlIgnoreAttribute()]
    public bool TipoAssunzioneSpecified {
        get {
            return this.tipoAssunzioneFieldSpecified;
        }
        set {
            this.tipoAssunzioneFieldSpecified = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public tTipoCessazione TipoCessazione {
        get {
            return this.tipoCessazioneField;
        }
        set {
            this.tipoCessazioneField = value;
        }
    }
    
    [System.Xml.Serialization.XmlIgnoreAttribute()]
    public bool TipoCessazioneSpecified {
        get {
            return this.tipoCessazioneFieldSpecified;
        }
        set {
            this.tipoCessazioneFieldSpecified = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string CFprecedente {
        get {
            return this.cFprecedenteField;
        }
        set {
            this.cFprecedenteField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string MatricolaINPS {
        get {
            return this.matricolaINPSField;
        }
        set {
            this.matricolaINPSField = value;
        }
    }

    [System.Xml.Serialization.XmlAttributeAttribute()]
    public tFondoIntegrativo FondoIntegrativo
    {
        get
        {
            return this.fondoIntegrativoField;
        }
        set
        {
            this.fondoIntegrativoField = value;
        }
    }
}

[System.SerializableAttribute()]
[System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
public enum tFondoIntegrativo
{
    NESSUNO,

    SANI,
}
