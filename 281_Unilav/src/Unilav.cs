using System.Xml.Serialization;

[System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")]
[System.SerializableAttribute()]
[System.Xml.Serialization.XmlRootAttribute("UniLav", Namespace="http://servizi.lavoro.gov.it/unilav", IsNullable=false)]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.Xml.Serialization.XmlTypeAttribute(Namespace="http://servizi.lavoro.gov.it/unilav")]
public class RapportoLavoro {
    
    private RapportoLavoroDatoreLavoro datoreLavoroField;
    
    private DatiLavoratore lavoratoreField;
    
    private DatiLavoratore coobbligatoField;
    
    private object itemField;
    
    private RapportoLavoroTirocinio tirocinioField;
    
    private string tipoComunicazioneField;
    
    private string codiceComunicazioneField;
    
    private string codiceComunicazionePrecField;
    
    private System.DateTime dataInvioField;
    
    private string delegatoField;
    
    private string tipoDelegatoField;
    
    private string emailDelegatoField;
    
    private SiNo assunzioneForzaMaggioreField;
    
    private string descrizioneForzaMaggioreField;
    
    private string versioneField;
    
    private string protocolloField;
    
    public RapportoLavoro() {
        this.versioneField = "CO160201R1";
    }
    
    public RapportoLavoroDatoreLavoro DatoreLavoro {
        get {
            return this.datoreLavoroField;
        }
        set {
            this.datoreLavoroField = value;
        }
    }
    
    public DatiLavoratore Lavoratore {
        get {
            return this.lavoratoreField;
        }
        set {
            this.lavoratoreField = value;
        }
    }
    
