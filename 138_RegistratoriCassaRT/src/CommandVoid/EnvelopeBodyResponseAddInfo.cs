namespace RegistratoriCassaRT.CommandVoid {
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
        
        private string printerStatusField;
        
        private string fiscalReceiptNumberField;
        
        private string fiscalReceiptAmountField;
        
        private string fiscalReceiptDateField;
        
        private string fiscalReceiptTimeField;
        
        private string zRepNumberField;
        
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
        public string printerStatus {
            get {
                return this.printerStatusField;
            }
            set {
                this.printerStatusField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string fiscalReceiptNumber {
            get {
                return this.fiscalReceiptNumberField;
            }
            set {
                this.fiscalReceiptNumberField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string fiscalReceiptAmount {
            get {
                return this.fiscalReceiptAmountField;
            }
            set {
                this.fiscalReceiptAmountField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string fiscalReceiptDate {
            get {
                return this.fiscalReceiptDateField;
            }
            set {
                this.fiscalReceiptDateField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string fiscalReceiptTime {
            get {
                return this.fiscalReceiptTimeField;
            }
            set {
                this.fiscalReceiptTimeField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string zRepNumber {
            get {
                return this.zRepNumberField;
            }
            set {
                this.zRepNumberField = value;
            }
        }
    }
}
