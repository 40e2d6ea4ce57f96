using System.CodeDom.Compiler;
using System.ServiceModel;
using System.Runtime.Serialization;
namespace LibreriaWS.WSAlloggiatiWeb {
    [GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.3-preview3.21351.2")]
    [ServiceContractAttribute(Namespace="AlloggiatiService", ConfigurationName="LibreriaWS.WSAlloggiatiWeb.ServiceSoap")]
    [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
    public interface ServiceSoap {
        
        [System.ServiceModel.OperationContractAttribute(Action="AlloggiatiService/GenerateToken", ReplyAction="*")]
        GenerateTokenResponse GenerateToken(GenerateTokenRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="AlloggiatiService/GenerateToken", ReplyAction="*")]
        System.Threading.Tasks.Task<GenerateTokenResponse> GenerateTokenAsync(GenerateTokenRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="AlloggiatiService/Authentication_Test", ReplyAction="*")]
        Authentication_TestResponse Authentication_Test(Authentication_TestRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="AlloggiatiService/Authentication_Test", ReplyAction="*")]
        System.Threading.Tasks.Task<Authentication_TestResponse> Authentication_TestAsync(Authentication_TestRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="AlloggiatiService/Test", ReplyAction="*")]
        TestResponse Test(TestRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="AlloggiatiService/Test", ReplyAction="*")]
        System.Threading.Tasks.Task<TestResponse> TestAsync(TestRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="AlloggiatiService/GestioneAppartamenti_Test", ReplyAction="*")]
        GestioneAppartamenti_TestResponse GestioneAppartamenti_Test(GestioneAppartamenti_TestRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="AlloggiatiService/GestioneAppartamenti_Test", ReplyAction="*")]
        System.Threading.Tasks.Task<GestioneAppartamenti_TestResponse> GestioneAppartamenti_TestAsync(GestioneAppartamenti_TestRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="AlloggiatiService/GestioneAppartamenti_FileUnico_Test", ReplyAction="*")]
        GestioneAppartamenti_FileUnico_TestResponse GestioneAppartamenti_FileUnico_Test(GestioneAppartamenti_FileUnico_TestRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="AlloggiatiService/GestioneAppartamenti_FileUnico_Test", ReplyAction="*")]
        System.Threading.Tasks.Task<GestioneAppartamenti_FileUnico_TestResponse> GestioneAppartamenti_FileUnico_TestAsync(GestioneAppartamenti_FileUnico_TestRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="AlloggiatiService/Send", ReplyAction="*")]
        SendResponse Send(SendRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="AlloggiatiService/Send", ReplyAction="*")]
        System.Threading.Tasks.Task<SendResponse> SendAsync(SendRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="AlloggiatiService/GestioneAppartamenti_Send", ReplyAction="*")]
        GestioneAppartamenti_SendResponse GestioneAppartamenti_Send(GestioneAppartamenti_SendRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="AlloggiatiService/GestioneAppartamenti_Send", ReplyAction="*")]
        System.Threading.Tasks.Task<GestioneAppartamenti_SendResponse> GestioneAppartamenti_SendAsync(GestioneAppartamenti_SendRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="AlloggiatiService/GestioneAppartamenti_FileUnico_Send", ReplyAction="*")]
        GestioneAppartamenti_FileUnico_SendResponse GestioneAppartamenti_FileUnico_Send(GestioneAppartamenti_FileUnico_SendRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="AlloggiatiService/GestioneAppartamenti_FileUnico_Send", ReplyAction="*")]
        System.Threading.Tasks.Task<GestioneAppartamenti_FileUnico_SendResponse> GestioneAppartamenti_FileUnico_SendAsync(GestioneAppartamenti_FileUnico_SendRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="AlloggiatiService/Tabella", ReplyAction="*")]
        TabellaResponse Tabella(TabellaRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="AlloggiatiService/Tabella", ReplyAction="*")]
        System.Threading.Tasks.Task<TabellaResponse> TabellaAsync(TabellaRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="AlloggiatiService/Ricevuta", ReplyAction="*")]
        RicevutaResponse Ricevuta(RicevutaRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="AlloggiatiService/Ricevuta", ReplyAction="*")]
        System.Threading.Tasks.Task<RicevutaResponse> RicevutaAsync(RicevutaRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="AlloggiatiService/GestioneAppartamenti_AggiungiAppartamento", ReplyAction="*")]
        GestioneAppartamenti_AggiungiAppartamentoResponse GestioneAppartamenti_AggiungiAppartamento(GestioneAppartamenti_AggiungiAppartamentoRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="AlloggiatiService/GestioneAppartamenti_AggiungiAppartamento", ReplyAction="*")]
        System.Threading.Tasks.Task<GestioneAppartamenti_AggiungiAppartamentoResponse> GestioneAppartamenti_AggiungiAppartamentoAsync(GestioneAppartamenti_AggiungiAppartamentoRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="AlloggiatiService/GestioneAppartamenti_DisabilitaAppartamento", ReplyAction="*")]
        GestioneAppartamenti_DisabilitaAppartamentoResponse GestioneAppartamenti_DisabilitaAppartamento(GestioneAppartamenti_DisabilitaAppartamentoRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="AlloggiatiService/GestioneAppartamenti_DisabilitaAppartamento", ReplyAction="*")]
        System.Threading.Tasks.Task<GestioneAppartamenti_DisabilitaAppartamentoResponse> GestioneAppartamenti_DisabilitaAppartamentoAsync(GestioneAppartamenti_DisabilitaAppartamentoRequest request);
    }
    
    [GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.3-preview3.21351.2")]
    [DataContractAttribute(Name="TipoTabella", Namespace="AlloggiatiService")]
    public enum TipoTabella {
        [EnumMemberAttribute()]
        Luoghi,
        
        [EnumMemberAttribute()]
        Tipi_Documento,
        
        [EnumMemberAttribute()]
        Tipi_Alloggiato,
        
        [EnumMemberAttribute()]
        TipoErrore,
        
        [EnumMemberAttribute()]
        ListaAppartamenti,
        
        [EnumMemberAttribute()]
        Tipi_Turismo,
        
        [EnumMemberAttribute()]
        Tipi_Ospite_Single,
        
        [EnumMemberAttribute()]
        Tipi_Ospite,
        
        [EnumMemberAttribute()]
        Tipi_Sesso,
        
        [EnumMemberAttribute()]
        Tipi_TitoloStudio,
        
        [EnumMemberAttribute()]
        Tipi_TipoAlloggiato,
        
        [EnumMemberAttribute()]
        Tipi_Stato,
        
        [EnumMemberAttribute()]
        Tipi_Cittadinanza,
        
        [EnumMemberAttribute()]
        Tipi_TipoParentela,
    }
}
