using System.CodeDom.Compiler;
using System.ServiceModel;

namespace LibreriaWS.WSAppuntamenti {
    [GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [ServiceContractAttribute(ConfigurationName="LibreriaWS.WSAppuntamenti.WSAppuntamentiSoap")]
    public interface WSAppuntamentiSoap {
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/UpdateAppuntamenti", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void UpdateAppuntamenti(Appuntamento appuntamento);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/UpdateAppuntamenti", ReplyAction="*")]
        System.Threading.Tasks.Task UpdateAppuntamentiAsync(Appuntamento appuntamento);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/GetAppuntamenti", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        Appuntamento[] GetAppuntamenti(int idtecnico, System.DateTime data);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/GetAppuntamenti", ReplyAction="*")]
        System.Threading.Tasks.Task<Appuntamento[]> GetAppuntamentiAsync(int idtecnico, System.DateTime data);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/GetTecnici", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        Tecnico[] GetTecnici();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/GetTecnici", ReplyAction="*")]
        System.Threading.Tasks.Task<Tecnico[]> GetTecniciAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/GetCliente", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        Cliente GetCliente(string licenzauso);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/GetCliente", ReplyAction="*")]
        System.Threading.Tasks.Task<Cliente> GetClienteAsync(string licenzauso);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/SetEsitoAppunamento", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void SetEsitoAppunamento(EsitoAppuntamento esito);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/SetEsitoAppunamento", ReplyAction="*")]
        System.Threading.Tasks.Task SetEsitoAppunamentoAsync(EsitoAppuntamento esito);
    }
}
