namespace LibreriaWS.WSAttivazioni {
    using System;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://vendor.example/")]
    public partial class DatiClienteFE : object, System.ComponentModel.INotifyPropertyChanged {
        
        private int idField;
        
        private int licenzausoField;
        
        private string descrizioneField;
        
        private string utenteField;
        
        private string passwordField;
        
        private bool swinvioesteriField;
        
        private bool swinvioesteriFieldSpecified;
        
        private string portaleField;
        
        private bool swescludicontatoreField;
        
        private bool swescludicontatoreFieldSpecified;
        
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
                return this.licenzausoField;
            }
            set {
                this.licenzausoField = value;
                this.RaisePropertyChanged("LicenzaUso");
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
        public string Utente {
            get {
                return this.utenteField;
            }
            set {
                this.utenteField = value;
                this.RaisePropertyChanged("Utente");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=4)]
        public string Password {
            get {
                return this.passwordField;
            }
            set {
                this.passwordField = value;
                this.RaisePropertyChanged("Password");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=5)]
        public bool swInvioEsteri {
            get {
                return this.swinvioesteriField;
            }
            set {
                this.swinvioesteriField = value;
                this.RaisePropertyChanged("swInvioEsteri");
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool swInvioEsteriSpecified {
            get {
                return this.swinvioesteriFieldSpecified;
            }
            set {
                this.swinvioesteriFieldSpecified = value;
                this.RaisePropertyChanged("swInvioEsteriSpecified");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=6)]
        public string Portale {
            get {
                return this.portaleField;
            }
            set {
                this.portaleField = value;
                this.RaisePropertyChanged("Portale");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=7)]
        public bool swEscludiContatore {
            get {
                return this.swescludicontatoreField;
            }
            set {
                this.swescludicontatoreField = value;
                this.RaisePropertyChanged("swEscludiContatore");
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool swEscludiContatoreSpecified {
            get {
                return this.swescludicontatoreFieldSpecified;
            }
            set {
                this.swescludicontatoreFieldSpecified = value;
                this.RaisePropertyChanged("swEscludiContatoreSpecified");
            }
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = this.PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "8.0.41")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlRootAttribute("FaqDetail", Namespace="http://www.vendor.example/Web", IsNullable=false)]
    public partial class CancellaDatiFormuleResponse {
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "8.0.41")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlRootAttribute("FaqDetail", Namespace="http://www.vendor.example/Web", IsNullable=false)]
    public partial class Faq {
        
        private int idField;
        
        private System.DateTime dataField;
        
        private string titoloField;
        
        private string contenutoField;
        
        private string areeField;
        
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public int Id {
            get {
                return this.idField;
            }
            set {
                this.idField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public System.DateTime Data {
            get {
                return this.dataField;
            }
            set {
                this.dataField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=2)]
        public string Titolo {
            get {
                return this.titoloField;
            }
            set {
                this.titoloField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=3)]
        public string Contenuto {
            get {
                return this.contenutoField;
            }
            set {
                this.contenutoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=4)]
        public string Aree {
            get {
                return this.areeField;
            }
            set {
                this.areeField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://vendor.example/")]
    public partial class DatiFormule : object, System.ComponentModel.INotifyPropertyChanged {
        
        private int idField;
        
        private int licenzausoField;
        
        private string tipoField;
        
        private string nomeField;
        
        private string sorgenteField;
        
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
                return this.licenzausoField;
            }
            set {
                this.licenzausoField = value;
                this.RaisePropertyChanged("LicenzaUso");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=2)]
        public string Tipo {
            get {
                return this.tipoField;
            }
            set {
                this.tipoField = value;
                this.RaisePropertyChanged("Tipo");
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
        
        [System.Xml.Serialization.XmlElementAttribute(Order=4)]
        public string Sorgente {
            get {
                return this.sorgenteField;
            }
            set {
                this.sorgenteField = value;
                this.RaisePropertyChanged("Sorgente");
            }
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = this.PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://vendor.example/")]
    public partial class LicenzePagheTravasi : object, System.ComponentModel.INotifyPropertyChanged {
        
        private int idField;
        
        private int licenzausoField;
        
        private string databasefromField;
        
        private System.DateTime datacaricoField;
        
        private string utenteField;
        
        private string nometabellaField;
        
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
        public int Licenzauso {
            get {
                return this.licenzausoField;
            }
            set {
                this.licenzausoField = value;
                this.RaisePropertyChanged("Licenzauso");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=2)]
        public string Databasefrom {
            get {
                return this.databasefromField;
            }
            set {
                this.databasefromField = value;
                this.RaisePropertyChanged("Databasefrom");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=3)]
        public System.DateTime Datacarico {
            get {
                return this.datacaricoField;
            }
            set {
                this.datacaricoField = value;
                this.RaisePropertyChanged("Datacarico");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=4)]
        public string Utente {
            get {
                return this.utenteField;
            }
            set {
                this.utenteField = value;
                this.RaisePropertyChanged("Utente");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=5)]
        public string Nometabella {
            get {
                return this.nometabellaField;
            }
            set {
                this.nometabellaField = value;
                this.RaisePropertyChanged("Nometabella");
            }
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = this.PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "8.0.41")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlRootAttribute("FaqDetail", Namespace="http://www.vendor.example/Web", IsNullable=false)]
    public partial class SincronizzaDatiClentiResponse {
        
        private bool sincronizzaDatiClentiResultField;
        
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public bool SincronizzaDatiClentiResult {
            get {
                return this.sincronizzaDatiClentiResultField;
            }
            set {
                this.sincronizzaDatiClentiResultField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "8.0.41")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlRootAttribute("FaqDetail", Namespace="http://www.vendor.example/Web", IsNullable=false)]
    public partial class GetEndpointAppResponse {
        
        private EndPointApp[] getEndpointAppResultField;
        
        [System.Xml.Serialization.XmlArrayItemAttribute("EndPointApp", IsNullable=false)]
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public EndPointApp[] GetEndpointAppResult {
            get {
                return this.getEndpointAppResultField;
            }
            set {
                this.getEndpointAppResultField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://vendor.example/")]
    public partial class FEAnno : object, System.ComponentModel.INotifyPropertyChanged {
        
        private int idField;
        
        private int idfeField;
        
        private int esercizioField;
        
        private int numerodocumentiField;
        
        private bool swsoloxmlField;
        
        private bool swsoloxmlFieldSpecified;
        
        private int documentiutilizzatiField;
        
        private bool documentiutilizzatiFieldSpecified;
        
        private bool swsoloinvioField;
        
        private bool swsoloinvioFieldSpecified;
        
        private decimal importofatturadnrField;
        
        private bool importofatturadnrFieldSpecified;
        
        private string pagamentodnrField;
        
        private bool swconguaglioField;
        
        private bool swconguaglioFieldSpecified;
        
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
        public int IdFE {
            get {
                return this.idfeField;
            }
            set {
                this.idfeField = value;
                this.RaisePropertyChanged("IdFE");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=2)]
        public int Esercizio {
            get {
                return this.esercizioField;
            }
            set {
                this.esercizioField = value;
                this.RaisePropertyChanged("Esercizio");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=3)]
        public int NumeroDocumenti {
            get {
                return this.numerodocumentiField;
            }
            set {
                this.numerodocumentiField = value;
                this.RaisePropertyChanged("NumeroDocumenti");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=4)]
        public bool swSoloXml {
            get {
                return this.swsoloxmlField;
            }
            set {
                this.swsoloxmlField = value;
                this.RaisePropertyChanged("swSoloXml");
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool swSoloXmlSpecified {
            get {
                return this.swsoloxmlFieldSpecified;
            }
            set {
                this.swsoloxmlFieldSpecified = value;
                this.RaisePropertyChanged("swSoloXmlSpecified");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=5)]
        public int DocumentiUtilizzati {
            get {
                return this.documentiutilizzatiField;
            }
            set {
                this.documentiutilizzatiField = value;
                this.RaisePropertyChanged("DocumentiUtilizzati");
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool DocumentiUtilizzatiSpecified {
            get {
                return this.documentiutilizzatiFieldSpecified;
            }
            set {
                this.documentiutilizzatiFieldSpecified = value;
                this.RaisePropertyChanged("DocumentiUtilizzatiSpecified");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=6)]
        public bool swSoloInvio {
            get {
                return this.swsoloinvioField;
            }
            set {
                this.swsoloinvioField = value;
                this.RaisePropertyChanged("swSoloInvio");
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool swSoloInvioSpecified {
            get {
                return this.swsoloinvioFieldSpecified;
            }
            set {
                this.swsoloinvioFieldSpecified = value;
                this.RaisePropertyChanged("swSoloInvioSpecified");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=7)]
        public decimal ImportoFatturaZENRELOR {
            get {
                return this.importofatturadnrField;
            }
            set {
                this.importofatturadnrField = value;
                this.RaisePropertyChanged("ImportoFatturaZENRELOR");
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool ImportoFatturaZENRELORSpecified {
            get {
                return this.importofatturadnrFieldSpecified;
            }
            set {
                this.importofatturadnrFieldSpecified = value;
                this.RaisePropertyChanged("ImportoFatturaZENRELORSpecified");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=8)]
        public string PagamentoZENRELOR {
            get {
                return this.pagamentodnrField;
            }
            set {
                this.pagamentodnrField = value;
                this.RaisePropertyChanged("PagamentoZENRELOR");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=9)]
        public bool swconguaglio {
            get {
                return this.swconguaglioField;
            }
            set {
                this.swconguaglioField = value;
                this.RaisePropertyChanged("swconguaglio");
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool swconguaglioSpecified {
            get {
                return this.swconguaglioFieldSpecified;
            }
            set {
                this.swconguaglioFieldSpecified = value;
                this.RaisePropertyChanged("swconguaglioSpecified");
            }
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = this.PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://vendor.example/")]
    public partial class FE : object, System.ComponentModel.INotifyPropertyChanged {
        
        private int idField;
        
        private int licenzausoField;
        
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
        public int LicenzaUso {
            get {
                return this.licenzausoField;
            }
            set {
                this.licenzausoField = value;
                this.RaisePropertyChanged("LicenzaUso");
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
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = this.PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://vendor.example/")]
    public partial class Aggiornamenti : object, System.ComponentModel.INotifyPropertyChanged {
        
        private int sezioneField;
        
        private string releaseField;
        
        private System.DateTime dataaggiornamentoField;
        
        private string nomefileField;
        
        private string notefileField;
        
        private string descrizioneField;
        
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public int Sezione {
            get {
                return this.sezioneField;
            }
            set {
                this.sezioneField = value;
                this.RaisePropertyChanged("Sezione");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public string Release {
            get {
                return this.releaseField;
            }
            set {
                this.releaseField = value;
                this.RaisePropertyChanged("Release");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=2)]
        public System.DateTime Dataaggiornamento {
            get {
                return this.dataaggiornamentoField;
            }
            set {
                this.dataaggiornamentoField = value;
                this.RaisePropertyChanged("Dataaggiornamento");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=3)]
        public string Nomefile {
            get {
                return this.nomefileField;
            }
            set {
                this.nomefileField = value;
                this.RaisePropertyChanged("Nomefile");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=4)]
        public string Notefile {
            get {
                return this.notefileField;
            }
            set {
                this.notefileField = value;
                this.RaisePropertyChanged("Notefile");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=5)]
        public string Descrizione {
            get {
                return this.descrizioneField;
            }
            set {
                this.descrizioneField = value;
                this.RaisePropertyChanged("Descrizione");
            }
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = this.PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "8.0.41")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlRootAttribute("FaqDetail", Namespace="http://www.vendor.example/Web", IsNullable=false)]
    public partial class PutFEResponse {
        
        private int putFEResultField;
        
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public int PutFEResult {
            get {
                return this.putFEResultField;
            }
            set {
                this.putFEResultField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "8.0.41")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlRootAttribute("FaqDetail", Namespace="http://www.vendor.example/Web", IsNullable=false)]
    public partial class PutFEAnnoResponse {
        
        private int putFEAnnoResultField;
        
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public int PutFEAnnoResult {
            get {
                return this.putFEAnnoResultField;
            }
            set {
                this.putFEAnnoResultField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://vendor.example/")]
    public partial class AggiornamentiWeb : object, System.ComponentModel.INotifyPropertyChanged {
        
        private int licenzausoField;
        
        private string releaseField;
        
        private string tipoField;
        
        private System.DateTime dataupdateField;
        
        private int moduloField;
        
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public int LicenzaUso {
            get {
                return this.licenzausoField;
            }
            set {
                this.licenzausoField = value;
                this.RaisePropertyChanged("LicenzaUso");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public string Release {
            get {
                return this.releaseField;
            }
            set {
                this.releaseField = value;
                this.RaisePropertyChanged("Release");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=2)]
        public string Tipo {
            get {
                return this.tipoField;
            }
            set {
                this.tipoField = value;
                this.RaisePropertyChanged("Tipo");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=3)]
        public System.DateTime Dataupdate {
            get {
                return this.dataupdateField;
            }
            set {
                this.dataupdateField = value;
                this.RaisePropertyChanged("Dataupdate");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=4)]
        public int Modulo {
            get {
                return this.moduloField;
            }
            set {
                this.moduloField = value;
                this.RaisePropertyChanged("Modulo");
            }
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = this.PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "8.0.41")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlRootAttribute("FaqDetail", Namespace="http://www.vendor.example/Web", IsNullable=false)]
    public partial class CancellaDatiFormuleRequest {
        
        private string tipoField;
        
        private string nomeField;
        
        private System.Nullable<int> licenzausoField;
        
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public string tipo {
            get {
                return this.tipoField;
            }
            set {
                this.tipoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public string nome {
            get {
                return this.nomeField;
            }
            set {
                this.nomeField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=2)]
        public System.Nullable<int> licenzauso {
            get {
                return this.licenzausoField;
            }
            set {
                this.licenzausoField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "8.0.41")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlRootAttribute("FaqDetail", Namespace="http://www.vendor.example/Web", IsNullable=false)]
    public partial class SincronizzaDatiClentiRequest {
        
        private int licenzaUsoField;
        
        private string ragionprineVaneField;
        
        private short nrPostazioniField;
        
        private string loginSitoField;
        
        private string passwordSitoField;
        
        private System.Nullable<int> numeroCedoliniAnnoField;
        
        private short licenzaUsoRivenditoreField;
        
        private string numeriTelefonoField;
        
        private System.Nullable<bool> swAssistenzaEstesaField;
        
        private System.Nullable<bool> swCloudField;
        
        private System.Nullable<int> numeroAziendeGaeDocumentiField;
        
        private string descrizioneinternaField;
        
        private System.Nullable<System.DateTime> datascadenzacontrattoField;
        
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public int LicenzaUso {
            get {
                return this.licenzaUsoField;
            }
            set {
                this.licenzaUsoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public string RagionprineVane {
            get {
                return this.ragionprineVaneField;
            }
            set {
                this.ragionprineVaneField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=2)]
        public short NrPostazioni {
            get {
                return this.nrPostazioniField;
            }
            set {
                this.nrPostazioniField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=3)]
        public string LoginSito {
            get {
                return this.loginSitoField;
            }
            set {
                this.loginSitoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=4)]
        public string PasswordSito {
            get {
                return this.passwordSitoField;
            }
            set {
                this.passwordSitoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=5)]
        public System.Nullable<int> NumeroCedoliniAnno {
            get {
                return this.numeroCedoliniAnnoField;
            }
            set {
                this.numeroCedoliniAnnoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=6)]
        public short LicenzaUsoRivenditore {
            get {
                return this.licenzaUsoRivenditoreField;
            }
            set {
                this.licenzaUsoRivenditoreField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=7)]
        public string NumeriTelefono {
            get {
                return this.numeriTelefonoField;
            }
            set {
                this.numeriTelefonoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=8)]
        public System.Nullable<bool> swAssistenzaEstesa {
            get {
                return this.swAssistenzaEstesaField;
            }
            set {
                this.swAssistenzaEstesaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=9)]
        public System.Nullable<bool> swCloud {
            get {
                return this.swCloudField;
            }
            set {
                this.swCloudField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=10)]
        public System.Nullable<int> NumeroAziendeGaeDocumenti {
            get {
                return this.numeroAziendeGaeDocumentiField;
            }
            set {
                this.numeroAziendeGaeDocumentiField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=11)]
        public string descrizioneinterna {
            get {
                return this.descrizioneinternaField;
            }
            set {
                this.descrizioneinternaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=12)]
        public System.Nullable<System.DateTime> datascadenzacontratto {
            get {
                return this.datascadenzacontrattoField;
            }
            set {
                this.datascadenzacontrattoField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://vendor.example/")]
    public partial class EndPointApp : object, System.ComponentModel.INotifyPropertyChanged {
        
        private int idField;
        
        private int licenzausoField;
        
        private int idmoduloField;
        
        private string endpointField;
        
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
                return this.licenzausoField;
            }
            set {
                this.licenzausoField = value;
                this.RaisePropertyChanged("LicenzaUso");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=2)]
        public int Idmodulo {
            get {
                return this.idmoduloField;
            }
            set {
                this.idmoduloField = value;
                this.RaisePropertyChanged("Idmodulo");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=3)]
        public string Endpoint {
            get {
                return this.endpointField;
            }
            set {
                this.endpointField = value;
                this.RaisePropertyChanged("Endpoint");
            }
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = this.PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "8.0.0")]
    public class WSAttivazioniSoapClient : System.ServiceModel.ClientBase<WSAttivazioniSoap>, WSAttivazioniSoap {
        
        public WSAttivazioniSoapClient(EndpointConfiguration endpointConfiguration) : 
                base(WSAttivazioniSoapClient.GetBindingForEndpoint(endpointConfiguration), WSAttivazioniSoapClient.GetEndpointAddress(endpointConfiguration)) {
            this.Endpoint.Name = endpointConfiguration.ToString();
        }
        
        public WSAttivazioniSoapClient(EndpointConfiguration endpointConfiguration, string remoteAddress) : 
                base(WSAttivazioniSoapClient.GetBindingForEndpoint(endpointConfiguration), new System.ServiceModel.EndpointAddress(remoteAddress)) {
            this.Endpoint.Name = endpointConfiguration.ToString();
        }
        
        public WSAttivazioniSoapClient(EndpointConfiguration endpointConfiguration, System.ServiceModel.EndpointAddress remoteAddress) : 
                base(WSAttivazioniSoapClient.GetBindingForEndpoint(endpointConfiguration), remoteAddress) {
            this.Endpoint.Name = endpointConfiguration.ToString();
        }
        
        public WSAttivazioniSoapClient(System.ServiceModel.Channels.Binding binding, System.ServiceModel.EndpointAddress remoteAddress) : 
                base(binding, remoteAddress) {
        }
        
        public int[] LeggiRiattivazioni(int licenzauso) {
            return base.Channel.LeggiRiattivazioni(licenzauso);
        }
        
        public System.Threading.Tasks.Task<int[]> LeggiRiattivazioniAsync(int licenzauso) {
            return base.Channel.LeggiRiattivazioniAsync(licenzauso);
        }
        
        public void CancellaRiattivazioneAnno(int licenzauso, int anno) {
            base.Channel.CancellaRiattivazioneAnno(licenzauso, anno);
        }
        
        public System.Threading.Tasks.Task CancellaRiattivazioneAnnoAsync(int licenzauso, int anno) {
            return base.Channel.CancellaRiattivazioneAnnoAsync(licenzauso, anno);
        }
        
        public void RicalcoloModuliAnno(int[] listaclienti, ModuliAnno[] lista) {
            base.Channel.RicalcoloModuliAnno(listaclienti, lista);
        }
        
        public System.Threading.Tasks.Task RicalcoloModuliAnnoAsync(int[] listaclienti, ModuliAnno[] lista) {
            return base.Channel.RicalcoloModuliAnnoAsync(listaclienti, lista);
        }
        
        public void AggiornaClientiCore(int licenzauso) {
            base.Channel.AggiornaClientiCore(licenzauso);
        }
        
        public System.Threading.Tasks.Task AggiornaClientiCoreAsync(int licenzauso) {
            return base.Channel.AggiornaClientiCoreAsync(licenzauso);
        }
        
        public bool LeggiClientiCore(int licenzauso) {
            return base.Channel.LeggiClientiCore(licenzauso);
        }
        
        public System.Threading.Tasks.Task<bool> LeggiClientiCoreAsync(int licenzauso) {
            return base.Channel.LeggiClientiCoreAsync(licenzauso);
        }
        
        public DatiClienteFE LeggiDatiClienteFE(string LicenzaUso, int idazienda) {
            return base.Channel.LeggiDatiClienteFE(LicenzaUso, idazienda);
        }
        
        public System.Threading.Tasks.Task<DatiClienteFE> LeggiDatiClienteFEAsync(string LicenzaUso, int idazienda) {
            return base.Channel.LeggiDatiClienteFEAsync(LicenzaUso, idazienda);
        }
        
        public DatiClienteFE[] LeggiDatiClientiFE() {
            return base.Channel.LeggiDatiClientiFE();
        }
        
        public System.Threading.Tasks.Task<DatiClienteFE[]> LeggiDatiClientiFEAsync() {
            return base.Channel.LeggiDatiClientiFEAsync();
        }
        
        public int PutDatiClienteFE(DatiClienteFE datife) {
            return base.Channel.PutDatiClienteFE(datife);
        }
        
        public System.Threading.Tasks.Task<int> PutDatiClienteFEAsync(DatiClienteFE datife) {
            return base.Channel.PutDatiClienteFEAsync(datife);
        }
        
        public void DescrizioneInterna(int licenzauso, string descrizioneinterna1) {
            base.Channel.DescrizioneInterna(licenzauso, descrizioneinterna1);
        }
        
        public System.Threading.Tasks.Task DescrizioneInternaAsync(int licenzauso, string descrizioneinterna) {
            return base.Channel.DescrizioneInternaAsync(licenzauso, descrizioneinterna);
        }
        
        public void UpdatePassword() {
            base.Channel.UpdatePassword();
        }
        
        public System.Threading.Tasks.Task UpdatePasswordAsync() {
            return base.Channel.UpdatePasswordAsync();
        }
        
        public DatiFormule[] GetFormule(int licenzauso) {
            return base.Channel.GetFormule(licenzauso);
        }
        
        public System.Threading.Tasks.Task<DatiFormule[]> GetFormuleAsync(int licenzauso) {
            return base.Channel.GetFormuleAsync(licenzauso);
        }
        
        public DatiFormule GetDatiFormula(int id) {
            return base.Channel.GetDatiFormula(id);
        }
        
        public System.Threading.Tasks.Task<DatiFormule> GetDatiFormulaAsync(int id) {
            return base.Channel.GetDatiFormulaAsync(id);
        }
        
        public void PutDatiFormule(DatiFormule dato) {
            base.Channel.PutDatiFormule(dato);
        }
        
        public System.Threading.Tasks.Task PutDatiFormuleAsync(DatiFormule dato) {
            return base.Channel.PutDatiFormuleAsync(dato);
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        CancellaDatiFormuleResponse WSAttivazioniSoap.CancellaDatiFormule(CancellaDatiFormuleRequest request) {
            return base.Channel.CancellaDatiFormule(request);
        }
        
        public void CancellaDatiFormule(string tipo, string nome, System.Nullable<int> licenzauso) {
            CancellaDatiFormuleRequest inValue = new CancellaDatiFormuleRequest();
            inValue.tipo = tipo;
            inValue.nome = nome;
            inValue.licenzauso = licenzauso;
            CancellaDatiFormuleResponse retVal = ((WSAttivazioniSoap)(this)).CancellaDatiFormule(inValue);
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<CancellaDatiFormuleResponse> WSAttivazioniSoap.CancellaDatiFormuleAsync(CancellaDatiFormuleRequest request) {
            return base.Channel.CancellaDatiFormuleAsync(request);
        }
        
        public System.Threading.Tasks.Task<CancellaDatiFormuleResponse> CancellaDatiFormuleAsync(string tipo, string nome, System.Nullable<int> licenzauso) {
            CancellaDatiFormuleRequest inValue = new CancellaDatiFormuleRequest();
            inValue.tipo = tipo;
            inValue.nome = nome;
            inValue.licenzauso = licenzauso;
            return ((WSAttivazioniSoap)(this)).CancellaDatiFormuleAsync(inValue);
        }
        
        public void CambiaLicenzaFormule(int licenzaprecedente, int licenzauso) {
            base.Channel.CambiaLicenzaFormule(licenzaprecedente, licenzauso);
        }
        
        public System.Threading.Tasks.Task CambiaLicenzaFormuleAsync(int licenzaprecedente, int licenzauso) {
            return base.Channel.CambiaLicenzaFormuleAsync(licenzaprecedente, licenzauso);
        }
        
        public void CorreggiSecondario() {
            base.Channel.CorreggiSecondario();
        }
        
        public System.Threading.Tasks.Task CorreggiSecondarioAsync() {
            return base.Channel.CorreggiSecondarioAsync();
        }
        
        public LicenzePaghe LeggiLicenzaPaghe(int licenzauso) {
            return base.Channel.LeggiLicenzaPaghe(licenzauso);
        }
        
        public System.Threading.Tasks.Task<LicenzePaghe> LeggiLicenzaPagheAsync(int licenzauso) {
            return base.Channel.LeggiLicenzaPagheAsync(licenzauso);
        }
        
        public void InviaCedoliniAnno(int licenzauso, string database, int anno, int numerocedolini, System.DateTime datainvio) {
            base.Channel.InviaCedoliniAnno(licenzauso, database, anno, numerocedolini, datainvio);
        }
        
        public System.Threading.Tasks.Task InviaCedoliniAnnoAsync(int licenzauso, string database, int anno, int numerocedolini, System.DateTime datainvio) {
            return base.Channel.InviaCedoliniAnnoAsync(licenzauso, database, anno, numerocedolini, datainvio);
        }
        
        public void AggiornaUltimoInvioLicenzaPaghe(int licenzauso, System.DateTime datainvio) {
            base.Channel.AggiornaUltimoInvioLicenzaPaghe(licenzauso, datainvio);
        }
        
        public System.Threading.Tasks.Task AggiornaUltimoInvioLicenzaPagheAsync(int licenzauso, System.DateTime datainvio) {
            return base.Channel.AggiornaUltimoInvioLicenzaPagheAsync(licenzauso, datainvio);
        }
        
        public bool InsertLicenzePagheTravasi(LicenzePagheTravasi dati) {
            return base.Channel.InsertLicenzePagheTravasi(dati);
        }
        
        public System.Threading.Tasks.Task<bool> InsertLicenzePagheTravasiAsync(LicenzePagheTravasi dati) {
            return base.Channel.InsertLicenzePagheTravasiAsync(dati);
        }
        
        public LicenzePagheTravasi[] LeggiLicenzePagheTravasi(int licenzauso) {
            return base.Channel.LeggiLicenzePagheTravasi(licenzauso);
        }
        
        public System.Threading.Tasks.Task<LicenzePagheTravasi[]> LeggiLicenzePagheTravasiAsync(int licenzauso) {
            return base.Channel.LeggiLicenzePagheTravasiAsync(licenzauso);
        }
        
        public void AggiornaDataLicenzePagheTravasi(int id) {
            base.Channel.AggiornaDataLicenzePagheTravasi(id);
        }
        
        public System.Threading.Tasks.Task AggiornaDataLicenzePagheTravasiAsync(int id) {
            return base.Channel.AggiornaDataLicenzePagheTravasiAsync(id);
        }
        
        public string[] GetElencoFiles(string cartella) {
            return base.Channel.GetElencoFiles(cartella);
        }
        
        public System.Threading.Tasks.Task<string[]> GetElencoFilesAsync(string cartella) {
            return base.Channel.GetElencoFilesAsync(cartella);
        }
        
        public string AttivazioneSoftware(string LicenzaUso, string Seriale) {
            return base.Channel.AttivazioneSoftware(LicenzaUso, Seriale);
        }
        
        public System.Threading.Tasks.Task<string> AttivazioneSoftwareAsync(string LicenzaUso, string Seriale) {
            return base.Channel.AttivazioneSoftwareAsync(LicenzaUso, Seriale);
        }
        
        public string AttivazioneSoftwareCloud(string LicenzaUso, string Seriale) {
            return base.Channel.AttivazioneSoftwareCloud(LicenzaUso, Seriale);
        }
        
        public System.Threading.Tasks.Task<string> AttivazioneSoftwareCloudAsync(string LicenzaUso, string Seriale) {
            return base.Channel.AttivazioneSoftwareCloudAsync(LicenzaUso, Seriale);
        }
        
        public string AttivazioneModulistica(string LicenzaUso, string Seriale, System.DateTime DataCorrente, string OraCorrente, byte TipoCorrente, int QuantitaCorrente) {
            return base.Channel.AttivazioneModulistica(LicenzaUso, Seriale, DataCorrente, OraCorrente, TipoCorrente, QuantitaCorrente);
        }
        
        public System.Threading.Tasks.Task<string> AttivazioneModulisticaAsync(string LicenzaUso, string Seriale, System.DateTime DataCorrente, string OraCorrente, byte TipoCorrente, int QuantitaCorrente) {
            return base.Channel.AttivazioneModulisticaAsync(LicenzaUso, Seriale, DataCorrente, OraCorrente, TipoCorrente, QuantitaCorrente);
        }
        
        public Attivazione ScaricaAttivazioneSoftware(string LicenzaUso, string Seriale) {
            return base.Channel.ScaricaAttivazioneSoftware(LicenzaUso, Seriale);
        }
        
        public System.Threading.Tasks.Task<Attivazione> ScaricaAttivazioneSoftwareAsync(string LicenzaUso, string Seriale) {
            return base.Channel.ScaricaAttivazioneSoftwareAsync(LicenzaUso, Seriale);
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        SincronizzaDatiClentiResponse WSAttivazioniSoap.SincronizzaDatiClenti(SincronizzaDatiClentiRequest request) {
            return base.Channel.SincronizzaDatiClenti(request);
        }
        
        public bool SincronizzaDatiClenti(int LicenzaUso, string RagionprineVane, short NrPostazioni, string LoginSito, string PasswordSito, System.Nullable<int> NumeroCedoliniAnno, short LicenzaUsoRivenditore, string NumeriTelefono, System.Nullable<bool> swAssistenzaEstesa, System.Nullable<bool> swCloud, System.Nullable<int> NumeroAziendeGaeDocumenti, string descrizioneinterna, System.Nullable<System.DateTime> datascadenzacontratto) {
            SincronizzaDatiClentiRequest inValue = new SincronizzaDatiClentiRequest();
            inValue.LicenzaUso = LicenzaUso;
            inValue.RagionprineVane = RagionprineVane;
            inValue.NrPostazioni = NrPostazioni;
            inValue.LoginSito = LoginSito;
            inValue.PasswordSito = PasswordSito;
            inValue.NumeroCedoliniAnno = NumeroCedoliniAnno;
            inValue.LicenzaUsoRivenditore = LicenzaUsoRivenditore;
            inValue.NumeriTelefono = NumeriTelefono;
            inValue.swAssistenzaEstesa = swAssistenzaEstesa;
            inValue.swCloud = swCloud;
            inValue.NumeroAziendeGaeDocumenti = NumeroAziendeGaeDocumenti;
            inValue.descrizioneinterna = descrizioneinterna;
            inValue.datascadenzacontratto = datascadenzacontratto;
            SincronizzaDatiClentiResponse retVal = ((WSAttivazioniSoap)(this)).SincronizzaDatiClenti(inValue);
            return retVal.SincronizzaDatiClentiResult;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<SincronizzaDatiClentiResponse> WSAttivazioniSoap.SincronizzaDatiClentiAsync(SincronizzaDatiClentiRequest request) {
            return base.Channel.SincronizzaDatiClentiAsync(request);
        }
        
        public System.Threading.Tasks.Task<SincronizzaDatiClentiResponse> SincronizzaDatiClentiAsync(int LicenzaUso, string RagionprineVane, short NrPostazioni, string LoginSito, string PasswordSito, System.Nullable<int> NumeroCedoliniAnno, short LicenzaUsoRivenditore, string NumeriTelefono, System.Nullable<bool> swAssistenzaEstesa, System.Nullable<bool> swCloud, System.Nullable<int> NumeroAziendeGaeDocumenti, string descrizioneinterna, System.Nullable<System.DateTime> datascadenzacontratto) {
            SincronizzaDatiClentiRequest inValue = new SincronizzaDatiClentiRequest();
            inValue.LicenzaUso = LicenzaUso;
            inValue.RagionprineVane = RagionprineVane;
            inValue.NrPostazioni = NrPostazioni;
            inValue.LoginSito = LoginSito;
            inValue.PasswordSito = PasswordSito;
            inValue.NumeroCedoliniAnno = NumeroCedoliniAnno;
            inValue.LicenzaUsoRivenditore = LicenzaUsoRivenditore;
            inValue.NumeriTelefono = NumeriTelefono;
            inValue.swAssistenzaEstesa = swAssistenzaEstesa;
            inValue.swCloud = swCloud;
            inValue.NumeroAziendeGaeDocumenti = NumeroAziendeGaeDocumenti;
            inValue.descrizioneinterna = descrizioneinterna;
            inValue.datascadenzacontratto = datascadenzacontratto;
            return ((WSAttivazioniSoap)(this)).SincronizzaDatiClentiAsync(inValue);
        }
        
        public bool RegistraAggiornamentiCliente(int LicenzaUso, string release, string tipo) {
            return base.Channel.RegistraAggiornamentiCliente(LicenzaUso, release, tipo);
        }
        
        public System.Threading.Tasks.Task<bool> RegistraAggiornamentiClienteAsync(int LicenzaUso, string release, string tipo) {
            return base.Channel.RegistraAggiornamentiClienteAsync(LicenzaUso, release, tipo);
        }
        
        public AggiornamentiWeb[] ElencaAggiornamentiCliente(int LicenzaUso, string release, string tipo) {
            return base.Channel.ElencaAggiornamentiCliente(LicenzaUso, release, tipo);
        }
        
        public System.Threading.Tasks.Task<AggiornamentiWeb[]> ElencaAggiornamentiClienteAsync(int LicenzaUso, string release, string tipo) {
            return base.Channel.ElencaAggiornamentiClienteAsync(LicenzaUso, release, tipo);
        }
        
        public bool SincronizzaDatiClentiModuli(int LicenzaUso, int IdModulo, System.DateTime DataScadenza, string Endpoint) {
            return base.Channel.SincronizzaDatiClentiModuli(LicenzaUso, IdModulo, DataScadenza, Endpoint);
        }
        
        public System.Threading.Tasks.Task<bool> SincronizzaDatiClentiModuliAsync(int LicenzaUso, int IdModulo, System.DateTime DataScadenza, string Endpoint) {
            return base.Channel.SincronizzaDatiClentiModuliAsync(LicenzaUso, IdModulo, DataScadenza, Endpoint);
        }
        
        public bool AzzeraDati() {
            return base.Channel.AzzeraDati();
        }
        
        public System.Threading.Tasks.Task<bool> AzzeraDatiAsync() {
            return base.Channel.AzzeraDatiAsync();
        }
        
        public AttivazioniWeb ScaricaAttivazioni() {
            return base.Channel.ScaricaAttivazioni();
        }
        
        public System.Threading.Tasks.Task<AttivazioniWeb> ScaricaAttivazioniAsync() {
            return base.Channel.ScaricaAttivazioniAsync();
        }
        
        public bool CancellaAttivazioni(int id) {
            return base.Channel.CancellaAttivazioni(id);
        }
        
        public System.Threading.Tasks.Task<bool> CancellaAttivazioniAsync(int id) {
            return base.Channel.CancellaAttivazioniAsync(id);
        }
        
        public bool AzzeraDatiSito(bool swAggiornamenti, bool swFaq, bool swNews, bool swUtility, bool swContratti) {
            return base.Channel.AzzeraDatiSito(swAggiornamenti, swFaq, swNews, swUtility, swContratti);
        }
        
        public System.Threading.Tasks.Task<bool> AzzeraDatiSitoAsync(bool swAggiornamenti, bool swFaq, bool swNews, bool swUtility, bool swContratti) {
            return base.Channel.AzzeraDatiSitoAsync(swAggiornamenti, swFaq, swNews, swUtility, swContratti);
        }
        
        public bool SincronizzaDatiSezioni(int identifica, string raggruppam) {
            return base.Channel.SincronizzaDatiSezioni(identifica, raggruppam);
        }
        
        public System.Threading.Tasks.Task<bool> SincronizzaDatiSezioniAsync(int identifica, string raggruppam) {
            return base.Channel.SincronizzaDatiSezioniAsync(identifica, raggruppam);
        }
        
        public bool SincronizzaDatiAggiornamenti(int identifica, string release, System.DateTime dataaggior, string nomefile, string notefile, string descrizion, int modulo) {
            return base.Channel.SincronizzaDatiAggiornamenti(identifica, release, dataaggior, nomefile, notefile, descrizion, modulo);
        }
        
        public System.Threading.Tasks.Task<bool> SincronizzaDatiAggiornamentiAsync(int identifica, string release, System.DateTime dataaggior, string nomefile, string notefile, string descrizion, int modulo) {
            return base.Channel.SincronizzaDatiAggiornamentiAsync(identifica, release, dataaggior, nomefile, notefile, descrizion, modulo);
        }
        
        public bool AzzeraDatiAggiornamento(int idaggiornamento) {
            return base.Channel.AzzeraDatiAggiornamento(idaggiornamento);
        }
        
        public System.Threading.Tasks.Task<bool> AzzeraDatiAggiornamentoAsync(int idaggiornamento) {
            return base.Channel.AzzeraDatiAggiornamentoAsync(idaggiornamento);
        }
        
        public bool SincronizzaDatiFaq(int Id, System.DateTime Data, string Titolo, string Contenuto, string Aree) {
            return base.Channel.SincronizzaDatiFaq(Id, Data, Titolo, Contenuto, Aree);
        }
        
        public System.Threading.Tasks.Task<bool> SincronizzaDatiFaqAsync(int Id, System.DateTime Data, string Titolo, string Contenuto, string Aree) {
            return base.Channel.SincronizzaDatiFaqAsync(Id, Data, Titolo, Contenuto, Aree);
        }
        
        public void CancellaDatiFaq(int Id) {
            base.Channel.CancellaDatiFaq(Id);
        }
        
        public System.Threading.Tasks.Task CancellaDatiFaqAsync(int Id) {
            return base.Channel.CancellaDatiFaqAsync(Id);
        }
        
        public Faq[] ElencaDatiFaq() {
            return base.Channel.ElencaDatiFaq();
        }
        
        public System.Threading.Tasks.Task<Faq[]> ElencaDatiFaqAsync() {
            return base.Channel.ElencaDatiFaqAsync();
        }
        
        public bool SincronizzaDatiNews(int identifica, System.DateTime DataNews, string Descrizion, string Filenews) {
            return base.Channel.SincronizzaDatiNews(identifica, DataNews, Descrizion, Filenews);
        }
        
        public System.Threading.Tasks.Task<bool> SincronizzaDatiNewsAsync(int identifica, System.DateTime DataNews, string Descrizion, string Filenews) {
            return base.Channel.SincronizzaDatiNewsAsync(identifica, DataNews, Descrizion, Filenews);
        }
        
        public bool SincronizzaDatiUtility(string Nomefile, string Descrizion, string Percicon, string Perclink) {
            return base.Channel.SincronizzaDatiUtility(Nomefile, Descrizion, Percicon, Perclink);
        }
        
        public System.Threading.Tasks.Task<bool> SincronizzaDatiUtilityAsync(string Nomefile, string Descrizion, string Percicon, string Perclink) {
            return base.Channel.SincronizzaDatiUtilityAsync(Nomefile, Descrizion, Percicon, Perclink);
        }
        
        public bool SincronizzaDatiContratti(int Codice, string Descrizion) {
            return base.Channel.SincronizzaDatiContratti(Codice, Descrizion);
        }
        
        public System.Threading.Tasks.Task<bool> SincronizzaDatiContrattiAsync(int Codice, string Descrizion) {
            return base.Channel.SincronizzaDatiContrattiAsync(Codice, Descrizion);
        }
        
        public bool SincronizzaDatiContrattiClienti(int Cliente, int Contratto) {
            return base.Channel.SincronizzaDatiContrattiClienti(Cliente, Contratto);
        }
        
        public System.Threading.Tasks.Task<bool> SincronizzaDatiContrattiClientiAsync(int Cliente, int Contratto) {
            return base.Channel.SincronizzaDatiContrattiClientiAsync(Cliente, Contratto);
        }
        
        public string UltimoComandoEseguito() {
            return base.Channel.UltimoComandoEseguito();
        }
        
        public System.Threading.Tasks.Task<string> UltimoComandoEseguitoAsync() {
            return base.Channel.UltimoComandoEseguitoAsync();
        }
        
        public int LicenzaDaLogin(string loginsito) {
            return base.Channel.LicenzaDaLogin(loginsito);
        }
        
        public System.Threading.Tasks.Task<int> LicenzaDaLoginAsync(string loginsito) {
            return base.Channel.LicenzaDaLoginAsync(loginsito);
        }
        
        public bool SincronizzaDatiScadenze(System.DateTime Data, int Contratto, string Fonte, string Note) {
            return base.Channel.SincronizzaDatiScadenze(Data, Contratto, Fonte, Note);
        }
        
        public System.Threading.Tasks.Task<bool> SincronizzaDatiScadenzeAsync(System.DateTime Data, int Contratto, string Fonte, string Note) {
            return base.Channel.SincronizzaDatiScadenzeAsync(Data, Contratto, Fonte, Note);
        }
        
        public bool VerificaAggiornamenti(string LicenzaUso, int Sezione, string Versione) {
            return base.Channel.VerificaAggiornamenti(LicenzaUso, Sezione, Versione);
        }
        
        public System.Threading.Tasks.Task<bool> VerificaAggiornamentiAsync(string LicenzaUso, int Sezione, string Versione) {
            return base.Channel.VerificaAggiornamentiAsync(LicenzaUso, Sezione, Versione);
        }
        
        public ArrayOfXElement ElencoAggiornamenti(string LicenzaUso, int Sezione, string Versione) {
            return base.Channel.ElencoAggiornamenti(LicenzaUso, Sezione, Versione);
        }
        
        public System.Threading.Tasks.Task<ArrayOfXElement> ElencoAggiornamentiAsync(string LicenzaUso, int Sezione, string Versione) {
            return base.Channel.ElencoAggiornamentiAsync(LicenzaUso, Sezione, Versione);
        }
        
        public void AzzeraDatiCliente(string licenzauso) {
            base.Channel.AzzeraDatiCliente(licenzauso);
        }
        
        public System.Threading.Tasks.Task AzzeraDatiClienteAsync(string licenzauso) {
            return base.Channel.AzzeraDatiClienteAsync(licenzauso);
        }
        
        public Aggiornamenti[] ElencoRelease(string LicenzaUso, int Sezione, string Versione) {
            return base.Channel.ElencoRelease(LicenzaUso, Sezione, Versione);
        }
        
        public System.Threading.Tasks.Task<Aggiornamenti[]> ElencoReleaseAsync(string LicenzaUso, int Sezione, string Versione) {
            return base.Channel.ElencoReleaseAsync(LicenzaUso, Sezione, Versione);
        }
        
        public string[] RecuperoDatiFtp() {
            return base.Channel.RecuperoDatiFtp();
        }
        
        public System.Threading.Tasks.Task<string[]> RecuperoDatiFtpAsync() {
            return base.Channel.RecuperoDatiFtpAsync();
        }
        
        public DatiApp GetDatiLoginApp(string licenzauso) {
            return base.Channel.GetDatiLoginApp(licenzauso);
        }
        
        public System.Threading.Tasks.Task<DatiApp> GetDatiLoginAppAsync(string licenzauso) {
            return base.Channel.GetDatiLoginAppAsync(licenzauso);
        }
        
        public FE[] GetFE(string licenzauso) {
            return base.Channel.GetFE(licenzauso);
        }
        
        public System.Threading.Tasks.Task<FE[]> GetFEAsync(string licenzauso) {
            return base.Channel.GetFEAsync(licenzauso);
        }
        
        public FE[] GetListaFE() {
            return base.Channel.GetListaFE();
        }
        
        public System.Threading.Tasks.Task<FE[]> GetListaFEAsync() {
            return base.Channel.GetListaFEAsync();
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        PutFEResponse WSAttivazioniSoap.PutFE(PutFERequest request) {
            return base.Channel.PutFE(request);
        }
        
        public int PutFE(int Id, int LicenzaUso, string Descrizione, string Utente, string Password, System.Nullable<bool> swInvioEsteri, string Portale, System.Nullable<bool> swEscludiContatore) {
            PutFERequest inValue = new PutFERequest();
            inValue.Id = Id;
            inValue.LicenzaUso = LicenzaUso;
            inValue.Descrizione = Descrizione;
            inValue.Utente = Utente;
            inValue.Password = Password;
            inValue.swInvioEsteri = swInvioEsteri;
            inValue.Portale = Portale;
            inValue.swEscludiContatore = swEscludiContatore;
            PutFEResponse retVal = ((WSAttivazioniSoap)(this)).PutFE(inValue);
            return retVal.PutFEResult;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<PutFEResponse> WSAttivazioniSoap.PutFEAsync(PutFERequest request) {
            return base.Channel.PutFEAsync(request);
        }
        
        public System.Threading.Tasks.Task<PutFEResponse> PutFEAsync(int Id, int LicenzaUso, string Descrizione, string Utente, string Password, System.Nullable<bool> swInvioEsteri, string Portale, System.Nullable<bool> swEscludiContatore) {
            PutFERequest inValue = new PutFERequest();
            inValue.Id = Id;
            inValue.LicenzaUso = LicenzaUso;
            inValue.Descrizione = Descrizione;
            inValue.Utente = Utente;
            inValue.Password = Password;
            inValue.swInvioEsteri = swInvioEsteri;
            inValue.Portale = Portale;
            inValue.swEscludiContatore = swEscludiContatore;
            return ((WSAttivazioniSoap)(this)).PutFEAsync(inValue);
        }
        
        public void PutFEData(int Id) {
            base.Channel.PutFEData(Id);
        }
        
        public System.Threading.Tasks.Task PutFEDataAsync(int Id) {
            return base.Channel.PutFEDataAsync(Id);
        }
        
        public void AzzeraFE(int Id) {
            base.Channel.AzzeraFE(Id);
        }
        
        public System.Threading.Tasks.Task AzzeraFEAsync(int Id) {
            return base.Channel.AzzeraFEAsync(Id);
        }
        
        public FEAnno[] GetFEAnno(int idfe) {
            return base.Channel.GetFEAnno(idfe);
        }
        
        public System.Threading.Tasks.Task<FEAnno[]> GetFEAnnoAsync(int idfe) {
            return base.Channel.GetFEAnnoAsync(idfe);
        }
        
        public FEAnno[] GetFEAnno2025(int idfe) {
            return base.Channel.GetFEAnno2025(idfe);
        }
        
        public System.Threading.Tasks.Task<FEAnno[]> GetFEAnno2025Async(int idfe) {
            return base.Channel.GetFEAnno2025Async(idfe);
        }
        
        public FEAnno[] GetFEAnnoEI(int idfe) {
            return base.Channel.GetFEAnnoEI(idfe);
        }
        
        public System.Threading.Tasks.Task<FEAnno[]> GetFEAnnoEIAsync(int idfe) {
            return base.Channel.GetFEAnnoEIAsync(idfe);
        }
        
        public FEAnno[] GetListaFEAnno() {
            return base.Channel.GetListaFEAnno();
        }
        
        public System.Threading.Tasks.Task<FEAnno[]> GetListaFEAnnoAsync() {
            return base.Channel.GetListaFEAnnoAsync();
        }
        
        public FEAnno[] GetListaFEAnno2025() {
            return base.Channel.GetListaFEAnno2025();
        }
        
        public System.Threading.Tasks.Task<FEAnno[]> GetListaFEAnno2025Async() {
            return base.Channel.GetListaFEAnno2025Async();
        }
        
        public FEAnno[] GetListaFEAnnoEI() {
            return base.Channel.GetListaFEAnnoEI();
        }
        
        public System.Threading.Tasks.Task<FEAnno[]> GetListaFEAnnoEIAsync() {
            return base.Channel.GetListaFEAnnoEIAsync();
        }
        
        public int GetAttivazioneFEAnno(string utente, int esercizio) {
            return base.Channel.GetAttivazioneFEAnno(utente, esercizio);
        }
        
        public System.Threading.Tasks.Task<int> GetAttivazioneFEAnnoAsync(string utente, int esercizio) {
            return base.Channel.GetAttivazioneFEAnnoAsync(utente, esercizio);
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        PutFEAnnoResponse WSAttivazioniSoap.PutFEAnno(PutFEAnnoRequest request) {
            return base.Channel.PutFEAnno(request);
        }
        
        public int PutFEAnno(int Id, int IdFE, int Esercizio, int NumeroDocumenti, System.Nullable<bool> swSoloXml, System.Nullable<int> DocumentiUtilizzati, System.Nullable<bool> swSoloInvio, System.Nullable<decimal> ImportoFatturaZENRELOR, string PagamentoZENRELOR, System.Nullable<bool> swconguaglio) {
            PutFEAnnoRequest inValue = new PutFEAnnoRequest();
            inValue.Id = Id;
            inValue.IdFE = IdFE;
            inValue.Esercizio = Esercizio;
            inValue.NumeroDocumenti = NumeroDocumenti;
            inValue.swSoloXml = swSoloXml;
            inValue.DocumentiUtilizzati = DocumentiUtilizzati;
            inValue.swSoloInvio = swSoloInvio;
            inValue.ImportoFatturaZENRELOR = ImportoFatturaZENRELOR;
            inValue.PagamentoZENRELOR = PagamentoZENRELOR;
            inValue.swconguaglio = swconguaglio;
            PutFEAnnoResponse retVal = ((WSAttivazioniSoap)(this)).PutFEAnno(inValue);
            return retVal.PutFEAnnoResult;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<PutFEAnnoResponse> WSAttivazioniSoap.PutFEAnnoAsync(PutFEAnnoRequest request) {
            return base.Channel.PutFEAnnoAsync(request);
        }
        
        public System.Threading.Tasks.Task<PutFEAnnoResponse> PutFEAnnoAsync(int Id, int IdFE, int Esercizio, int NumeroDocumenti, System.Nullable<bool> swSoloXml, System.Nullable<int> DocumentiUtilizzati, System.Nullable<bool> swSoloInvio, System.Nullable<decimal> ImportoFatturaZENRELOR, string PagamentoZENRELOR, System.Nullable<bool> swconguaglio) {
            PutFEAnnoRequest inValue = new PutFEAnnoRequest();
            inValue.Id = Id;
            inValue.IdFE = IdFE;
            inValue.Esercizio = Esercizio;
            inValue.NumeroDocumenti = NumeroDocumenti;
            inValue.swSoloXml = swSoloXml;
            inValue.DocumentiUtilizzati = DocumentiUtilizzati;
            inValue.swSoloInvio = swSoloInvio;
            inValue.ImportoFatturaZENRELOR = ImportoFatturaZENRELOR;
            inValue.PagamentoZENRELOR = PagamentoZENRELOR;
            inValue.swconguaglio = swconguaglio;
            return ((WSAttivazioniSoap)(this)).PutFEAnnoAsync(inValue);
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        PutFEAnno2025Response WSAttivazioniSoap.PutFEAnno2025(PutFEAnno2025Request request) {
            return base.Channel.PutFEAnno2025(request);
        }
        
        public int PutFEAnno2025(int Id, int IdFE, int Esercizio, int NumeroDocumenti, System.Nullable<bool> swSoloXml, System.Nullable<int> DocumentiUtilizzati, System.Nullable<bool> swSoloInvio, System.Nullable<decimal> ImportoFatturaZENRELOR, string PagamentoZENRELOR, System.Nullable<bool> swconguaglio, string Utente, string Password, string Portale) {
            PutFEAnno2025Request inValue = new PutFEAnno2025Request();
            inValue.Id = Id;
            inValue.IdFE = IdFE;
            inValue.Esercizio = Esercizio;
            inValue.NumeroDocumenti = NumeroDocumenti;
            inValue.swSoloXml = swSoloXml;
            inValue.DocumentiUtilizzati = DocumentiUtilizzati;
            inValue.swSoloInvio = swSoloInvio;
            inValue.ImportoFatturaZENRELOR = ImportoFatturaZENRELOR;
            inValue.PagamentoZENRELOR = PagamentoZENRELOR;
            inValue.swconguaglio = swconguaglio;
            inValue.Utente = Utente;
            inValue.Password = Password;
            inValue.Portale = Portale;
            PutFEAnno2025Response retVal = ((WSAttivazioniSoap)(this)).PutFEAnno2025(inValue);
            return retVal.PutFEAnno2025Result;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<PutFEAnno2025Response> WSAttivazioniSoap.PutFEAnno2025Async(PutFEAnno2025Request request) {
            return base.Channel.PutFEAnno2025Async(request);
        }
        
        public System.Threading.Tasks.Task<PutFEAnno2025Response> PutFEAnno2025Async(int Id, int IdFE, int Esercizio, int NumeroDocumenti, System.Nullable<bool> swSoloXml, System.Nullable<int> DocumentiUtilizzati, System.Nullable<bool> swSoloInvio, System.Nullable<decimal> ImportoFatturaZENRELOR, string PagamentoZENRELOR, System.Nullable<bool> swconguaglio, string Utente, string Password, string Portale) {
            PutFEAnno2025Request inValue = new PutFEAnno2025Request();
            inValue.Id = Id;
            inValue.IdFE = IdFE;
            inValue.Esercizio = Esercizio;
            inValue.NumeroDocumenti = NumeroDocumenti;
            inValue.swSoloXml = swSoloXml;
            inValue.DocumentiUtilizzati = DocumentiUtilizzati;
            inValue.swSoloInvio = swSoloInvio;
            inValue.ImportoFatturaZENRELOR = ImportoFatturaZENRELOR;
            inValue.PagamentoZENRELOR = PagamentoZENRELOR;
            inValue.swconguaglio = swconguaglio;
            inValue.Utente = Utente;
            inValue.Password = Password;
            inValue.Portale = Portale;
            return ((WSAttivazioniSoap)(this)).PutFEAnno2025Async(inValue);
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        PutFEAnnoEIResponse WSAttivazioniSoap.PutFEAnnoEI(PutFEAnnoEIRequest request) {
            return base.Channel.PutFEAnnoEI(request);
        }
        
        public int PutFEAnnoEI(int Id, int IdFE, int Esercizio, int NumeroDocumenti, System.Nullable<bool> swSoloXml, System.Nullable<int> DocumentiUtilizzati, System.Nullable<bool> swSoloInvio, System.Nullable<decimal> ImportoFatturaZENRELOR, string PagamentoZENRELOR, System.Nullable<bool> swconguaglio, string Username, string PasswordSito, string Portale, string CodiceAzienda) {
            PutFEAnnoEIRequest inValue = new PutFEAnnoEIRequest();
            inValue.Id = Id;
            inValue.IdFE = IdFE;
            inValue.Esercizio = Esercizio;
            inValue.NumeroDocumenti = NumeroDocumenti;
            inValue.swSoloXml = swSoloXml;
            inValue.DocumentiUtilizzati = DocumentiUtilizzati;
            inValue.swSoloInvio = swSoloInvio;
            inValue.ImportoFatturaZENRELOR = ImportoFatturaZENRELOR;
            inValue.PagamentoZENRELOR = PagamentoZENRELOR;
            inValue.swconguaglio = swconguaglio;
            inValue.Username = Username;
            inValue.PasswordSito = PasswordSito;
            inValue.Portale = Portale;
            inValue.CodiceAzienda = CodiceAzienda;
            PutFEAnnoEIResponse retVal = ((WSAttivazioniSoap)(this)).PutFEAnnoEI(inValue);
            return retVal.PutFEAnnoEIResult;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<PutFEAnnoEIResponse> WSAttivazioniSoap.PutFEAnnoEIAsync(PutFEAnnoEIRequest request) {
            return base.Channel.PutFEAnnoEIAsync(request);
        }
        
        public System.Threading.Tasks.Task<PutFEAnnoEIResponse> PutFEAnnoEIAsync(int Id, int IdFE, int Esercizio, int NumeroDocumenti, System.Nullable<bool> swSoloXml, System.Nullable<int> DocumentiUtilizzati, System.Nullable<bool> swSoloInvio, System.Nullable<decimal> ImportoFatturaZENRELOR, string PagamentoZENRELOR, System.Nullable<bool> swconguaglio, string Username, string PasswordSito, string Portale, string CodiceAzienda) {
            PutFEAnnoEIRequest inValue = new PutFEAnnoEIRequest();
            inValue.Id = Id;
            inValue.IdFE = IdFE;
            inValue.Esercizio = Esercizio;
            inValue.NumeroDocumenti = NumeroDocumenti;
            inValue.swSoloXml = swSoloXml;
            inValue.DocumentiUtilizzati = DocumentiUtilizzati;
            inValue.swSoloInvio = swSoloInvio;
            inValue.ImportoFatturaZENRELOR = ImportoFatturaZENRELOR;
            inValue.PagamentoZENRELOR = PagamentoZENRELOR;
            inValue.swconguaglio = swconguaglio;
            inValue.Username = Username;
            inValue.PasswordSito = PasswordSito;
            inValue.Portale = Portale;
            inValue.CodiceAzienda = CodiceAzienda;
            return ((WSAttivazioniSoap)(this)).PutFEAnnoEIAsync(inValue);
        }
        
        public void AzzeraFEAnno(int Id) {
            base.Channel.AzzeraFEAnno(Id);
        }
        
        public System.Threading.Tasks.Task AzzeraFEAnnoAsync(int Id) {
            return base.Channel.AzzeraFEAnnoAsync(Id);
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        InsertEndPointResponse WSAttivazioniSoap.InsertEndPoint(InsertEndPointRequest request) {
            return base.Channel.InsertEndPoint(request);
        }
        
        public void InsertEndPoint(int licenzauso, System.Nullable<int> idmodulo, string endpoint) {
            InsertEndPointRequest inValue = new InsertEndPointRequest();
            inValue.licenzauso = licenzauso;
            inValue.idmodulo = idmodulo;
            inValue.endpoint = endpoint;
            InsertEndPointResponse retVal = ((WSAttivazioniSoap)(this)).InsertEndPoint(inValue);
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<InsertEndPointResponse> WSAttivazioniSoap.InsertEndPointAsync(InsertEndPointRequest request) {
            return base.Channel.InsertEndPointAsync(request);
        }
        
        public System.Threading.Tasks.Task<InsertEndPointResponse> InsertEndPointAsync(int licenzauso, System.Nullable<int> idmodulo, string endpoint) {
            InsertEndPointRequest inValue = new InsertEndPointRequest();
            inValue.licenzauso = licenzauso;
            inValue.idmodulo = idmodulo;
            inValue.endpoint = endpoint;
            return ((WSAttivazioniSoap)(this)).InsertEndPointAsync(inValue);
        }
        
        public void InsertEndPointClass(EndPointApp endpoint) {
            base.Channel.InsertEndPointClass(endpoint);
        }
        
        public System.Threading.Tasks.Task InsertEndPointClassAsync(EndPointApp endpoint) {
            return base.Channel.InsertEndPointClassAsync(endpoint);
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        GetEndpointAppResponse WSAttivazioniSoap.GetEndpointApp(GetEndpointAppRequest request) {
            return base.Channel.GetEndpointApp(request);
        }
        
        public EndPointApp[] GetEndpointApp(int LicenzaUso, System.Nullable<int> idmodulo) {
            GetEndpointAppRequest inValue = new GetEndpointAppRequest();
            inValue.LicenzaUso = LicenzaUso;
            inValue.idmodulo = idmodulo;
            GetEndpointAppResponse retVal = ((WSAttivazioniSoap)(this)).GetEndpointApp(inValue);
            return retVal.GetEndpointAppResult;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<GetEndpointAppResponse> WSAttivazioniSoap.GetEndpointAppAsync(GetEndpointAppRequest request) {
            return base.Channel.GetEndpointAppAsync(request);
        }
        
        public System.Threading.Tasks.Task<GetEndpointAppResponse> GetEndpointAppAsync(int LicenzaUso, System.Nullable<int> idmodulo) {
            GetEndpointAppRequest inValue = new GetEndpointAppRequest();
            inValue.LicenzaUso = LicenzaUso;
            inValue.idmodulo = idmodulo;
            return ((WSAttivazioniSoap)(this)).GetEndpointAppAsync(inValue);
        }
        
        public string IntestazioneLicenza(int LicenzaUso) {
            return base.Channel.IntestazioneLicenza(LicenzaUso);
        }
        
        public System.Threading.Tasks.Task<string> IntestazioneLicenzaAsync(int LicenzaUso) {
            return base.Channel.IntestazioneLicenzaAsync(LicenzaUso);
        }
        
        public void InsertInfoCliente(InfoUtente info) {
            base.Channel.InsertInfoCliente(info);
        }
        
        public System.Threading.Tasks.Task InsertInfoClienteAsync(InfoUtente info) {
            return base.Channel.InsertInfoClienteAsync(info);
        }
        
        public void InsertInfoCliente64(InfoUtente info, bool is64) {
            base.Channel.InsertInfoCliente64(info, is64);
        }
        
        public System.Threading.Tasks.Task InsertInfoCliente64Async(InfoUtente info, bool is64) {
            return base.Channel.InsertInfoCliente64Async(info, is64);
        }
        
        public void InsertDatiCollegamento(DatiCollegamento[] listacollegamento) {
            base.Channel.InsertDatiCollegamento(listacollegamento);
        }
        
        public System.Threading.Tasks.Task InsertDatiCollegamentoAsync(DatiCollegamento[] listacollegamento) {
            return base.Channel.InsertDatiCollegamentoAsync(listacollegamento);
        }
        
        public DatiCollegamento[] GetListaCollegamenti() {
            return base.Channel.GetListaCollegamenti();
        }
        
        public System.Threading.Tasks.Task<DatiCollegamento[]> GetListaCollegamentiAsync() {
            return base.Channel.GetListaCollegamentiAsync();
        }
        
        public DatiCollegamento[] GetCollegamenti(string licenzauso, int esercizio) {
            return base.Channel.GetCollegamenti(licenzauso, esercizio);
        }
        
        public System.Threading.Tasks.Task<DatiCollegamento[]> GetCollegamentiAsync(string licenzauso, int esercizio) {
            return base.Channel.GetCollegamentiAsync(licenzauso, esercizio);
        }
        
        public void PutNotifiche(string tipo, string oggetto, string testo) {
            base.Channel.PutNotifiche(tipo, oggetto, testo);
        }
        
        public System.Threading.Tasks.Task PutNotificheAsync(string tipo, string oggetto, string testo) {
            return base.Channel.PutNotificheAsync(tipo, oggetto, testo);
        }
        
        public Notifiche[] GetNotifiche(int ultimoid) {
            return base.Channel.GetNotifiche(ultimoid);
        }
        
        public System.Threading.Tasks.Task<Notifiche[]> GetNotificheAsync(int ultimoid) {
            return base.Channel.GetNotificheAsync(ultimoid);
        }
        
        public void PutNotificheLicenza(string tipo, string oggetto, string testo, string licenzauso) {
            base.Channel.PutNotificheLicenza(tipo, oggetto, testo, licenzauso);
        }
        
        public System.Threading.Tasks.Task PutNotificheLicenzaAsync(string tipo, string oggetto, string testo, string licenzauso) {
            return base.Channel.PutNotificheLicenzaAsync(tipo, oggetto, testo, licenzauso);
        }
        
        public Notifiche[] GetNotificheLicenza(int ultimoid, string licenzauso) {
            return base.Channel.GetNotificheLicenza(ultimoid, licenzauso);
        }
        
        public System.Threading.Tasks.Task<Notifiche[]> GetNotificheLicenzaAsync(int ultimoid, string licenzauso) {
            return base.Channel.GetNotificheLicenzaAsync(ultimoid, licenzauso);
        }
        
        public int GetUltimaNotifica() {
            return base.Channel.GetUltimaNotifica();
        }
        
        public System.Threading.Tasks.Task<int> GetUltimaNotificaAsync() {
            return base.Channel.GetUltimaNotificaAsync();
        }
        
        public void AggiornaModuliAnno(int licenzauso, int anno, ModuliAnno[] lista) {
            base.Channel.AggiornaModuliAnno(licenzauso, anno, lista);
        }
        
        public System.Threading.Tasks.Task AggiornaModuliAnnoAsync(int licenzauso, int anno, ModuliAnno[] lista) {
            return base.Channel.AggiornaModuliAnnoAsync(licenzauso, anno, lista);
        }
        
        public int[] GetLicenzeAnno(int anno) {
            return base.Channel.GetLicenzeAnno(anno);
        }
        
        public System.Threading.Tasks.Task<int[]> GetLicenzeAnnoAsync(int anno) {
            return base.Channel.GetLicenzeAnnoAsync(anno);
        }
        
        public ModuliAnno[] ScaricaModuliAnno(int licenzauso, int anno) {
            return base.Channel.ScaricaModuliAnno(licenzauso, anno);
        }
        
        public System.Threading.Tasks.Task<ModuliAnno[]> ScaricaModuliAnnoAsync(int licenzauso, int anno) {
            return base.Channel.ScaricaModuliAnnoAsync(licenzauso, anno);
        }
        
        public void AggiornaRiattivazioneAnno(int licenzauso, int anno) {
            base.Channel.AggiornaRiattivazioneAnno(licenzauso, anno);
        }
        
        public System.Threading.Tasks.Task AggiornaRiattivazioneAnnoAsync(int licenzauso, int anno) {
            return base.Channel.AggiornaRiattivazioneAnnoAsync(licenzauso, anno);
        }
        
        public virtual System.Threading.Tasks.Task OpenAsync() {
            return System.Threading.Tasks.Task.Factory.FromAsync(((System.ServiceModel.ICommunicationObject)(this)).BeginOpen(null, null), new System.Action<System.IAsyncResult>(((System.ServiceModel.ICommunicationObject)(this)).EndOpen));
        }
        
        private static System.ServiceModel.Channels.Binding GetBindingForEndpoint(EndpointConfiguration endpointConfiguration) {
            if ((endpointConfiguration == EndpointConfiguration.WSAttivazioniSoap)) {
                System.ServiceModel.BasicHttpBinding result = new System.ServiceModel.BasicHttpBinding();
                result.MaxBufferSize = int.MaxValue;
                result.ReaderQuotas = System.Xml.XmlDictionaryReaderQuotas.Max;
                result.MaxReceivedMessageSize = int.MaxValue;
                result.AllowCookies = true;
                return result;
            }
            if ((endpointConfiguration == EndpointConfiguration.WSAttivazioniSoap12)) {
                System.ServiceModel.Channels.CustomBinding result = new System.ServiceModel.Channels.CustomBinding();
                System.ServiceModel.Channels.TextMessageEncodingBindingElement textBindingElement = new System.ServiceModel.Channels.TextMessageEncodingBindingElement();
                textBindingElement.MessageVersion = System.ServiceModel.Channels.MessageVersion.CreateVersion(System.ServiceModel.EnvelopeVersion.Soap12, System.ServiceModel.Channels.AddressingVersion.None);
                result.Elements.Add(textBindingElement);
                System.ServiceModel.Channels.HttpTransportBindingElement httpBindingElement = new System.ServiceModel.Channels.HttpTransportBindingElement();
                httpBindingElement.AllowCookies = true;
                httpBindingElement.MaxBufferSize = int.MaxValue;
                httpBindingElement.MaxReceivedMessageSize = int.MaxValue;
                result.Elements.Add(httpBindingElement);
                return result;
            }
            throw new System.InvalidOperationException(string.Format("L\'endpoint denominato \'{0}\' non è stato trovato.", endpointConfiguration));
        }
        
        private static System.ServiceModel.EndpointAddress GetEndpointAddress(EndpointConfiguration endpointConfiguration) {
            if ((endpointConfiguration == EndpointConfiguration.WSAttivazioniSoap)) {
                return new System.ServiceModel.EndpointAddress("http://www.vendor.example/WS/WSAttivazioni.asmx");
            }
            if ((endpointConfiguration == EndpointConfiguration.WSAttivazioniSoap12)) {
                return new System.ServiceModel.EndpointAddress("http://www.vendor.example/WS/WSAttivazioni.asmx");
            }
            throw new System.InvalidOperationException(string.Format("L\'endpoint denominato \'{0}\' non è stato trovato.", endpointConfiguration));
        }
        
        public enum EndpointConfiguration {
            
            WSAttivazioniSoap,
            
            WSAttivazioniSoap12,
        }
    }
}
