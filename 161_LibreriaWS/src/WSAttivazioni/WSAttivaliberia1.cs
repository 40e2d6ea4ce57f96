namespace LibreriaWS.WSAttivazioni {
    using System.Xml.Serialization;

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(WrapperName="PutFEResponse", WrapperNamespace="http://www.vendor.example/ws", IsWrapped=true)]
    public partial class PutFEResponse {
        
        public PutFEResponse() {
        }
        
        public PutFEResponse(int PutFEResult) {
            this.PutFEResult = PutFEResult;
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "8.0.0")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(WrapperName="PutFEAnno", WrapperNamespace="http://www.vendor.example/ws", IsWrapped=true)]
    public class PutFEAnnoRequest {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.vendor.example/ws", Order=0)]
        public int Id;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.vendor.example/ws", Order=1)]
        public int IdFE;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.vendor.example/ws", Order=2)]
        public int Esercizio;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.vendor.example/ws", Order=3)]
        public int NumeroDocumenti;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.vendor.example/ws", Order=4)]
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public System.Nullable<bool> swSoloXml;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.vendor.example/ws", Order=5)]
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public System.Nullable<int> DocumentiUtilizzati;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.vendor.example/ws", Order=6)]
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public System.Nullable<bool> swSoloInvio;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.vendor.example/ws", Order=7)]
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public System.Nullable<decimal> ImportoFatturaZENRELOR;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.vendor.example/ws", Order=8)]
        public string PagamentoZENRELOR;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.vendor.example/ws", Order=9)]
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public System.Nullable<bool> swconguaglio;
        
        public PutFEAnnoRequest() {
        }
        
        public PutFEAnnoRequest(int Id, int IdFE, int Esercizio, int NumeroDocumenti, System.Nullable<bool> swSoloXml, System.Nullable<int> DocumentiUtilizzati, System.Nullable<bool> swSoloInvio, System.Nullable<decimal> ImportoFatturaZENRELOR, string PagamentoZENRELOR, System.Nullable<bool> swconguaglio) {
            this.Id = Id;
            this.IdFE = IdFE;
            this.Esercizio = Esercizio;
            this.NumeroDocumenti = NumeroDocumenti;
            this.swSoloXml = swSoloXml;
            this.DocumentiUtilizzati = DocumentiUtilizzati;
            this.swSoloInvio = swSoloInvio;
            this.ImportoFatturaZENRELOR = ImportoFatturaZENRELOR;
            this.PagamentoZENRELOR = PagamentoZENRELOR;
            this.swconguaglio = swconguaglio;
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(WrapperName="PutFEAnnoResponse", WrapperNamespace="http://www.vendor.example/ws", IsWrapped=true)]
    public partial class PutFEAnnoResponse {
        
        public PutFEAnnoResponse() {
        }
        
        public PutFEAnnoResponse(int PutFEAnnoResult) {
            this.PutFEAnnoResult = PutFEAnnoResult;
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "8.0.0")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(WrapperName="PutFEAnno2025", WrapperNamespace="http://www.vendor.example/ws", IsWrapped=true)]
    public class PutFEAnno2025Request {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.vendor.example/ws", Order=0)]
        public int Id;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.vendor.example/ws", Order=1)]
        public int IdFE;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.vendor.example/ws", Order=2)]
        public int Esercizio;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.vendor.example/ws", Order=3)]
        public int NumeroDocumenti;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.vendor.example/ws", Order=4)]
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public System.Nullable<bool> swSoloXml;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.vendor.example/ws", Order=5)]
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public System.Nullable<int> DocumentiUtilizzati;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.vendor.example/ws", Order=6)]
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public System.Nullable<bool> swSoloInvio;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.vendor.example/ws", Order=7)]
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public System.Nullable<decimal> ImportoFatturaZENRELOR;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.vendor.example/ws", Order=8)]
        public string PagamentoZENRELOR;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.vendor.example/ws", Order=9)]
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public System.Nullable<bool> swconguaglio;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.vendor.example/ws", Order=10)]
        public string Utente;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.vendor.example/ws", Order=11)]
        public string Password;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.vendor.example/ws", Order=12)]
        public string Portale;
        
        public PutFEAnno2025Request() {
        }
        
        public PutFEAnno2025Request(int Id, int IdFE, int Esercizio, int NumeroDocumenti, System.Nullable<bool> swSoloXml, System.Nullable<int> DocumentiUtilizzati, System.Nullable<bool> swSoloInvio, System.Nullable<decimal> ImportoFatturaZENRELOR, string PagamentoZENRELOR, System.Nullable<bool> swconguaglio, string Utente, string Password, string Portale) {
            this.Id = Id;
            this.IdFE = IdFE;
            this.Esercizio = Esercizio;
            this.NumeroDocumenti = NumeroDocumenti;
            this.swSoloXml = swSoloXml;
            this.DocumentiUtilizzati = DocumentiUtilizzati;
            this.swSoloInvio = swSoloInvio;
            this.ImportoFatturaZENRELOR = ImportoFatturaZENRELOR;
            this.PagamentoZENRELOR = PagamentoZENRELOR;
            this.swconguaglio = swconguaglio;
            this.Utente = Utente;
            this.Password = Password;
            this.Portale = Portale;
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "8.0.0")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(WrapperName="PutFEAnno2025Response", WrapperNamespace="http://www.vendor.example/ws", IsWrapped=true)]
    public class PutFEAnno2025Response {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.vendor.example/ws", Order=0)]
        public int PutFEAnno2025Result;
        
        public PutFEAnno2025Response() {
        }
        
        public PutFEAnno2025Response(int PutFEAnno2025Result) {
            this.PutFEAnno2025Result = PutFEAnno2025Result;
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "8.0.0")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(WrapperName="PutFEAnnoEI", WrapperNamespace="http://www.vendor.example/ws", IsWrapped=true)]
    public class PutFEAnnoEIRequest {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.vendor.example/ws", Order=0)]
        public int Id;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.vendor.example/ws", Order=1)]
        public int IdFE;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.vendor.example/ws", Order=2)]
        public int Esercizio;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.vendor.example/ws", Order=3)]
        public int NumeroDocumenti;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.vendor.example/ws", Order=4)]
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public System.Nullable<bool> swSoloXml;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.vendor.example/ws", Order=5)]
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public System.Nullable<int> DocumentiUtilizzati;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.vendor.example/ws", Order=6)]
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public System.Nullable<bool> swSoloInvio;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.vendor.example/ws", Order=7)]
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public System.Nullable<decimal> ImportoFatturaZENRELOR;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.vendor.example/ws", Order=8)]
        public string PagamentoZENRELOR;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.vendor.example/ws", Order=9)]
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public System.Nullable<bool> swconguaglio;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.vendor.example/ws", Order=10)]
        public string Username;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.vendor.example/ws", Order=11)]
        public string PasswordSito;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.vendor.example/ws", Order=12)]
        public string Portale;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.vendor.example/ws", Order=13)]
        public string CodiceAzienda;
        
        public PutFEAnnoEIRequest() {
        }
        
        public PutFEAnnoEIRequest(int Id, int IdFE, int Esercizio, int NumeroDocumenti, System.Nullable<bool> swSoloXml, System.Nullable<int> DocumentiUtilizzati, System.Nullable<bool> swSoloInvio, System.Nullable<decimal> ImportoFatturaZENRELOR, string PagamentoZENRELOR, System.Nullable<bool> swconguaglio, string Username, string PasswordSito, string Portale, string CodiceAzienda) {
            this.Id = Id;
            this.IdFE = IdFE;
            this.Esercizio = Esercizio;
            this.NumeroDocumenti = NumeroDocumenti;
            this.swSoloXml = swSoloXml;
            this.DocumentiUtilizzati = DocumentiUtilizzati;
            this.swSoloInvio = swSoloInvio;
            this.ImportoFatturaZENRELOR = ImportoFatturaZENRELOR;
            this.PagamentoZENRELOR = PagamentoZENRELOR;
            this.swconguaglio = swconguaglio;
            this.Username = Username;
            this.PasswordSito = PasswordSito;
            this.Portale = Portale;
            this.CodiceAzienda = CodiceAzienda;
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "8.0.0")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(WrapperName="PutFEAnnoEIResponse", WrapperNamespace="http://www.vendor.example/ws", IsWrapped=true)]
    public class PutFEAnnoEIResponse {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.vendor.example/ws", Order=0)]
        public int PutFEAnnoEIResult;
        
        public PutFEAnnoEIResponse() {
        }
        
        public PutFEAnnoEIResponse(int PutFEAnnoEIResult) {
            this.PutFEAnnoEIResult = PutFEAnnoEIResult;
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "8.0.0")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(WrapperName="InsertEndPoint", WrapperNamespace="http://www.vendor.example/ws", IsWrapped=true)]
    public class InsertEndPointRequest {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.vendor.example/ws", Order=0)]
        public int licenzauso;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.vendor.example/ws", Order=1)]
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public System.Nullable<int> idmodulo;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.vendor.example/ws", Order=2)]
        public string endpoint;
        
        public InsertEndPointRequest() {
        }
        
        public InsertEndPointRequest(int licenzauso, System.Nullable<int> idmodulo, string endpoint) {
            this.licenzauso = licenzauso;
            this.idmodulo = idmodulo;
            this.endpoint = endpoint;
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "8.0.0")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(WrapperName="InsertEndPointResponse", WrapperNamespace="http://www.vendor.example/ws", IsWrapped=true)]
    public class InsertEndPointResponse {
        
        public InsertEndPointResponse() {
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "8.0.0")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(WrapperName="GetEndpointApp", WrapperNamespace="http://www.vendor.example/ws", IsWrapped=true)]
    public class GetEndpointAppRequest {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.vendor.example/ws", Order=0)]
        public int LicenzaUso;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://www.vendor.example/ws", Order=1)]
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public System.Nullable<int> idmodulo;
        
        public GetEndpointAppRequest() {
        }
        
        public GetEndpointAppRequest(int LicenzaUso, System.Nullable<int> idmodulo) {
            this.LicenzaUso = LicenzaUso;
            this.idmodulo = idmodulo;
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(WrapperName="GetEndpointAppResponse", WrapperNamespace="http://www.vendor.example/ws", IsWrapped=true)]
    public partial class GetEndpointAppResponse {
        
        public GetEndpointAppResponse() {
        }
        
        public GetEndpointAppResponse(EndPointApp[] GetEndpointAppResult) {
            this.GetEndpointAppResult = GetEndpointAppResult;
        }
    }
}
