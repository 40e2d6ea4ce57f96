namespace LibreriaWS.WSUpdateContratti {
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.ServiceModel.ServiceContractAttribute(Namespace="http://tempuri.org/", ConfigurationName="LibreriaWS.WSUpdateContratti.UpdateContrattiSoap")]
    public interface UpdateContrattiSoap {
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/GetFile", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        byte[] GetFile(int idupdate, string nomefile);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/GetFile", ReplyAction="*")]
        System.Threading.Tasks.Task<byte[]> GetFileAsync(int idupdate, string nomefile);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/GetAggiornamentiByDate", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        InfoAggiornamento[] GetAggiornamentiByDate(System.DateTime dalladata, System.DateTime alladata);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/GetAggiornamentiByDate", ReplyAction="*")]
        System.Threading.Tasks.Task<InfoAggiornamento[]> GetAggiornamentiByDateAsync(System.DateTime dalladata, System.DateTime alladata);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/GetAggiornamenti", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        InfoAggiornamento[] GetAggiornamenti(System.DateTime datapubblicazione);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/GetAggiornamenti", ReplyAction="*")]
        System.Threading.Tasks.Task<InfoAggiornamento[]> GetAggiornamentiAsync(System.DateTime datapubblicazione);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/GetUpdateContrattoByIdPubblicazione", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        Aggiornamento GetUpdateContrattoByIdPubblicazione(int idpubblicazione);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/GetUpdateContrattoByIdPubblicazione", ReplyAction="*")]
        System.Threading.Tasks.Task<Aggiornamento> GetUpdateContrattoByIdPubblicazioneAsync(int idpubblicazione);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/GetContratti", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        Contratto[] GetContratti();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/GetContratti", ReplyAction="*")]
        System.Threading.Tasks.Task<Contratto[]> GetContrattiAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/GetDecorrenzeContratto", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        Decorrenza[] GetDecorrenzeContratto(int idcontratto);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/GetDecorrenzeContratto", ReplyAction="*")]
        System.Threading.Tasks.Task<Decorrenza[]> GetDecorrenzeContrattoAsync(int idcontratto);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/GetUpdateContrattoByDecorrenza", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        Aggiornamento GetUpdateContrattoByDecorrenza(int idcontratto, int idelemento, System.DateTime decorrenza);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/GetUpdateContrattoByDecorrenza", ReplyAction="*")]
        System.Threading.Tasks.Task<Aggiornamento> GetUpdateContrattoByDecorrenzaAsync(int idcontratto, int idelemento, System.DateTime decorrenza);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/InsertAggiornamento", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void InsertAggiornamento(DatiAggiornamento dati);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/InsertAggiornamento", ReplyAction="*")]
        System.Threading.Tasks.Task InsertAggiornamentoAsync(DatiAggiornamento dati);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/CreaTabelle", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void CreaTabelle(Contratto[] listacontratti, Livello[] listalivelli, ElementoRetributivo[] listaelementi);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/CreaTabelle", ReplyAction="*")]
        System.Threading.Tasks.Task CreaTabelleAsync(Contratto[] listacontratti, Livello[] listalivelli, ElementoRetributivo[] listaelementi);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/CancellaAggiornamento", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void CancellaAggiornamento(int id);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/CancellaAggiornamento", ReplyAction="*")]
        System.Threading.Tasks.Task CancellaAggiornamentoAsync(int id);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/CancellaAggiornamenti", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void CancellaAggiornamenti();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/CancellaAggiornamenti", ReplyAction="*")]
        System.Threading.Tasks.Task CancellaAggiornamentiAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/PubblicaFile", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void PubblicaFile(byte[] file, string nomefile);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/PubblicaFile", ReplyAction="*")]
        System.Threading.Tasks.Task PubblicaFileAsync(byte[] file, string nomefile);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/CancellaValoriPaga", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void CancellaValoriPaga();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/CancellaValoriPaga", ReplyAction="*")]
        System.Threading.Tasks.Task CancellaValoriPagaAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/InsertValoriPaga", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void InsertValoriPaga(ValorePaga[] valori);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/InsertValoriPaga", ReplyAction="*")]
        System.Threading.Tasks.Task InsertValoriPagaAsync(ValorePaga[] valori);
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://tempuri.org/")]
    public partial class InfoAggiornamento : object, System.ComponentModel.INotifyPropertyChanged {
        
        private int idField;
        
        private System.DateTime dataPubblicazioneField;
        
        private string descrizioneField;
        
        private System.Nullable<int> idContrattoField;
        
        private string tipoField;
        
        private string linkField;
        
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
        public System.DateTime DataPubblicazione {
            get {
                return this.dataPubblicazioneField;
            }
            set {
                this.dataPubblicazioneField = value;
                this.RaisePropertyChanged("DataPubblicazione");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=2)]
        public string Descrizione {
            get {
                return this.descrizioneField;
            }
            set {
                this.descrizioneField = value;
                this.RaisePropertyChanged("Descrizione");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=3)]
        public System.Nullable<int> IdContratto {
            get {
                return this.idContrattoField;
            }
            set {
                this.idContrattoField = value;
                this.RaisePropertyChanged("IdContratto");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=4)]
        public string Tipo {
            get {
                return this.tipoField;
            }
            set {
                this.tipoField = value;
                this.RaisePropertyChanged("Tipo");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=5)]
        public string Link {
            get {
                return this.linkField;
            }
            set {
                this.linkField = value;
                this.RaisePropertyChanged("Link");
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
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://tempuri.org/")]
    public partial class DatiAggiornamento : object, System.ComponentModel.INotifyPropertyChanged {
        
        private InfoAggiornamento infoField;
        
        private ValorePaga[] valoriField;
        
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public InfoAggiornamento Info {
            get {
                return this.infoField;
            }
            set {
                this.infoField = value;
                this.RaisePropertyChanged("Info");
            }
        }
        
        [System.Xml.Serialization.XmlArrayAttribute(Order=1)]
        public ValorePaga[] Valori {
            get {
                return this.valoriField;
            }
            set {
                this.valoriField = value;
                this.RaisePropertyChanged("Valori");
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
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://tempuri.org/")]
    public partial class Aggiornamento : object, System.ComponentModel.INotifyPropertyChanged {
        
        private Contratto contrattoField;
        
        private ValorePaga[] valoriField;
        
        private ElementoRetributivo[] elementiField;
        
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public Contratto Contratto {
            get {
                return this.contrattoField;
            }
            set {
                this.contrattoField = value;
                this.RaisePropertyChanged("Contratto");
            }
        }
        
        [System.Xml.Serialization.XmlArrayAttribute(Order=1)]
        public ValorePaga[] Valori {
            get {
                return this.valoriField;
            }
            set {
                this.valoriField = value;
                this.RaisePropertyChanged("Valori");
            }
        }
        
        [System.Xml.Serialization.XmlArrayAttribute(Order=2)]
        public ElementoRetributivo[] Elementi {
            get {
                return this.elementiField;
            }
            set {
                this.elementiField = value;
                this.RaisePropertyChanged("Elementi");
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
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://tempuri.org/")]
    public partial class Contratto : object, System.ComponentModel.INotifyPropertyChanged {
        
        private int idField;
        
        private string descrizioneField;
        
        private string cCNLField;
        
        private Livello[] livelliField;
        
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
        public string Descrizione {
            get {
                return this.descrizioneField;
            }
            set {
                this.descrizioneField = value;
                this.RaisePropertyChanged("Descrizione");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=2)]
        public string CCNL {
            get {
                return this.cCNLField;
            }
            set {
                this.cCNLField = value;
                this.RaisePropertyChanged("CCNL");
            }
        }
        
        [System.Xml.Serialization.XmlArrayAttribute(Order=3)]
        public Livello[] Livelli {
            get {
                return this.livelliField;
            }
            set {
                this.livelliField = value;
                this.RaisePropertyChanged("Livelli");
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
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://tempuri.org/")]
    public partial class Livello : object, System.ComponentModel.INotifyPropertyChanged {
        
        private int idField;
        
        private string codiceField;
        
        private string descrizioneField;
        
        private int idContrattoField;
        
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
        public string Codice {
            get {
                return this.codiceField;
            }
            set {
                this.codiceField = value;
                this.RaisePropertyChanged("Codice");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=2)]
        public string Descrizione {
            get {
                return this.descrizioneField;
            }
            set {
                this.descrizioneField = value;
                this.RaisePropertyChanged("Descrizione");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=3)]
        public int IdContratto {
            get {
                return this.idContrattoField;
            }
            set {
                this.idContrattoField = value;
                this.RaisePropertyChanged("IdContratto");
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
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://tempuri.org/")]
    public partial class ElementoRetributivo : object, System.ComponentModel.INotifyPropertyChanged {
        
        private int idField;
        
        private string codiceField;
        
        private string descrizioneField;
        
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
        public string Codice {
            get {
                return this.codiceField;
            }
            set {
                this.codiceField = value;
                this.RaisePropertyChanged("Codice");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=2)]
        public string Descrizione {
            get {
                return this.descrizioneField;
            }
            set {
                this.descrizioneField = value;
                this.RaisePropertyChanged("Descrizione");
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
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://tempuri.org/")]
    public partial class ValorePaga : object, System.ComponentModel.INotifyPropertyChanged {
        
        private int idContrattoField;
        
        private int idLivelloField;
        
        private int idElementoField;
        
        private System.DateTime decorrenzaField;
        
        private System.Nullable<decimal> valoreField;
        
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public int IdContratto {
            get {
                return this.idContrattoField;
            }
            set {
                this.idContrattoField = value;
                this.RaisePropertyChanged("IdContratto");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public int IdLivello {
            get {
                return this.idLivelloField;
            }
            set {
                this.idLivelloField = value;
                this.RaisePropertyChanged("IdLivello");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=2)]
        public int IdElemento {
            get {
                return this.idElementoField;
            }
            set {
                this.idElementoField = value;
                this.RaisePropertyChanged("IdElemento");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=3)]
        public System.DateTime Decorrenza {
            get {
                return this.decorrenzaField;
            }
            set {
                this.decorrenzaField = value;
                this.RaisePropertyChanged("Decorrenza");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=4)]
        public System.Nullable<decimal> Valore {
            get {
                return this.valoreField;
            }
            set {
                this.valoreField = value;
                this.RaisePropertyChanged("Valore");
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
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://tempuri.org/")]
    public partial class Decorrenza : object, System.ComponentModel.INotifyPropertyChanged {
        
        private System.DateTime dataField;
        
        private int idElementoField;
        
        private string elementoField;
        
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public System.DateTime Data {
            get {
                return this.dataField;
            }
            set {
                this.dataField = value;
                this.RaisePropertyChanged("Data");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public int IdElemento {
            get {
                return this.idElementoField;
            }
            set {
                this.idElementoField = value;
                this.RaisePropertyChanged("IdElemento");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=2)]
        public string Elemento {
            get {
                return this.elementoField;
            }
            set {
                this.elementoField = value;
                this.RaisePropertyChanged("Elemento");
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
