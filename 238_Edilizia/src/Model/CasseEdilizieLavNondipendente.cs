namespace Edilizia.Model {
    /// <remarks/>
    [System.SerializableAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://mut.cnce.it/schemas/denunce/lavoratorenondipendente")]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="http://mut.cnce.it/schemas/denunce/lavoratorenondipendente", IsNullable=false)]
    public class CNCE_LavoratoreNonDipendente {
        
        private CNCE_LavoratoreNonDipendenteND_TipoLavoratore nD_TipoLavoratoreField;
        
        private string nD_CodiceFiscaleField;
        
        private string nD_CognomeField;
        
        private string nD_NomeField;
        
        private string nD_DataDiNascitaField;
        
        private string nD_CodiceFiscaleAltraImpresaField;
        
        private string nD_RagionprineVaneAltraImpresaField;
        
        private string nD_CodCatSedeLegaleAltraImpresaField;
        
        private string nD_DenSedeLegaleAltraImpresaField;
        
        private CNCE_OreLavorateND[] cNCE_OreLavorateNDField;
        
        /// <remarks/>
        public CNCE_LavoratoreNonDipendenteND_TipoLavoratore ND_TipoLavoratore {
            get {
                return this.nD_TipoLavoratoreField;
            }
            set {
                this.nD_TipoLavoratoreField = value;
            }
        }
        
        /// <remarks/>
        public string ND_CodiceFiscale {
            get {
                return this.nD_CodiceFiscaleField;
            }
            set {
                this.nD_CodiceFiscaleField = value;
            }
        }
        
        /// <remarks/>
        public string ND_Cognome {
            get {
                return this.nD_CognomeField;
            }
            set {
                this.nD_CognomeField = value;
            }
        }
        
        /// <remarks/>
        public string ND_Nome {
            get {
                return this.nD_NomeField;
            }
            set {
                this.nD_NomeField = value;
            }
        }
        
        /// <remarks/>
        public string ND_DataDiNascita {
            get {
                return this.nD_DataDiNascitaField;
            }
            set {
                this.nD_DataDiNascitaField = value;
            }
        }
        
        /// <remarks/>
        public string ND_CodiceFiscaleAltraImpresa {
            get {
                return this.nD_CodiceFiscaleAltraImpresaField;
            }
            set {
                this.nD_CodiceFiscaleAltraImpresaField = value;
            }
        }
        
        /// <remarks/>
        public string ND_RagionprineVaneAltraImpresa {
            get {
                return this.nD_RagionprineVaneAltraImpresaField;
            }
            set {
                this.nD_RagionprineVaneAltraImpresaField = value;
            }
        }
        
        /// <remarks/>
        public string ND_CodCatSedeLegaleAltraImpresa {
            get {
                return this.nD_CodCatSedeLegaleAltraImpresaField;
            }
            set {
                this.nD_CodCatSedeLegaleAltraImpresaField = value;
            }
        }
        
        /// <remarks/>
        public string ND_DenSedeLegaleAltraImpresa {
            get {
                return this.nD_DenSedeLegaleAltraImpresaField;
            }
            set {
                this.nD_DenSedeLegaleAltraImpresaField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute("CNCE_OreLavorateND")]
        public CNCE_OreLavorateND[] CNCE_OreLavorateND {
            get {
                return this.cNCE_OreLavorateNDField;
            }
            set {
                this.cNCE_OreLavorateNDField = value;
            }
        }
    }
    
    /// <remarks/>
    [System.SerializableAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://mut.cnce.it/schemas/denunce/lavoratorenondipendente")]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="http://mut.cnce.it/schemas/denunce/lavoratorenondipendente", IsNullable=false)]
    public class CNCE_OreLavorateND {
        
        private string nD_NumCantiereField;
        
        private string nD_OreLavorateField;
        
        /// <remarks/>
        public string ND_NumCantiere {
            get {
                return this.nD_NumCantiereField;
            }
            set {
                this.nD_NumCantiereField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string ND_OreLavorate {
            get {
                return this.nD_OreLavorateField;
            }
            set {
                this.nD_OreLavorateField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://mut.cnce.it/schemas/denunce/lavoratorenondipendente")]
    public enum CNCE_LavoratoreNonDipendenteND_TipoLavoratore {
    }
}
