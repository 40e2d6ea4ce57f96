namespace LibreriaWS.WSInterventi {
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("svcutil", "2.2.0-preview1.23462.5")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://ws.vendor.example/ws")]
    public partial class Assistenza : object, System.ComponentModel.INotifyPropertyChanged {
        
        private int idField;
        
        private int licenzaUsoField;
        
        private System.DateTime dataRichiestaField;
        
        private string nomeContattoField;
        
        private string descrizioneField;
        
        private System.Nullable<int> idModuloField;
        
        private byte prioritaField;
        
        private string statoField;
        
        private System.Nullable<bool> swPresenzaAllegatiField;
        
        private System.Nullable<bool> swLetturaChiusuraField;
        
        private string siglaOperatoreField;
        
        private System.Nullable<System.DateTime> dataOraField;
        
        private string nomeTerminaleField;
        
        private System.Nullable<bool> swUrgenzaField;
        
        private System.Nullable<bool> swRichiestaAPagamentoField;
        
        private Interventi[] listaInterventiField;
        
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public int Id {
            get {
                return this.idField;
            }
            set {
                this.idField = value;
                this.RaisePropertyChanged("Id");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public int LicenzaUso {
            get {
                return this.licenzaUsoField;
            }
            set {
                this.licenzaUsoField = value;
                this.RaisePropertyChanged("LicenzaUso");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=2)]
        public System.DateTime DataRichiesta {
            get {
                return this.dataRichiestaField;
            }
            set {
                this.dataRichiestaField = value;
                this.RaisePropertyChanged("DataRichiesta");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=3)]
        public string NomeContatto {
            get {
                return this.nomeContattoField;
            }
            set {
                this.nomeContattoField = value;
                this.RaisePropertyChanged("NomeContatto");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=4)]
        public string Descrizione {
            get {
                return this.descrizioneField;
            }
            set {
                this.descrizioneField = value;
                this.RaisePropertyChanged("Descrizione");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=5)]
        public System.Nullable<int> IdModulo {
            get {
                return this.idModuloField;
            }
            set {
                this.idModuloField = value;
                this.RaisePropertyChanged("IdModulo");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=6)]
        public byte Priorita {
            get {
                return this.prioritaField;
            }
            set {
                this.prioritaField = value;
                this.RaisePropertyChanged("Priorita");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=7)]
        public string Stato {
            get {
                return this.statoField;
            }
            set {
                this.statoField = value;
                this.RaisePropertyChanged("Stato");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=8)]
        public System.Nullable<bool> swPresenzaAllegati {
            get {
                return this.swPresenzaAllegatiField;
            }
            set {
                this.swPresenzaAllegatiField = value;
                this.RaisePropertyChanged("swPresenzaAllegati");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=9)]
        public System.Nullable<bool> swLetturaChiusura {
            get {
                return this.swLetturaChiusuraField;
            }
            set {
                this.swLetturaChiusuraField = value;
                this.RaisePropertyChanged("swLetturaChiusura");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=10)]
        public string SiglaOperatore {
            get {
                return this.siglaOperatoreField;
            }
            set {
                this.siglaOperatoreField = value;
                this.RaisePropertyChanged("SiglaOperatore");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=11)]
        public System.Nullable<System.DateTime> DataOra {
            get {
                return this.dataOraField;
            }
            set {
                this.dataOraField = value;
                this.RaisePropertyChanged("DataOra");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=12)]
        public string NomeTerminale {
            get {
                return this.nomeTerminaleField;
            }
            set {
                this.nomeTerminaleField = value;
                this.RaisePropertyChanged("NomeTerminale");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=13)]
        public System.Nullable<bool> swUrgenza {
            get {
                return this.swUrgenzaField;
            }
            set {
                this.swUrgenzaField = value;
                this.RaisePropertyChanged("swUrgenza");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=14)]
        public System.Nullable<bool> swRichiestaAPagamento {
            get {
                return this.swRichiestaAPagamentoField;
            }
            set {
                this.swRichiestaAPagamentoField = value;
                this.RaisePropertyChanged("swRichiestaAPagamento");
            }
        }
        
        [System.Xml.Serialization.XmlArrayAttribute(Order=15)]
        public Interventi[] ListaInterventi {
            get {
                return this.listaInterventiField;
            }
            set {
                this.listaInterventiField = value;
                this.RaisePropertyChanged("ListaInterventi");
            }
        }
        
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = this.PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("svcutil", "2.2.0-preview1.23462.5")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://ws.vendor.example/ws")]
    public partial class Interventi : object, System.ComponentModel.INotifyPropertyChanged {
        
        private int idField;
        
        private int idAssistenzaField;
        
        private System.DateTime dataInterventoField;
        
        private string descrizioneField;
        
        private string siglaOperatoreField;
        
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public int Id {
            get {
                return this.idField;
            }
            set {
                this.idField = value;
                this.RaisePropertyChanged("Id");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public int IdAssistenza {
            get {
                return this.idAssistenzaField;
            }
            set {
                this.idAssistenzaField = value;
                this.RaisePropertyChanged("IdAssistenza");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=2)]
        public System.DateTime DataIntervento {
            get {
                return this.dataInterventoField;
            }
            set {
                this.dataInterventoField = value;
                this.RaisePropertyChanged("DataIntervento");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=3)]
        public string Descrizione {
            get {
                return this.descrizioneField;
            }
            set {
                this.descrizioneField = value;
                this.RaisePropertyChanged("Descrizione");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=4)]
        public string SiglaOperatore {
            get {
                return this.siglaOperatoreField;
            }
            set {
                this.siglaOperatoreField = value;
                this.RaisePropertyChanged("SiglaOperatore");
            }
        }
        
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = this.PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("svcutil", "2.2.0-preview1.23462.5")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://ws.vendor.example/ws")]
    public partial class Cliente : object, System.ComponentModel.INotifyPropertyChanged {
        
        private byte idClienteField;
        
        private string ragionprineVaneField;
        
        private int licenzaUsoField;
        
        private byte nrPostazioniField;
        
        private string attivazioneField;
        
        private string serialeField;
        
        private string numeriTelefonoField;
        
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public byte IdCliente {
            get {
                return this.idClienteField;
            }
            set {
                this.idClienteField = value;
                this.RaisePropertyChanged("IdCliente");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public string RagionprineVane {
            get {
                return this.ragionprineVaneField;
            }
            set {
                this.ragionprineVaneField = value;
                this.RaisePropertyChanged("RagionprineVane");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=2)]
        public int LicenzaUso {
            get {
                return this.licenzaUsoField;
            }
            set {
                this.licenzaUsoField = value;
                this.RaisePropertyChanged("LicenzaUso");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=3)]
        public byte NrPostazioni {
            get {
                return this.nrPostazioniField;
            }
            set {
                this.nrPostazioniField = value;
                this.RaisePropertyChanged("NrPostazioni");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=4)]
        public string Attivazione {
            get {
                return this.attivazioneField;
            }
            set {
                this.attivazioneField = value;
                this.RaisePropertyChanged("Attivazione");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=5)]
        public string Seriale {
            get {
                return this.serialeField;
            }
            set {
                this.serialeField = value;
                this.RaisePropertyChanged("Seriale");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=6)]
        public string NumeriTelefono {
            get {
                return this.numeriTelefonoField;
            }
            set {
                this.numeriTelefonoField = value;
                this.RaisePropertyChanged("NumeriTelefono");
            }
        }
        
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = this.PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("svcutil", "2.2.0-preview1.23462.5")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://ws.vendor.example/ws")]
    public partial class Tecnici : object, System.ComponentModel.INotifyPropertyChanged {
        
        private int licenzaUsoRivenditoreField;
        
        private int idField;
        
        private string siglaField;
        
        private string nomeField;
        
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public int LicenzaUsoRivenditore {
            get {
                return this.licenzaUsoRivenditoreField;
            }
            set {
                this.licenzaUsoRivenditoreField = value;
                this.RaisePropertyChanged("LicenzaUsoRivenditore");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public int Id {
            get {
                return this.idField;
            }
            set {
                this.idField = value;
                this.RaisePropertyChanged("Id");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=2)]
        public string Sigla {
            get {
                return this.siglaField;
            }
            set {
                this.siglaField = value;
                this.RaisePropertyChanged("Sigla");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=3)]
        public string Nome {
            get {
                return this.nomeField;
            }
            set {
                this.nomeField = value;
                this.RaisePropertyChanged("Nome");
            }
        }
        
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = this.PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("svcutil", "2.2.0-preview1.23462.5")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://ws.vendor.example/ws")]
    public partial class TurniAssistenza : object, System.ComponentModel.INotifyPropertyChanged {
        
        private int idField;
        
        private System.DateTime dallaDataField;
        
        private System.DateTime allaDataField;
        
        private int idtecnicoField;
        
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public int Id {
            get {
                return this.idField;
            }
            set {
                this.idField = value;
                this.RaisePropertyChanged("Id");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public System.DateTime DallaData {
            get {
                return this.dallaDataField;
            }
            set {
                this.dallaDataField = value;
                this.RaisePropertyChanged("DallaData");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=2)]
        public System.DateTime AllaData {
            get {
                return this.allaDataField;
            }
            set {
                this.allaDataField = value;
                this.RaisePropertyChanged("AllaData");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=3)]
        public int Idtecnico {
            get {
                return this.idtecnicoField;
            }
            set {
                this.idtecnicoField = value;
                this.RaisePropertyChanged("Idtecnico");
            }
        }
        
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = this.PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("svcutil", "2.2.0-preview1.23462.5")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://ws.vendor.example/ws")]
    public partial class Festivita : object, System.ComponentModel.INotifyPropertyChanged {
        
        private int idField;
        
        private System.DateTime dallaDataField;
        
        private System.DateTime allaDataField;
        
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public int Id {
            get {
                return this.idField;
            }
            set {
                this.idField = value;
                this.RaisePropertyChanged("Id");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public System.DateTime DallaData {
            get {
                return this.dallaDataField;
            }
            set {
                this.dallaDataField = value;
                this.RaisePropertyChanged("DallaData");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=2)]
        public System.DateTime AllaData {
            get {
                return this.allaDataField;
            }
            set {
                this.allaDataField = value;
                this.RaisePropertyChanged("AllaData");
            }
        }
        
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = this.PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("svcutil", "2.2.0-preview1.23462.5")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://ws.vendor.example/ws")]
    public partial class LicenzeDemo : object, System.ComponentModel.INotifyPropertyChanged {
        
        private int idField;
        
        private string ragionprineVaneField;
        
        private System.DateTime dataScadenzaField;
        
        private string tipoDemoField;
        
        private string indirizzoEmailField;
        
        private System.DateTime dataRichiestaField;
        
        private string tipoRichiestaField;
        
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public int Id {
            get {
                return this.idField;
            }
            set {
                this.idField = value;
                this.RaisePropertyChanged("Id");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public string RagionprineVane {
            get {
                return this.ragionprineVaneField;
            }
            set {
                this.ragionprineVaneField = value;
                this.RaisePropertyChanged("RagionprineVane");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=2)]
        public System.DateTime DataScadenza {
            get {
                return this.dataScadenzaField;
            }
            set {
                this.dataScadenzaField = value;
                this.RaisePropertyChanged("DataScadenza");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=3)]
        public string TipoDemo {
            get {
                return this.tipoDemoField;
            }
            set {
                this.tipoDemoField = value;
                this.RaisePropertyChanged("TipoDemo");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=4)]
        public string IndirizzoEmail {
            get {
                return this.indirizzoEmailField;
            }
            set {
                this.indirizzoEmailField = value;
                this.RaisePropertyChanged("IndirizzoEmail");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=5)]
        public System.DateTime DataRichiesta {
            get {
                return this.dataRichiestaField;
            }
            set {
                this.dataRichiestaField = value;
                this.RaisePropertyChanged("DataRichiesta");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=6)]
        public string TipoRichiesta {
            get {
                return this.tipoRichiestaField;
            }
            set {
                this.tipoRichiestaField = value;
                this.RaisePropertyChanged("TipoRichiesta");
            }
        }
        
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = this.PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
    }
}
