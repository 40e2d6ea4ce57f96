namespace LibreriaWS.WSSiteMinder {

    public partial class OTA_HotelAvailRS {
        private object[] itemsField;
        [System.Xml.Serialization.XmlElement("Errors", typeof(ErrorsType), Order = 0)]
        [System.Xml.Serialization.XmlElement("Success", typeof(SuccessType), Order = 0)]
        [System.Xml.Serialization.XmlElement("Warnings", typeof(WarningsType), Order = 0)]
        public object[] Items {
            get {
                return itemsField;
            }
            set {
                itemsField = value;
                RaisePropertyChanged("Items");
            }
        }
    }

    public partial class OTA_HotelAvailNotifRS {
        private object[] itemsField;
        [System.Xml.Serialization.XmlElement("Errors", typeof(ErrorsType), Order = 0)]
        [System.Xml.Serialization.XmlElement("Success", typeof(SuccessType), Order = 0)]
        [System.Xml.Serialization.XmlElement("Warnings", typeof(WarningsType), Order = 0)]
        public object[] Items {
            get {
                return itemsField;
            }
            set {
                itemsField = value;
                RaisePropertyChanged("Items");
            }
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public partial class SuccessType : System.ComponentModel.INotifyPropertyChanged {
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public SuccessType() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public partial class WarningsType : System.ComponentModel.INotifyPropertyChanged {
        private WarningType[] warningField;
        [System.Xml.Serialization.XmlElement("Warning", Order = 0)]
        public WarningType[] Warning {
            get {
                return warningField;
            }
            set {
                warningField = value;
                RaisePropertyChanged("Warning");
            }
        }
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public WarningsType() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public partial class ErrorsType : System.ComponentModel.INotifyPropertyChanged {
        private ErrorType[] errorField;
        [System.Xml.Serialization.XmlElement("Error", Order = 0)]
        public ErrorType[] Error {
            get {
                return errorField;
            }
            set {
                errorField = value;
                RaisePropertyChanged("Error");
            }
        }
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public ErrorsType() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public partial class FreeTextType : System.ComponentModel.INotifyPropertyChanged {
        private string languageField;
        private string valueField;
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
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public FreeTextType() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public partial class WarningType : FreeTextType {
        private string typeField;
        private string codeField;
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
        public string Code {
            get {
                return codeField;
            }
            set {
                codeField = value;
                RaisePropertyChanged("Code");
            }
        }
        public WarningType() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public partial class ErrorType : FreeTextType {
        private string typeField;
        private string codeField;
        private string shortTextField;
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
        public string Code {
            get {
                return codeField;
            }
            set {
                codeField = value;
                RaisePropertyChanged("Code");
            }
        }
        [System.Xml.Serialization.XmlAttribute]
        public string ShortText {
            get {
                return shortTextField;
            }
            set {
                shortTextField = value;
                RaisePropertyChanged("ShortText");
            }
        }
        public ErrorType() {
        }
    }
}
