#pragma warning disable 1591

namespace Unilav.Model {
    using System.Xml.Serialization;
    
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://servizi.lavoro.gov.it/unilav")]
    [System.Xml.Serialization.XmlRootAttribute("UniLav", Namespace="http://servizi.lavoro.gov.it/unilav", IsNullable=false)]
    public partial class RapportoLavoro {
        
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
            this.versioneField = "CO250402R1";
        }
        
        /// <remarks/>
        public RapportoLavoroDatoreLavoro DatoreLavoro {
            get {
                return this.datoreLavoroField;
            }
            set {
                this.datoreLavoroField = value;
            }
        }
        
        /// <remarks/>
        public DatiLavoratore Lavoratore {
            get {
                return this.lavoratoreField;
            }
            set {
                this.lavoratoreField = value;
            }
        }
        
        /// <remarks/>
        public DatiLavoratore Coobbligato {
            get {
                return this.coobbligatoField;
            }
            set {
                this.coobbligatoField = value;
            }
        }
        
        /// <remarks/>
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
        
        /// <remarks/>
        public RapportoLavoroTirocinio Tirocinio {
            get {
                return this.tirocinioField;
            }
            set {
                this.tirocinioField = value;
            }
        }
        
        /// <remarks/>
        public string TipoComunicazione {
            get {
                return this.tipoComunicazioneField;
            }
            set {
                this.tipoComunicazioneField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string codiceComunicazione {
            get {
                return this.codiceComunicazioneField;
            }
            set {
                this.codiceComunicazioneField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string codiceComunicazionePrec {
            get {
                return this.codiceComunicazionePrecField;
            }
            set {
                this.codiceComunicazionePrecField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public System.DateTime dataInvio {
            get {
                return this.dataInvioField;
            }
            set {
                this.dataInvioField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string delegato {
            get {
                return this.delegatoField;
            }
            set {
                this.delegatoField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string tipoDelegato {
            get {
                return this.tipoDelegatoField;
            }
            set {
                this.tipoDelegatoField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlAttributeAttribute("e-mailDelegato")]
        public string emailDelegato {
            get {
                return this.emailDelegatoField;
            }
            set {
                this.emailDelegatoField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public SiNo assunzioneForzaMaggiore {
            get {
                return this.assunzioneForzaMaggioreField;
            }
            set {
                this.assunzioneForzaMaggioreField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string descrizioneForzaMaggiore {
            get {
                return this.descrizioneForzaMaggioreField;
            }
            set {
                this.descrizioneForzaMaggioreField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string versione {
            get {
                return this.versioneField;
            }
            set {
                this.versioneField = value;
            }
        }
        
        /// <remarks/>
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
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://servizi.lavoro.gov.it/unilav")]
    public partial class RapportoLavoroDatoreLavoro : DatoreSedi {
        
        private string settoreField;
        
        private SiNo pubblicaAmministrazioneField;
        
        /// <remarks/>
        public string Settore {
            get {
                return this.settoreField;
            }
            set {
                this.settoreField = value;
            }
        }
        
        /// <remarks/>
        public SiNo PubblicaAmministrazione {
            get {
                return this.pubblicaAmministrazioneField;
            }
            set {
                this.pubblicaAmministrazioneField = value;
            }
        }
    }
}

#pragma warning restore 1591
