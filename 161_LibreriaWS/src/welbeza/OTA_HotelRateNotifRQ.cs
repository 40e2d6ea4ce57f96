namespace LibreriaWS.welbeza {
    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(AnonymousType = true, Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public class ParagraphTypeListItem : FormattedTextTextType {
        private string listItemField;
        [System.Xml.Serialization.XmlAttribute(DataType = "integer")]
        public string ListItem {
            get {
                return listItemField;
            }
            set {
                listItemField = value;
                RaisePropertyChanged("ListItem");
            }
        }
        public ParagraphTypeListItem() {
        }
    }
    [System.Serializable]
    [System.Xml.Serialization.XmlInclude(typeof(CoverageDetailsType))]
    [System.Xml.Serialization.XmlInclude(typeof(PkgCautionType))]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public class FormattedTextTextType : System.ComponentModel.INotifyPropertyChanged {
        private bool formattedField;
        private bool formattedFieldSpecified;
        private string languageField;
        private FormattedTextTextTypeTextFormat textFormatField;
        private bool textFormatFieldSpecified;
        private string valueField;
        [System.Xml.Serialization.XmlAttribute]
        public bool Formatted {
            get {
                return formattedField;
            }
            set {
                formattedField = value;
                RaisePropertyChanged("Formatted");
            }
        }
        [System.Xml.Serialization.XmlIgnore]
        public bool FormattedSpecified {
            get {
                return formattedFieldSpecified;
            }
            set {
                formattedFieldSpecified = value;
                RaisePropertyChanged("FormattedSpecified");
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
        [System.Xml.Serialization.XmlAttribute]
        public FormattedTextTextTypeTextFormat TextFormat {
            get {
                return textFormatField;
            }
            set {
                textFormatField = value;
                RaisePropertyChanged("TextFormat");
            }
        }
        [System.Xml.Serialization.XmlIgnore]
        public bool TextFormatSpecified {
            get {
                return textFormatFieldSpecified;
            }
            set {
                textFormatFieldSpecified = value;
                RaisePropertyChanged("TextFormatSpecified");
            }
        }
        [System.Xml.Serialization.XmlText]
        public string Value {
            get {
                return valueField;
            }
            set {
                valueField = value;
                RaisePropertyChanged("Value");
            }
        }
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if (propertyChanged != null) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public FormattedTextTextType() {
        }
    }
    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public class CoverageDetailsType : FormattedTextTextType {
        private CoverageTextType coverageTextTypeField;
        [System.Xml.Serialization.XmlAttribute]
        public CoverageTextType CoverageTextType {
            get {
                return coverageTextTypeField;
            }
            set {
                coverageTextTypeField = value;
                RaisePropertyChanged("CoverageTextType");
            }
        }
        public CoverageDetailsType() {
        }
    }
    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public class PkgCautionType : FormattedTextTextType {
        private string startField;
        private string durationField;
        private string endField;
        private string typeField;
        private string idField;
        private string[] listOfItineraryItemRPHField;
        private string[] listOfExtraRPHField;
        [System.Xml.Serialization.XmlAttribute]
        public string Start {
            get {
                return startField;
            }
            set {
                startField = value;
                RaisePropertyChanged("Start");
            }
        }
        [System.Xml.Serialization.XmlAttribute]
        public string Duration {
            get {
                return durationField;
            }
            set {
                durationField = value;
                RaisePropertyChanged("Duration");
            }
        }
        [System.Xml.Serialization.XmlAttribute]
        public string End {
            get {
                return endField;
            }
            set {
                endField = value;
                RaisePropertyChanged("End");
            }
        }
        [System.Xml.Serialization.XmlAttribute]
        public string Type {
            get {
                return typeField;
            }
            set {
                typeField = value;
                RaisePropertyChanged("Type");
            }
        }
        [System.Xml.Serialization.XmlAttribute]
        public string ID {
            get {
                return idField;
            }
            set {
                idField = value;
                RaisePropertyChanged("ID");
            }
        }
        [System.Xml.Serialization.XmlAttribute]
        public string[] ListOfItineraryItemRPH {
            get {
                return listOfItineraryItemRPHField;
            }
            set {
                listOfItineraryItemRPHField = value;
                RaisePropertyChanged("ListOfItineraryItemRPH");
            }
        }
        [System.Xml.Serialization.XmlAttribute]
        public string[] ListOfExtraRPH {
            get {
                return listOfExtraRPHField;
            }
            set {
                listOfExtraRPHField = value;
                RaisePropertyChanged("ListOfExtraRPH");
            }
        }
        public PkgCautionType() {
        }
    }
}
