namespace LibreriaWS.wssoltourism {
    using System;
    using System.ServiceModel;
    using System.Threading.Tasks;
    
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    public partial class pmsSoapClient : System.ServiceModel.ClientBase<pmsSoap>, pmsSoap {
        
        /// <summary>
        /// Implementare questo metodo parziale per configurare l'endpoint di servizio.
        /// </summary>
        /// <param name="serviceEndpoint">L'endpoint da configurare</param>
        /// <param name="clientCredentials">Credenziali client</param>
        static partial void ConfigureEndpoint(System.ServiceModel.Description.ServiceEndpoint serviceEndpoint, System.ServiceModel.Description.ClientCredentials clientCredentials);
        
        public pmsSoapClient(EndpointConfiguration endpointConfiguration) : 
                base(pmsSoapClient.GetBindingForEndpoint(endpointConfiguration), pmsSoapClient.GetEndpointAddress(endpointConfiguration)) {
            this.Endpoint.Name = endpointConfiguration.ToString();
            ConfigureEndpoint(this.Endpoint, this.ClientCredentials);
        }
        
        public pmsSoapClient(EndpointConfiguration endpointConfiguration, string remoteAddress) : 
                base(pmsSoapClient.GetBindingForEndpoint(endpointConfiguration), new System.ServiceModel.EndpointAddress(remoteAddress)) {
            this.Endpoint.Name = endpointConfiguration.ToString();
            ConfigureEndpoint(this.Endpoint, this.ClientCredentials);
        }
        
        public pmsSoapClient(EndpointConfiguration endpointConfiguration, System.ServiceModel.EndpointAddress remoteAddress) : 
                base(pmsSoapClient.GetBindingForEndpoint(endpointConfiguration), remoteAddress) {
            this.Endpoint.Name = endpointConfiguration.ToString();
            ConfigureEndpoint(this.Endpoint, this.ClientCredentials);
        }
        
        public pmsSoapClient(System.ServiceModel.Channels.Binding binding, System.ServiceModel.EndpointAddress remoteAddress) : 
                base(binding, remoteAddress) {
        }
        
        public LibreriaWS.wssoltourism.xsdService Tipologia(int IDFornitoreOspite, string Token) {
            return base.Channel.Tipologia(IDFornitoreOspite, Token);
        }
        
        public System.Threading.Tasks.Task<LibreriaWS.wssoltourism.xsdService> TipologiaAsync(int IDFornitoreOspite, string Token) {
            return base.Channel.TipologiaAsync(IDFornitoreOspite, Token);
        }
        
        public LibreriaWS.wssoltourism.xsdService ElencoPrenotazioni(int IDFornitoreOspite, string DataInizio, string DataFine, string Token) {
            return base.Channel.ElencoPrenotazioni(IDFornitoreOspite, DataInizio, DataFine, Token);
        }
        
        public System.Threading.Tasks.Task<LibreriaWS.wssoltourism.xsdService> ElencoPrenotazioniAsync(int IDFornitoreOspite, string DataInizio, string DataFine, string Token) {
            return base.Channel.ElencoPrenotazioniAsync(IDFornitoreOspite, DataInizio, DataFine, Token);
        }
        
        public LibreriaWS.wssoltourism.xsdService ElencoPrenotazioniSingola(int IDFornitoreOspite, decimal IDPrenotazione, string Token) {
            return base.Channel.ElencoPrenotazioniSingola(IDFornitoreOspite, IDPrenotazione, Token);
        }
        
        public System.Threading.Tasks.Task<LibreriaWS.wssoltourism.xsdService> ElencoPrenotazioniSingolaAsync(int IDFornitoreOspite, decimal IDPrenotazione, string Token) {
            return base.Channel.ElencoPrenotazioniSingolaAsync(IDFornitoreOspite, IDPrenotazione, Token);
        }
        
        public LibreriaWS.wssoltourism.xsdService DettaglioPrenotazione(int IDPrenotazione, string Token) {
            return base.Channel.DettaglioPrenotazione(IDPrenotazione, Token);
        }
        
        public System.Threading.Tasks.Task<LibreriaWS.wssoltourism.xsdService> DettaglioPrenotazioneAsync(int IDPrenotazione, string Token) {
            return base.Channel.DettaglioPrenotazioneAsync(IDPrenotazione, Token);
        }
        
        public LibreriaWS.wssoltourism.xsdService InfoPrenotazione(int IDPrenotazione, string Token) {
            return base.Channel.InfoPrenotazione(IDPrenotazione, Token);
        }
        
        public System.Threading.Tasks.Task<LibreriaWS.wssoltourism.xsdService> InfoPrenotazioneAsync(int IDPrenotazione, string Token) {
            return base.Channel.InfoPrenotazioneAsync(IDPrenotazione, Token);
        }
        
        public string SetPrenotazioneImportata(int IDPrenotazione, string Token) {
            return base.Channel.SetPrenotazioneImportata(IDPrenotazione, Token);
        }
        
        public System.Threading.Tasks.Task<string> SetPrenotazioneImportataAsync(int IDPrenotazione, string Token) {
            return base.Channel.SetPrenotazioneImportataAsync(IDPrenotazione, Token);
        }
        
        public string SetPrezzi(int IDFornitoreOspite, string Token, int IDTipologia, decimal Prezzo, System.DateTime DataInizio, System.DateTime DataFine) {
            return base.Channel.SetPrezzi(IDFornitoreOspite, Token, IDTipologia, Prezzo, DataInizio, DataFine);
        }
        
        public System.Threading.Tasks.Task<string> SetPrezziAsync(int IDFornitoreOspite, string Token, int IDTipologia, decimal Prezzo, System.DateTime DataInizio, System.DateTime DataFine) {
            return base.Channel.SetPrezziAsync(IDFornitoreOspite, Token, IDTipologia, Prezzo, DataInizio, DataFine);
        }
        
        public string SetDisponibilità(int IDFornitoreOspite, string Token, int IDTipologia, int NumeroCamere, System.DateTime DataInizio, System.DateTime DataFine) {
            return base.Channel.SetDisponibilità(IDFornitoreOspite, Token, IDTipologia, NumeroCamere, DataInizio, DataFine);
        }
        
        public System.Threading.Tasks.Task<string> SetDisponibilitàAsync(int IDFornitoreOspite, string Token, int IDTipologia, int NumeroCamere, System.DateTime DataInizio, System.DateTime DataFine) {
            return base.Channel.SetDisponibilitàAsync(IDFornitoreOspite, Token, IDTipologia, NumeroCamere, DataInizio, DataFine);
        }
        
        public virtual System.Threading.Tasks.Task OpenAsync() {
            return System.Threading.Tasks.Task.Factory.FromAsync(((System.ServiceModel.ICommunicationObject)(this)).BeginOpen(null, null), new System.Action<System.IAsyncResult>(((System.ServiceModel.ICommunicationObject)(this)).EndOpen));
        }
        
        public virtual System.Threading.Tasks.Task CloseAsync() {
            return System.Threading.Tasks.Task.Factory.FromAsync(((System.ServiceModel.ICommunicationObject)(this)).BeginClose(null, null), new System.Action<System.IAsyncResult>(((System.ServiceModel.ICommunicationObject)(this)).EndClose));
        }
        
        private static System.ServiceModel.Channels.Binding GetBindingForEndpoint(EndpointConfiguration endpointConfiguration) {
            if ((endpointConfiguration == EndpointConfiguration.pmsSoap)) {
                System.ServiceModel.BasicHttpBinding result = new System.ServiceModel.BasicHttpBinding();
                result.MaxBufferSize = int.MaxValue;
                result.ReaderQuotas = System.Xml.XmlDictionaryReaderQuotas.Max;
                result.MaxReceivedMessageSize = 2147483647;
                result.AllowCookies = true;
                return result;
            }
            if ((endpointConfiguration == EndpointConfiguration.pmsSoap12)) {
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
            if ((endpointConfiguration == EndpointConfiguration.pmsSoap)) {
                return new System.ServiceModel.EndpointAddress("http://pms.soltourism.example/pms.asmx");
            }
            if ((endpointConfiguration == EndpointConfiguration.pmsSoap12)) {
                return new System.ServiceModel.EndpointAddress("http://pms.soltourism.example/pms.asmx");
            }
            throw new System.InvalidOperationException(string.Format("L\'endpoint denominato \'{0}\' non è stato trovato.", endpointConfiguration));
        }
        
        public enum EndpointConfiguration {
            
            pmsSoap,
            
            pmsSoap12,
        }
    }
}
