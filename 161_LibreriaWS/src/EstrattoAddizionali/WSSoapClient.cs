namespace LibreriaWS.EstrattoAddizionali {
    using System;
    using System.ServiceModel;
    using System.Threading.Tasks;
    
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    public partial class WSSoapClient : System.ServiceModel.ClientBase<WSSoap>, WSSoap {
        
        /// <summary>
        /// Implementare questo metodo parziale per configurare l'endpoint di servizio.
        /// </summary>
        /// <param name="serviceEndpoint">L'endpoint da configurare</param>
        /// <param name="clientCredentials">Credenziali client</param>
        static partial void ConfigureEndpoint(System.ServiceModel.Description.ServiceEndpoint serviceEndpoint, System.ServiceModel.Description.ClientCredentials clientCredentials);
        
        public WSSoapClient(EndpointConfiguration endpointConfiguration) : 
                base(WSSoapClient.GetBindingForEndpoint(endpointConfiguration), WSSoapClient.GetEndpointAddress(endpointConfiguration)) {
            this.Endpoint.Name = endpointConfiguration.ToString();
            ConfigureEndpoint(this.Endpoint, this.ClientCredentials);
        }
        
        public WSSoapClient(EndpointConfiguration endpointConfiguration, string remoteAddress) : 
                base(WSSoapClient.GetBindingForEndpoint(endpointConfiguration), new System.ServiceModel.EndpointAddress(remoteAddress)) {
            this.Endpoint.Name = endpointConfiguration.ToString();
            ConfigureEndpoint(this.Endpoint, this.ClientCredentials);
        }
        
        public WSSoapClient(EndpointConfiguration endpointConfiguration, System.ServiceModel.EndpointAddress remoteAddress) : 
                base(WSSoapClient.GetBindingForEndpoint(endpointConfiguration), remoteAddress) {
            this.Endpoint.Name = endpointConfiguration.ToString();
            ConfigureEndpoint(this.Endpoint, this.ClientCredentials);
        }
        
        public WSSoapClient(System.ServiceModel.Channels.Binding binding, System.ServiceModel.EndpointAddress remoteAddress) : 
                base(binding, remoteAddress) {
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        EstrattoXmlAliquoteImuResponse WSSoap.EstrattoXmlAliquoteImu(EstrattoXmlAliquoteImuRequest request) {
            return base.Channel.EstrattoXmlAliquoteImu(request);
        }
        
        public string EstrattoXmlAliquoteImu(string Username, string Password, string Anno, string Province, string Comuni) {
            EstrattoXmlAliquoteImuRequest inValue = new EstrattoXmlAliquoteImuRequest();
            inValue.Body = new EstrattoXmlAliquoteImuRequestBody();
            inValue.Body.Username = Username;
            inValue.Body.Password = Password;
            inValue.Body.Anno = Anno;
            inValue.Body.Province = Province;
            inValue.Body.Comuni = Comuni;
            EstrattoXmlAliquoteImuResponse retVal = ((WSSoap)(this)).EstrattoXmlAliquoteImu(inValue);
            return retVal.Body.EstrattoXmlAliquoteImuResult;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<EstrattoXmlAliquoteImuResponse> WSSoap.EstrattoXmlAliquoteImuAsync(EstrattoXmlAliquoteImuRequest request) {
            return base.Channel.EstrattoXmlAliquoteImuAsync(request);
        }
        
        public System.Threading.Tasks.Task<EstrattoXmlAliquoteImuResponse> EstrattoXmlAliquoteImuAsync(string Username, string Password, string Anno, string Province, string Comuni) {
            EstrattoXmlAliquoteImuRequest inValue = new EstrattoXmlAliquoteImuRequest();
            inValue.Body = new EstrattoXmlAliquoteImuRequestBody();
            inValue.Body.Username = Username;
            inValue.Body.Password = Password;
            inValue.Body.Anno = Anno;
            inValue.Body.Province = Province;
            inValue.Body.Comuni = Comuni;
            return ((WSSoap)(this)).EstrattoXmlAliquoteImuAsync(inValue);
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        EstrattoXmlAliquoteTasiResponse WSSoap.EstrattoXmlAliquoteTasi(EstrattoXmlAliquoteTasiRequest request) {
            return base.Channel.EstrattoXmlAliquoteTasi(request);
        }
        
        public string EstrattoXmlAliquoteTasi(string Username, string Password, string Anno, string Province, string Comuni) {
            EstrattoXmlAliquoteTasiRequest inValue = new EstrattoXmlAliquoteTasiRequest();
            inValue.Body = new EstrattoXmlAliquoteTasiRequestBody();
            inValue.Body.Username = Username;
            inValue.Body.Password = Password;
            inValue.Body.Anno = Anno;
            inValue.Body.Province = Province;
            inValue.Body.Comuni = Comuni;
            EstrattoXmlAliquoteTasiResponse retVal = ((WSSoap)(this)).EstrattoXmlAliquoteTasi(inValue);
            return retVal.Body.EstrattoXmlAliquoteTasiResult;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<EstrattoXmlAliquoteTasiResponse> WSSoap.EstrattoXmlAliquoteTasiAsync(EstrattoXmlAliquoteTasiRequest request) {
            return base.Channel.EstrattoXmlAliquoteTasiAsync(request);
        }
        
        public System.Threading.Tasks.Task<EstrattoXmlAliquoteTasiResponse> EstrattoXmlAliquoteTasiAsync(string Username, string Password, string Anno, string Province, string Comuni) {
            EstrattoXmlAliquoteTasiRequest inValue = new EstrattoXmlAliquoteTasiRequest();
            inValue.Body = new EstrattoXmlAliquoteTasiRequestBody();
            inValue.Body.Username = Username;
            inValue.Body.Password = Password;
            inValue.Body.Anno = Anno;
            inValue.Body.Province = Province;
            inValue.Body.Comuni = Comuni;
            return ((WSSoap)(this)).EstrattoXmlAliquoteTasiAsync(inValue);
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        EstrattoXmlAliquoteTariResponse WSSoap.EstrattoXmlAliquoteTari(EstrattoXmlAliquoteTariRequest request) {
            return base.Channel.EstrattoXmlAliquoteTari(request);
        }
        
        public string EstrattoXmlAliquoteTari(string Username, string Password, string Anno, string Province, string Comuni) {
            EstrattoXmlAliquoteTariRequest inValue = new EstrattoXmlAliquoteTariRequest();
            inValue.Body = new EstrattoXmlAliquoteTariRequestBody();
            inValue.Body.Username = Username;
            inValue.Body.Password = Password;
            inValue.Body.Anno = Anno;
            inValue.Body.Province = Province;
            inValue.Body.Comuni = Comuni;
            EstrattoXmlAliquoteTariResponse retVal = ((WSSoap)(this)).EstrattoXmlAliquoteTari(inValue);
            return retVal.Body.EstrattoXmlAliquoteTariResult;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<EstrattoXmlAliquoteTariResponse> WSSoap.EstrattoXmlAliquoteTariAsync(EstrattoXmlAliquoteTariRequest request) {
            return base.Channel.EstrattoXmlAliquoteTariAsync(request);
        }
        
        public System.Threading.Tasks.Task<EstrattoXmlAliquoteTariResponse> EstrattoXmlAliquoteTariAsync(string Username, string Password, string Anno, string Province, string Comuni) {
            EstrattoXmlAliquoteTariRequest inValue = new EstrattoXmlAliquoteTariRequest();
            inValue.Body = new EstrattoXmlAliquoteTariRequestBody();
            inValue.Body.Username = Username;
            inValue.Body.Password = Password;
            inValue.Body.Anno = Anno;
            inValue.Body.Province = Province;
            inValue.Body.Comuni = Comuni;
            return ((WSSoap)(this)).EstrattoXmlAliquoteTariAsync(inValue);
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        EstrattoXmlAddizionaliComunaliResponse WSSoap.EstrattoXmlAddizionaliComunali(EstrattoXmlAddizionaliComunaliRequest request) {
            return base.Channel.EstrattoXmlAddizionaliComunali(request);
        }
        
        public string EstrattoXmlAddizionaliComunali(string Username, string Password, string Anno, string Province, string Comuni) {
            EstrattoXmlAddizionaliComunaliRequest inValue = new EstrattoXmlAddizionaliComunaliRequest();
            inValue.Body = new EstrattoXmlAddizionaliComunaliRequestBody();
            inValue.Body.Username = Username;
            inValue.Body.Password = Password;
            inValue.Body.Anno = Anno;
            inValue.Body.Province = Province;
            inValue.Body.Comuni = Comuni;
            EstrattoXmlAddizionaliComunaliResponse retVal = ((WSSoap)(this)).EstrattoXmlAddizionaliComunali(inValue);
            return retVal.Body.EstrattoXmlAddizionaliComunaliResult;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<EstrattoXmlAddizionaliComunaliResponse> WSSoap.EstrattoXmlAddizionaliComunaliAsync(EstrattoXmlAddizionaliComunaliRequest request) {
            return base.Channel.EstrattoXmlAddizionaliComunaliAsync(request);
        }
        
        public System.Threading.Tasks.Task<EstrattoXmlAddizionaliComunaliResponse> EstrattoXmlAddizionaliComunaliAsync(string Username, string Password, string Anno, string Province, string Comuni) {
            EstrattoXmlAddizionaliComunaliRequest inValue = new EstrattoXmlAddizionaliComunaliRequest();
            inValue.Body = new EstrattoXmlAddizionaliComunaliRequestBody();
            inValue.Body.Username = Username;
            inValue.Body.Password = Password;
            inValue.Body.Anno = Anno;
            inValue.Body.Province = Province;
            inValue.Body.Comuni = Comuni;
            return ((WSSoap)(this)).EstrattoXmlAddizionaliComunaliAsync(inValue);
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        EstrattoCompletoAliquoteImuResponse WSSoap.EstrattoCompletoAliquoteImu(EstrattoCompletoAliquoteImuRequest request) {
            return base.Channel.EstrattoCompletoAliquoteImu(request);
        }
        
        public string EstrattoCompletoAliquoteImu(string Username, string Password, string Anno, string Formato) {
            EstrattoCompletoAliquoteImuRequest inValue = new EstrattoCompletoAliquoteImuRequest();
            inValue.Body = new EstrattoCompletoAliquoteImuRequestBody();
            inValue.Body.Username = Username;
            inValue.Body.Password = Password;
            inValue.Body.Anno = Anno;
            inValue.Body.Formato = Formato;
            EstrattoCompletoAliquoteImuResponse retVal = ((WSSoap)(this)).EstrattoCompletoAliquoteImu(inValue);
            return retVal.Body.EstrattoCompletoAliquoteImuResult;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<EstrattoCompletoAliquoteImuResponse> WSSoap.EstrattoCompletoAliquoteImuAsync(EstrattoCompletoAliquoteImuRequest request) {
            return base.Channel.EstrattoCompletoAliquoteImuAsync(request);
        }
        
        public System.Threading.Tasks.Task<EstrattoCompletoAliquoteImuResponse> EstrattoCompletoAliquoteImuAsync(string Username, string Password, string Anno, string Formato) {
            EstrattoCompletoAliquoteImuRequest inValue = new EstrattoCompletoAliquoteImuRequest();
            inValue.Body = new EstrattoCompletoAliquoteImuRequestBody();
            inValue.Body.Username = Username;
            inValue.Body.Password = Password;
            inValue.Body.Anno = Anno;
            inValue.Body.Formato = Formato;
            return ((WSSoap)(this)).EstrattoCompletoAliquoteImuAsync(inValue);
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        EstrattoCompletoAliquoteTasiResponse WSSoap.EstrattoCompletoAliquoteTasi(EstrattoCompletoAliquoteTasiRequest request) {
            return base.Channel.EstrattoCompletoAliquoteTasi(request);
        }
        
        public string EstrattoCompletoAliquoteTasi(string Username, string Password, string Anno, string Formato) {
            EstrattoCompletoAliquoteTasiRequest inValue = new EstrattoCompletoAliquoteTasiRequest();
            inValue.Body = new EstrattoCompletoAliquoteTasiRequestBody();
            inValue.Body.Username = Username;
            inValue.Body.Password = Password;
            inValue.Body.Anno = Anno;
            inValue.Body.Formato = Formato;
            EstrattoCompletoAliquoteTasiResponse retVal = ((WSSoap)(this)).EstrattoCompletoAliquoteTasi(inValue);
            return retVal.Body.EstrattoCompletoAliquoteTasiResult;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<EstrattoCompletoAliquoteTasiResponse> WSSoap.EstrattoCompletoAliquoteTasiAsync(EstrattoCompletoAliquoteTasiRequest request) {
            return base.Channel.EstrattoCompletoAliquoteTasiAsync(request);
        }
        
        public System.Threading.Tasks.Task<EstrattoCompletoAliquoteTasiResponse> EstrattoCompletoAliquoteTasiAsync(string Username, string Password, string Anno, string Formato) {
            EstrattoCompletoAliquoteTasiRequest inValue = new EstrattoCompletoAliquoteTasiRequest();
            inValue.Body = new EstrattoCompletoAliquoteTasiRequestBody();
            inValue.Body.Username = Username;
            inValue.Body.Password = Password;
            inValue.Body.Anno = Anno;
            inValue.Body.Formato = Formato;
            return ((WSSoap)(this)).EstrattoCompletoAliquoteTasiAsync(inValue);
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        EstrattoCompletoAliquoteTariResponse WSSoap.EstrattoCompletoAliquoteTari(EstrattoCompletoAliquoteTariRequest request) {
            return base.Channel.EstrattoCompletoAliquoteTari(request);
        }
        
        public string EstrattoCompletoAliquoteTari(string Username, string Password, string Anno, string Formato) {
            EstrattoCompletoAliquoteTariRequest inValue = new EstrattoCompletoAliquoteTariRequest();
            inValue.Body = new EstrattoCompletoAliquoteTariRequestBody();
            inValue.Body.Username = Username;
            inValue.Body.Password = Password;
            inValue.Body.Anno = Anno;
            inValue.Body.Formato = Formato;
            EstrattoCompletoAliquoteTariResponse retVal = ((WSSoap)(this)).EstrattoCompletoAliquoteTari(inValue);
            return retVal.Body.EstrattoCompletoAliquoteTariResult;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<EstrattoCompletoAliquoteTariResponse> WSSoap.EstrattoCompletoAliquoteTariAsync(EstrattoCompletoAliquoteTariRequest request) {
            return base.Channel.EstrattoCompletoAliquoteTariAsync(request);
        }
        
        public System.Threading.Tasks.Task<EstrattoCompletoAliquoteTariResponse> EstrattoCompletoAliquoteTariAsync(string Username, string Password, string Anno, string Formato) {
            EstrattoCompletoAliquoteTariRequest inValue = new EstrattoCompletoAliquoteTariRequest();
            inValue.Body = new EstrattoCompletoAliquoteTariRequestBody();
            inValue.Body.Username = Username;
            inValue.Body.Password = Password;
            inValue.Body.Anno = Anno;
            inValue.Body.Formato = Formato;
            return ((WSSoap)(this)).EstrattoCompletoAliquoteTariAsync(inValue);
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        EstrattoCompletoAddizionaliComunaliResponse WSSoap.EstrattoCompletoAddizionaliComunali(EstrattoCompletoAddizionaliComunaliRequest request) {
            return base.Channel.EstrattoCompletoAddizionaliComunali(request);
        }
        
        public string EstrattoCompletoAddizionaliComunali(string Username, string Password, string Anno, string Formato) {
            EstrattoCompletoAddizionaliComunaliRequest inValue = new EstrattoCompletoAddizionaliComunaliRequest();
            inValue.Body = new EstrattoCompletoAddizionaliComunaliRequestBody();
            inValue.Body.Username = Username;
            inValue.Body.Password = Password;
            inValue.Body.Anno = Anno;
            inValue.Body.Formato = Formato;
            EstrattoCompletoAddizionaliComunaliResponse retVal = ((WSSoap)(this)).EstrattoCompletoAddizionaliComunali(inValue);
            return retVal.Body.EstrattoCompletoAddizionaliComunaliResult;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<EstrattoCompletoAddizionaliComunaliResponse> WSSoap.EstrattoCompletoAddizionaliComunaliAsync(EstrattoCompletoAddizionaliComunaliRequest request) {
            return base.Channel.EstrattoCompletoAddizionaliComunaliAsync(request);
        }
        
        public System.Threading.Tasks.Task<EstrattoCompletoAddizionaliComunaliResponse> EstrattoCompletoAddizionaliComunaliAsync(string Username, string Password, string Anno, string Formato) {
            EstrattoCompletoAddizionaliComunaliRequest inValue = new EstrattoCompletoAddizionaliComunaliRequest();
            inValue.Body = new EstrattoCompletoAddizionaliComunaliRequestBody();
            inValue.Body.Username = Username;
            inValue.Body.Password = Password;
            inValue.Body.Anno = Anno;
            inValue.Body.Formato = Formato;
            return ((WSSoap)(this)).EstrattoCompletoAddizionaliComunaliAsync(inValue);
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        DocumentiImuResponse WSSoap.DocumentiImu(DocumentiImuRequest request) {
            return base.Channel.DocumentiImu(request);
        }
        
        public string DocumentiImu(string Username, string Password, string Anno, string Comune) {
            DocumentiImuRequest inValue = new DocumentiImuRequest();
            inValue.Body = new DocumentiImuRequestBody();
            inValue.Body.Username = Username;
            inValue.Body.Password = Password;
            inValue.Body.Anno = Anno;
            inValue.Body.Comune = Comune;
            DocumentiImuResponse retVal = ((WSSoap)(this)).DocumentiImu(inValue);
            return retVal.Body.DocumentiImuResult;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<DocumentiImuResponse> WSSoap.DocumentiImuAsync(DocumentiImuRequest request) {
            return base.Channel.DocumentiImuAsync(request);
        }
        
        public System.Threading.Tasks.Task<DocumentiImuResponse> DocumentiImuAsync(string Username, string Password, string Anno, string Comune) {
            DocumentiImuRequest inValue = new DocumentiImuRequest();
            inValue.Body = new DocumentiImuRequestBody();
            inValue.Body.Username = Username;
            inValue.Body.Password = Password;
            inValue.Body.Anno = Anno;
            inValue.Body.Comune = Comune;
            return ((WSSoap)(this)).DocumentiImuAsync(inValue);
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        DocumentiTasiResponse WSSoap.DocumentiTasi(DocumentiTasiRequest request) {
            return base.Channel.DocumentiTasi(request);
        }
        
        public string DocumentiTasi(string Username, string Password, string Anno, string Comune) {
            DocumentiTasiRequest inValue = new DocumentiTasiRequest();
            inValue.Body = new DocumentiTasiRequestBody();
            inValue.Body.Username = Username;
            inValue.Body.Password = Password;
            inValue.Body.Anno = Anno;
            inValue.Body.Comune = Comune;
            DocumentiTasiResponse retVal = ((WSSoap)(this)).DocumentiTasi(inValue);
            return retVal.Body.DocumentiTasiResult;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<DocumentiTasiResponse> WSSoap.DocumentiTasiAsync(DocumentiTasiRequest request) {
            return base.Channel.DocumentiTasiAsync(request);
        }
        
        public System.Threading.Tasks.Task<DocumentiTasiResponse> DocumentiTasiAsync(string Username, string Password, string Anno, string Comune) {
            DocumentiTasiRequest inValue = new DocumentiTasiRequest();
            inValue.Body = new DocumentiTasiRequestBody();
            inValue.Body.Username = Username;
            inValue.Body.Password = Password;
            inValue.Body.Anno = Anno;
            inValue.Body.Comune = Comune;
            return ((WSSoap)(this)).DocumentiTasiAsync(inValue);
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        DocumentiTariResponse WSSoap.DocumentiTari(DocumentiTariRequest request) {
            return base.Channel.DocumentiTari(request);
        }
        
        public string DocumentiTari(string Username, string Password, string Anno, string Comune) {
            DocumentiTariRequest inValue = new DocumentiTariRequest();
            inValue.Body = new DocumentiTariRequestBody();
            inValue.Body.Username = Username;
            inValue.Body.Password = Password;
            inValue.Body.Anno = Anno;
            inValue.Body.Comune = Comune;
            DocumentiTariResponse retVal = ((WSSoap)(this)).DocumentiTari(inValue);
            return retVal.Body.DocumentiTariResult;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<DocumentiTariResponse> WSSoap.DocumentiTariAsync(DocumentiTariRequest request) {
            return base.Channel.DocumentiTariAsync(request);
        }
        
        public System.Threading.Tasks.Task<DocumentiTariResponse> DocumentiTariAsync(string Username, string Password, string Anno, string Comune) {
            DocumentiTariRequest inValue = new DocumentiTariRequest();
            inValue.Body = new DocumentiTariRequestBody();
            inValue.Body.Username = Username;
            inValue.Body.Password = Password;
            inValue.Body.Anno = Anno;
            inValue.Body.Comune = Comune;
            return ((WSSoap)(this)).DocumentiTariAsync(inValue);
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        ChiamateResidueResponse WSSoap.ChiamateResidue(ChiamateResidueRequest request) {
            return base.Channel.ChiamateResidue(request);
        }
        
        public string ChiamateResidue(string Username, string Password, string Anno, string Metodo) {
            ChiamateResidueRequest inValue = new ChiamateResidueRequest();
            inValue.Body = new ChiamateResidueRequestBody();
            inValue.Body.Username = Username;
            inValue.Body.Password = Password;
            inValue.Body.Anno = Anno;
            inValue.Body.Metodo = Metodo;
            ChiamateResidueResponse retVal = ((WSSoap)(this)).ChiamateResidue(inValue);
            return retVal.Body.ChiamateResidueResult;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<ChiamateResidueResponse> WSSoap.ChiamateResidueAsync(ChiamateResidueRequest request) {
            return base.Channel.ChiamateResidueAsync(request);
        }
        
        public System.Threading.Tasks.Task<ChiamateResidueResponse> ChiamateResidueAsync(string Username, string Password, string Anno, string Metodo) {
            ChiamateResidueRequest inValue = new ChiamateResidueRequest();
            inValue.Body = new ChiamateResidueRequestBody();
            inValue.Body.Username = Username;
            inValue.Body.Password = Password;
            inValue.Body.Anno = Anno;
            inValue.Body.Metodo = Metodo;
            return ((WSSoap)(this)).ChiamateResidueAsync(inValue);
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        EstrattoModificheResponse WSSoap.EstrattoModifiche(EstrattoModificheRequest request) {
            return base.Channel.EstrattoModifiche(request);
        }
        
        public string EstrattoModifiche(string Username, string Password, string DallaData, string AllaData) {
            EstrattoModificheRequest inValue = new EstrattoModificheRequest();
            inValue.Body = new EstrattoModificheRequestBody();
            inValue.Body.Username = Username;
            inValue.Body.Password = Password;
            inValue.Body.DallaData = DallaData;
            inValue.Body.AllaData = AllaData;
            EstrattoModificheResponse retVal = ((WSSoap)(this)).EstrattoModifiche(inValue);
            return retVal.Body.EstrattoModificheResult;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<EstrattoModificheResponse> WSSoap.EstrattoModificheAsync(EstrattoModificheRequest request) {
            return base.Channel.EstrattoModificheAsync(request);
        }
        
        public System.Threading.Tasks.Task<EstrattoModificheResponse> EstrattoModificheAsync(string Username, string Password, string DallaData, string AllaData) {
            EstrattoModificheRequest inValue = new EstrattoModificheRequest();
            inValue.Body = new EstrattoModificheRequestBody();
            inValue.Body.Username = Username;
            inValue.Body.Password = Password;
            inValue.Body.DallaData = DallaData;
            inValue.Body.AllaData = AllaData;
            return ((WSSoap)(this)).EstrattoModificheAsync(inValue);
        }
        
        public virtual System.Threading.Tasks.Task OpenAsync() {
            return System.Threading.Tasks.Task.Factory.FromAsync(((System.ServiceModel.ICommunicationObject)(this)).BeginOpen(null, null), new System.Action<System.IAsyncResult>(((System.ServiceModel.ICommunicationObject)(this)).EndOpen));
        }
        
        public virtual System.Threading.Tasks.Task CloseAsync() {
            return System.Threading.Tasks.Task.Factory.FromAsync(((System.ServiceModel.ICommunicationObject)(this)).BeginClose(null, null), new System.Action<System.IAsyncResult>(((System.ServiceModel.ICommunicationObject)(this)).EndClose));
        }
        
        private static System.ServiceModel.Channels.Binding GetBindingForEndpoint(EndpointConfiguration endpointConfiguration) {
            if ((endpointConfiguration == EndpointConfiguration.WSSoap)) {
                System.ServiceModel.BasicHttpBinding result = new System.ServiceModel.BasicHttpBinding();
                result.MaxBufferSize = int.MaxValue;
                result.ReaderQuotas = System.Xml.XmlDictionaryReaderQuotas.Max;
                result.MaxReceivedMessageSize = 2147483647;
                result.AllowCookies = true;
                return result;
            }
            if ((endpointConfiguration == EndpointConfiguration.WSSoap12)) {
                System.ServiceModel.Channels.CustomBinding result = new System.ServiceModel.Channels.CustomBinding();
                System.ServiceModel.Channels.TextMessageEncodingBindingElement textBindingElement = new System.ServiceModel.Channels.TextMessageEncodingBindingElement();
                textBindingElement.MessageVersion = System.ServiceModel.Channels.MessageVersion.CreateVersion(System.ServiceModel.EnvelopeVersion.Soap12, System.ServiceModel.Channels.AddressingVersion.None);
                result.Elements.Add(textBindingElement);
                System.ServiceModel.Channels.HttpTransportBindingElement httpBindingElement = new System.ServiceModel.Channels.HttpTransportBindingElement();
                httpBindingElement.AllowCookies = true;
                httpBindingElement.MaxBufferSize = int.MaxValue;
                httpBindingElement.MaxReceivedMessageSize = 2147483647;
                result.Elements.Add(httpBindingElement);
                return result;
            }
            throw new System.InvalidOperationException(string.Format("L\'endpoint denominato \'{0}\' non è stato trovato.", endpointConfiguration));
        }
        
        private static System.ServiceModel.EndpointAddress GetEndpointAddress(EndpointConfiguration endpointConfiguration) {
            if ((endpointConfiguration == EndpointConfiguration.WSSoap)) {
                return new System.ServiceModel.EndpointAddress("http://aliquote.sonoincloud.it/AliquoteIMU/WS.asmx");
            }
            if ((endpointConfiguration == EndpointConfiguration.WSSoap12)) {
                return new System.ServiceModel.EndpointAddress("http://aliquote.sonoincloud.it/AliquoteIMU/WS.asmx");
            }
            throw new System.InvalidOperationException(string.Format("L\'endpoint denominato \'{0}\' non è stato trovato.", endpointConfiguration));
        }
        
        public enum EndpointConfiguration {
            
            WSSoap,
            
            WSSoap12,
        }
    }
}
