namespace Aziende.Model.Addons {
    using System.Xml.Serialization;
    using System;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true)]
    public partial class ListaPosPAPosPASedeServizio {
        
        private string cFAziendaField;
        
        private string pRGAZIENDAField;
        
        private string idMEFSPTField;
        
        private string ragSocAziendaField;
        
        public string CFAzienda {
            get {
                return this.cFAziendaField;
            }
            set {
                this.cFAziendaField = value;
            }
        }
        
        public string PRGAZIENDA {
            get {
                return this.pRGAZIENDAField;
            }
            set {
                this.pRGAZIENDAField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute("IdMEF-SPT", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string IdMEFSPT {
            get {
                return this.idMEFSPTField;
            }
            set {
                this.idMEFSPTField = value;
            }
        }
        
        public string RagSocAzienda {
            get {
                return this.ragSocAziendaField;
            }
            set {
                this.ragSocAziendaField = value;
            }
        }
    }
}
