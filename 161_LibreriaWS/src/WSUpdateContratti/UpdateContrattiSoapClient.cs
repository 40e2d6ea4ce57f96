namespace LibreriaWS.WSUpdateContratti {
    using System;
    using System.ServiceModel;
    using System.Threading.Tasks;
    
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    public partial class UpdateContrattiSoapClient : System.ServiceModel.ClientBase<UpdateContrattiSoap>, UpdateContrattiSoap {
        
        /// <summary>
        /// Implementare questo metodo parziale per configurare l'endpoint di servizio.
        /// </summary>
        /// <param name="serviceEndpoint">L'endpoint da configurare</param>
        /// <param name="clientCredentials">Credenziali client</param>
        static partial void ConfigureEndpoint(System.ServiceModel.Description.ServiceEndpoint serviceEndpoint, System.ServiceModel.Description.ClientCredentials clientCredentials);
        
        public UpdateContrattiSoapClient(EndpointConfiguration endpointConfiguration) : 
                base(UpdateContrattiSoapClient.GetBindingForEndpoint(endpointConfiguration), UpdateContrattiSoapClient.GetEndpointAddress(endpointConfiguration)) {
            this.Endpoint.Name = endpointConfiguration.ToString();
            ConfigureEndpoint(this.Endpoint, this.ClientCredentials);
        }
        
        public UpdateContrattiSoapClient(EndpointConfiguration endpointConfiguration, string remoteAddress) : 
                base(UpdateContrattiSoapClient.GetBindingForEndpoint(endpointConfiguration), new System.ServiceModel.EndpointAddress(remoteAddress)) {
            this.Endpoint.Name = endpointConfiguration.ToString();
            ConfigureEndpoint(this.Endpoint, this.ClientCredentials);
        }
        
        public UpdateContrattiSoapClient(EndpointConfiguration endpointConfiguration, System.ServiceModel.EndpointAddress remoteAddress) : 
                base(UpdateContrattiSoapClient.GetBindingForEndpoint(endpointConfiguration), remoteAddress) {
            this.Endpoint.Name = endpointConfiguration.ToString();
            ConfigureEndpoint(this.Endpoint, this.ClientCredentials);
        }
        
        public UpdateContrattiSoapClient(System.ServiceModel.Channels.Binding binding, System.ServiceModel.EndpointAddress remoteAddress) : 
                base(binding, remoteAddress) {
        }
        
        public byte[] GetFile(int idupdate, string nomefile) {
            return base.Channel.GetFile(idupdate, nomefile);
        }
        
        public System.Threading.Tasks.Task<byte[]> GetFileAsync(int idupdate, string nomefile) {
            return base.Channel.GetFileAsync(idupdate, nomefile);
        }
        
        public InfoAggiornamento[] GetAggiornamentiByDate(System.DateTime dalladata, System.DateTime alladata) {
            return base.Channel.GetAggiornamentiByDate(dalladata, alladata);
        }
        
        public System.Threading.Tasks.Task<InfoAggiornamento[]> GetAggiornamentiByDateAsync(System.DateTime dalladata, System.DateTime alladata) {
            return base.Channel.GetAggiornamentiByDateAsync(dalladata, alladata);
        }
        
        public InfoAggiornamento[] GetAggiornamenti(System.DateTime datapubblicazione) {
            return base.Channel.GetAggiornamenti(datapubblicazione);
        }
        
        public System.Threading.Tasks.Task<InfoAggiornamento[]> GetAggiornamentiAsync(System.DateTime datapubblicazione) {
            return base.Channel.GetAggiornamentiAsync(datapubblicazione);
        }
        
        public Aggiornamento GetUpdateContrattoByIdPubblicazione(int idpubblicazione) {
            return base.Channel.GetUpdateContrattoByIdPubblicazione(idpubblicazione);
        }
        
        public System.Threading.Tasks.Task<Aggiornamento> GetUpdateContrattoByIdPubblicazioneAsync(int idpubblicazione) {
            return base.Channel.GetUpdateContrattoByIdPubblicazioneAsync(idpubblicazione);
        }
        
        public Contratto[] GetContratti() {
            return base.Channel.GetContratti();
        }
        
        public System.Threading.Tasks.Task<Contratto[]> GetContrattiAsync() {
            return base.Channel.GetContrattiAsync();
        }
        
        public Decorrenza[] GetDecorrenzeContratto(int idcontratto) {
            return base.Channel.GetDecorrenzeContratto(idcontratto);
        }
        
        public System.Threading.Tasks.Task<Decorrenza[]> GetDecorrenzeContrattoAsync(int idcontratto) {
            return base.Channel.GetDecorrenzeContrattoAsync(idcontratto);
        }
        
        public Aggiornamento GetUpdateContrattoByDecorrenza(int idcontratto, int idelemento, System.DateTime decorrenza) {
            return base.Channel.GetUpdateContrattoByDecorrenza(idcontratto, idelemento, decorrenza);
        }
        
        public System.Threading.Tasks.Task<Aggiornamento> GetUpdateContrattoByDecorrenzaAsync(int idcontratto, int idelemento, System.DateTime decorrenza) {
            return base.Channel.GetUpdateContrattoByDecorrenzaAsync(idcontratto, idelemento, decorrenza);
        }
        
        public void InsertAggiornamento(DatiAggiornamento dati) {
            base.Channel.InsertAggiornamento(dati);
        }
        
        public System.Threading.Tasks.Task InsertAggiornamentoAsync(DatiAggiornamento dati) {
            return base.Channel.InsertAggiornamentoAsync(dati);
        }
        
        public void CreaTabelle(Contratto[] listacontratti, Livello[] listalivelli, ElementoRetributivo[] listaelementi) {
            base.Channel.CreaTabelle(listacontratti, listalivelli, listaelementi);
        }
        
        public System.Threading.Tasks.Task CreaTabelleAsync(Contratto[] listacontratti, Livello[] listalivelli, ElementoRetributivo[] listaelementi) {
            return base.Channel.CreaTabelleAsync(listacontratti, listalivelli, listaelementi);
        }
        
        public void CancellaAggiornamento(int id) {
            base.Channel.CancellaAggiornamento(id);
        }
        
        public System.Threading.Tasks.Task CancellaAggiornamentoAsync(int id) {
            return base.Channel.CancellaAggiornamentoAsync(id);
        }
        
        public void CancellaAggiornamenti() {
            base.Channel.CancellaAggiornamenti();
        }
        
        public System.Threading.Tasks.Task CancellaAggiornamentiAsync() {
            return base.Channel.CancellaAggiornamentiAsync();
        }
        
        public void PubblicaFile(byte[] file, string nomefile) {
            base.Channel.PubblicaFile(file, nomefile);
        }
        
        public System.Threading.Tasks.Task PubblicaFileAsync(byte[] file, string nomefile) {
            return base.Channel.PubblicaFileAsync(file, nomefile);
        }
        
        public void CancellaValoriPaga() {
            base.Channel.CancellaValoriPaga();
        }
        
        public System.Threading.Tasks.Task CancellaValoriPagaAsync() {
            return base.Channel.CancellaValoriPagaAsync();
        }
        
        public void InsertValoriPaga(ValorePaga[] valori) {
            base.Channel.InsertValoriPaga(valori);
        }
        
        public System.Threading.Tasks.Task InsertValoriPagaAsync(ValorePaga[] valori) {
            return base.Channel.InsertValoriPagaAsync(valori);
        }
        
        public virtual System.Threading.Tasks.Task OpenAsync() {
            return System.Threading.Tasks.Task.Factory.FromAsync(((System.ServiceModel.ICommunicationObject)(this)).BeginOpen(null, null), new System.Action<System.IAsyncResult>(((System.ServiceModel.ICommunicationObject)(this)).EndOpen));
        }
        
        public virtual System.Threading.Tasks.Task CloseAsync() {
            return System.Threading.Tasks.Task.Factory.FromAsync(((System.ServiceModel.ICommunicationObject)(this)).BeginClose(null, null), new System.Action<System.IAsyncResult>(((System.ServiceModel.ICommunicationObject)(this)).EndClose));
        }
        
        private static System.ServiceModel.Channels.Binding GetBindingForEndpoint(EndpointConfiguration endpointConfiguration) {
            if ((endpointConfiguration == EndpointConfiguration.UpdateContrattiSoap)) {
                System.ServiceModel.BasicHttpBinding result = new System.ServiceModel.BasicHttpBinding();
                result.MaxBufferSize = int.MaxValue;
                result.ReaderQuotas = System.Xml.XmlDictionaryReaderQuotas.Max;
                result.MaxReceivedMessageSize = 2147483647;
                result.AllowCookies = true;
                return result;
            }
            if ((endpointConfiguration == EndpointConfiguration.UpdateContrattiSoap12)) {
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
            if ((endpointConfiguration == EndpointConfiguration.UpdateContrattiSoap)) {
                return new System.ServiceModel.EndpointAddress("http://www.vendor.example/WS/UpdateContratti.asmx");
            }
            if ((endpointConfiguration == EndpointConfiguration.UpdateContrattiSoap12)) {
                return new System.ServiceModel.EndpointAddress("http://www.vendor.example/WS/UpdateContratti.asmx");
            }
            throw new System.InvalidOperationException(string.Format("L\'endpoint denominato \'{0}\' non è stato trovato.", endpointConfiguration));
        }
        
        public enum EndpointConfiguration {
            
            UpdateContrattiSoap,
            
            UpdateContrattiSoap12,
        }
    }
}
