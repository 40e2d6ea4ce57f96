namespace LibreriaWS.WSAppuntamenti {
    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(Namespace = "http://tempuri.org/")]
    public partial class Appuntamento : System.ComponentModel.INotifyPropertyChanged {
        private int idField;
        private string clienteField;
        private System.DateTime dataOraInizioField;
        private System.DateTime dataOraFineField;
        private string luogoField;
        private string oggettoField;
        private int idTecnicoField;
        private string licenzaUsoClienteField;
        [System.Xml.Serialization.XmlElement(Order = 0)]
        public int Id {
            get {
                return idField;
            }
            set {
                idField = value;
                RaisePropertyChanged("Id");
            }
        }
        [System.Xml.Serialization.XmlElement(Order = 1)]
        public string Cliente {
            get {
                return clienteField;
            }
            set {
                clienteField = value;
                RaisePropertyChanged("Cliente");
            }
        }
        [System.Xml.Serialization.XmlElement(Order = 2)]
        public System.DateTime DataOraInizio {
            get {
                return dataOraInizioField;
            }
            set {
                dataOraInizioField = value;
                RaisePropertyChanged("DataOraInizio");
            }
        }
        [System.Xml.Serialization.XmlElement(Order = 3)]
        public System.DateTime DataOraFine {
            get {
                return dataOraFineField;
            }
            set {
                dataOraFineField = value;
                RaisePropertyChanged("DataOraFine");
            }
        }
        [System.Xml.Serialization.XmlElement(Order = 4)]
        public string Luogo {
            get {
                return luogoField;
            }
            set {
                luogoField = value;
                RaisePropertyChanged("Luogo");
            }
        }
        [System.Xml.Serialization.XmlElement(Order = 5)]
        public string Oggetto {
            get {
                return oggettoField;
            }
            set {
                oggettoField = value;
                RaisePropertyChanged("Oggetto");
            }
        }
        [System.Xml.Serialization.XmlElement(Order = 6)]
        public int IdTecnico {
            get {
                return idTecnicoField;
            }
            set {
                idTecnicoField = value;
                RaisePropertyChanged("IdTecnico");
            }
        }
        [System.Xml.Serialization.XmlElement(Order = 7)]
        public string LicenzaUsoCliente {
            get {
                return licenzaUsoClienteField;
            }
            set {
                licenzaUsoClienteField = value;
                RaisePropertyChanged("LicenzaUsoCliente");
            }
        }
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public Appuntamento() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(Namespace = "http://tempuri.org/")]
    public partial class Tecnico : System.ComponentModel.INotifyPropertyChanged {
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public Tecnico() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(Namespace = "http://tempuri.org/")]
    public partial class Cliente : System.ComponentModel.INotifyPropertyChanged {
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public Cliente() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(Namespace = "http://tempuri.org/")]
    public partial class EsitoAppuntamento : System.ComponentModel.INotifyPropertyChanged {
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public EsitoAppuntamento() {
        }
    }
}
