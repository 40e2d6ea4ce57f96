namespace Edilizia.Model {
    /// <remarks/>
    [System.SerializableAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://mut.cnce.it/schemas/denunce/LavoroCantiere")]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="http://mut.cnce.it/schemas/denunce/LavoroCantiere", IsNullable=false)]
    public class CNCE_LavoroCantiere {
        
        private string lC_NumCantiereField;
        
        private decimal lC_OREOrdinarieField;
        
        private string lC_OREFestivitaField;
        
        private string lC_ImponibileGNFField;
        
        private string lC_ImponibileContributivoField;
        
        private string lC_AccantonGNFField;
        
        private string lC_AccantonFerieField;
        
        /// <remarks/>
        public string LC_NumCantiere {
            get {
                return this.lC_NumCantiereField;
            }
            set {
                this.lC_NumCantiereField = value;
            }
        }
        
        /// <remarks/>
        public decimal LC_OREOrdinarie {
            get {
                return this.lC_OREOrdinarieField;
            }
            set {
                this.lC_OREOrdinarieField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string LC_OREFestivita {
            get {
                return this.lC_OREFestivitaField;
            }
            set {
                this.lC_OREFestivitaField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string LC_ImponibileGNF {
            get {
                return this.lC_ImponibileGNFField;
            }
            set {
                this.lC_ImponibileGNFField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string LC_ImponibileContributivo {
            get {
                return this.lC_ImponibileContributivoField;
            }
            set {
                this.lC_ImponibileContributivoField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string LC_AccantonGNF {
            get {
                return this.lC_AccantonGNFField;
            }
            set {
                this.lC_AccantonGNFField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string LC_AccantonFerie {
            get {
                return this.lC_AccantonFerieField;
            }
            set {
                this.lC_AccantonFerieField = value;
            }
        }
    }
}
