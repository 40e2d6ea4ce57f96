#pragma warning disable 1591

namespace Unilav {
    using System.Xml.Serialization;
    
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://servizi.lavoro.gov.it/vardat")]
    public partial class DatoreDatiExtraCE {
        
        private System.DateTime dataScadenzaPSField;
        
        private string motivoPermessoField;
        
        private string tipoDocumentoField;
        
        private string numeroDocumentoField;
        
        private string questuraField;
        
        /// <remarks/>
        [System.Xml.Serialization.XmlAttributeAttribute(DataType="date")]
        public System.DateTime dataScadenzaPS {
            get {
                return this.dataScadenzaPSField;
            }
            set {
                this.dataScadenzaPSField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string motivoPermesso {
            get {
                return this.motivoPermessoField;
            }
            set {
                this.motivoPermessoField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string tipoDocumento {
            get {
                return this.tipoDocumentoField;
            }
            set {
                this.tipoDocumentoField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string numeroDocumento {
            get {
                return this.numeroDocumentoField;
            }
            set {
                this.numeroDocumentoField = value;
            }
        }
        
        /// <remarks/>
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
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://servizi.lavoro.gov.it/vardat")]
    [System.Xml.Serialization.XmlIncludeAttribute(typeof(DatoreAnagraficaCompleta))]
    public partial class DatoreAnagrafica {
        
        private string cognomeField;
        
        private string nomeField;
        
        private string cittadinanzaField;
        
        /// <remarks/>
        public string cognome {
            get {
                return this.cognomeField;
            }
            set {
                this.cognomeField = value;
            }
        }
        
        /// <remarks/>
        public string nome {
            get {
                return this.nomeField;
            }
            set {
                this.nomeField = value;
            }
        }
        
        /// <remarks/>
        public string cittadinanza {
            get {
                return this.cittadinanzaField;
            }
            set {
                this.cittadinanzaField = value;
            }
        }
    }
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://servizi.lavoro.gov.it/vardat")]
    public partial class VariazioniTrasferimentoAzienda {
        
        private DatoreSedePrecedente datorePrecedenteField;
        
        private VariazioniTrasferimentoAziendaSedeLavoro[] sedeLavoroField;
        
        private string codiceTrasferimentoField;
        
        private System.DateTime dataInizioField;
        
        private System.DateTime dataFineAffittoRamoField;
        
        private bool dataFineAffittoRamoFieldSpecified;
        
        /// <remarks/>
        public DatoreSedePrecedente DatorePrecedente {
            get {
                return this.datorePrecedenteField;
            }
            set {
                this.datorePrecedenteField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute("SedeLavoro")]
        public VariazioniTrasferimentoAziendaSedeLavoro[] SedeLavoro {
            get {
                return this.sedeLavoroField;
            }
            set {
                this.sedeLavoroField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string codiceTrasferimento {
            get {
                return this.codiceTrasferimentoField;
            }
            set {
                this.codiceTrasferimentoField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlAttributeAttribute(DataType="date")]
        public System.DateTime dataInizio {
            get {
                return this.dataInizioField;
            }
            set {
                this.dataInizioField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlAttributeAttribute(DataType="date")]
        public System.DateTime dataFineAffittoRamo {
            get {
                return this.dataFineAffittoRamoField;
            }
            set {
                this.dataFineAffittoRamoField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool dataFineAffittoRamoSpecified {
            get {
                return this.dataFineAffittoRamoFieldSpecified;
            }
            set {
                this.dataFineAffittoRamoFieldSpecified = value;
            }
        }
    }
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://servizi.lavoro.gov.it/vardat")]
    public partial class VariazioniTrasferimentoAziendaSedeLavoro : IndirizzoConRecapitiItalianoCapFacoltativo {
        
        private VariazioniTrasferimentoAziendaSedeLavoroLavoratori[] lavoratoriField;
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute("Lavoratori")]
        public VariazioniTrasferimentoAziendaSedeLavoroLavoratori[] Lavoratori {
            get {
                return this.lavoratoriField;
            }
            set {
                this.lavoratoriField = value;
            }
        }
    }
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://servizi.lavoro.gov.it/vardat")]
    public partial class VariazioniTrasferimentoAziendaSedeLavoroLavoratori {
        
        private ContrattoOpzionato contrattoField;
        
        private AnagraficaVarDat datiLavoratoreField;
        
        /// <remarks/>
        public ContrattoOpzionato Contratto {
            get {
                return this.contrattoField;
            }
            set {
                this.contrattoField = value;
            }
        }
        
        /// <remarks/>
        public AnagraficaVarDat DatiLavoratore {
            get {
                return this.datiLavoratoreField;
            }
            set {
                this.datiLavoratoreField = value;
            }
        }
    }
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://servizi.lavoro.gov.it/vardat")]
    public partial class VariazioniVariazioneRagionprineVane {
        
        private string denominazionePrecedenteField;
        
        private System.DateTime dataVariazioneField;
        
        /// <remarks/>
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string denominazionePrecedente {
            get {
                return this.denominazionePrecedenteField;
            }
            set {
                this.denominazionePrecedenteField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlAttributeAttribute(DataType="date")]
        public System.DateTime dataVariazione {
            get {
                return this.dataVariazioneField;
            }
            set {
                this.dataVariazioneField = value;
            }
        }
    }
}

#pragma warning restore 1591
