namespace Edilizia.Model {
    using System.Xml.Serialization;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://mut.cnce.it/schemas/denunce/flussoinput")]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="http://mut.cnce.it/schemas/denunce/flussoinput", IsNullable=false)]
    public partial class CNCE_FlussoInput {
        
        private System.DateTime dataCreazioneField;
        
        private string totDenunceForniteField;
        
        private string iDProdSoftwareField;
        
        private string nomeProdSoftwareField;
        
        private string versioneFlussoField;
        
        private System.Collections.Generic.List<CNCE_Denuncia> cNCE_DenunciaField;
        
        [System.Xml.Serialization.XmlElementAttribute(DataType="date")]
        public System.DateTime DataCreazione {
            get {
                return this.dataCreazioneField;
            }
            set {
                this.dataCreazioneField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string TotDenunceFornite {
            get {
                return this.totDenunceForniteField;
            }
            set {
                this.totDenunceForniteField = value;
            }
        }
        
        public string IDProdSoftware {
            get {
                return this.iDProdSoftwareField;
            }
            set {
                this.iDProdSoftwareField = value;
            }
        }
        
        public string NomeProdSoftware {
            get {
                return this.nomeProdSoftwareField;
            }
            set {
                this.nomeProdSoftwareField = value;
            }
        }
        
        public string VersioneFlusso {
            get {
                return this.versioneFlussoField;
            }
            set {
                this.versioneFlussoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute("CNCE_Denuncia", Namespace="http://mut.cnce.it/schemas/denunce/denuncia")]
        public System.Collections.Generic.List<CNCE_Denuncia> CNCE_Denuncia {
            get {
                return this.cNCE_DenunciaField;
            }
            set {
                this.cNCE_DenunciaField = value;
            }
        }
    }
}
