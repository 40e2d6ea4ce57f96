namespace Edilizia.Model {
    /// <remarks/>
    [System.SerializableAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://mut.cnce.it/schemas/denunce/recupPrevCompl")]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="http://mut.cnce.it/schemas/denunce/recupPrevCompl", IsNullable=false)]
    public class CNCE_RecupPrevCompl {
        
        private string pRER_AnnoField;
        
        private string pRER_MeseField;
        
        private string pRER_ContribLavoratoreField;
        
        private string pRER_ContribVolontarioField;
        
        private string pRER_ContribDittaField;
        
        private decimal? pRER_ContribContrattualeField;
        
        private string pRER_QuotaTFRField;
        
        private string pRER_RivalutazioneField;
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string PRER_Anno {
            get {
                return this.pRER_AnnoField;
            }
            set {
                this.pRER_AnnoField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string PRER_Mese {
            get {
                return this.pRER_MeseField;
            }
            set {
                this.pRER_MeseField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string PRER_ContribLavoratore {
            get {
                return this.pRER_ContribLavoratoreField;
            }
            set {
                this.pRER_ContribLavoratoreField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string PRER_ContribVolontario {
            get {
                return this.pRER_ContribVolontarioField;
            }
            set {
                this.pRER_ContribVolontarioField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="integer", IsNullable=true)]
        public string PRER_ContribDitta {
            get {
                return this.pRER_ContribDittaField;
            }
            set {
                this.pRER_ContribDittaField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public decimal? PRER_ContribContrattuale {
            get {
                return this.pRER_ContribContrattualeField;
            }
            set {
                this.pRER_ContribContrattualeField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string PRER_QuotaTFR {
            get {
                return this.pRER_QuotaTFRField;
            }
            set {
                this.pRER_QuotaTFRField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string PRER_Rivalutazione {
            get {
                return this.pRER_RivalutazioneField;
            }
            set {
                this.pRER_RivalutazioneField = value;
            }
        }
    }
}
