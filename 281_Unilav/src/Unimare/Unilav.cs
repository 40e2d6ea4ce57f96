namespace Unimare {
    using System.Xml.Serialization;

    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://servizi.lavoro.gov.it/unimare")]
    [System.Xml.Serialization.XmlRootAttribute("UniMare", Namespace="http://servizi.lavoro.gov.it/unimare", IsNullable=false)]
    public partial class RapportoLavoro {
        
        private RapportoLavoroDatoreLavoro datoreLavoroField;
        
        private DatiLavoratore lavoratoreField;
        
        private object itemField;
        
        private RapportoLavoroTirocinio tirocinioField;
        
        private string tipoComunicazioneField;
        
        private System.DateTime dataInvioField;
        
        private string protocolloField;
        
        private string tipoDelegatoField;
        
        private string delegatoField;
        
        private string emailDelegatoField;
        
        private SiNo assunzioneForzaMaggioreField;
        
        private string descrizioneForzaMaggioreField;
        
        private string versioneField;
        
        private string codiceComunicazioneField;
        
        private string codiceComunicazionePrecField;
        
        public RapportoLavoro() {
            this.versioneField = "CO190701R1";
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
        public System.DateTime dataInvio {
            get {
                return this.dataInvioField;
            }
            set {
                this.dataInvioField = value;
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
        
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string tipoDelegato {
            get {
                return this.tipoDelegatoField;
            }
            set {
                this.tipoDelegatoField = value;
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
        
        [System.Xml.Serialization.XmlAttribute()]
        public string versione {
            get {
                return this.versioneField;
            }
            set {
                this.versioneField = value;
            }
        }
        
        [System.Xml.Serialization.XmlAttribute()]
        public string codiceComunicazione {
            get {
                return this.codiceComunicazioneField;
            }
            set {
                this.codiceComunicazioneField = value;
            }
        }
        
        [System.Xml.Serialization.XmlAttribute()]
        public string codiceComunicazionePrec {
            get {
                return this.codiceComunicazionePrecField;
            }
            set {
                this.codiceComunicazionePrecField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://servizi.lavoro.gov.it/unimare")]
    public partial class RapportoLavoroDatoreLavoro : DatoreSedi {
        
        private string settoreField;
        
        private SiNo rapportoATerraComandataField;
        
        public string Settore {
            get {
                return this.settoreField;
            }
            set {
                this.settoreField = value;
            }
        }
        
        public SiNo RapportoATerraComandata {
            get {
                return this.rapportoATerraComandataField;
            }
            set {
                this.rapportoATerraComandataField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://servizi.lavoro.gov.it/unimare")]
    public partial class DatoreSedi {
        
        private DatoreAnagraficaCompleta datoreAnagraficaCompletaField;
        
        private DatoreDatiExtraCE datoreDatiExtraCEField;
        
        private IndirizzoConRecapitiItaliano sedeLegaleField;
        
        private IndirizzoConRecapitiItaliano sedeLavoroField;
        
        private Nave naveField;
        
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
        
        public Nave Nave {
            get {
                return this.naveField;
            }
            set {
                this.naveField = value;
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
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://servizi.lavoro.gov.it/unimare")]
    public partial class DatoreAnagraficaCompleta : DatoreAnagrafica {
        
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
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://servizi.lavoro.gov.it/unimare")]
    public partial class DatoreAnagraficaCompletaNascita {
        
        private string comuneField;
        
        private System.DateTime dataField;
        
        public string comune {
            get {
                return this.comuneField;
            }
            set {
                this.comuneField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(DataType="date")]
        public System.DateTime data {
            get {
                return this.dataField;
            }
            set {
                this.dataField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://servizi.lavoro.gov.it/unimare")]
    public partial class Tirocinio {
        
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
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://servizi.lavoro.gov.it/unimare")]
    public partial class Cessazione {
        
        private Contratto contrattoField;
        
        private System.DateTime dataField;
        
        private string codiceCausaMARField;
        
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
        public string codiceCausaMAR {
            get {
                return this.codiceCausaMARField;
            }
            set {
                this.codiceCausaMARField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://servizi.lavoro.gov.it/unimare")]
    public partial class Contratto {
        
        private System.DateTime dataInizioField;
        
        private System.DateTime dataFineField;
        
        private bool dataFineFieldSpecified;
        
        private System.DateTime dataFinePeriodoFormativoField;
        
        private bool dataFinePeriodoFormativoFieldSpecified;
        
        private SiNo contrattoVerbaleField;
        
        private bool contrattoVerbaleFieldSpecified;
        
        private string luogoStipulaContrattoField;
        
        private string entePrevidenzialeMARField;
        
        private string codiceEntePrevidenzialeField;
        
        private string enteAssicurativoField;
        
        private string pATenteAssicurativoField;
        
        private string tipologiaContrattualeMARField;
        
        private SiNo socioLavoratoreField;
        
        private string qualificaProfessionaleMARField;
        
        private string descrizioneQualificaField;
        
        private string ccnlField;
        
        private string livelloInquadramentoField;
        
        private string retribuzioneCompensoField;
        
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
        public SiNo ContrattoVerbale {
            get {
                return this.contrattoVerbaleField;
            }
            set {
                this.contrattoVerbaleField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool ContrattoVerbaleSpecified {
            get {
                return this.contrattoVerbaleFieldSpecified;
            }
            set {
                this.contrattoVerbaleFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string LuogoStipulaContratto {
            get {
                return this.luogoStipulaContrattoField;
            }
            set {
                this.luogoStipulaContrattoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string entePrevidenzialeMAR {
            get {
                return this.entePrevidenzialeMARField;
            }
            set {
                this.entePrevidenzialeMARField = value;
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
        public string enteAssicurativo {
            get {
                return this.enteAssicurativoField;
            }
            set {
                this.enteAssicurativoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string PATenteAssicurativo {
            get {
                return this.pATenteAssicurativoField;
            }
            set {
                this.pATenteAssicurativoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string TipologiaContrattualeMAR {
            get {
                return this.tipologiaContrattualeMARField;
            }
            set {
                this.tipologiaContrattualeMARField = value;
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
        
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string qualificaProfessionaleMAR {
            get {
                return this.qualificaProfessionaleMARField;
            }
            set {
                this.qualificaProfessionaleMARField = value;
            }
        }
        
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string DescrizioneQualifica {
            get {
                return this.descrizioneQualificaField;
            }
            set {
                this.descrizioneQualificaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string ccnl {
            get {
                return this.ccnlField;
            }
            set {
                this.ccnlField = value;
            }
        }
        
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string livelloInquadramento {
            get {
                return this.livelloInquadramentoField;
            }
            set {
                this.livelloInquadramentoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string RetribuzioneCompenso {
            get {
                return this.retribuzioneCompensoField;
            }
            set {
                this.retribuzioneCompensoField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://servizi.lavoro.gov.it/unimare")]
    public partial class Distacco {
        
        private string codiceFiscaleField;
        
        private string denominazioneField;
        
        private string settoreField;
        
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
        
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string Settore {
            get {
                return this.settoreField;
            }
            set {
                this.settoreField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://servizi.lavoro.gov.it/unimare")]
    public partial class Trasformazione {
        
        private Contratto contrattoField;
        
        private IndirizzoConRecapitiItaliano sedeLavoroPrecField;
        
        private Nave navePrecedenteField;
        
        private Distacco datoreLavoroDistaccoField;
        
        private System.DateTime dataTrasformazioneField;
        
        private string codiceTrasformazioneMARField;
        
        public Contratto Contratto {
            get {
                return this.contrattoField;
            }
            set {
                this.contrattoField = value;
            }
        }
        
        public IndirizzoConRecapitiItaliano SedeLavoroPrec {
            get {
                return this.sedeLavoroPrecField;
            }
            set {
                this.sedeLavoroPrecField = value;
            }
        }
        
        public Nave NavePrecedente {
            get {
                return this.navePrecedenteField;
            }
            set {
                this.navePrecedenteField = value;
            }
        }
        
        public Distacco DatoreLavoroDistacco {
            get {
                return this.datoreLavoroDistaccoField;
            }
            set {
                this.datoreLavoroDistaccoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlAttributeAttribute(DataType="date")]
        public System.DateTime dataTrasformazione {
            get {
                return this.dataTrasformazioneField;
            }
            set {
                this.dataTrasformazioneField = value;
            }
        }
        
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string codiceTrasformazioneMAR {
            get {
                return this.codiceTrasformazioneMARField;
            }
            set {
                this.codiceTrasformazioneMARField = value;
            }
        }
    }
    
    [System.Xml.Serialization.XmlIncludeAttribute(typeof(IndirizzoConRecapitiItaliano))]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://servizi.lavoro.gov.it/unimare")]
    public partial class IndirizzoItaliano {
        
        private string comuneField;
        
        private string capField;
        
        private string indirizzoField;
        
        public string Comune {
            get {
                return this.comuneField;
            }
            set {
                this.comuneField = value;
            }
        }
        
        public string cap {
            get {
                return this.capField;
            }
            set {
                this.capField = value;
            }
        }
        
        public string Indirizzo {
            get {
                return this.indirizzoField;
            }
            set {
                this.indirizzoField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://servizi.lavoro.gov.it/unimare")]
    public partial class Nave {
        
        private string classificazioneNaveField;
        
        private string tipoNaveField;
        
        private SiNo internazionaleField;
        
        private bool internazionaleFieldSpecified;
        
        private SiNo stazzaMin5TonField;
        
        private bool stazzaMin5TonFieldSpecified;
        
        private string denominazioneNaveField;
        
        private string numeroIMOField;
        
        private string numeroIscrizioneNaveField;
        
        private string luogoIscrizioneNaveField;
        
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string ClassificazioneNave {
            get {
                return this.classificazioneNaveField;
            }
            set {
                this.classificazioneNaveField = value;
            }
        }
        
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string TipoNave {
            get {
                return this.tipoNaveField;
            }
            set {
                this.tipoNaveField = value;
            }
        }
        
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public SiNo Internazionale {
            get {
                return this.internazionaleField;
            }
            set {
                this.internazionaleField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool InternazionaleSpecified {
            get {
                return this.internazionaleFieldSpecified;
            }
            set {
                this.internazionaleFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public SiNo StazzaMin5Ton {
            get {
                return this.stazzaMin5TonField;
            }
            set {
                this.stazzaMin5TonField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool StazzaMin5TonSpecified {
            get {
                return this.stazzaMin5TonFieldSpecified;
            }
            set {
                this.stazzaMin5TonFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string DenominazioneNave {
            get {
                return this.denominazioneNaveField;
            }
            set {
                this.denominazioneNaveField = value;
            }
        }
        
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string NumeroIMO {
            get {
                return this.numeroIMOField;
            }
            set {
                this.numeroIMOField = value;
            }
        }
        
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string NumeroIscrizioneNave {
            get {
                return this.numeroIscrizioneNaveField;
            }
            set {
                this.numeroIscrizioneNaveField = value;
            }
        }
        
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string LuogoIscrizioneNave {
            get {
                return this.luogoIscrizioneNaveField;
            }
            set {
                this.luogoIscrizioneNaveField = value;
            }
        }
    }
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://servizi.lavoro.gov.it/unimare")]
    public partial class Proroga {
        
        private ProrogaContratto contrattoField;
        
        private System.DateTime dataFineProrogaField;
        
        public ProrogaContratto Contratto {
            get {
                return this.contrattoField;
            }
            set {
                this.contrattoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlAttributeAttribute(DataType="date")]
        public System.DateTime dataFineProroga {
            get {
                return this.dataFineProrogaField;
            }
            set {
                this.dataFineProrogaField = value;
            }
        }
    }
}
