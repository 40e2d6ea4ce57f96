namespace LibreriaWS.WSAlloggiatiWeb {
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.3-preview3.21351.2")]
    public partial class ServiceSoapClient : System.ServiceModel.ClientBase<ServiceSoap>, ServiceSoap {
        public enum EndpointConfiguration {
            ServiceSoap,
            ServiceSoap12,
        }

        /// <summary>
        /// Implement this partial method to configure the service endpoint.
        /// </summary>
        /// <param name="serviceEndpoint">The endpoint to configure</param>
        /// <param name="clientCredentials">The client credentials</param>
        static partial void ConfigureEndpoint(System.ServiceModel.Description.ServiceEndpoint serviceEndpoint, System.ServiceModel.Description.ClientCredentials clientCredentials);
        
        public ServiceSoapClient(ServiceSoapClient.EndpointConfiguration endpointConfiguration) : 
                base(ServiceSoapClient.GetBindingForEndpoint(endpointConfiguration), ServiceSoapClient.GetEndpointAddress(endpointConfiguration)) {
            this.Endpoint.Name = endpointConfiguration.ToString();
            ConfigureEndpoint(this.Endpoint, this.ClientCredentials);
        }

        public ServiceSoapClient(ServiceSoapClient.EndpointConfiguration endpointConfiguration, string remoteAddress) : 
                base(ServiceSoapClient.GetBindingForEndpoint(endpointConfiguration), new System.ServiceModel.EndpointAddress(remoteAddress)) {
            this.Endpoint.Name = endpointConfiguration.ToString();
            ConfigureEndpoint(this.Endpoint, this.ClientCredentials);
        }

        public ServiceSoapClient(ServiceSoapClient.EndpointConfiguration endpointConfiguration, System.ServiceModel.EndpointAddress remoteAddress) : 
                base(ServiceSoapClient.GetBindingForEndpoint(endpointConfiguration), remoteAddress) {
            this.Endpoint.Name = endpointConfiguration.ToString();
            ConfigureEndpoint(this.Endpoint, this.ClientCredentials);
        }

        public ServiceSoapClient(System.ServiceModel.Channels.Binding binding, System.ServiceModel.EndpointAddress remoteAddress) : 
                base(binding, remoteAddress) {
        }

        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        WSAlloggiatiWeb.GenerateTokenResponse WSAlloggiatiWeb.ServiceSoap.GenerateToken(WSAlloggiatiWeb.GenerateTokenRequest request) {
            return base.Channel.GenerateToken(request);
        }
        
        public WSAlloggiatiWeb.TokenInfo GenerateToken(string Utente, string Password, string WsKey, ref WSAlloggiatiWeb.EsitoOperazioneServizio result) {
            WSAlloggiatiWeb.GenerateTokenRequest inValue = new WSAlloggiatiWeb.GenerateTokenRequest();
            inValue.Body = new WSAlloggiatiWeb.GenerateTokenRequestBody();
            inValue.Body.Utente = Utente;
            inValue.Body.Password = Password;
            inValue.Body.WsKey = WsKey;
            inValue.Body.result = result;
            WSAlloggiatiWeb.GenerateTokenResponse retVal = ((WSAlloggiatiWeb.ServiceSoap)(this)).GenerateToken(inValue);
            result = retVal.Body.result;
            return retVal.Body.GenerateTokenResult;
        }
        
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<WSAlloggiatiWeb.GenerateTokenResponse> WSAlloggiatiWeb.ServiceSoap.GenerateTokenAsync(WSAlloggiatiWeb.GenerateTokenRequest request) {
            return base.Channel.GenerateTokenAsync(request);
        }
        
        public System.Threading.Tasks.Task<WSAlloggiatiWeb.GenerateTokenResponse> GenerateTokenAsync(string Utente, string Password, string WsKey, WSAlloggiatiWeb.EsitoOperazioneServizio result) {
            WSAlloggiatiWeb.GenerateTokenRequest inValue = new WSAlloggiatiWeb.GenerateTokenRequest();
            inValue.Body = new WSAlloggiatiWeb.GenerateTokenRequestBody();
            inValue.Body.Utente = Utente;
            inValue.Body.Password = Password;
            inValue.Body.WsKey = WsKey;
            inValue.Body.result = result;
            return ((WSAlloggiatiWeb.ServiceSoap)(this)).GenerateTokenAsync(inValue);
        }
        
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        WSAlloggiatiWeb.Authentication_TestResponse WSAlloggiatiWeb.ServiceSoap.Authentication_Test(WSAlloggiatiWeb.Authentication_TestRequest request) {
            return base.Channel.Authentication_Test(request);
        }
        
        public WSAlloggiatiWeb.EsitoOperazioneServizio Authentication_Test(string Utente, string token) {
            WSAlloggiatiWeb.Authentication_TestRequest inValue = new WSAlloggiatiWeb.Authentication_TestRequest();
            inValue.Body = new WSAlloggiatiWeb.Authentication_TestRequestBody();
            inValue.Body.Utente = Utente;
            inValue.Body.token = token;
            WSAlloggiatiWeb.Authentication_TestResponse retVal = ((WSAlloggiatiWeb.ServiceSoap)(this)).Authentication_Test(inValue);
            return retVal.Body.Authentication_TestResult;
        }
        
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<WSAlloggiatiWeb.Authentication_TestResponse> WSAlloggiatiWeb.ServiceSoap.Authentication_TestAsync(WSAlloggiatiWeb.Authentication_TestRequest request) {
            return base.Channel.Authentication_TestAsync(request);
        }
        
        public System.Threading.Tasks.Task<WSAlloggiatiWeb.Authentication_TestResponse> Authentication_TestAsync(string Utente, string token) {
            WSAlloggiatiWeb.Authentication_TestRequest inValue = new WSAlloggiatiWeb.Authentication_TestRequest();
            inValue.Body = new WSAlloggiatiWeb.Authentication_TestRequestBody();
            inValue.Body.Utente = Utente;
            inValue.Body.token = token;
            return ((WSAlloggiatiWeb.ServiceSoap)(this)).Authentication_TestAsync(inValue);
        }
        
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        WSAlloggiatiWeb.TestResponse WSAlloggiatiWeb.ServiceSoap.Test(WSAlloggiatiWeb.TestRequest request) {
            return base.Channel.Test(request);
        }
        
        public WSAlloggiatiWeb.EsitoOperazioneServizio Test(string Utente, string token, WSAlloggiatiWeb.ArrayOfString ElencoSchedine, ref WSAlloggiatiWeb.ElencoSchedineEsito result) {
            WSAlloggiatiWeb.TestRequest inValue = new WSAlloggiatiWeb.TestRequest();
            inValue.Body = new WSAlloggiatiWeb.TestRequestBody();
            inValue.Body.Utente = Utente;
            inValue.Body.token = token;
            inValue.Body.ElencoSchedine = ElencoSchedine;
            inValue.Body.result = result;
            WSAlloggiatiWeb.TestResponse retVal = ((WSAlloggiatiWeb.ServiceSoap)(this)).Test(inValue);
            result = retVal.Body.result;
            return retVal.Body.TestResult;
        }
        
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<WSAlloggiatiWeb.TestResponse> WSAlloggiatiWeb.ServiceSoap.TestAsync(WSAlloggiatiWeb.TestRequest request) {
            return base.Channel.TestAsync(request);
        }
        
        public System.Threading.Tasks.Task<WSAlloggiatiWeb.TestResponse> TestAsync(string Utente, string token, WSAlloggiatiWeb.ArrayOfString ElencoSchedine, WSAlloggiatiWeb.ElencoSchedineEsito result) {
            WSAlloggiatiWeb.TestRequest inValue = new WSAlloggiatiWeb.TestRequest();
            inValue.Body = new WSAlloggiatiWeb.TestRequestBody();
            inValue.Body.Utente = Utente;
            inValue.Body.token = token;
            inValue.Body.ElencoSchedine = ElencoSchedine;
            inValue.Body.result = result;
            return ((WSAlloggiatiWeb.ServiceSoap)(this)).TestAsync(inValue);
        }
        
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        WSAlloggiatiWeb.GestioneAppartamenti_TestResponse WSAlloggiatiWeb.ServiceSoap.GestioneAppartamenti_Test(WSAlloggiatiWeb.GestioneAppartamenti_TestRequest request) {
            return base.Channel.GestioneAppartamenti_Test(request);
        }
        
        public WSAlloggiatiWeb.EsitoOperazioneServizio GestioneAppartamenti_Test(string Utente, string token, WSAlloggiatiWeb.ArrayOfString ElencoSchedine, int IdAppartamento, ref WSAlloggiatiWeb.ElencoSchedineEsito result) {
            WSAlloggiatiWeb.GestioneAppartamenti_TestRequest inValue = new WSAlloggiatiWeb.GestioneAppartamenti_TestRequest();
            inValue.Body = new WSAlloggiatiWeb.GestioneAppartamenti_TestRequestBody();
            inValue.Body.Utente = Utente;
            inValue.Body.token = token;
            inValue.Body.ElencoSchedine = ElencoSchedine;
            inValue.Body.IdAppartamento = IdAppartamento;
            inValue.Body.result = result;
            WSAlloggiatiWeb.GestioneAppartamenti_TestResponse retVal = ((WSAlloggiatiWeb.ServiceSoap)(this)).GestioneAppartamenti_Test(inValue);
            result = retVal.Body.result;
            return retVal.Body.GestioneAppartamenti_TestResult;
        }
        
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<WSAlloggiatiWeb.GestioneAppartamenti_TestResponse> WSAlloggiatiWeb.ServiceSoap.GestioneAppartamenti_TestAsync(WSAlloggiatiWeb.GestioneAppartamenti_TestRequest request) {
            return base.Channel.GestioneAppartamenti_TestAsync(request);
        }
        
        public System.Threading.Tasks.Task<WSAlloggiatiWeb.GestioneAppartamenti_TestResponse> GestioneAppartamenti_TestAsync(string Utente, string token, WSAlloggiatiWeb.ArrayOfString ElencoSchedine, int IdAppartamento, WSAlloggiatiWeb.ElencoSchedineEsito result) {
            WSAlloggiatiWeb.GestioneAppartamenti_TestRequest inValue = new WSAlloggiatiWeb.GestioneAppartamenti_TestRequest();
            inValue.Body = new WSAlloggiatiWeb.GestioneAppartamenti_TestRequestBody();
            inValue.Body.Utente = Utente;
            inValue.Body.token = token;
            inValue.Body.ElencoSchedine = ElencoSchedine;
            inValue.Body.IdAppartamento = IdAppartamento;
            inValue.Body.result = result;
            return ((WSAlloggiatiWeb.ServiceSoap)(this)).GestioneAppartamenti_TestAsync(inValue);
        }
        
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        WSAlloggiatiWeb.GestioneAppartamenti_FileUnico_TestResponse WSAlloggiatiWeb.ServiceSoap.GestioneAppartamenti_FileUnico_Test(WSAlloggiatiWeb.GestioneAppartamenti_FileUnico_TestRequest request) {
            return base.Channel.GestioneAppartamenti_FileUnico_Test(request);
        }
        
        public WSAlloggiatiWeb.EsitoOperazioneServizio GestioneAppartamenti_FileUnico_Test(string Utente, string token, WSAlloggiatiWeb.ArrayOfString ElencoSchedine, ref WSAlloggiatiWeb.ElencoSchedineEsito result) {
            WSAlloggiatiWeb.GestioneAppartamenti_FileUnico_TestRequest inValue = new WSAlloggiatiWeb.GestioneAppartamenti_FileUnico_TestRequest();
            inValue.Body = new WSAlloggiatiWeb.GestioneAppartamenti_FileUnico_TestRequestBody();
            inValue.Body.Utente = Utente;
            inValue.Body.token = token;
            inValue.Body.ElencoSchedine = ElencoSchedine;
            inValue.Body.result = result;
            WSAlloggiatiWeb.GestioneAppartamenti_FileUnico_TestResponse retVal = ((WSAlloggiatiWeb.ServiceSoap)(this)).GestioneAppartamenti_FileUnico_Test(inValue);
            result = retVal.Body.result;
            return retVal.Body.GestioneAppartamenti_FileUnico_TestResult;
        }
        
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<WSAlloggiatiWeb.GestioneAppartamenti_FileUnico_TestResponse> WSAlloggiatiWeb.ServiceSoap.GestioneAppartamenti_FileUnico_TestAsync(WSAlloggiatiWeb.GestioneAppartamenti_FileUnico_TestRequest request) {
            return base.Channel.GestioneAppartamenti_FileUnico_TestAsync(request);
        }
        
        public System.Threading.Tasks.Task<WSAlloggiatiWeb.GestioneAppartamenti_FileUnico_TestResponse> GestioneAppartamenti_FileUnico_TestAsync(string Utente, string token, WSAlloggiatiWeb.ArrayOfString ElencoSchedine, WSAlloggiatiWeb.ElencoSchedineEsito result) {
            WSAlloggiatiWeb.GestioneAppartamenti_FileUnico_TestRequest inValue = new WSAlloggiatiWeb.GestioneAppartamenti_FileUnico_TestRequest();
            inValue.Body = new WSAlloggiatiWeb.GestioneAppartamenti_FileUnico_TestRequestBody();
            inValue.Body.Utente = Utente;
            inValue.Body.token = token;
            inValue.Body.ElencoSchedine = ElencoSchedine;
            inValue.Body.result = result;
            return ((WSAlloggiatiWeb.ServiceSoap)(this)).GestioneAppartamenti_FileUnico_TestAsync(inValue);
        }
        
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        WSAlloggiatiWeb.SendResponse WSAlloggiatiWeb.ServiceSoap.Send(WSAlloggiatiWeb.SendRequest request) {
            return base.Channel.Send(request);
        }
        
        public WSAlloggiatiWeb.EsitoOperazioneServizio Send(string Utente, string token, WSAlloggiatiWeb.ArrayOfString ElencoSchedine, ref WSAlloggiatiWeb.ElencoSchedineEsito result) {
            WSAlloggiatiWeb.SendRequest inValue = new WSAlloggiatiWeb.SendRequest();
            inValue.Body = new WSAlloggiatiWeb.SendRequestBody();
            inValue.Body.Utente = Utente;
            inValue.Body.token = token;
            inValue.Body.ElencoSchedine = ElencoSchedine;
            inValue.Body.result = result;
            WSAlloggiatiWeb.SendResponse retVal = ((WSAlloggiatiWeb.ServiceSoap)(this)).Send(inValue);
            result = retVal.Body.result;
            return retVal.Body.SendResult;
        }
        
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<WSAlloggiatiWeb.SendResponse> WSAlloggiatiWeb.ServiceSoap.SendAsync(WSAlloggiatiWeb.SendRequest request) {
            return base.Channel.SendAsync(request);
        }
        
        public System.Threading.Tasks.Task<WSAlloggiatiWeb.SendResponse> SendAsync(string Utente, string token, WSAlloggiatiWeb.ArrayOfString ElencoSchedine, WSAlloggiatiWeb.ElencoSchedineEsito result) {
            WSAlloggiatiWeb.SendRequest inValue = new WSAlloggiatiWeb.SendRequest();
            inValue.Body = new WSAlloggiatiWeb.SendRequestBody();
            inValue.Body.Utente = Utente;
            inValue.Body.token = token;
            inValue.Body.ElencoSchedine = ElencoSchedine;
            inValue.Body.result = result;
            return ((WSAlloggiatiWeb.ServiceSoap)(this)).SendAsync(inValue);
        }
        
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        WSAlloggiatiWeb.GestioneAppartamenti_SendResponse WSAlloggiatiWeb.ServiceSoap.GestioneAppartamenti_Send(WSAlloggiatiWeb.GestioneAppartamenti_SendRequest request) {
            return base.Channel.GestioneAppartamenti_Send(request);
        }
        
        public WSAlloggiatiWeb.EsitoOperazioneServizio GestioneAppartamenti_Send(string Utente, string token, WSAlloggiatiWeb.ArrayOfString ElencoSchedine, int IdAppartamento, ref WSAlloggiatiWeb.ElencoSchedineEsito result) {
            WSAlloggiatiWeb.GestioneAppartamenti_SendRequest inValue = new WSAlloggiatiWeb.GestioneAppartamenti_SendRequest();
            inValue.Body = new WSAlloggiatiWeb.GestioneAppartamenti_SendRequestBody();
            inValue.Body.Utente = Utente;
            inValue.Body.token = token;
            inValue.Body.ElencoSchedine = ElencoSchedine;
            inValue.Body.IdAppartamento = IdAppartamento;
            inValue.Body.result = result;
            WSAlloggiatiWeb.GestioneAppartamenti_SendResponse retVal = ((WSAlloggiatiWeb.ServiceSoap)(this)).GestioneAppartamenti_Send(inValue);
            result = retVal.Body.result;
            return retVal.Body.GestioneAppartamenti_SendResult;
        }
        
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<WSAlloggiatiWeb.GestioneAppartamenti_SendResponse> WSAlloggiatiWeb.ServiceSoap.GestioneAppartamenti_SendAsync(WSAlloggiatiWeb.GestioneAppartamenti_SendRequest request) {
            return base.Channel.GestioneAppartamenti_SendAsync(request);
        }
        
        public System.Threading.Tasks.Task<WSAlloggiatiWeb.GestioneAppartamenti_SendResponse> GestioneAppartamenti_SendAsync(string Utente, string token, WSAlloggiatiWeb.ArrayOfString ElencoSchedine, int IdAppartamento, WSAlloggiatiWeb.ElencoSchedineEsito result) {
            WSAlloggiatiWeb.GestioneAppartamenti_SendRequest inValue = new WSAlloggiatiWeb.GestioneAppartamenti_SendRequest();
            inValue.Body = new WSAlloggiatiWeb.GestioneAppartamenti_SendRequestBody();
            inValue.Body.Utente = Utente;
            inValue.Body.token = token;
            inValue.Body.ElencoSchedine = ElencoSchedine;
            inValue.Body.IdAppartamento = IdAppartamento;
            inValue.Body.result = result;
            return ((WSAlloggiatiWeb.ServiceSoap)(this)).GestioneAppartamenti_SendAsync(inValue);
        }
        
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        WSAlloggiatiWeb.GestioneAppartamenti_FileUnico_SendResponse WSAlloggiatiWeb.ServiceSoap.GestioneAppartamenti_FileUnico_Send(WSAlloggiatiWeb.GestioneAppartamenti_FileUnico_SendRequest request) {
            return base.Channel.GestioneAppartamenti_FileUnico_Send(request);
        }
        
        public WSAlloggiatiWeb.EsitoOperazioneServizio GestioneAppartamenti_FileUnico_Send(string Utente, string token, WSAlloggiatiWeb.ArrayOfString ElencoSchedine, ref WSAlloggiatiWeb.ElencoSchedineEsito result) {
            WSAlloggiatiWeb.GestioneAppartamenti_FileUnico_SendRequest inValue = new WSAlloggiatiWeb.GestioneAppartamenti_FileUnico_SendRequest();
            inValue.Body = new WSAlloggiatiWeb.GestioneAppartamenti_FileUnico_SendRequestBody();
            inValue.Body.Utente = Utente;
            inValue.Body.token = token;
            inValue.Body.ElencoSchedine = ElencoSchedine;
            inValue.Body.result = result;
            WSAlloggiatiWeb.GestioneAppartamenti_FileUnico_SendResponse retVal = ((WSAlloggiatiWeb.ServiceSoap)(this)).GestioneAppartamenti_FileUnico_Send(inValue);
            result = retVal.Body.result;
            return retVal.Body.GestioneAppartamenti_FileUnico_SendResult;
        }
        
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<WSAlloggiatiWeb.GestioneAppartamenti_FileUnico_SendResponse> WSAlloggiatiWeb.ServiceSoap.GestioneAppartamenti_FileUnico_SendAsync(WSAlloggiatiWeb.GestioneAppartamenti_FileUnico_SendRequest request) {
            return base.Channel.GestioneAppartamenti_FileUnico_SendAsync(request);
        }
        
        public System.Threading.Tasks.Task<WSAlloggiatiWeb.GestioneAppartamenti_FileUnico_SendResponse> GestioneAppartamenti_FileUnico_SendAsync(string Utente, string token, WSAlloggiatiWeb.ArrayOfString ElencoSchedine, WSAlloggiatiWeb.ElencoSchedineEsito result) {
            WSAlloggiatiWeb.GestioneAppartamenti_FileUnico_SendRequest inValue = new WSAlloggiatiWeb.GestioneAppartamenti_FileUnico_SendRequest();
            inValue.Body = new WSAlloggiatiWeb.GestioneAppartamenti_FileUnico_SendRequestBody();
            inValue.Body.Utente = Utente;
            inValue.Body.token = token;
            inValue.Body.ElencoSchedine = ElencoSchedine;
            inValue.Body.result = result;
            return ((WSAlloggiatiWeb.ServiceSoap)(this)).GestioneAppartamenti_FileUnico_SendAsync(inValue);
        }
        
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        WSAlloggiatiWeb.TabellaResponse WSAlloggiatiWeb.ServiceSoap.Tabella(WSAlloggiatiWeb.TabellaRequest request) {
            return base.Channel.Tabella(request);
        }
        
        public WSAlloggiatiWeb.EsitoOperazioneServizio Tabella(string Utente, string token, WSAlloggiatiWeb.TipoTabella tipo, ref string CSV) {
            WSAlloggiatiWeb.TabellaRequest inValue = new WSAlloggiatiWeb.TabellaRequest();
            inValue.Body = new WSAlloggiatiWeb.TabellaRequestBody();
            inValue.Body.Utente = Utente;
            inValue.Body.token = token;
            inValue.Body.tipo = tipo;
            inValue.Body.CSV = CSV;
            WSAlloggiatiWeb.TabellaResponse retVal = ((WSAlloggiatiWeb.ServiceSoap)(this)).Tabella(inValue);
            CSV = retVal.Body.CSV;
            return retVal.Body.TabellaResult;
        }
        
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<WSAlloggiatiWeb.TabellaResponse> WSAlloggiatiWeb.ServiceSoap.TabellaAsync(WSAlloggiatiWeb.TabellaRequest request) {
            return base.Channel.TabellaAsync(request);
        }
        
        public System.Threading.Tasks.Task<WSAlloggiatiWeb.TabellaResponse> TabellaAsync(string Utente, string token, WSAlloggiatiWeb.TipoTabella tipo, string CSV) {
            WSAlloggiatiWeb.TabellaRequest inValue = new WSAlloggiatiWeb.TabellaRequest();
            inValue.Body = new WSAlloggiatiWeb.TabellaRequestBody();
            inValue.Body.Utente = Utente;
            inValue.Body.token = token;
            inValue.Body.tipo = tipo;
            inValue.Body.CSV = CSV;
            return ((WSAlloggiatiWeb.ServiceSoap)(this)).TabellaAsync(inValue);
        }
        
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        WSAlloggiatiWeb.RicevutaResponse WSAlloggiatiWeb.ServiceSoap.Ricevuta(WSAlloggiatiWeb.RicevutaRequest request) {
            return base.Channel.Ricevuta(request);
        }
        
        public WSAlloggiatiWeb.EsitoOperazioneServizio Ricevuta(string Utente, string token, System.DateTime Data, ref byte[] PDF) {
            WSAlloggiatiWeb.RicevutaRequest inValue = new WSAlloggiatiWeb.RicevutaRequest();
            inValue.Body = new WSAlloggiatiWeb.RicevutaRequestBody();
            inValue.Body.Utente = Utente;
            inValue.Body.token = token;
            inValue.Body.Data = Data;
            inValue.Body.PDF = PDF;
            WSAlloggiatiWeb.RicevutaResponse retVal = ((WSAlloggiatiWeb.ServiceSoap)(this)).Ricevuta(inValue);
            PDF = retVal.Body.PDF;
            return retVal.Body.RicevutaResult;
        }
        
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<WSAlloggiatiWeb.RicevutaResponse> WSAlloggiatiWeb.ServiceSoap.RicevutaAsync(WSAlloggiatiWeb.RicevutaRequest request) {
            return base.Channel.RicevutaAsync(request);
        }
        
        public System.Threading.Tasks.Task<WSAlloggiatiWeb.RicevutaResponse> RicevutaAsync(string Utente, string token, System.DateTime Data, byte[] PDF) {
            WSAlloggiatiWeb.RicevutaRequest inValue = new WSAlloggiatiWeb.RicevutaRequest();
            inValue.Body = new WSAlloggiatiWeb.RicevutaRequestBody();
            inValue.Body.Utente = Utente;
            inValue.Body.token = token;
            inValue.Body.Data = Data;
            inValue.Body.PDF = PDF;
            return ((WSAlloggiatiWeb.ServiceSoap)(this)).RicevutaAsync(inValue);
        }
        
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        WSAlloggiatiWeb.GestioneAppartamenti_AggiungiAppartamentoResponse WSAlloggiatiWeb.ServiceSoap.GestioneAppartamenti_AggiungiAppartamento(WSAlloggiatiWeb.GestioneAppartamenti_AggiungiAppartamentoRequest request) {
            return base.Channel.GestioneAppartamenti_AggiungiAppartamento(request);
        }
        
        public WSAlloggiatiWeb.EsitoOperazioneServizio GestioneAppartamenti_AggiungiAppartamento(string Utente, string token, string Descrizione, string ComuneCodice, string Indirizzo, string Proprietario) {
            WSAlloggiatiWeb.GestioneAppartamenti_AggiungiAppartamentoRequest inValue = new WSAlloggiatiWeb.GestioneAppartamenti_AggiungiAppartamentoRequest();
            inValue.Body = new WSAlloggiatiWeb.GestioneAppartamenti_AggiungiAppartamentoRequestBody();
            inValue.Body.Utente = Utente;
            inValue.Body.token = token;
            inValue.Body.Descrizione = Descrizione;
            inValue.Body.ComuneCodice = ComuneCodice;
            inValue.Body.Indirizzo = Indirizzo;
            inValue.Body.Proprietario = Proprietario;
            WSAlloggiatiWeb.GestioneAppartamenti_AggiungiAppartamentoResponse retVal = ((WSAlloggiatiWeb.ServiceSoap)(this)).GestioneAppartamenti_AggiungiAppartamento(inValue);
            return retVal.Body.GestioneAppartamenti_AggiungiAppartamentoResult;
        }
        
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<WSAlloggiatiWeb.GestioneAppartamenti_AggiungiAppartamentoResponse> WSAlloggiatiWeb.ServiceSoap.GestioneAppartamenti_AggiungiAppartamentoAsync(WSAlloggiatiWeb.GestioneAppartamenti_AggiungiAppartamentoRequest request) {
            return base.Channel.GestioneAppartamenti_AggiungiAppartamentoAsync(request);
        }
        
        public System.Threading.Tasks.Task<WSAlloggiatiWeb.GestioneAppartamenti_AggiungiAppartamentoResponse> GestioneAppartamenti_AggiungiAppartamentoAsync(string Utente, string token, string Descrizione, string ComuneCodice, string Indirizzo, string Proprietario) {
            WSAlloggiatiWeb.GestioneAppartamenti_AggiungiAppartamentoRequest inValue = new WSAlloggiatiWeb.GestioneAppartamenti_AggiungiAppartamentoRequest();
            inValue.Body = new WSAlloggiatiWeb.GestioneAppartamenti_AggiungiAppartamentoRequestBody();
            inValue.Body.Utente = Utente;
            inValue.Body.token = token;
            inValue.Body.Descrizione = Descrizione;
            inValue.Body.ComuneCodice = ComuneCodice;
            inValue.Body.Indirizzo = Indirizzo;
            inValue.Body.Proprietario = Proprietario;
            return ((WSAlloggiatiWeb.ServiceSoap)(this)).GestioneAppartamenti_AggiungiAppartamentoAsync(inValue);
        }
        
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        WSAlloggiatiWeb.GestioneAppartamenti_DisabilitaAppartamentoResponse WSAlloggiatiWeb.ServiceSoap.GestioneAppartamenti_DisabilitaAppartamento(WSAlloggiatiWeb.GestioneAppartamenti_DisabilitaAppartamentoRequest request) {
            return base.Channel.GestioneAppartamenti_DisabilitaAppartamento(request);
        }
        
        public WSAlloggiatiWeb.EsitoOperazioneServizio GestioneAppartamenti_DisabilitaAppartamento(string Utente, string token, int IdAppartamento) {
            WSAlloggiatiWeb.GestioneAppartamenti_DisabilitaAppartamentoRequest inValue = new WSAlloggiatiWeb.GestioneAppartamenti_DisabilitaAppartamentoRequest();
            inValue.Body = new WSAlloggiatiWeb.GestioneAppartamenti_DisabilitaAppartamentoRequestBody();
            inValue.Body.Utente = Utente;
            inValue.Body.token = token;
            inValue.Body.IdAppartamento = IdAppartamento;
            WSAlloggiatiWeb.GestioneAppartamenti_DisabilitaAppartamentoResponse retVal = ((WSAlloggiatiWeb.ServiceSoap)(this)).GestioneAppartamenti_DisabilitaAppartamento(inValue);
            return retVal.Body.GestioneAppartamenti_DisabilitaAppartamentoResult;
        }
        
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<WSAlloggiatiWeb.GestioneAppartamenti_DisabilitaAppartamentoResponse> WSAlloggiatiWeb.ServiceSoap.GestioneAppartamenti_DisabilitaAppartamentoAsync(WSAlloggiatiWeb.GestioneAppartamenti_DisabilitaAppartamentoRequest request) {
            return base.Channel.GestioneAppartamenti_DisabilitaAppartamentoAsync(request);
        }
        
        public System.Threading.Tasks.Task<WSAlloggiatiWeb.GestioneAppartamenti_DisabilitaAppartamentoResponse> GestioneAppartamenti_DisabilitaAppartamentoAsync(string Utente, string token, int IdAppartamento) {
            WSAlloggiatiWeb.GestioneAppartamenti_DisabilitaAppartamentoRequest inValue = new WSAlloggiatiWeb.GestioneAppartamenti_DisabilitaAppartamentoRequest();
            inValue.Body = new WSAlloggiatiWeb.GestioneAppartamenti_DisabilitaAppartamentoRequestBody();
            inValue.Body.Utente = Utente;
            inValue.Body.token = token;
            inValue.Body.IdAppartamento = IdAppartamento;
            return ((WSAlloggiatiWeb.ServiceSoap)(this)).GestioneAppartamenti_DisabilitaAppartamentoAsync(inValue);
        }

        public virtual System.Threading.Tasks.Task OpenAsync() {
            return System.Threading.Tasks.Task.Factory.FromAsync(((System.ServiceModel.ICommunicationObject)(this)).BeginOpen(null, null), new System.Action<System.IAsyncResult>(((System.ServiceModel.ICommunicationObject)(this)).EndOpen));
        }
        
        public virtual System.Threading.Tasks.Task CloseAsync() {
            return System.Threading.Tasks.Task.Factory.FromAsync(((System.ServiceModel.ICommunicationObject)(this)).BeginClose(null, null), new System.Action<System.IAsyncResult>(((System.ServiceModel.ICommunicationObject)(this)).EndClose));
        }
        
        private static System.ServiceModel.Channels.Binding GetBindingForEndpoint(ServiceSoapClient.EndpointConfiguration endpointConfiguration) {
            if ((endpointConfiguration == ServiceSoapClient.EndpointConfiguration.ServiceSoap)) {
                System.ServiceModel.BasicHttpBinding result = new System.ServiceModel.BasicHttpBinding();
                result.MaxBufferSize = int.MaxValue;
                result.ReaderQuotas = System.Xml.XmlDictionaryReaderQuotas.Max;
                result.MaxReceivedMessageSize = 2147483647;
                result.AllowCookies = true;
                result.Security.Mode = System.ServiceModel.BasicHttpSecurityMode.Transport;
                return result;
            }
            if ((endpointConfiguration == ServiceSoapClient.EndpointConfiguration.ServiceSoap12)) {
                System.ServiceModel.Channels.CustomBinding result = new System.ServiceModel.Channels.CustomBinding();
                System.ServiceModel.Channels.TextMessageEncodingBindingElement textBindingElement = new System.ServiceModel.Channels.TextMessageEncodingBindingElement();
                textBindingElement.MessageVersion = System.ServiceModel.Channels.MessageVersion.CreateVersion(System.ServiceModel.EnvelopeVersion.Soap12, System.ServiceModel.Channels.AddressingVersion.None);
                result.Elements.Add(textBindingElement);
                System.ServiceModel.Channels.HttpsTransportBindingElement httpsBindingElement = new System.ServiceModel.Channels.HttpsTransportBindingElement();
                httpsBindingElement.AllowCookies = true;
                httpsBindingElement.MaxBufferSize = int.MaxValue;
                httpsBindingElement.MaxReceivedMessageSize = 2147483647;
                result.Elements.Add(httpsBindingElement);
                return result;
            }
            throw new System.InvalidOperationException(string.Format("L\'endpoint denominato \'{0}\' non è stato trovato.", endpointConfiguration));
        }
        
        private static System.ServiceModel.EndpointAddress GetEndpointAddress(ServiceSoapClient.EndpointConfiguration endpointConfiguration) {
            if ((endpointConfiguration == ServiceSoapClient.EndpointConfiguration.ServiceSoap)) {
                return new System.ServiceModel.EndpointAddress("https://alloggiatiweb.poliziadistato.it/service/service.asmx");
            }
            if ((endpointConfiguration == ServiceSoapClient.EndpointConfiguration.ServiceSoap12)) {
                return new System.ServiceModel.EndpointAddress("https://alloggiatiweb.poliziadistato.it/service/service.asmx");
            }
            throw new System.InvalidOperationException(string.Format("L\'endpoint denominato \'{0}\' non è stato trovato.", endpointConfiguration));
        }
    }
}
