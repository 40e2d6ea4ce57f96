namespace Aziende.Model.Addons {
/// <remarks/>
[System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
[System.SerializableAttribute()]
[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true)]
[System.Xml.Serialization.XmlRootAttribute(Namespace="", IsNullable=false)]
public class DenunciaIndividuale {
    
private string cFLavoratoreField;

private string cognomeField;

private string nomeField;

private RecapitiLav recapitiLavField;

private string qualifica1Field;

private string qualifica2Field;

private string qualifica3Field;

private string tipoContribuzioneField;

private InquadramentoLavVariaz inquadramentoLavVariazField;

private RegimePost95 regimePost95Field;

private bool regimePost95FieldSpecified;

private string tipoApprendistatoField;

private DenunciaIndividualeCittadinanza cittadinanzaField;

private bool cittadinanzaFieldSpecified;

private decimal unitaOperativaField;

private bool unitaOperativaFieldSpecified;

private decimal unitaProduttivaField;

private bool unitaProduttivaFieldSpecified;

private string codiceComuneField;

private string codiceContrattoField;

private string tipoCodiceContrattoField;

private string qualProfField;

private TipoPaga tipoPagaField;

private bool tipoPagaFieldSpecified;

private string divisoreOrarioContrField;

private string orarioContrattualeField;

private string orarioGiornMedioContrattualeField;

private string tipoApplCongedoParOreField;

private string monteOreGiornEquivalenteField;

private string tipoRetrMalField;

private string percPartTimeField;

private string percPartTimeMeseField;

private int numMensilitaField;

private bool numMensilitaFieldSpecified;

private Assunzione assunzioneField;

private Cessazione cessazioneField;

private DatiRetributivi[] datiRetributiviField;

private ANF aNFField;

private string tFRField;

private GestioneTFR gestioneTFRField;

private Appalto[] gestioneAppaltiField;

private CIGPregressa[] cIGPregressaField;

private MesePrecedente[] mesePrecedenteField;

private DenunciaIndividualeElimina eliminaField;

private bool eliminaFieldSpecified;

private string tipoRegolarizzField;

private string codEnteRedattoreField;

private string identAttoField;

private System.DateTime dataAttoField;

private bool dataAttoFieldSpecified;

private string identInvioAttoINPSField;

/// <remarks/>
public string CFLavoratore {
    get {
        return this.cFLavoratoreField;
    }
    set {
        this.cFLavoratoreField = value;
    }
}

/// <remarks/>
public string Cognome {
    get {
        return this.cognomeField;
    }
    set {
        this.cognomeField = value;
    }
}

/// <remarks/>
public string Nome {
    get {
        return this.nomeField;
    }
    set {
        this.nomeField = value;
    }
}

/// <remarks/>
public RecapitiLav RecapitiLav {
    get {
        return this.recapitiLavField;
    }
    set {
        this.recapitiLavField = value;
    }
}

/// <remarks/>
public string Qualifica1 {
    get {
        return this.qualifica1Field;
    }
    set {
        this.qualifica1Field = value;
    }
}

/// <remarks/>
public string Qualifica2 {
    get {
        return this.qualifica2Field;
    }
    set {
        this.qualifica2Field = value;
    }
}

/// <remarks/>
public string Qualifica3 {
    get {
        return this.qualifica3Field;
    }
    set {
        this.qualifica3Field = value;
    }
}

/// <remarks/>
public string TipoContribuzione {
    get {
        return this.tipoContribuzioneField;
    }
    set {
        this.tipoContribuzioneField = value;
    }
}

/// <remarks/>
public InquadramentoLavVariaz InquadramentoLavVariaz {
    get {
        return this.inquadramentoLavVariazField;
    }
    set {
        this.inquadramentoLavVariazField = value;
    }
}

/// <remarks/>
public RegimePost95 RegimePost95 {
    get {
        return this.regimePost95Field;
    }
    set {
        this.regimePost95Field = value;
    }
}

/// <remarks/>
[System.Xml.Serialization.XmlIgnoreAttribute()]
public bool RegimePost95Specified {
    get {
        return this.regimePost95FieldSpecified;
    }
    set {
        this.regimePost95FieldSpecified = value;
    }
}

/// <remarks/>
public string TipoApprendistato {
    get {
        return this.tipoApprendistatoField;
    }
    set {
        this.tipoApprendistatoField = value;
    }
}

/// <remarks/>
[System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
public DenunciaIndividualeCittadinanza Cittadinanza {
    get {
        return this.cittadinanzaField;
    }
    set {
        this.cittadinanzaField = value;
    }
}

/// <remarks/>
[System.Xml.Serialization.XmlIgnoreAttribute()]
public bool CittadinanzaSpecified {
    get {
        return this.cittadinanzaFieldSpecified;
    }
    set {
        this.cittadinanzaFieldSpecified = value;
    }
}

/// <remarks/>
public decimal UnitaOperativa {
    get {
        return this.unitaOperativaField;
    }
    set {
        this.unitaOperativaField = value;
    }
}

/// <remarks/>
[System.Xml.Serialization.XmlIgnoreAttribute()]
public bool UnitaOperativaSpecified {
    get {
        return this.unitaOperativaFieldSpecified;
    }
    set {
        this.unitaOperativaFieldSpecified = value;
    }
}

/// <remarks/>
public decimal UnitaProduttiva {
    get {
        return this.unitaProduttivaField;
    }
    set {
        this.unitaProduttivaField = value;
    }
}

/// <remarks/>
[System.Xml.Serialization.XmlIgnoreAttribute()]
public bool UnitaProduttivaSpecified {
    get {
        return this.unitaProduttivaFieldSpecified;
    }
    set {
        this.unitaProduttivaFieldSpecified = value;
    }
}

/// <remarks/>
public string CodiceComune {
    get {
        return this.codiceComuneField;
    }
    set {
        this.codiceComuneField = value;
    }
}

/// <remarks/>
public string CodiceContratto {
    get {
        return this.codiceContrattoField;
    }
    set {
        this.codiceContrattoField = value;
    }
}

/// <remarks/>
[System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
public string TipoCodiceContratto {
    get {
        return this.tipoCodiceContrattoField;
    }
    set {
        this.tipoCodiceContrattoField = value;
    }
}

/// <remarks/>
public string QualProf {
    get {
        return this.qualProfField;
    }
    set {
        this.qualProfField = value;
    }
}

/// <remarks/>
public TipoPaga TipoPaga {
    get {
        return this.tipoPagaField;
    }
    set {
        this.tipoPagaField = value;
    }
}

/// <remarks/>
[System.Xml.Serialization.XmlIgnoreAttribute()]
public bool TipoPagaSpecified {
    get {
        return this.tipoPagaFieldSpecified;
    }
    set {
        this.tipoPagaFieldSpecified = value;
    }
}

/// <remarks/>
[System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
public string DivisoreOrarioContr {
    get {
        return this.divisoreOrarioContrField;
    }
    set {
        this.divisoreOrarioContrField = value;
    }
}

/// <remarks/>
[System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
public string OrarioContrattuale {
    get {
        return this.orarioContrattualeField;
    }
    set {
        this.orarioContrattualeField = value;
    }
}

/// <remarks/>
[System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
public string OrarioGiornMedioContrattuale {
    get {
        return this.orarioGiornMedioContrattualeField;
    }
    set {
        this.orarioGiornMedioContrattualeField = value;
    }
}

/// <remarks/>
public string TipoApplCongedoParOre {
    get {
        return this.tipoApplCongedoParOreField;
    }
    set {
        this.tipoApplCongedoParOreField = value;
    }
}

/// <remarks/>
[System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
public string MonteOreGiornEquivalente {
    get {
        return this.monteOreGiornEquivalenteField;
    }
    set {
        this.monteOreGiornEquivalenteField = value;
    }
}

/// <remarks/>
public string TipoRetrMal {
    get {
        return this.tipoRetrMalField;
    }
    set {
        this.tipoRetrMalField = value;
    }
}

/// <remarks/>
[System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
public string PercPartTime {
    get {
        return this.percPartTimeField;
    }
    set {
        this.percPartTimeField = value;
    }
}

/// <remarks/>
[System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
public string PercPartTimeMese {
    get {
        return this.percPartTimeMeseField;
    }
    set {
        this.percPartTimeMeseField = value;
    }
}

/// <remarks/>
public int NumMensilita {
    get {
        return this.numMensilitaField;
    }
    set {
        this.numMensilitaField = value;
    }
}

/// <remarks/>
[System.Xml.Serialization.XmlIgnoreAttribute()]
public bool NumMensilitaSpecified {
    get {
        return this.numMensilitaFieldSpecified;
    }
    set {
        this.numMensilitaFieldSpecified = value;
    }
}

/// <remarks/>
public Assunzione Assunzione {
    get {
        return this.assunzioneField;
    }
    set {
        this.assunzioneField = value;
    }
}

/// <remarks/>
public Cessazione Cessazione {
    get {
        return this.cessazioneField;
    }
    set {
        this.cessazioneField = value;
    }
}

/// <remarks/>
[System.Xml.Serialization.XmlElementAttribute("DatiRetributivi")]
public DatiRetributivi[] DatiRetributivi {
    get {
        return this.datiRetributiviField;
    }
    set {
        this.datiRetributiviField = value;
    }
}

/// <remarks/>
public ANF ANF {
    get {
        return this.aNFField;
    }
    set {
        this.aNFField = value;
    }
}

/// <remarks/>
[System.Xml.Serialization.XmlElementAttribute(DataType="nonNegativeInteger")]
public string TFR {
    get {
        return this.tFRField;
    }
    set {
        this.tFRField = value;
    }
}

/// <remarks/>
public GestioneTFR GestioneTFR {
    get {
        return this.gestioneTFRField;
    }
    set {
        this.gestioneTFRField = value;
    }
}

/// <remarks/>
[System.Xml.Serialization.XmlArrayItemAttribute("Appalto", IsNullable=false)]
public Appalto[] GestioneAppalti {
    get {
        return this.gestioneAppaltiField;
    }
    set {
        this.gestioneAppaltiField = value;
    }
}

/// <remarks/>
[System.Xml.Serialization.XmlElementAttribute("CIGPregressa")]
public CIGPregressa[] CIGPregressa {
    get {
        return this.cIGPregressaField;
    }
    set {
        this.cIGPregressaField = value;
    }
}

/// <remarks/>
[System.Xml.Serialization.XmlElementAttribute("MesePrecedente")]
public MesePrecedente[] MesePrecedente {
    get {
        return this.mesePrecedenteField;
    }
    set {
        this.mesePrecedenteField = value;
    }
}

/// <remarks/>
[System.Xml.Serialization.XmlAttributeAttribute()]
public DenunciaIndividualeElimina Elimina {
    get {
        return this.eliminaField;
    }
    set {
        this.eliminaField = value;
    }
}

/// <remarks/>
[System.Xml.Serialization.XmlIgnoreAttribute()]
public bool EliminaSpecified {
    get {
        return this.eliminaFieldSpecified;
    }
    set {
        this.eliminaFieldSpecified = value;
    }
}

/// <remarks/>
[System.Xml.Serialization.XmlAttributeAttribute()]
public string TipoRegolarizz {
    get {
        return this.tipoRegolarizzField;
    }
    set {
        this.tipoRegolarizzField = value;
    }
}

/// <remarks/>
[System.Xml.Serialization.XmlAttributeAttribute()]
public string CodEnteRedattore {
    get {
        return this.codEnteRedattoreField;
    }
    set {
        this.codEnteRedattoreField = value;
    }
}

/// <remarks/>
[System.Xml.Serialization.XmlAttributeAttribute()]
public string IdentAtto {
    get {
        return this.identAttoField;
    }
    set {
        this.identAttoField = value;
    }
}

/// <remarks/>
[System.Xml.Serialization.XmlAttributeAttribute(DataType="date")]
public System.DateTime DataAtto {
    get {
        return this.dataAttoField;
    }
    set {
        this.dataAttoField = value;
    }
}

/// <remarks/>
[System.Xml.Serialization.XmlIgnoreAttribute()]
public bool DataAttoSpecified {
    get {
        return this.dataAttoFieldSpecified;
    }
    set {
        this.dataAttoFieldSpecified = value;
    }
}

/// <remarks/>
[System.Xml.Serialization.XmlAttributeAttribute()]
public string IdentInvioAttoINPS {
    get {
        return this.identInvioAttoINPSField;
    }
    set {
        this.identInvioAttoINPSField = value;
    }
}
}
}
