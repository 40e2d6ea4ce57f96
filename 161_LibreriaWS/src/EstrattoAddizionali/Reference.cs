namespace LibreriaWS.EstrattoAddizionali {
    using System;
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.sonoincloud.it/")]
    public partial class DocumentiImuResponseBody {
        
        private string documentiImuResultField;
        
        /// <remarks/>
        public string DocumentiImuResult {
            get {
                return this.documentiImuResultField;
            }
            set {
                this.documentiImuResultField = value;
            }
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.sonoincloud.it/")]
    public partial class DocumentiTasiResponseBody {
        
        private string documentiTasiResultField;
        
        /// <remarks/>
        public string DocumentiTasiResult {
            get {
                return this.documentiTasiResultField;
            }
            set {
                this.documentiTasiResultField = value;
            }
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.sonoincloud.it/")]
    public partial class DocumentiTariResponseBody {
        
        private string documentiTariResultField;
        
        /// <remarks/>
        public string DocumentiTariResult {
            get {
                return this.documentiTariResultField;
            }
            set {
                this.documentiTariResultField = value;
            }
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.sonoincloud.it/")]
    public partial class ChiamateResidueResponseBody {
        
        private string chiamateResidueResultField;
        
        /// <remarks/>
        public string ChiamateResidueResult {
            get {
                return this.chiamateResidueResultField;
            }
            set {
                this.chiamateResidueResultField = value;
            }
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.sonoincloud.it/")]
    public partial class EstrattoModificheResponseBody {
        
        private string estrattoModificheResultField;
        
        /// <remarks/>
        public string EstrattoModificheResult {
            get {
                return this.estrattoModificheResultField;
            }
            set {
                this.estrattoModificheResultField = value;
            }
        }
    }

    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.sonoincloud.it/")]
    public partial class EstrattoXmlAliquoteImuResponseBody {
        
        private string estrattoXmlAliquoteImuResultField;
        
        /// <remarks/>
        public string EstrattoXmlAliquoteImuResult {
            get {
                return this.estrattoXmlAliquoteImuResultField;
            }
            set {
                this.estrattoXmlAliquoteImuResultField = value;
            }
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.sonoincloud.it/")]
    public partial class EstrattoXmlAliquoteTasiResponseBody {
        
        private string estrattoXmlAliquoteTasiResultField;
        
        /// <remarks/>
        public string EstrattoXmlAliquoteTasiResult {
            get {
                return this.estrattoXmlAliquoteTasiResultField;
            }
            set {
                this.estrattoXmlAliquoteTasiResultField = value;
            }
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.sonoincloud.it/")]
    public partial class EstrattoXmlAliquoteTariResponseBody {
        
        private string estrattoXmlAliquoteTariResultField;
        
        /// <remarks/>
        public string EstrattoXmlAliquoteTariResult {
            get {
                return this.estrattoXmlAliquoteTariResultField;
            }
            set {
                this.estrattoXmlAliquoteTariResultField = value;
            }
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.sonoincloud.it/")]
    public partial class EstrattoXmlAddizionaliComunaliResponseBody {
        
        private string estrattoXmlAddizionaliComunaliResultField;
        
        /// <remarks/>
        public string EstrattoXmlAddizionaliComunaliResult {
            get {
                return this.estrattoXmlAddizionaliComunaliResultField;
            }
            set {
                this.estrattoXmlAddizionaliComunaliResultField = value;
            }
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.sonoincloud.it/")]
    public partial class EstrattoCompletoAliquoteImuResponseBody {
        
        private string estrattoCompletoAliquoteImuResultField;
        
        /// <remarks/>
        public string EstrattoCompletoAliquoteImuResult {
            get {
                return this.estrattoCompletoAliquoteImuResultField;
            }
            set {
                this.estrattoCompletoAliquoteImuResultField = value;
            }
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.sonoincloud.it/")]
    public partial class EstrattoCompletoAliquoteTasiResponseBody {
        
        private string estrattoCompletoAliquoteTasiResultField;
        
        /// <remarks/>
        public string EstrattoCompletoAliquoteTasiResult {
            get {
                return this.estrattoCompletoAliquoteTasiResultField;
            }
            set {
                this.estrattoCompletoAliquoteTasiResultField = value;
            }
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.sonoincloud.it/")]
    public partial class EstrattoCompletoAliquoteTariResponseBody {
        
        private string estrattoCompletoAliquoteTariResultField;
        
        /// <remarks/>
        public string EstrattoCompletoAliquoteTariResult {
            get {
                return this.estrattoCompletoAliquoteTariResultField;
            }
            set {
                this.estrattoCompletoAliquoteTariResultField = value;
            }
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.sonoincloud.it/")]
    public partial class EstrattoCompletoAddizionaliComunaliResponseBody {
        
        private string estrattoCompletoAddizionaliComunaliResultField;
        
        /// <remarks/>
        public string EstrattoCompletoAddizionaliComunaliResult {
            get {
                return this.estrattoCompletoAddizionaliComunaliResultField;
            }
            set {
                this.estrattoCompletoAddizionaliComunaliResultField = value;
            }
        }
    }

    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class DocumentiImuResponse {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="DocumentiImuResponse", Namespace="http://www.sonoincloud.it/", Order=0)]
        public DocumentiImuResponseBody Body;
        
        public DocumentiImuResponse() {
        }
        
        public DocumentiImuResponse(DocumentiImuResponseBody Body) {
            this.Body = Body;
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class DocumentiTasiResponse {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="DocumentiTasiResponse", Namespace="http://www.sonoincloud.it/", Order=0)]
        public DocumentiTasiResponseBody Body;
        
        public DocumentiTasiResponse() {
        }
        
        public DocumentiTasiResponse(DocumentiTasiResponseBody Body) {
            this.Body = Body;
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class DocumentiTariResponse {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="DocumentiTariResponse", Namespace="http://www.sonoincloud.it/", Order=0)]
        public DocumentiTariResponseBody Body;
        
        public DocumentiTariResponse() {
        }
        
        public DocumentiTariResponse(DocumentiTariResponseBody Body) {
            this.Body = Body;
        }
    }

    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class ChiamateResidueResponse {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="ChiamateResidueResponse", Namespace="http://www.sonoincloud.it/", Order=0)]
        public ChiamateResidueResponseBody Body;
        
        public ChiamateResidueResponse() {
        }
        
        public ChiamateResidueResponse(ChiamateResidueResponseBody Body) {
            this.Body = Body;
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class EstrattoModificheResponse {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="EstrattoModificheResponse", Namespace="http://www.sonoincloud.it/", Order=0)]
        public EstrattoModificheResponseBody Body;
        
        public EstrattoModificheResponse() {
        }
        
        public EstrattoModificheResponse(EstrattoModificheResponseBody Body) {
            this.Body = Body;
        }
    }

    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class EstrattoXmlAliquoteImuResponse {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="EstrattoXmlAliquoteImuResponse", Namespace="http://www.sonoincloud.it/", Order=0)]
        public EstrattoXmlAliquoteImuResponseBody Body;
        
        public EstrattoXmlAliquoteImuResponse() {
        }
        
        public EstrattoXmlAliquoteImuResponse(EstrattoXmlAliquoteImuResponseBody Body) {
            this.Body = Body;
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class EstrattoXmlAliquoteTasiResponse {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="EstrattoXmlAliquoteTasiResponse", Namespace="http://www.sonoincloud.it/", Order=0)]
        public EstrattoXmlAliquoteTasiResponseBody Body;
        
        public EstrattoXmlAliquoteTasiResponse() {
        }
        
        public EstrattoXmlAliquoteTasiResponse(EstrattoXmlAliquoteTasiResponseBody Body) {
            this.Body = Body;
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class EstrattoXmlAliquoteTariResponse {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="EstrattoXmlAliquoteTariResponse", Namespace="http://www.sonoincloud.it/", Order=0)]
        public EstrattoXmlAliquoteTariResponseBody Body;
        
        public EstrattoXmlAliquoteTariResponse() {
        }
        
        public EstrattoXmlAliquoteTariResponse(EstrattoXmlAliquoteTariResponseBody Body) {
            this.Body = Body;
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class EstrattoXmlAddizionaliComunaliResponse {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="EstrattoXmlAddizionaliComunaliResponse", Namespace="http://www.sonoincloud.it/", Order=0)]
        public EstrattoXmlAddizionaliComunaliResponseBody Body;
        
        public EstrattoXmlAddizionaliComunaliResponse() {
        }
        
        public EstrattoXmlAddizionaliComunaliResponse(EstrattoXmlAddizionaliComunaliResponseBody Body) {
            this.Body = Body;
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class EstrattoCompletoAliquoteImuResponse {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="EstrattoCompletoAliquoteImuResponse", Namespace="http://www.sonoincloud.it/", Order=0)]
        public EstrattoCompletoAliquoteImuResponseBody Body;
        
        public EstrattoCompletoAliquoteImuResponse() {
        }
        
        public EstrattoCompletoAliquoteImuResponse(EstrattoCompletoAliquoteImuResponseBody Body) {
            this.Body = Body;
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class EstrattoCompletoAliquoteTasiResponse {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="EstrattoCompletoAliquoteTasiResponse", Namespace="http://www.sonoincloud.it/", Order=0)]
        public EstrattoCompletoAliquoteTasiResponseBody Body;
        
        public EstrattoCompletoAliquoteTasiResponse() {
        }
        
        public EstrattoCompletoAliquoteTasiResponse(EstrattoCompletoAliquoteTasiResponseBody Body) {
            this.Body = Body;
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class EstrattoCompletoAliquoteTariResponse {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="EstrattoCompletoAliquoteTariResponse", Namespace="http://www.sonoincloud.it/", Order=0)]
        public EstrattoCompletoAliquoteTariResponseBody Body;
        
        public EstrattoCompletoAliquoteTariResponse() {
        }
        
        public EstrattoCompletoAliquoteTariResponse(EstrattoCompletoAliquoteTariResponseBody Body) {
            this.Body = Body;
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class EstrattoCompletoAddizionaliComunaliResponse {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="EstrattoCompletoAddizionaliComunaliResponse", Namespace="http://www.sonoincloud.it/", Order=0)]
        public EstrattoCompletoAddizionaliComunaliResponseBody Body;
        
        public EstrattoCompletoAddizionaliComunaliResponse() {
        }
        
        public EstrattoCompletoAddizionaliComunaliResponse(EstrattoCompletoAddizionaliComunaliResponseBody Body) {
            this.Body = Body;
        }
    }

    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.ServiceModel.XmlSerializerFormatAttribute()]
    [System.ServiceModel.ServiceContractAttribute(Namespace="http://www.sonoincloud.it/", ConfigurationName="WSSoap")]
    public interface WSSoap {
        
        // CODEGEN: La generazione del contratto per il messaggio EstrattoXmlAliquoteImu non è autorizzata perché il relativo stile di comportamento del messaggio non è né Wrapped né Bare.
        [System.ServiceModel.OperationContractAttribute(Action="http://www.sonoincloud.it/EstrattoXmlAliquoteImu", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(Use=System.ServiceModel.OperationFormatUse.Literal, Style=System.ServiceModel.OperationFormatStyle.Document)]
        EstrattoXmlAliquoteImuResponse EstrattoXmlAliquoteImu(EstrattoXmlAliquoteImuRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.sonoincloud.it/EstrattoXmlAliquoteImu", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(Use=System.ServiceModel.OperationFormatUse.Literal, Style=System.ServiceModel.OperationFormatStyle.Document)]
        System.Threading.Tasks.Task<EstrattoXmlAliquoteImuResponse> EstrattoXmlAliquoteImuAsync(EstrattoXmlAliquoteImuRequest request);
        
        // CODEGEN: La generazione del contratto per il messaggio EstrattoXmlAliquoteTasi non è autorizzata perché il relativo stile di comportamento del messaggio non è né Wrapped né Bare.
        [System.ServiceModel.OperationContractAttribute(Action="http://www.sonoincloud.it/EstrattoXmlAliquoteTasi", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(Use=System.ServiceModel.OperationFormatUse.Literal, Style=System.ServiceModel.OperationFormatStyle.Document)]
        EstrattoXmlAliquoteTasiResponse EstrattoXmlAliquoteTasi(EstrattoXmlAliquoteTasiRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.sonoincloud.it/EstrattoXmlAliquoteTasi", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(Use=System.ServiceModel.OperationFormatUse.Literal, Style=System.ServiceModel.OperationFormatStyle.Document)]
        System.Threading.Tasks.Task<EstrattoXmlAliquoteTasiResponse> EstrattoXmlAliquoteTasiAsync(EstrattoXmlAliquoteTasiRequest request);
        
        // CODEGEN: La generazione del contratto per il messaggio EstrattoXmlAliquoteTari non è autorizzata perché il relativo stile di comportamento del messaggio non è né Wrapped né Bare.
        [System.ServiceModel.OperationContractAttribute(Action="http://www.sonoincloud.it/EstrattoXmlAliquoteTari", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(Use=System.ServiceModel.OperationFormatUse.Literal, Style=System.ServiceModel.OperationFormatStyle.Document)]
        EstrattoXmlAliquoteTariResponse EstrattoXmlAliquoteTari(EstrattoXmlAliquoteTariRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.sonoincloud.it/EstrattoXmlAliquoteTari", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(Use=System.ServiceModel.OperationFormatUse.Literal, Style=System.ServiceModel.OperationFormatStyle.Document)]
        System.Threading.Tasks.Task<EstrattoXmlAliquoteTariResponse> EstrattoXmlAliquoteTariAsync(EstrattoXmlAliquoteTariRequest request);
        
        // CODEGEN: La generazione del contratto per il messaggio EstrattoXmlAddizionaliComunali non è autorizzata perché il relativo stile di comportamento del messaggio non è né Wrapped né Bare.
        [System.ServiceModel.OperationContractAttribute(Action="http://www.sonoincloud.it/EstrattoXmlAddizionaliComunali", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(Use=System.ServiceModel.OperationFormatUse.Literal, Style=System.ServiceModel.OperationFormatStyle.Document)]
        EstrattoXmlAddizionaliComunaliResponse EstrattoXmlAddizionaliComunali(EstrattoXmlAddizionaliComunaliRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.sonoincloud.it/EstrattoXmlAddizionaliComunali", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(Use=System.ServiceModel.OperationFormatUse.Literal, Style=System.ServiceModel.OperationFormatStyle.Document)]
        System.Threading.Tasks.Task<EstrattoXmlAddizionaliComunaliResponse> EstrattoXmlAddizionaliComunaliAsync(EstrattoXmlAddizionaliComunaliRequest request);
        
        // CODEGEN: La generazione del contratto per il messaggio EstrattoCompletoAliquoteImu non è autorizzata perché il relativo stile di comportamento del messaggio non è né Wrapped né Bare.
        [System.ServiceModel.OperationContractAttribute(Action="http://www.sonoincloud.it/EstrattoCompletoAliquoteImu", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(Use=System.ServiceModel.OperationFormatUse.Literal, Style=System.ServiceModel.OperationFormatStyle.Document)]
        EstrattoCompletoAliquoteImuResponse EstrattoCompletoAliquoteImu(EstrattoCompletoAliquoteImuRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.sonoincloud.it/EstrattoCompletoAliquoteImu", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(Use=System.ServiceModel.OperationFormatUse.Literal, Style=System.ServiceModel.OperationFormatStyle.Document)]
        System.Threading.Tasks.Task<EstrattoCompletoAliquoteImuResponse> EstrattoCompletoAliquoteImuAsync(EstrattoCompletoAliquoteImuRequest request);
        
        // CODEGEN: La generazione del contratto per il messaggio EstrattoCompletoAliquoteTasi non è autorizzata perché il relativo stile di comportamento del messaggio non è né Wrapped né Bare.
        [System.ServiceModel.OperationContractAttribute(Action="http://www.sonoincloud.it/EstrattoCompletoAliquoteTasi", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(Use=System.ServiceModel.OperationFormatUse.Literal, Style=System.ServiceModel.OperationFormatStyle.Document)]
        EstrattoCompletoAliquoteTasiResponse EstrattoCompletoAliquoteTasi(EstrattoCompletoAliquoteTasiRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.sonoincloud.it/EstrattoCompletoAliquoteTasi", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(Use=System.ServiceModel.OperationFormatUse.Literal, Style=System.ServiceModel.OperationFormatStyle.Document)]
        System.Threading.Tasks.Task<EstrattoCompletoAliquoteTasiResponse> EstrattoCompletoAliquoteTasiAsync(EstrattoCompletoAliquoteTasiRequest request);
        
        // CODEGEN: La generazione del contratto per il messaggio EstrattoCompletoAliquoteTari non è autorizzata perché il relativo stile di comportamento del messaggio non è né Wrapped né Bare.
        [System.ServiceModel.OperationContractAttribute(Action="http://www.sonoincloud.it/EstrattoCompletoAliquoteTari", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(Use=System.ServiceModel.OperationFormatUse.Literal, Style=System.ServiceModel.OperationFormatStyle.Document)]
        EstrattoCompletoAliquoteTariResponse EstrattoCompletoAliquoteTari(EstrattoCompletoAliquoteTariRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.sonoincloud.it/EstrattoCompletoAliquoteTari", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(Use=System.ServiceModel.OperationFormatUse.Literal, Style=System.ServiceModel.OperationFormatStyle.Document)]
        System.Threading.Tasks.Task<EstrattoCompletoAliquoteTariResponse> EstrattoCompletoAliquoteTariAsync(EstrattoCompletoAliquoteTariRequest request);
        
        // CODEGEN: La generazione del contratto per il messaggio EstrattoCompletoAddizionaliComunali non è autorizzata perché il relativo stile di comportamento del messaggio non è né Wrapped né Bare.
        [System.ServiceModel.OperationContractAttribute(Action="http://www.sonoincloud.it/EstrattoCompletoAddizionaliComunali", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(Use=System.ServiceModel.OperationFormatUse.Literal, Style=System.ServiceModel.OperationFormatStyle.Document)]
        EstrattoCompletoAddizionaliComunaliResponse EstrattoCompletoAddizionaliComunali(EstrattoCompletoAddizionaliComunaliRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.sonoincloud.it/EstrattoCompletoAddizionaliComunali", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(Use=System.ServiceModel.OperationFormatUse.Literal, Style=System.ServiceModel.OperationFormatStyle.Document)]
        System.Threading.Tasks.Task<EstrattoCompletoAddizionaliComunaliResponse> EstrattoCompletoAddizionaliComunaliAsync(EstrattoCompletoAddizionaliComunaliRequest request);
        
        // CODEGEN: La generazione del contratto per il messaggio DocumentiImu non è autorizzata perché il relativo stile di comportamento del messaggio non è né Wrapped né Bare.
        [System.ServiceModel.OperationContractAttribute(Action="http://www.sonoincloud.it/DocumentiImu", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(Use=System.ServiceModel.OperationFormatUse.Literal, Style=System.ServiceModel.OperationFormatStyle.Document)]
        DocumentiImuResponse DocumentiImu(DocumentiImuRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.sonoincloud.it/DocumentiImu", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(Use=System.ServiceModel.OperationFormatUse.Literal, Style=System.ServiceModel.OperationFormatStyle.Document)]
        System.Threading.Tasks.Task<DocumentiImuResponse> DocumentiImuAsync(DocumentiImuRequest request);
        
        // CODEGEN: La generazione del contratto per il messaggio DocumentiTasi non è autorizzata perché il relativo stile di comportamento del messaggio non è né Wrapped né Bare.
        [System.ServiceModel.OperationContractAttribute(Action="http://www.sonoincloud.it/DocumentiTasi", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(Use=System.ServiceModel.OperationFormatUse.Literal, Style=System.ServiceModel.OperationFormatStyle.Document)]
        DocumentiTasiResponse DocumentiTasi(DocumentiTasiRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.sonoincloud.it/DocumentiTasi", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(Use=System.ServiceModel.OperationFormatUse.Literal, Style=System.ServiceModel.OperationFormatStyle.Document)]
        System.Threading.Tasks.Task<DocumentiTasiResponse> DocumentiTasiAsync(DocumentiTasiRequest request);
        
        // CODEGEN: La generazione del contratto per il messaggio DocumentiTari non è autorizzata perché il relativo stile di comportamento del messaggio non è né Wrapped né Bare.
        [System.ServiceModel.OperationContractAttribute(Action="http://www.sonoincloud.it/DocumentiTari", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(Use=System.ServiceModel.OperationFormatUse.Literal, Style=System.ServiceModel.OperationFormatStyle.Document)]
        DocumentiTariResponse DocumentiTari(DocumentiTariRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.sonoincloud.it/DocumentiTari", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(Use=System.ServiceModel.OperationFormatUse.Literal, Style=System.ServiceModel.OperationFormatStyle.Document)]
        System.Threading.Tasks.Task<DocumentiTariResponse> DocumentiTariAsync(DocumentiTariRequest request);
        
        // CODEGEN: La generazione del contratto per il messaggio ChiamateResidue non è autorizzata perché il relativo stile di comportamento del messaggio non è né Wrapped né Bare.
        [System.ServiceModel.OperationContractAttribute(Action="http://www.sonoincloud.it/ChiamateResidue", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(Use=System.ServiceModel.OperationFormatUse.Literal, Style=System.ServiceModel.OperationFormatStyle.Document)]
        ChiamateResidueResponse ChiamateResidue(ChiamateResidueRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.sonoincloud.it/ChiamateResidue", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(Use=System.ServiceModel.OperationFormatUse.Literal, Style=System.ServiceModel.OperationFormatStyle.Document)]
        System.Threading.Tasks.Task<ChiamateResidueResponse> ChiamateResidueAsync(ChiamateResidueRequest request);
        
        // CODEGEN: La generazione del contratto per il messaggio EstrattoModifiche non è autorizzata perché il relativo stile di comportamento del messaggio non è né Wrapped né Bare.
        [System.ServiceModel.OperationContractAttribute(Action="http://www.sonoincloud.it/EstrattoModifiche", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(Use=System.ServiceModel.OperationFormatUse.Literal, Style=System.ServiceModel.OperationFormatStyle.Document)]
        EstrattoModificheResponse EstrattoModifiche(EstrattoModificheRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.sonoincloud.it/EstrattoModifiche", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(Use=System.ServiceModel.OperationFormatUse.Literal, Style=System.ServiceModel.OperationFormatStyle.Document)]
        System.Threading.Tasks.Task<EstrattoModificheResponse> EstrattoModificheAsync(EstrattoModificheRequest request);
    }
}
