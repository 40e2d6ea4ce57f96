namespace Aziende.Model.Addons {
    using System.Xml.Serialization;
    using System;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true)]
    public partial class ListaPosPAPosPAEnteAppartenenza {
        
        private string cFAziendaField;
        
        private string pRGAZIENDAField;
        
        private string iSTATField;
        
        private string ragSocAziendaField;
        
        private FormaGiuridica formaGiuridicaField;
        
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
        
        public string ISTAT {
            get {
                return this.iSTATField;
            }
            set {
                this.iSTATField = value;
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
        
        public FormaGiuridica FormaGiuridica {
            get {
                return this.formaGiuridicaField;
            }
            set {
                this.formaGiuridicaField = value;
            }
        }
    }
}
