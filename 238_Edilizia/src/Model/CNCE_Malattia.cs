namespace Edilizia.Model {
    /// <remarks/>
    [System.SerializableAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://mut.cnce.it/schemas/denunce/malattia")]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="http://mut.cnce.it/schemas/denunce/malattia", IsNullable=false)]
    public class CNCE_Malattia {
        
        private System.DateTime mAL_DataInizioField;
        
        private string mAL_GiornoFineField;
        
        private string mAL_ContinuazMalattiaField;
        
        private string mAL_TipoField;
        
        private string mAL_RicadutaField;
        
        private string mAL_GiornoInizioField;
        
        private string mAL_OreCarenzaField;
        
        private string mAL_OreMalattiaInfortField;
        
        private string mAL_OreAssenzaIngiustField;
        
        private string mAL_ConguaglioRimborsoField;
        
        private object mAL_NumProtocolloCert1Field;
        
        private object mAL_NumProtocolloCert2Field;
        
        private object mAL_NumProtocolloCert3Field;
        
        private object mAL_NumProtocolloCert4Field;
        
        private object mAL_NumProtocolloCert5Field;
        
        private decimal mAL_RetrGGINPSField;
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="date")]
        public System.DateTime MAL_DataInizio {
            get {
                return this.mAL_DataInizioField;
            }
            set {
                this.mAL_DataInizioField = value;
            }
        }
        
        /// <remarks/>
        public string MAL_GiornoFine {
            get {
                return this.mAL_GiornoFineField;
            }
            set {
                this.mAL_GiornoFineField = value;
            }
        }
        
        /// <remarks/>
        public string MAL_ContinuazMalattia {
            get {
                return this.mAL_ContinuazMalattiaField;
            }
            set {
                this.mAL_ContinuazMalattiaField = value;
            }
        }
        
        /// <remarks/>
        public string MAL_Tipo {
            get {
                return this.mAL_TipoField;
            }
            set {
                this.mAL_TipoField = value;
            }
        }
        
        /// <remarks/>
        public string MAL_Ricaduta {
            get {
                return this.mAL_RicadutaField;
            }
            set {
                this.mAL_RicadutaField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public string MAL_GiornoInizio {
            get {
                return this.mAL_GiornoInizioField;
            }
            set {
                this.mAL_GiornoInizioField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string MAL_OreCarenza {
            get {
                return this.mAL_OreCarenzaField;
            }
            set {
                this.mAL_OreCarenzaField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string MAL_OreMalattiaInfort {
            get {
                return this.mAL_OreMalattiaInfortField;
            }
            set {
                this.mAL_OreMalattiaInfortField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="integer", IsNullable=true)]
        public string MAL_OreAssenzaIngiust {
            get {
                return this.mAL_OreAssenzaIngiustField;
            }
            set {
                this.mAL_OreAssenzaIngiustField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="integer", IsNullable=true)]
        public string MAL_ConguaglioRimborso {
            get {
                return this.mAL_ConguaglioRimborsoField;
            }
            set {
                this.mAL_ConguaglioRimborsoField = value;
            }
        }
        
        /// <remarks/>
        public object MAL_NumProtocolloCert1 {
            get {
                return this.mAL_NumProtocolloCert1Field;
            }
            set {
                this.mAL_NumProtocolloCert1Field = value;
            }
        }
        
        /// <remarks/>
        public object MAL_NumProtocolloCert2 {
            get {
                return this.mAL_NumProtocolloCert2Field;
            }
            set {
                this.mAL_NumProtocolloCert2Field = value;
            }
        }
        
        /// <remarks/>
        public object MAL_NumProtocolloCert3 {
            get {
                return this.mAL_NumProtocolloCert3Field;
            }
            set {
                this.mAL_NumProtocolloCert3Field = value;
            }
        }
        
        /// <remarks/>
        public object MAL_NumProtocolloCert4 {
            get {
                return this.mAL_NumProtocolloCert4Field;
            }
            set {
                this.mAL_NumProtocolloCert4Field = value;
            }
        }
        
        /// <remarks/>
        public object MAL_NumProtocolloCert5 {
            get {
                return this.mAL_NumProtocolloCert5Field;
            }
            set {
                this.mAL_NumProtocolloCert5Field = value;
            }
        }
        
        /// <remarks/>
        public decimal MAL_RetrGGINPS {
            get {
                return this.mAL_RetrGGINPSField;
            }
            set {
                this.mAL_RetrGGINPSField = value;
            }
        }
    }
}
