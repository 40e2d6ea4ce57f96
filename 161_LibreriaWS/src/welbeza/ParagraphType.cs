namespace LibreriaWS.welbeza {
    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public class ParagraphType : System.ComponentModel.INotifyPropertyChanged {
        private object[] itemsField;
        private ItemsChoiceType[] itemsElementNameField;
        private string nameField;
        private string paragraphNumberField;
        private System.DateTime createDateTimeField;
        private bool createDateTimeFieldSpecified;
        private string creatorIDField;
        private System.DateTime lastModifyDateTimeField;
        private bool lastModifyDateTimeFieldSpecified;
        private string lastModifierIDField;
        private System.DateTime purgeDateField;
        private bool purgeDateFieldSpecified;
        private string languageField;
        [System.Xml.Serialization.XmlElement("Image", typeof(string), Order = 0)]
        [System.Xml.Serialization.XmlElement("ListItem", typeof(ParagraphTypeListItem), Order = 0)]
        [System.Xml.Serialization.XmlElement("Text", typeof(FormattedTextTextType), Order = 0)]
        [System.Xml.Serialization.XmlElement("URL", typeof(string), DataType = "anyURI", Order = 0)]
        [System.Xml.Serialization.XmlChoiceIdentifier("ItemsElementName")]
        public object[] Items {
            get {
                return itemsField;
            }
            set {
                itemsField = value;
                RaisePropertyChanged("Items");
            }
        }
        [System.Xml.Serialization.XmlElement("ItemsElementName", Order = 1)]
        [System.Xml.Serialization.XmlIgnore]
        public ItemsChoiceType[] ItemsElementName {
            get {
                return itemsElementNameField;
            }
            set {
                itemsElementNameField = value;
                RaisePropertyChanged("ItemsElementName");
            }
        }
        [System.Xml.Serialization.XmlAttribute]
        public string Name {
            get {
                return nameField;
            }
            set {
                nameField = value;
                RaisePropertyChanged("Name");
            }
        }
        [System.Xml.Serialization.XmlAttribute(DataType = "nonNegativeInteger")]
        public string ParagraphNumber {
            get {
                return paragraphNumberField;
            }
            set {
                paragraphNumberField = value;
                RaisePropertyChanged("ParagraphNumber");
            }
        }
        [System.Xml.Serialization.XmlAttribute]
        public System.DateTime CreateDateTime {
            get {
                return createDateTimeField;
            }
            set {
                createDateTimeField = value;
                RaisePropertyChanged("CreateDateTime");
            }
        }
        [System.Xml.Serialization.XmlIgnore]
        public bool CreateDateTimeSpecified {
            get {
                return createDateTimeFieldSpecified;
            }
            set {
                createDateTimeFieldSpecified = value;
                RaisePropertyChanged("CreateDateTimeSpecified");
            }
        }
        [System.Xml.Serialization.XmlAttribute]
        public string CreatorID {
            get {
                return creatorIDField;
            }
            set {
                creatorIDField = value;
                RaisePropertyChanged("CreatorID");
            }
        }
        [System.Xml.Serialization.XmlAttribute]
        public System.DateTime LastModifyDateTime {
            get {
                return lastModifyDateTimeField;
            }
            set {
                lastModifyDateTimeField = value;
                RaisePropertyChanged("LastModifyDateTime");
            }
        }
        [System.Xml.Serialization.XmlIgnore]
        public bool LastModifyDateTimeSpecified {
            get {
                return lastModifyDateTimeFieldSpecified;
            }
            set {
                lastModifyDateTimeFieldSpecified = value;
                RaisePropertyChanged("LastModifyDateTimeSpecified");
            }
        }
        [System.Xml.Serialization.XmlAttribute]
        public string LastModifierID {
            get {
                return lastModifierIDField;
            }
            set {
                lastModifierIDField = value;
                RaisePropertyChanged("LastModifierID");
            }
        }
        [System.Xml.Serialization.XmlAttribute(DataType = "date")]
        public System.DateTime PurgeDate {
            get {
                return purgeDateField;
            }
            set {
                purgeDateField = value;
                RaisePropertyChanged("PurgeDate");
            }
        }
        [System.Xml.Serialization.XmlIgnore]
        public bool PurgeDateSpecified {
            get {
                return purgeDateFieldSpecified;
            }
            set {
                purgeDateFieldSpecified = value;
                RaisePropertyChanged("PurgeDateSpecified");
            }
        }
        [System.Xml.Serialization.XmlAttribute(DataType = "language")]
        public string Language {
            get {
                return languageField;
            }
            set {
                languageField = value;
                RaisePropertyChanged("Language");
            }
        }
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if (propertyChanged != null) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public ParagraphType() {
        }
    }
}
