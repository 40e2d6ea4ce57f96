namespace LibreriaWS.WSInterventi {
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(WrapperName="CaricaRichieste", WrapperNamespace="http://ws.vendor.example/ws", IsWrapped=true)]
    public partial class CaricaRichiesteRequest {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://ws.vendor.example/ws", Order=0)]
        public string LicenzaUso;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://ws.vendor.example/ws", Order=1)]
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public System.Nullable<System.DateTime> DataInizio;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://ws.vendor.example/ws", Order=2)]
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public System.Nullable<System.DateTime> DataFine;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://ws.vendor.example/ws", Order=3)]
        public string StatoFiltro;
        
        public CaricaRichiesteRequest(string LicenzaUso, System.Nullable<System.DateTime> DataInizio, System.Nullable<System.DateTime> DataFine, string StatoFiltro) {
            this.LicenzaUso = LicenzaUso;
            this.DataInizio = DataInizio;
            this.DataFine = DataFine;
            this.StatoFiltro = StatoFiltro;
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(WrapperName="CaricaRichiesteResponse", WrapperNamespace="http://ws.vendor.example/ws", IsWrapped=true)]
    public partial class CaricaRichiesteResponse {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://ws.vendor.example/ws", Order=0)]
        public Assistenza[] CaricaRichiesteResult;
        
        public CaricaRichiesteResponse(Assistenza[] CaricaRichiesteResult) {
            this.CaricaRichiesteResult = CaricaRichiesteResult;
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(WrapperName="CaricaRichiesteCliente", WrapperNamespace="http://ws.vendor.example/ws", IsWrapped=true)]
    public partial class CaricaRichiesteClienteRequest {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://ws.vendor.example/ws", Order=0)]
        public string LicenzaUso;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://ws.vendor.example/ws", Order=1)]
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public System.Nullable<System.DateTime> DataInizio;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://ws.vendor.example/ws", Order=2)]
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public System.Nullable<System.DateTime> DataFine;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://ws.vendor.example/ws", Order=3)]
        public string StatoFiltro;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://ws.vendor.example/ws", Order=4)]
        public int TipoFiltro;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://ws.vendor.example/ws", Order=5)]
        public Cliente ClienteFiltro;
        
        public CaricaRichiesteClienteRequest(string LicenzaUso, System.Nullable<System.DateTime> DataInizio, System.Nullable<System.DateTime> DataFine, string StatoFiltro, int TipoFiltro, Cliente ClienteFiltro) {
            this.LicenzaUso = LicenzaUso;
            this.DataInizio = DataInizio;
            this.DataFine = DataFine;
            this.StatoFiltro = StatoFiltro;
            this.TipoFiltro = TipoFiltro;
            this.ClienteFiltro = ClienteFiltro;
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(WrapperName="CaricaRichiesteClienteResponse", WrapperNamespace="http://ws.vendor.example/ws", IsWrapped=true)]
    public partial class CaricaRichiesteClienteResponse {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://ws.vendor.example/ws", Order=0)]
        public Assistenza[] CaricaRichiesteClienteResult;
        
        public CaricaRichiesteClienteResponse(Assistenza[] CaricaRichiesteClienteResult) {
            this.CaricaRichiesteClienteResult = CaricaRichiesteClienteResult;
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(WrapperName="BloccaRichiesta", WrapperNamespace="http://ws.vendor.example/ws", IsWrapped=true)]
    public partial class BloccaRichiestaRequest {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://ws.vendor.example/ws", Order=0)]
        public int idrichiesta;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://ws.vendor.example/ws", Order=1)]
        public string siglaoperatore;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://ws.vendor.example/ws", Order=2)]
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public System.Nullable<System.DateTime> dataora;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://ws.vendor.example/ws", Order=3)]
        public string nometerminale;
        
        public BloccaRichiestaRequest(int idrichiesta, string siglaoperatore, System.Nullable<System.DateTime> dataora, string nometerminale) {
            this.idrichiesta = idrichiesta;
            this.siglaoperatore = siglaoperatore;
            this.dataora = dataora;
            this.nometerminale = nometerminale;
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(WrapperName="BloccaRichiestaResponse", WrapperNamespace="http://ws.vendor.example/ws", IsWrapped=true)]
    public partial class BloccaRichiestaResponse {
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(WrapperName="InvioIntervento", WrapperNamespace="http://ws.vendor.example/ws", IsWrapped=true)]
    public partial class InvioInterventoRequest {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://ws.vendor.example/ws", Order=0)]
        public Interventi item;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://ws.vendor.example/ws", Order=1)]
        public string stato;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://ws.vendor.example/ws", Order=2)]
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public System.Nullable<bool> swletturachiusura;
        
        public InvioInterventoRequest(Interventi item, string stato, System.Nullable<bool> swletturachiusura) {
            this.item = item;
            this.stato = stato;
            this.swletturachiusura = swletturachiusura;
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(WrapperName="InvioInterventoResponse", WrapperNamespace="http://ws.vendor.example/ws", IsWrapped=true)]
    public partial class InvioInterventoResponse {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://ws.vendor.example/ws", Order=0)]
        public int InvioInterventoResult;
        
        public InvioInterventoResponse(int InvioInterventoResult) {
            this.InvioInterventoResult = InvioInterventoResult;
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.2.0-preview1.23462.5")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(WrapperName="CaricaTecnico", WrapperNamespace="http://ws.vendor.example/ws", IsWrapped=true)]
    public partial class CaricaTecnicoRequest {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://ws.vendor.example/ws", Order=0)]
        public string licenzauso;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://ws.vendor.example/ws", Order=1)]
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public System.Nullable<int> idtecnico;
        
        public CaricaTecnicoRequest() {
        }
        
        public CaricaTecnicoRequest(string licenzauso, System.Nullable<int> idtecnico) {
            this.licenzauso = licenzauso;
            this.idtecnico = idtecnico;
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.2.0-preview1.23462.5")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(WrapperName="CaricaTecnicoResponse", WrapperNamespace="http://ws.vendor.example/ws", IsWrapped=true)]
    public partial class CaricaTecnicoResponse {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://ws.vendor.example/ws", Order=0)]
        public string CaricaTecnicoResult;
        
        public CaricaTecnicoResponse() {
        }
        
        public CaricaTecnicoResponse(string CaricaTecnicoResult) {
            this.CaricaTecnicoResult = CaricaTecnicoResult;
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.2.0-preview1.23462.5")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(WrapperName="GetDataScadenzaDemo", WrapperNamespace="http://ws.vendor.example/ws", IsWrapped=true)]
    public partial class GetDataScadenzaDemoRequest {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://ws.vendor.example/ws", Order=0)]
        public int id;
        
        public GetDataScadenzaDemoRequest() {
        }
        
        public GetDataScadenzaDemoRequest(int id) {
            this.id = id;
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.2.0-preview1.23462.5")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(WrapperName="GetDataScadenzaDemoResponse", WrapperNamespace="http://ws.vendor.example/ws", IsWrapped=true)]
    public partial class GetDataScadenzaDemoResponse {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://ws.vendor.example/ws", Order=0)]
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public System.Nullable<System.DateTime> GetDataScadenzaDemoResult;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://ws.vendor.example/ws", Order=1)]
        public string tipodemo;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://ws.vendor.example/ws", Order=2)]
        public string ragionprinevane;
        
        public GetDataScadenzaDemoResponse() {
        }
        
        public GetDataScadenzaDemoResponse(System.Nullable<System.DateTime> GetDataScadenzaDemoResult, string tipodemo, string ragionprinevane) {
            this.GetDataScadenzaDemoResult = GetDataScadenzaDemoResult;
            this.tipodemo = tipodemo;
            this.ragionprinevane = ragionprinevane;
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.2.0-preview1.23462.5")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(WrapperName="AggiornaDataScadenza", WrapperNamespace="http://ws.vendor.example/ws", IsWrapped=true)]
    public partial class AggiornaDataScadenzaRequest {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://ws.vendor.example/ws", Order=0)]
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public System.Nullable<short> licenzauso;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://ws.vendor.example/ws", Order=1)]
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public System.Nullable<System.DateTime> datascadenza;
        
        public AggiornaDataScadenzaRequest() {
        }
        
        public AggiornaDataScadenzaRequest(System.Nullable<short> licenzauso, System.Nullable<System.DateTime> datascadenza) {
            this.licenzauso = licenzauso;
            this.datascadenza = datascadenza;
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.2.0-preview1.23462.5")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(WrapperName="AggiornaDataScadenzaResponse", WrapperNamespace="http://ws.vendor.example/ws", IsWrapped=true)]
    public partial class AggiornaDataScadenzaResponse {
        
        public AggiornaDataScadenzaResponse() {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.2.0-preview1.23462.5")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://ws.vendor.example/ws")]
    public partial class CaricaRichiesteClienteBody {
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, Order=0)]
        public string LicenzaUso;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, Order=1)]
        public System.Nullable<System.DateTime> DataInizio;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, Order=2)]
        public System.Nullable<System.DateTime> DataFine;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, Order=3)]
        public string StatoFiltro;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, Order=4)]
        public int TipoFiltro;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, Order=5)]
        public Cliente ClienteFiltro;
        
        public CaricaRichiesteClienteBody() {
        }
        
        public CaricaRichiesteClienteBody(string LicenzaUso, System.Nullable<System.DateTime> DataInizio, System.Nullable<System.DateTime> DataFine, string StatoFiltro, int TipoFiltro, Cliente ClienteFiltro) {
            this.LicenzaUso = LicenzaUso;
            this.DataInizio = DataInizio;
            this.DataFine = DataFine;
            this.StatoFiltro = StatoFiltro;
            this.TipoFiltro = TipoFiltro;
            this.ClienteFiltro = ClienteFiltro;
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.2.0-preview1.23462.5")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://ws.vendor.example/ws")]
    public partial class CaricaRichiesteClienteResponseBody {
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, Order=0)]
        public Assistenza[] CaricaRichiesteClienteResult;
        
        public CaricaRichiesteClienteResponseBody() {
        }
        
        public CaricaRichiesteClienteResponseBody(Assistenza[] CaricaRichiesteClienteResult) {
            this.CaricaRichiesteClienteResult = CaricaRichiesteClienteResult;
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.2.0-preview1.23462.5")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://ws.vendor.example/ws")]
    public partial class BloccaRichiestaBody {
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, Order=0)]
        public int idrichiesta;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, Order=1)]
        public string siglaoperatore;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, Order=2)]
        public System.Nullable<System.DateTime> dataora;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, Order=3)]
        public string nometerminale;
        
        public BloccaRichiestaBody() {
        }
        
        public BloccaRichiestaBody(int idrichiesta, string siglaoperatore, System.Nullable<System.DateTime> dataora, string nometerminale) {
            this.idrichiesta = idrichiesta;
            this.siglaoperatore = siglaoperatore;
            this.dataora = dataora;
            this.nometerminale = nometerminale;
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.2.0-preview1.23462.5")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://ws.vendor.example/ws")]
    public partial class BloccaRichiestaResponseBody {
        
        public BloccaRichiestaResponseBody() {
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.2.0-preview1.23462.5")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://ws.vendor.example/ws")]
    public partial class InvioInterventoBody {
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, Order=0)]
        public Interventi item;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, Order=1)]
        public string stato;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, Order=2)]
        public System.Nullable<bool> swletturachiusura;
        
        public InvioInterventoBody() {
        }
        
        public InvioInterventoBody(Interventi item, string stato, System.Nullable<bool> swletturachiusura) {
            this.item = item;
            this.stato = stato;
            this.swletturachiusura = swletturachiusura;
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.2.0-preview1.23462.5")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://ws.vendor.example/ws")]
    public partial class InvioInterventoResponseBody {
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, Order=0)]
        public int InvioInterventoResult;
        
        public InvioInterventoResponseBody() {
        }
        
        public InvioInterventoResponseBody(int InvioInterventoResult) {
            this.InvioInterventoResult = InvioInterventoResult;
        }
    }
}
