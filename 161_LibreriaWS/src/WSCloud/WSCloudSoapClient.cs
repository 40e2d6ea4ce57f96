namespace LibreriaWS.WSCloud {
    using System;
    using System.ServiceModel;
    using System.Threading.Tasks;
    
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    public partial class WSCloudSoapClient : System.ServiceModel.ClientBase<WSCloudSoap>, WSCloudSoap {
        
        /// <summary>
        /// Implementare questo metodo parziale per configurare l'endpoint di servizio.
        /// </summary>
        /// <param name="serviceEndpoint">L'endpoint da configurare</param>
        /// <param name="clientCredentials">Credenziali client</param>
        static partial void ConfigureEndpoint(System.ServiceModel.Description.ServiceEndpoint serviceEndpoint, System.ServiceModel.Description.ClientCredentials clientCredentials);
        
        public WSCloudSoapClient(EndpointConfiguration endpointConfiguration) : 
                base(WSCloudSoapClient.GetBindingForEndpoint(endpointConfiguration), WSCloudSoapClient.GetEndpointAddress(endpointConfiguration)) {
            this.Endpoint.Name = endpointConfiguration.ToString();
            ConfigureEndpoint(this.Endpoint, this.ClientCredentials);
        }
        
        public WSCloudSoapClient(EndpointConfiguration endpointConfiguration, string remoteAddress) : 
                base(WSCloudSoapClient.GetBindingForEndpoint(endpointConfiguration), new System.ServiceModel.EndpointAddress(remoteAddress)) {
            this.Endpoint.Name = endpointConfiguration.ToString();
            ConfigureEndpoint(this.Endpoint, this.ClientCredentials);
        }
        
        public WSCloudSoapClient(EndpointConfiguration endpointConfiguration, System.ServiceModel.EndpointAddress remoteAddress) : 
                base(WSCloudSoapClient.GetBindingForEndpoint(endpointConfiguration), remoteAddress) {
            this.Endpoint.Name = endpointConfiguration.ToString();
            ConfigureEndpoint(this.Endpoint, this.ClientCredentials);
        }
        
        public WSCloudSoapClient(System.ServiceModel.Channels.Binding binding, System.ServiceModel.EndpointAddress remoteAddress) : 
                base(binding, remoteAddress) {
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        EseguiBackupResponse WSCloudSoap.EseguiBackup(EseguiBackupRequest request) {
            return base.Channel.EseguiBackup(request);
        }
        
        public bool EseguiBackup(string nomegruppo) {
            EseguiBackupRequest inValue = new EseguiBackupRequest();
            inValue.Body = new EseguiBackupRequestBody();
            inValue.Body.nomegruppo = nomegruppo;
            EseguiBackupResponse retVal = ((WSCloudSoap)(this)).EseguiBackup(inValue);
            return retVal.Body.EseguiBackupResult;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<EseguiBackupResponse> WSCloudSoap.EseguiBackupAsync(EseguiBackupRequest request) {
            return base.Channel.EseguiBackupAsync(request);
        }
        
        public System.Threading.Tasks.Task<EseguiBackupResponse> EseguiBackupAsync(string nomegruppo) {
            EseguiBackupRequest inValue = new EseguiBackupRequest();
            inValue.Body = new EseguiBackupRequestBody();
            inValue.Body.nomegruppo = nomegruppo;
            return ((WSCloudSoap)(this)).EseguiBackupAsync(inValue);
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        EseguiRipristinoResponse WSCloudSoap.EseguiRipristino(EseguiRipristinoRequest request) {
            return base.Channel.EseguiRipristino(request);
        }
        
        public bool EseguiRipristino(string path, string licenzauso, string nomefilebackup) {
            EseguiRipristinoRequest inValue = new EseguiRipristinoRequest();
            inValue.Body = new EseguiRipristinoBody();
            inValue.Body.path = path;
            inValue.Body.licenzauso = licenzauso;
            inValue.Body.nomefilebackup = nomefilebackup;
            EseguiRipristinoResponse retVal = ((WSCloudSoap)(this)).EseguiRipristino(inValue);
            return retVal.Body.EseguiRipristinoResult;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<EseguiRipristinoResponse> WSCloudSoap.EseguiRipristinoAsync(EseguiRipristinoRequest request) {
            return base.Channel.EseguiRipristinoAsync(request);
        }
        
        public System.Threading.Tasks.Task<EseguiRipristinoResponse> EseguiRipristinoAsync(string path, string licenzauso, string nomefilebackup) {
            EseguiRipristinoRequest inValue = new EseguiRipristinoRequest();
            inValue.Body = new EseguiRipristinoBody();
            inValue.Body.path = path;
            inValue.Body.licenzauso = licenzauso;
            inValue.Body.nomefilebackup = nomefilebackup;
            return ((WSCloudSoap)(this)).EseguiRipristinoAsync(inValue);
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        PubblicaFTPResponse WSCloudSoap.PubblicaFTP(PubblicaFTPRequest request) {
            return base.Channel.PubblicaFTP(request);
        }
        
        public bool PubblicaFTP(string nomefile, string licenzauso) {
            PubblicaFTPRequest inValue = new PubblicaFTPRequest();
            inValue.Body = new PubblicaFTPBody();
            inValue.Body.nomefile = nomefile;
            inValue.Body.licenzauso = licenzauso;
            PubblicaFTPResponse retVal = ((WSCloudSoap)(this)).PubblicaFTP(inValue);
            return retVal.Body.PubblicaFTPResult;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<PubblicaFTPResponse> WSCloudSoap.PubblicaFTPAsync(PubblicaFTPRequest request) {
            return base.Channel.PubblicaFTPAsync(request);
        }
        
        public System.Threading.Tasks.Task<PubblicaFTPResponse> PubblicaFTPAsync(string nomefile, string licenzauso) {
            PubblicaFTPRequest inValue = new PubblicaFTPRequest();
            inValue.Body = new PubblicaFTPBody();
            inValue.Body.nomefile = nomefile;
            inValue.Body.licenzauso = licenzauso;
            return ((WSCloudSoap)(this)).PubblicaFTPAsync(inValue);
        }
        
        public virtual System.Threading.Tasks.Task OpenAsync() {
            return System.Threading.Tasks.Task.Factory.FromAsync(((System.ServiceModel.ICommunicationObject)(this)).BeginOpen(null, null), new System.Action<System.IAsyncResult>(((System.ServiceModel.ICommunicationObject)(this)).EndOpen));
        }
        
        public virtual System.Threading.Tasks.Task CloseAsync() {
            return System.Threading.Tasks.Task.Factory.FromAsync(((System.ServiceModel.ICommunicationObject)(this)).BeginClose(null, null), new System.Action<System.IAsyncResult>(((System.ServiceModel.ICommunicationObject)(this)).EndClose));
        }
        
        private static System.ServiceModel.Channels.Binding GetBindingForEndpoint(EndpointConfiguration endpointConfiguration) {
            if ((endpointConfiguration == EndpointConfiguration.WSCloudSoap)) {
                System.ServiceModel.BasicHttpBinding result = new System.ServiceModel.BasicHttpBinding();
                result.MaxBufferSize = int.MaxValue;
                result.ReaderQuotas = System.Xml.XmlDictionaryReaderQuotas.Max;
                result.MaxReceivedMessageSize = 2147483647;
                result.AllowCookies = true;
                return result;
            }
            if ((endpointConfiguration == EndpointConfiguration.WSCloudSoap12)) {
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
            if ((endpointConfiguration == EndpointConfiguration.WSCloudSoap)) {
                return new System.ServiceModel.EndpointAddress("http://www.vendor.example/WS/WSCloud.asmx");
            }
            if ((endpointConfiguration == EndpointConfiguration.WSCloudSoap12)) {
                return new System.ServiceModel.EndpointAddress("http://www.vendor.example/WS/WSCloud.asmx");
            }
            throw new System.InvalidOperationException(string.Format("L\'endpoint denominato \'{0}\' non è stato trovato.", endpointConfiguration));
        }
        
        public enum EndpointConfiguration {
            
            WSCloudSoap,
            
            WSCloudSoap12,
        }
    }
}
