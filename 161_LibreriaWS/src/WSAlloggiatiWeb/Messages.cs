namespace LibreriaWS.WSAlloggiatiWeb {
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.3-preview3.21351.2")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class GenerateTokenRequest {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="GenerateToken", Namespace="AlloggiatiService", Order=0)]
        public GenerateTokenRequestBody Body;
        
        public GenerateTokenRequest() {
        }
        
        public GenerateTokenRequest(GenerateTokenRequestBody Body) {
            this.Body = Body;
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.3-preview3.21351.2")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class GenerateTokenResponse {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="GenerateTokenResponse", Namespace="AlloggiatiService", Order=0)]
        public GenerateTokenResponseBody Body;
        
        public GenerateTokenResponse() {
        }
        
        public GenerateTokenResponse(GenerateTokenResponseBody Body) {
            this.Body = Body;
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.3-preview3.21351.2")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class Authentication_TestRequest {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="Authentication_Test", Namespace="AlloggiatiService", Order=0)]
        public Authentication_TestRequestBody Body;
        
        public Authentication_TestRequest() {
        }
        
        public Authentication_TestRequest(Authentication_TestRequestBody Body) {
            this.Body = Body;
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.3-preview3.21351.2")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class Authentication_TestResponse {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="Authentication_TestResponse", Namespace="AlloggiatiService", Order=0)]
        public Authentication_TestResponseBody Body;
        
        public Authentication_TestResponse() {
        }
        
        public Authentication_TestResponse(Authentication_TestResponseBody Body) {
            this.Body = Body;
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.3-preview3.21351.2")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class TestRequest {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="Test", Namespace="AlloggiatiService", Order=0)]
        public TestRequestBody Body;
        
        public TestRequest() {
        }
        
        public TestRequest(TestRequestBody Body) {
            this.Body = Body;
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.3-preview3.21351.2")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class TestResponse {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="TestResponse", Namespace="AlloggiatiService", Order=0)]
        public TestResponseBody Body;
        
        public TestResponse() {
        }
        
        public TestResponse(TestResponseBody Body) {
            this.Body = Body;
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.3-preview3.21351.2")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class GestioneAppartamenti_TestRequest {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="GestioneAppartamenti_Test", Namespace="AlloggiatiService", Order=0)]
        public GestioneAppartamenti_TestRequestBody Body;
        
        public GestioneAppartamenti_TestRequest() {
        }
        
        public GestioneAppartamenti_TestRequest(GestioneAppartamenti_TestRequestBody Body) {
            this.Body = Body;
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.3-preview3.21351.2")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class GestioneAppartamenti_TestResponse {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="GestioneAppartamenti_TestResponse", Namespace="AlloggiatiService", Order=0)]
        public GestioneAppartamenti_TestResponseBody Body;
        
        public GestioneAppartamenti_TestResponse() {
        }
        
        public GestioneAppartamenti_TestResponse(GestioneAppartamenti_TestResponseBody Body) {
            this.Body = Body;
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.3-preview3.21351.2")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class GestioneAppartamenti_FileUnico_TestRequest {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="GestioneAppartamenti_FileUnico_Test", Namespace="AlloggiatiService", Order=0)]
        public GestioneAppartamenti_FileUnico_TestRequestBody Body;
        
        public GestioneAppartamenti_FileUnico_TestRequest() {
        }
        
        public GestioneAppartamenti_FileUnico_TestRequest(GestioneAppartamenti_FileUnico_TestRequestBody Body) {
            this.Body = Body;
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.3-preview3.21351.2")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class GestioneAppartamenti_FileUnico_TestResponse {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="GestioneAppartamenti_FileUnico_TestResponse", Namespace="AlloggiatiService", Order=0)]
        public GestioneAppartamenti_FileUnico_TestResponseBody Body;
        
        public GestioneAppartamenti_FileUnico_TestResponse() {
        }
        
        public GestioneAppartamenti_FileUnico_TestResponse(GestioneAppartamenti_FileUnico_TestResponseBody Body) {
            this.Body = Body;
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.3-preview3.21351.2")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class SendRequest {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="Send", Namespace="AlloggiatiService", Order=0)]
        public SendRequestBody Body;
        
        public SendRequest() {
        }
        
        public SendRequest(SendRequestBody Body) {
            this.Body = Body;
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.3-preview3.21351.2")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class SendResponse {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="SendResponse", Namespace="AlloggiatiService", Order=0)]
        public SendResponseBody Body;
        
        public SendResponse() {
        }
        
        public SendResponse(SendResponseBody Body) {
            this.Body = Body;
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.3-preview3.21351.2")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class GestioneAppartamenti_SendRequest {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="GestioneAppartamenti_Send", Namespace="AlloggiatiService", Order=0)]
        public GestioneAppartamenti_SendRequestBody Body;
        
        public GestioneAppartamenti_SendRequest() {
        }
        
        public GestioneAppartamenti_SendRequest(GestioneAppartamenti_SendRequestBody Body) {
            this.Body = Body;
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.3-preview3.21351.2")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class GestioneAppartamenti_SendResponse {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="GestioneAppartamenti_SendResponse", Namespace="AlloggiatiService", Order=0)]
        public GestioneAppartamenti_SendResponseBody Body;
        
        public GestioneAppartamenti_SendResponse() {
        }
        
        public GestioneAppartamenti_SendResponse(GestioneAppartamenti_SendResponseBody Body) {
            this.Body = Body;
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.3-preview3.21351.2")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class GestioneAppartamenti_FileUnico_SendRequest {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="GestioneAppartamenti_FileUnico_Send", Namespace="AlloggiatiService", Order=0)]
        public GestioneAppartamenti_FileUnico_SendRequestBody Body;
        
        public GestioneAppartamenti_FileUnico_SendRequest() {
        }
        
        public GestioneAppartamenti_FileUnico_SendRequest(GestioneAppartamenti_FileUnico_SendRequestBody Body) {
            this.Body = Body;
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.3-preview3.21351.2")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class GestioneAppartamenti_FileUnico_SendResponse {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="GestioneAppartamenti_FileUnico_SendResponse", Namespace="AlloggiatiService", Order=0)]
        public GestioneAppartamenti_FileUnico_SendResponseBody Body;
        
        public GestioneAppartamenti_FileUnico_SendResponse() {
        }
        
        public GestioneAppartamenti_FileUnico_SendResponse(GestioneAppartamenti_FileUnico_SendResponseBody Body) {
            this.Body = Body;
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.3-preview3.21351.2")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class TabellaRequest {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="Tabella", Namespace="AlloggiatiService", Order=0)]
        public TabellaRequestBody Body;
        
        public TabellaRequest() {
        }
        
        public TabellaRequest(TabellaRequestBody Body) {
            this.Body = Body;
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.3-preview3.21351.2")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class TabellaResponse {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="TabellaResponse", Namespace="AlloggiatiService", Order=0)]
        public TabellaResponseBody Body;
        
        public TabellaResponse() {
        }
        
        public TabellaResponse(TabellaResponseBody Body) {
            this.Body = Body;
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.3-preview3.21351.2")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class RicevutaRequest {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="Ricevuta", Namespace="AlloggiatiService", Order=0)]
        public RicevutaRequestBody Body;
        
        public RicevutaRequest() {
        }
        
        public RicevutaRequest(RicevutaRequestBody Body) {
            this.Body = Body;
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.3-preview3.21351.2")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class RicevutaResponse {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="RicevutaResponse", Namespace="AlloggiatiService", Order=0)]
        public RicevutaResponseBody Body;
        
        public RicevutaResponse() {
        }
        
        public RicevutaResponse(RicevutaResponseBody Body) {
            this.Body = Body;
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.3-preview3.21351.2")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class GestioneAppartamenti_AggiungiAppartamentoRequest {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="GestioneAppartamenti_AggiungiAppartamento", Namespace="AlloggiatiService", Order=0)]
        public GestioneAppartamenti_AggiungiAppartamentoRequestBody Body;
        
        public GestioneAppartamenti_AggiungiAppartamentoRequest() {
        }
        
        public GestioneAppartamenti_AggiungiAppartamentoRequest(GestioneAppartamenti_AggiungiAppartamentoRequestBody Body) {
            this.Body = Body;
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.3-preview3.21351.2")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class GestioneAppartamenti_AggiungiAppartamentoResponse {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="GestioneAppartamenti_AggiungiAppartamentoResponse", Namespace="AlloggiatiService", Order=0)]
        public GestioneAppartamenti_AggiungiAppartamentoResponseBody Body;
        
        public GestioneAppartamenti_AggiungiAppartamentoResponse() {
        }
        
        public GestioneAppartamenti_AggiungiAppartamentoResponse(GestioneAppartamenti_AggiungiAppartamentoResponseBody Body) {
            this.Body = Body;
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.3-preview3.21351.2")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class GestioneAppartamenti_DisabilitaAppartamentoRequest {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="GestioneAppartamenti_DisabilitaAppartamento", Namespace="AlloggiatiService", Order=0)]
        public GestioneAppartamenti_DisabilitaAppartamentoRequestBody Body;
        
        public GestioneAppartamenti_DisabilitaAppartamentoRequest() {
        }
        
        public GestioneAppartamenti_DisabilitaAppartamentoRequest(GestioneAppartamenti_DisabilitaAppartamentoRequestBody Body) {
            this.Body = Body;
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.3-preview3.21351.2")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class GestioneAppartamenti_DisabilitaAppartamentoResponse {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="GestioneAppartamenti_DisabilitaAppartamentoResponse", Namespace="AlloggiatiService", Order=0)]
        public GestioneAppartamenti_DisabilitaAppartamentoResponseBody Body;
        
        public GestioneAppartamenti_DisabilitaAppartamentoResponse() {
        }
        
        public GestioneAppartamenti_DisabilitaAppartamentoResponse(GestioneAppartamenti_DisabilitaAppartamentoResponseBody Body) {
            this.Body = Body;
        }
    }
}
