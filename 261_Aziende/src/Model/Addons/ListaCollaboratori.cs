namespace Aziende.Model.Addons {
    using System.Xml.Serialization;
    using System;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true)]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="", IsNullable=false)]
    public partial class ListaCollaboratori {
        
        private string cAPField;
        
        private string iSTATField;
        
        private Collaboratore[] collaboratoreField;
        
        public string CAP {
            get {
                return this.cAPField;
            }
            set {
                this.cAPField = value;
            }
        }
        
        public string ISTAT {
            get {
                return this.iSTATField;
            }
            set {
                this.iSTATField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute("Collaboratore")]
        public Collaboratore[] Collaboratore {
            get {
                return this.collaboratoreField;
            }
            set {
                this.collaboratoreField = value;
            }
        }
    }
}
