namespace Aziende.Model.Addons {
    using System.Xml.Serialization;
    using System;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true)]
    public partial class ListaPosPAEnteVersanteMEF {
        
        private string cFAziendaField;
        
        private string pRGAZIENDAField;
        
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
    }
}
