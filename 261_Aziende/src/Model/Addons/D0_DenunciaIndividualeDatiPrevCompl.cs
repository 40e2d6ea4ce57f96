namespace Aziende.Model.Addons {
    using System.Xml.Serialization;
    using System;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true)]
    public partial class D0_DenunciaIndividualeDatiPrevCompl {
        
        private D0_DenunciaIndividualeDatiPrevComplSilenzioAssenso silenzioAssensoField;
        
        private bool silenzioAssensoFieldSpecified;
        
        private System.DateTime giornoOpzioneTFRField;
        
        private bool giornoOpzioneTFRFieldSpecified;
        
        private D0_DenunciaIndividualeDatiPrevComplCodTipoIscrFondoPrevCompl codTipoIscrFondoPrevComplField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public D0_DenunciaIndividualeDatiPrevComplSilenzioAssenso SilenzioAssenso {
            get {
                return this.silenzioAssensoField;
            }
            set {
                this.silenzioAssensoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool SilenzioAssensoSpecified {
            get {
                return this.silenzioAssensoFieldSpecified;
            }
            set {
                this.silenzioAssensoFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType="date")]
        public System.DateTime GiornoOpzioneTFR {
            get {
                return this.giornoOpzioneTFRField;
            }
            set {
                this.giornoOpzioneTFRField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool GiornoOpzioneTFRSpecified {
            get {
                return this.giornoOpzioneTFRFieldSpecified;
            }
            set {
                this.giornoOpzioneTFRFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public D0_DenunciaIndividualeDatiPrevComplCodTipoIscrFondoPrevCompl CodTipoIscrFondoPrevCompl {
            get {
                return this.codTipoIscrFondoPrevComplField;
            }
            set {
                this.codTipoIscrFondoPrevComplField = value;
            }
        }
    }
}
