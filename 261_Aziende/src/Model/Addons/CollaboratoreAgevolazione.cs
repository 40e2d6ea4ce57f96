namespace Aziende.Model.Addons {
    using System.Xml.Serialization;
    using System;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true)]
    public partial class CollaboratoreAgevolazione {
        
        private string impAgevolazioneField;
        
        private string tipoAgevolazioneField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType="nonNegativeInteger")]
        public string ImpAgevolazione {
            get {
                return this.impAgevolazioneField;
            }
            set {
                this.impAgevolazioneField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string TipoAgevolazione {
            get {
                return this.tipoAgevolazioneField;
            }
            set {
                this.tipoAgevolazioneField = value;
            }
        }
    }
}
