namespace RegistratoriCassaRT.CommandqueryPrinterStatus {
    using System.Xml.Serialization;
    
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://schemas.xmlsoap.org/soap/envelope/")]
    public class EnvelopeBodyResponseAddInfo {
        
        private string elementListField;
        
        private string lastCommandField;
        
        private string rtTypeField;
        
        private string rtMainStatusField;
        
        private string rtSubStatusField;
        
        private string rtDailyOpenField;
        
        private string rtNoWorkingPeriodField;
        
        private string rtFileToSendField;
        
        private string rtOldFileToSendField;
        
        private string rtFileRejectedField;
        
        private string rtExpiryCDField;
        
        private string rtExpiryCAField;
        
        private string rtTrainingModeField;
        
        private string rtUpgradeResultField;
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string elementList {
            get {
                return this.elementListField;
            }
            set {
                this.elementListField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string lastCommand {
            get {
                return this.lastCommandField;
            }
            set {
                this.lastCommandField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string rtType {
            get {
                return this.rtTypeField;
            }
            set {
                this.rtTypeField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string rtMainStatus {
            get {
                return this.rtMainStatusField;
            }
            set {
                this.rtMainStatusField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string rtSubStatus {
            get {
                return this.rtSubStatusField;
            }
            set {
                this.rtSubStatusField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string rtDailyOpen {
            get {
                return this.rtDailyOpenField;
            }
            set {
                this.rtDailyOpenField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string rtNoWorkingPeriod {
            get {
                return this.rtNoWorkingPeriodField;
            }
            set {
                this.rtNoWorkingPeriodField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string rtFileToSend {
            get {
                return this.rtFileToSendField;
            }
            set {
                this.rtFileToSendField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string rtOldFileToSend {
            get {
                return this.rtOldFileToSendField;
            }
            set {
                this.rtOldFileToSendField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string rtFileRejected {
            get {
                return this.rtFileRejectedField;
            }
            set {
                this.rtFileRejectedField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string rtExpiryCD {
            get {
                return this.rtExpiryCDField;
            }
            set {
                this.rtExpiryCDField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string rtExpiryCA {
            get {
                return this.rtExpiryCAField;
            }
            set {
                this.rtExpiryCAField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string rtTrainingMode {
            get {
                return this.rtTrainingModeField;
            }
            set {
                this.rtTrainingModeField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string rtUpgradeResult {
            get {
                return this.rtUpgradeResultField;
            }
            set {
                this.rtUpgradeResultField = value;
            }
        }
    }
}
