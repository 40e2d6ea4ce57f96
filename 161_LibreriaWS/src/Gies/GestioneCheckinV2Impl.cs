namespace LibreriaWS.Gies {
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.1.0")]
    [System.ServiceModel.ServiceContractAttribute(Namespace="http://checkin.ws.service.turismo5.gies.it/", ConfigurationName="LibreriaWS.Gies.GestioneCheckinV2Impl")]
    public interface GestioneCheckinV2Impl {
        
        [System.ServiceModel.OperationContractAttribute(Action="", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        LibreriaWS.Gies.inviaMovimentazioneResponse inviaMovimentazione(LibreriaWS.Gies.inviaMovimentazione request);
        
        [System.ServiceModel.OperationContractAttribute(Action="", ReplyAction="*")]
        System.Threading.Tasks.Task<LibreriaWS.Gies.inviaMovimentazioneResponse> inviaMovimentazioneAsync(LibreriaWS.Gies.inviaMovimentazione request);
        
        [System.ServiceModel.OperationContractAttribute(Action="", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        LibreriaWS.Gies.inviaMovimentazioneListResponse inviaMovimentazioneList(LibreriaWS.Gies.inviaMovimentazioneList request);
        
        [System.ServiceModel.OperationContractAttribute(Action="", ReplyAction="*")]
        System.Threading.Tasks.Task<LibreriaWS.Gies.inviaMovimentazioneListResponse> inviaMovimentazioneListAsync(LibreriaWS.Gies.inviaMovimentazioneList request);
    }
}
