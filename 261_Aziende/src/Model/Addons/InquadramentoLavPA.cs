namespace Aziende.Model.Addons {
    using System.Xml.Serialization;
    using System;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true)]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="", IsNullable=false)]
    public partial class InquadramentoLavPA {
        
        private InquadramentoLavPATipoImpiego tipoImpiegoField;
        
        private bool tipoImpiegoFieldSpecified;
        
        private string tipoServizioField;
        
        private string percRetribuzioneField;
        
        private string contrattoField;
        
        private string qualificaField;
        
        private InquadramentoLavPAPartTimePA partTimePAField;
        
        private InquadramentoLavPAOrarioSettimanalePersScolastico orarioSettimanalePersScolasticoField;
        
        private InquadramentoLavPARegimeFineServizio regimeFineServizioField;
        
        private bool regimeFineServizioFieldSpecified;
        
        private string percAspettativaL300_70Field;
        
        private InquadramentoLavPAAltraAmministrazione altraAmministrazioneField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public InquadramentoLavPATipoImpiego TipoImpiego {
            get {
                return this.tipoImpiegoField;
            }
            set {
                this.tipoImpiegoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool TipoImpiegoSpecified {
            get {
                return this.tipoImpiegoFieldSpecified;
            }
            set {
                this.tipoImpiegoFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string TipoServizio {
            get {
                return this.tipoServizioField;
            }
            set {
                this.tipoServizioField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType="integer")]
        public string PercRetribuzione {
            get {
                return this.percRetribuzioneField;
            }
            set {
                this.percRetribuzioneField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string Contratto {
            get {
                return this.contrattoField;
            }
            set {
                this.contrattoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string Qualifica {
            get {
                return this.qualificaField;
            }
            set {
                this.qualificaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public InquadramentoLavPAPartTimePA PartTimePA {
            get {
                return this.partTimePAField;
            }
            set {
                this.partTimePAField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public InquadramentoLavPAOrarioSettimanalePersScolastico OrarioSettimanalePersScolastico {
            get {
                return this.orarioSettimanalePersScolasticoField;
            }
            set {
                this.orarioSettimanalePersScolasticoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public InquadramentoLavPARegimeFineServizio RegimeFineServizio {
            get {
                return this.regimeFineServizioField;
            }
            set {
                this.regimeFineServizioField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool RegimeFineServizioSpecified {
            get {
                return this.regimeFineServizioFieldSpecified;
            }
            set {
                this.regimeFineServizioFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType="integer")]
        public string PercAspettativaL300_70 {
            get {
                return this.percAspettativaL300_70Field;
            }
            set {
                this.percAspettativaL300_70Field = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public InquadramentoLavPAAltraAmministrazione AltraAmministrazione {
            get {
                return this.altraAmministrazioneField;
            }
            set {
                this.altraAmministrazioneField = value;
            }
        }
    }
}
