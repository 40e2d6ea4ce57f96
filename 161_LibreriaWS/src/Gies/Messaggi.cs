namespace LibreriaWS.Gies {
    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(Namespace = "http://checkin.ws.service.turismo5.gies.it/")]
    public partial class xmlImportDati : System.ComponentModel.INotifyPropertyChanged {
        private string codiceField;
        private string prodottoField;
        private movimentoBean[] movimentoField;
        [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified, Order = 0)]
        public string codice {
            get {
                return codiceField;
            }
            set {
                codiceField = value;
                RaisePropertyChanged("codice");
            }
        }
        [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified, Order = 1)]
        public string prodotto {
            get {
                return prodottoField;
            }
            set {
                prodottoField = value;
                RaisePropertyChanged("prodotto");
            }
        }
        [System.Xml.Serialization.XmlElement("movimento", Form = System.Xml.Schema.XmlSchemaForm.Unqualified, Order = 2)]
        public movimentoBean[] movimento {
            get {
                return movimentoField;
            }
            set {
                movimentoField = value;
                RaisePropertyChanged("movimento");
            }
        }
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public xmlImportDati() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(Namespace = "http://checkin.ws.service.turismo5.gies.it/")]
    public partial class movimentoBean : System.ComponentModel.INotifyPropertyChanged {
        private string dataField;
        private strutturaBean strutturaField;
        private arrivoBean[] arriviField;
        private partenzaBean[] partenzeField;
        private prenotazioneBean[] prenotazioniField;
        private movimentoBeanRettifiche rettificheField;
        [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified, Order = 0)]
        public string data {
            get {
                return dataField;
            }
            set {
                dataField = value;
                RaisePropertyChanged("data");
            }
        }
        [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified, Order = 1)]
        public strutturaBean struttura {
            get {
                return strutturaField;
            }
            set {
                strutturaField = value;
                RaisePropertyChanged("struttura");
            }
        }
        [System.Xml.Serialization.XmlElement("arrivi", Form = System.Xml.Schema.XmlSchemaForm.Unqualified, Order = 2)]
        public arrivoBean[] arrivi {
            get {
                return arriviField;
            }
            set {
                arriviField = value;
                RaisePropertyChanged("arrivi");
            }
        }
        [System.Xml.Serialization.XmlElement("partenze", Form = System.Xml.Schema.XmlSchemaForm.Unqualified, Order = 3)]
        public partenzaBean[] partenze {
            get {
                return partenzeField;
            }
            set {
                partenzeField = value;
                RaisePropertyChanged("partenze");
            }
        }
        [System.Xml.Serialization.XmlElement("prenotazioni", Form = System.Xml.Schema.XmlSchemaForm.Unqualified, Order = 4)]
        public prenotazioneBean[] prenotazioni {
            get {
                return prenotazioniField;
            }
            set {
                prenotazioniField = value;
                RaisePropertyChanged("prenotazioni");
            }
        }
        [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified, Order = 5)]
        public movimentoBeanRettifiche rettifiche {
            get {
                return rettificheField;
            }
            set {
                rettificheField = value;
                RaisePropertyChanged("rettifiche");
            }
        }
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public movimentoBean() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(Namespace = "http://checkin.ws.service.turismo5.gies.it/")]
    public partial class strutturaBean : System.ComponentModel.INotifyPropertyChanged {
        private string aperturaField;
        private string cameredisponibiliField;
        private string camereoccupateField;
        private string lettidisponibiliField;
        [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified, Order = 0)]
        public string apertura {
            get {
                return aperturaField;
            }
            set {
                aperturaField = value;
                RaisePropertyChanged("apertura");
            }
        }
        [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified, Order = 1)]
        public string cameredisponibili {
            get {
                return cameredisponibiliField;
            }
            set {
                cameredisponibiliField = value;
                RaisePropertyChanged("cameredisponibili");
            }
        }
        [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified, Order = 2)]
        public string camereoccupate {
            get {
                return camereoccupateField;
            }
            set {
                camereoccupateField = value;
                RaisePropertyChanged("camereoccupate");
            }
        }
        [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified, Order = 3)]
        public string lettidisponibili {
            get {
                return lettidisponibiliField;
            }
            set {
                lettidisponibiliField = value;
                RaisePropertyChanged("lettidisponibili");
            }
        }
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public strutturaBean() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(Namespace = "http://checkin.ws.service.turismo5.gies.it/")]
    public partial class arrivoBean : System.ComponentModel.INotifyPropertyChanged {
        private string idswhField;
        private string tipoalloggiatoField;
        private string idcapoField;
        private string cognomeField;
        private string nomeField;
        private string sessoField;
        private string cittadinanzaField;
        private string statoresidenzaField;
        private string luogoresidenzaField;
        private string datanascitaField;
        private string statonascitaField;
        private string comunenascitaField;
        private string tipoturismoField;
        private string mezzotrasportoField;
        private string canaleprenotazioneField;
        private string titolostudioField;
        private string professioneField;
        [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified, Order = 0)]
        public string idswh {
            get {
                return idswhField;
            }
            set {
                idswhField = value;
                RaisePropertyChanged("idswh");
            }
        }
        [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified, Order = 1)]
        public string tipoalloggiato {
            get {
                return tipoalloggiatoField;
            }
            set {
                tipoalloggiatoField = value;
                RaisePropertyChanged("tipoalloggiato");
            }
        }
        [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified, Order = 2)]
        public string idcapo {
            get {
                return idcapoField;
            }
            set {
                idcapoField = value;
                RaisePropertyChanged("idcapo");
            }
        }
        [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified, Order = 3)]
        public string cognome {
            get {
                return cognomeField;
            }
            set {
                cognomeField = value;
                RaisePropertyChanged("cognome");
            }
        }
        [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified, Order = 4)]
        public string nome {
            get {
                return nomeField;
            }
            set {
                nomeField = value;
                RaisePropertyChanged("nome");
            }
        }
        [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified, Order = 5)]
        public string sesso {
            get {
                return sessoField;
            }
            set {
                sessoField = value;
                RaisePropertyChanged("sesso");
            }
        }
        [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified, Order = 6)]
        public string cittadinanza {
            get {
                return cittadinanzaField;
            }
            set {
                cittadinanzaField = value;
                RaisePropertyChanged("cittadinanza");
            }
        }
        [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified, Order = 7)]
        public string statoresidenza {
            get {
                return statoresidenzaField;
            }
            set {
                statoresidenzaField = value;
                RaisePropertyChanged("statoresidenza");
            }
        }
        [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified, Order = 8)]
        public string luogoresidenza {
            get {
                return luogoresidenzaField;
            }
            set {
                luogoresidenzaField = value;
                RaisePropertyChanged("luogoresidenza");
            }
        }
        [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified, Order = 9)]
        public string datanascita {
            get {
                return datanascitaField;
            }
            set {
                datanascitaField = value;
                RaisePropertyChanged("datanascita");
            }
        }
        [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified, Order = 10)]
        public string statonascita {
            get {
                return statonascitaField;
            }
            set {
                statonascitaField = value;
                RaisePropertyChanged("statonascita");
            }
        }
        [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified, Order = 11)]
        public string comunenascita {
            get {
                return comunenascitaField;
            }
            set {
                comunenascitaField = value;
                RaisePropertyChanged("comunenascita");
            }
        }
        [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified, Order = 12)]
        public string tipoturismo {
            get {
                return tipoturismoField;
            }
            set {
                tipoturismoField = value;
                RaisePropertyChanged("tipoturismo");
            }
        }
        [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified, Order = 13)]
        public string mezzotrasporto {
            get {
                return mezzotrasportoField;
            }
            set {
                mezzotrasportoField = value;
                RaisePropertyChanged("mezzotrasporto");
            }
        }
        [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified, Order = 14)]
        public string canaleprenotazione {
            get {
                return canaleprenotazioneField;
            }
            set {
                canaleprenotazioneField = value;
                RaisePropertyChanged("canaleprenotazione");
            }
        }
        [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified, Order = 15)]
        public string titolostudio {
            get {
                return titolostudioField;
            }
            set {
                titolostudioField = value;
                RaisePropertyChanged("titolostudio");
            }
        }
        [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified, Order = 16)]
        public string professione {
            get {
                return professioneField;
            }
            set {
                professioneField = value;
                RaisePropertyChanged("professione");
            }
        }
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public arrivoBean() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(Namespace = "http://checkin.ws.service.turismo5.gies.it/")]
    public partial class partenzaBean : System.ComponentModel.INotifyPropertyChanged {
        private string idswhField;
        private string tipoalloggiatoField;
        private string arrivoField;
        [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified, Order = 0)]
        public string idswh {
            get {
                return idswhField;
            }
            set {
                idswhField = value;
                RaisePropertyChanged("idswh");
            }
        }
        [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified, Order = 1)]
        public string tipoalloggiato {
            get {
                return tipoalloggiatoField;
            }
            set {
                tipoalloggiatoField = value;
                RaisePropertyChanged("tipoalloggiato");
            }
        }
        [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified, Order = 2)]
        public string arrivo {
            get {
                return arrivoField;
            }
            set {
                arrivoField = value;
                RaisePropertyChanged("arrivo");
            }
        }
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public partenzaBean() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(Namespace = "http://checkin.ws.service.turismo5.gies.it/")]
    public partial class prenotazioneBean : System.ComponentModel.INotifyPropertyChanged {
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public prenotazioneBean() {
        }
    }

    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(Namespace = "http://checkin.ws.service.turismo5.gies.it/")]
    public partial class movimentoBeanRettifiche : System.ComponentModel.INotifyPropertyChanged {
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public movimentoBeanRettifiche() {
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.1.0")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(WrapperName="inviaMovimentazione", WrapperNamespace="http://checkin.ws.service.turismo5.gies.it/", IsWrapped=true)]
    public partial class inviaMovimentazione {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://checkin.ws.service.turismo5.gies.it/", Order=0)]
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public LibreriaWS.Gies.xmlImportDati movimentazione;
        
        public inviaMovimentazione() {
        }
        
        public inviaMovimentazione(LibreriaWS.Gies.xmlImportDati movimentazione) {
            this.movimentazione = movimentazione;
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.1.0")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(WrapperName="inviaMovimentazioneResponse", WrapperNamespace="http://checkin.ws.service.turismo5.gies.it/", IsWrapped=true)]
    public partial class inviaMovimentazioneResponse {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://checkin.ws.service.turismo5.gies.it/", Order=0)]
        [System.Xml.Serialization.XmlElementAttribute("return", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public LibreriaWS.Gies.ricevutaBean[] @return;
        
        public inviaMovimentazioneResponse() {
        }
        
        public inviaMovimentazioneResponse(LibreriaWS.Gies.ricevutaBean[] @return) {
            this.@return = @return;
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.1.0")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(WrapperName="inviaMovimentazioneList", WrapperNamespace="http://checkin.ws.service.turismo5.gies.it/", IsWrapped=true)]
    public partial class inviaMovimentazioneList {
        
        public inviaMovimentazioneList() {
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.1.0")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(WrapperName="inviaMovimentazioneListResponse", WrapperNamespace="http://checkin.ws.service.turismo5.gies.it/", IsWrapped=true)]
    public partial class inviaMovimentazioneListResponse {
        
        public inviaMovimentazioneListResponse() {
        }
    }
    /// <summary>The receipt of one day sent: the outcome of each arrival and departure.</summary>
    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(Namespace = "http://checkin.ws.service.turismo5.gies.it/")]
    public partial class ricevutaBean : System.ComponentModel.INotifyPropertyChanged {
        private esitoBean[] arriviField;
        private esitoBean[] partenzeField;
        [System.Xml.Serialization.XmlElement("arrivi", Form = System.Xml.Schema.XmlSchemaForm.Unqualified, Order = 0)]
        public esitoBean[] arrivi {
            get {
                return arriviField;
            }
            set {
                arriviField = value;
                RaisePropertyChanged("arrivi");
            }
        }
        [System.Xml.Serialization.XmlElement("partenze", Form = System.Xml.Schema.XmlSchemaForm.Unqualified, Order = 1)]
        public esitoBean[] partenze {
            get {
                return partenzeField;
            }
            set {
                partenzeField = value;
                RaisePropertyChanged("partenze");
            }
        }
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public ricevutaBean() {
        }
    }

    /// <summary>Outcome of one guest record (idswh: the program's id of the record), with the error when refused.</summary>
    [System.Serializable]
    [System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThrough]
    [System.ComponentModel.DesignerCategory("code")]
    [System.Xml.Serialization.XmlType(Namespace = "http://checkin.ws.service.turismo5.gies.it/")]
    public partial class esitoBean : System.ComponentModel.INotifyPropertyChanged {
        private string idswhField;
        private bool successoField;
        private string erroreField;
        [System.Xml.Serialization.XmlElement("idswh", Form = System.Xml.Schema.XmlSchemaForm.Unqualified, Order = 0)]
        public string idswh {
            get {
                return idswhField;
            }
            set {
                idswhField = value;
                RaisePropertyChanged("idswh");
            }
        }
        [System.Xml.Serialization.XmlElement("successo", Form = System.Xml.Schema.XmlSchemaForm.Unqualified, Order = 1)]
        public bool successo {
            get {
                return successoField;
            }
            set {
                successoField = value;
                RaisePropertyChanged("successo");
            }
        }
        [System.Xml.Serialization.XmlElement("errore", Form = System.Xml.Schema.XmlSchemaForm.Unqualified, Order = 2)]
        public string errore {
            get {
                return erroreField;
            }
            set {
                erroreField = value;
                RaisePropertyChanged("errore");
            }
        }
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public esitoBean() {
        }
    }
}
