namespace Aziende.Model.Addons {
    using System.Xml.Serialization;
    using System;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true)]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="", IsNullable=false)]
    public partial class ListaPosPA {
        
        private string pRGAZIENDAField;
        
        private string cFRappresentanteFirmatarioField;
        
        private string iSTATField;
        
        private FormaGiuridica formaGiuridicaField;
        
        private bool formaGiuridicaFieldSpecified;
        
        private ListaPosPAEnteVersanteMEF enteVersanteMEFField;
        
        private ListaPosPAPosPA[] posPAField;
        
        private AltriImportiDovuti_Z2[] altriImportiDovuti_Z2Field;
        
        private AltriImportiAConguaglio[] altriImportiAConguaglioField;
        
        private ListaPosPATipoListaPosPA tipoListaPosPAField;
        
        private bool tipoListaPosPAFieldSpecified;
        
        public string PRGAZIENDA {
            get {
                return this.pRGAZIENDAField;
            }
            set {
                this.pRGAZIENDAField = value;
            }
        }
        
        public string CFRappresentanteFirmatario {
            get {
                return this.cFRappresentanteFirmatarioField;
            }
            set {
                this.cFRappresentanteFirmatarioField = value;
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
        
        public FormaGiuridica FormaGiuridica {
            get {
                return this.formaGiuridicaField;
            }
            set {
                this.formaGiuridicaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool FormaGiuridicaSpecified {
            get {
                return this.formaGiuridicaFieldSpecified;
            }
            set {
                this.formaGiuridicaFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ListaPosPAEnteVersanteMEF EnteVersanteMEF {
            get {
                return this.enteVersanteMEFField;
            }
            set {
                this.enteVersanteMEFField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute("PosPA", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ListaPosPAPosPA[] PosPA {
            get {
                return this.posPAField;
            }
            set {
                this.posPAField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute("AltriImportiDovuti_Z2")]
        public AltriImportiDovuti_Z2[] AltriImportiDovuti_Z2 {
            get {
                return this.altriImportiDovuti_Z2Field;
            }
            set {
                this.altriImportiDovuti_Z2Field = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute("AltriImportiAConguaglio")]
        public AltriImportiAConguaglio[] AltriImportiAConguaglio {
            get {
                return this.altriImportiAConguaglioField;
            }
            set {
                this.altriImportiAConguaglioField = value;
            }
        }
        
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public ListaPosPATipoListaPosPA TipoListaPosPA {
            get {
                return this.tipoListaPosPAField;
            }
            set {
                this.tipoListaPosPAField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool TipoListaPosPASpecified {
            get {
                return this.tipoListaPosPAFieldSpecified;
            }
            set {
                this.tipoListaPosPAFieldSpecified = value;
            }
        }
    }
}
