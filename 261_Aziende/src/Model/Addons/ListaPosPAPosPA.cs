namespace Aziende.Model.Addons {
    using System.Xml.Serialization;
    using System;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true)]
    public partial class ListaPosPAPosPA {
        
        private ListaPosPAPosPAEnteAppartenenza enteAppartenenzaField;
        
        private ListaPosPAPosPASedeServizio sedeServizioField;
        
        private D0_DenunciaIndividuale[] d0_DenunciaIndividualeField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ListaPosPAPosPAEnteAppartenenza EnteAppartenenza {
            get {
                return this.enteAppartenenzaField;
            }
            set {
                this.enteAppartenenzaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ListaPosPAPosPASedeServizio SedeServizio {
            get {
                return this.sedeServizioField;
            }
            set {
                this.sedeServizioField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute("D0_DenunciaIndividuale")]
        public D0_DenunciaIndividuale[] D0_DenunciaIndividuale {
            get {
                return this.d0_DenunciaIndividualeField;
            }
            set {
                this.d0_DenunciaIndividualeField = value;
            }
        }
    }
}