    public DatiLavoratore Coobbligato {
        get {
            return this.coobbligatoField;
        }
        set {
            this.coobbligatoField = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("Cessazione", typeof(Cessazione))]
    [System.Xml.Serialization.XmlElementAttribute("InizioRapporto", typeof(RapportoLavoroInizioRapporto))]
    [System.Xml.Serialization.XmlElementAttribute("Proroga", typeof(Proroga))]
    [System.Xml.Serialization.XmlElementAttribute("Trasformazione", typeof(RapportoLavoroTrasformazione))]
    public object Item {
        get {
            return this.itemField;
        }
        set {
            this.itemField = value;
        }
    }
    
    public RapportoLavoroTirocinio Tirocinio {
        get {
            return this.tirocinioField;
        }
        set {
            this.tirocinioField = value;
        }
    }
    
    public string TipoComunicazione {
        get {
            return this.tipoComunicazioneField;
        }
        set {
            this.tipoComunicazioneField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string codiceComunicazione {
        get {
            return this.codiceComunicazioneField;
        }
        set {
            this.codiceComunicazioneField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string codiceComunicazionePrec {
        get {
            return this.codiceComunicazionePrecField;
        }
        set {
            this.codiceComunicazionePrecField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public System.DateTime dataInvio {
        get {
            return this.dataInvioField;
        }
        set {
            this.dataInvioField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string delegato {
        get {
            return this.delegatoField;
        }
        set {
            this.delegatoField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string tipoDelegato {
        get {
            return this.tipoDelegatoField;
        }
        set {
            this.tipoDelegatoField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute("e-mailDelegato")]
    public string emailDelegato {
        get {
            return this.emailDelegatoField;
        }
        set {
            this.emailDelegatoField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public SiNo assunzioneForzaMaggiore {
        get {
            return this.assunzioneForzaMaggioreField;
        }
        set {
            this.assunzioneForzaMaggioreField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string descrizioneForzaMaggiore {
        get {
            return this.descrizioneForzaMaggioreField;
        }
        set {
            this.descrizioneForzaMaggioreField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string versione {
        get {
            return this.versioneField;
        }
        set {
            this.versioneField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string protocollo {
        get {
            return this.protocolloField;
        }
        set {
            this.protocolloField = value;
        }
    }
}

[System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")]
[System.SerializableAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.Xml.Serialization.XmlTypeAttribute(Namespace="http://servizi.lavoro.gov.it/unilav")]
public class DatoreSedi {
    
    private DatoreAnagraficaCompleta datoreAnagraficaCompletaField;
    
    private DatoreDatiExtraCE datoreDatiExtraCEField;
    
    private IndirizzoConRecapitiItaliano sedeLegaleField;
    
    private IndirizzoConRecapitiItaliano sedeLavoroField;
    
    private string codiceFiscaleField;
    
    private string denominazioneField;
    
    public DatoreAnagraficaCompleta DatoreAnagraficaCompleta {
        get {
            return this.datoreAnagraficaCompletaField;
        }
        set {
            this.datoreAnagraficaCompletaField = value;
        }
    }
    
    public DatoreDatiExtraCE DatoreDatiExtraCE {
        get {
            return this.datoreDatiExtraCEField;
        }
        set {
            this.datoreDatiExtraCEField = value;
        }
    }
    
    public IndirizzoConRecapitiItaliano SedeLegale {
        get {
            return this.sedeLegaleField;
        }
        set {
            this.sedeLegaleField = value;
        }
    }
    
    public IndirizzoConRecapitiItaliano SedeLavoro {
        get {
            return this.sedeLavoroField;
        }
        set {
            this.sedeLavoroField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string codiceFiscale {
        get {
            return this.codiceFiscaleField;
        }
        set {
            this.codiceFiscaleField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string denominazione {
        get {
            return this.denominazioneField;
        }
        set {
            this.denominazioneField = value;
        }
    }
}

[System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")]
[System.SerializableAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.Xml.Serialization.XmlTypeAttribute(Namespace="http://servizi.lavoro.gov.it/unilav")]
public class DatoreAnagraficaCompleta : DatoreAnagrafica {
    
    private Sesso sessoField;
    
    private DatoreAnagraficaCompletaNascita nascitaField;
    
    private SiNo soggiornanteInItaliaField;
    
    private bool soggiornanteInItaliaFieldSpecified;
    
    public Sesso sesso {
        get {
            return this.sessoField;
        }
        set {
            this.sessoField = value;
        }
    }
    
    public DatoreAnagraficaCompletaNascita nascita {
        get {
            return this.nascitaField;
        }
        set {
            this.nascitaField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public SiNo SoggiornanteInItalia {
        get {
            return this.soggiornanteInItaliaField;
        }
        set {
            this.soggiornanteInItaliaField = value;
        }
    }
    
    [System.Xml.Serialization.XmlIgnoreAttribute()]
    public bool SoggiornanteInItaliaSpecified {
        get {
            return this.soggiornanteInItaliaFieldSpecified;
        }
        set {
            this.soggiornanteInItaliaFieldSpecified = value;
        }
    }
}

[System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")]
[System.SerializableAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.Xml.Serialization.XmlTypeAttribute(Namespace="http://servizi.lavoro.gov.it/unilav")]
public class Tirocinio {
    
    private string tipologiaEntePromotoreField;
    
    private string cFSoggettoPromotoreField;
    
    private string denominazioneField;
    
    private string categoriaTirocinanteField;
    
    private string tipologieTirocinioField;
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string tipologiaEntePromotore {
        get {
            return this.tipologiaEntePromotoreField;
        }
        set {
            this.tipologiaEntePromotoreField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string CFSoggettoPromotore {
        get {
            return this.cFSoggettoPromotoreField;
        }
        set {
            this.cFSoggettoPromotoreField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string Denominazione {
        get {
            return this.denominazioneField;
        }
        set {
            this.denominazioneField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string CategoriaTirocinante {
        get {
            return this.categoriaTirocinanteField;
        }
        set {
            this.categoriaTirocinanteField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string TipologieTirocinio {
        get {
            return this.tipologieTirocinioField;
        }
        set {
            this.tipologieTirocinioField = value;
        }
    }
}

[System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")]
[System.SerializableAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.Xml.Serialization.XmlTypeAttribute(Namespace="http://servizi.lavoro.gov.it/unilav")]
public class Cessazione {
    
    private Contratto contrattoField;
    
    private System.DateTime dataField;
    
    private string codiceCausaField;
    
    public Contratto Contratto {
        get {
            return this.contrattoField;
        }
        set {
            this.contrattoField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute(DataType="date")]
    public System.DateTime data {
        get {
            return this.dataField;
        }
        set {
            this.dataField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string codiceCausa {
        get {
            return this.codiceCausaField;
        }
        set {
            this.codiceCausaField = value;
        }
    }
}

[System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")]
[System.SerializableAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.Xml.Serialization.XmlTypeAttribute(Namespace="http://servizi.lavoro.gov.it/unilav")]
public class Contratto {
    
    private string ccnlField;
    
    private string livelloInquadramentoField;
    
    private TipoOrario tipoOrarioField;
    
    private string qualificaProfessionaleField;
    
    private string retribuzioneCompensoField;
    
    private string patINAILField;
    
    private string[] agevolazioniField;
    
    private SiNo lavInMobilitaField;
    
    private SiNo lavoroStagionaleField;
    
    private SiNo lavoroInAgricolturaField;
    
    private SiNo assunzioneObbligatoriaField;
    
    private string ctgLavoratoreAssunzioneObbligatoriaField;
    
    private System.DateTime dataInizioField;
    
    private System.DateTime dataFineField;
    
    private bool dataFineFieldSpecified;
    
    private System.DateTime dataFinePeriodoFormativoField;
    
    private bool dataFinePeriodoFormativoFieldSpecified;
    
    private string ggLavorativePrevisteField;
    
    private string tipoLavorazioneField;
    
    private string entePrevidenzialeField;
    
    private string codiceEntePrevidenzialeField;
    
    private string tipologiaContrattualeField;
    
    private SiNo socioLavoratoreField;
    
    public string ccnl {
        get {
            return this.ccnlField;
        }
        set {
            this.ccnlField = value;
        }
    }
    
    public string livelloInquadramento {
        get {
            return this.livelloInquadramentoField;
        }
        set {
            this.livelloInquadramentoField = value;
        }
    }
    
    public TipoOrario tipoOrario {
        get {
            return this.tipoOrarioField;
        }
        set {
            this.tipoOrarioField = value;
        }
    }
    
    public string qualificaProfessionale {
        get {
            return this.qualificaProfessionaleField;
        }
        set {
            this.qualificaProfessionaleField = value;
        }
    }
    
    public string RetribuzioneCompenso {
        get {
            return this.retribuzioneCompensoField;
        }
        set {
            this.retribuzioneCompensoField = value;
        }
    }
    
    public string PatINAIL {
        get {
            return this.patINAILField;
        }
        set {
            this.patINAILField = value;
        }
    }
    
    [System.Xml.Serialization.XmlArrayItemAttribute("Agevolazione", IsNullable=false)]
    public string[] Agevolazioni {
        get {
            return this.agevolazioniField;
        }
        set {
            this.agevolazioniField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public SiNo lavInMobilita {
        get {
            return this.lavInMobilitaField;
        }
        set {
            this.lavInMobilitaField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public SiNo lavoroStagionale {
        get {
            return this.lavoroStagionaleField;
        }
        set {
            this.lavoroStagionaleField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public SiNo lavoroInAgricoltura {
        get {
            return this.lavoroInAgricolturaField;
        }
        set {
            this.lavoroInAgricolturaField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public SiNo assunzioneObbligatoria {
        get {
            return this.assunzioneObbligatoriaField;
        }
        set {
            this.assunzioneObbligatoriaField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string ctgLavoratoreAssunzioneObbligatoria {
        get {
            return this.ctgLavoratoreAssunzioneObbligatoriaField;
        }
        set {
            this.ctgLavoratoreAssunzioneObbligatoriaField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute(DataType="date")]
    public System.DateTime dataInizio {
        get {
            return this.dataInizioField;
        }
        set {
            this.dataInizioField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute(DataType="date")]
    public System.DateTime dataFine {
        get {
            return this.dataFineField;
        }
        set {
            this.dataFineField = value;
        }
    }
    
    [System.Xml.Serialization.XmlIgnoreAttribute()]
    public bool dataFineSpecified {
        get {
            return this.dataFineFieldSpecified;
        }
        set {
            this.dataFineFieldSpecified = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute(DataType="date")]
    public System.DateTime dataFinePeriodoFormativo {
        get {
            return this.dataFinePeriodoFormativoField;
        }
        set {
            this.dataFinePeriodoFormativoField = value;
        }
    }
    
    [System.Xml.Serialization.XmlIgnoreAttribute()]
    public bool dataFinePeriodoFormativoSpecified {
        get {
            return this.dataFinePeriodoFormativoFieldSpecified;
        }
        set {
            this.dataFinePeriodoFormativoFieldSpecified = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string ggLavorativePreviste {
        get {
            return this.ggLavorativePrevisteField;
        }
        set {
            this.ggLavorativePrevisteField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string tipoLavorazione {
        get {
            return this.tipoLavorazioneField;
        }
        set {
            this.tipoLavorazioneField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string entePrevidenziale {
        get {
            return this.entePrevidenzialeField;
        }
        set {
            this.entePrevidenzialeField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string codiceEntePrevidenziale {
        get {
            return this.codiceEntePrevidenzialeField;
        }
        set {
            this.codiceEntePrevidenzialeField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string TipologiaContrattuale {
        get {
            return this.tipologiaContrattualeField;
        }
        set {
            this.tipologiaContrattualeField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public SiNo socioLavoratore {
        get {
            return this.socioLavoratoreField;
        }
        set {
            this.socioLavoratoreField = value;
        }
    }
}

[System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")]
[System.SerializableAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.Xml.Serialization.XmlTypeAttribute(Namespace="http://servizi.lavoro.gov.it/unilav")]
public class DatoreSedeDistaccatario {
    
    private IndirizzoConRecapitiItalianoCapFacoltativo sedeField;
    
    private string codiceFiscaleField;
    
    private string denominazioneField;
    
    public IndirizzoConRecapitiItalianoCapFacoltativo Sede {
        get {
            return this.sedeField;
        }
        set {
            this.sedeField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string codiceFiscale {
        get {
            return this.codiceFiscaleField;
        }
        set {
            this.codiceFiscaleField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string denominazione {
        get {
            return this.denominazioneField;
        }
        set {
            this.denominazioneField = value;
        }
    }
}

[System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")]
[System.SerializableAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.Xml.Serialization.XmlTypeAttribute(Namespace="http://servizi.lavoro.gov.it/unilav")]
public class DatiExtraCE {
    
    private ModelloQ modelloQField;
    
    private System.DateTime dataScadenzaPSField;
    
    private string motivoPermessoField;
    
    private string tipoDocumentoField;
    
    private string numeroDocumentoField;
    
    private string questuraField;
    
    public ModelloQ ModelloQ {
        get {
            return this.modelloQField;
        }
        set {
            this.modelloQField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute(DataType="date")]
    public System.DateTime dataScadenzaPS {
        get {
            return this.dataScadenzaPSField;
        }
        set {
            this.dataScadenzaPSField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string motivoPermesso {
        get {
            return this.motivoPermessoField;
        }
        set {
            this.motivoPermessoField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string tipoDocumento {
        get {
            return this.tipoDocumentoField;
        }
        set {
            this.tipoDocumentoField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string numeroDocumento {
        get {
            return this.numeroDocumentoField;
        }
        set {
            this.numeroDocumentoField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string questura {
        get {
            return this.questuraField;
        }
        set {
            this.questuraField = value;
        }
    }
}
