namespace LibreriaWS.EstrattoAddizionali {
    using System;
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.sonoincloud.it/")]
    public partial class EstrattoXmlAliquoteImuRequestBody {
        
        private string usernameField;
        
        private string passwordField;
        
        private string annoField;
        
        private string provinceField;
        
        private string comuniField;
        
        /// <remarks/>
        public string Username {
            get {
                return this.usernameField;
            }
            set {
                this.usernameField = value;
            }
        }
        
        /// <remarks/>
        public string Password {
            get {
                return this.passwordField;
            }
            set {
                this.passwordField = value;
            }
        }
        
        /// <remarks/>
        public string Anno {
            get {
                return this.annoField;
            }
            set {
                this.annoField = value;
            }
        }
        
        /// <remarks/>
        public string Province {
            get {
                return this.provinceField;
            }
            set {
                this.provinceField = value;
            }
        }
        
        /// <remarks/>
        public string Comuni {
            get {
                return this.comuniField;
            }
            set {
                this.comuniField = value;
            }
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.sonoincloud.it/")]
    public partial class EstrattoXmlAliquoteTasiRequestBody {
        
        private string usernameField;
        
        private string passwordField;
        
        private string annoField;
        
        private string provinceField;
        
        private string comuniField;
        
        /// <remarks/>
        public string Username {
            get {
                return this.usernameField;
            }
            set {
                this.usernameField = value;
            }
        }
        
        /// <remarks/>
        public string Password {
            get {
                return this.passwordField;
            }
            set {
                this.passwordField = value;
            }
        }
        
        /// <remarks/>
        public string Anno {
            get {
                return this.annoField;
            }
            set {
                this.annoField = value;
            }
        }
        
        /// <remarks/>
        public string Province {
            get {
                return this.provinceField;
            }
            set {
                this.provinceField = value;
            }
        }
        
        /// <remarks/>
        public string Comuni {
            get {
                return this.comuniField;
            }
            set {
                this.comuniField = value;
            }
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.sonoincloud.it/")]
    public partial class EstrattoXmlAliquoteTariRequestBody {
        
        private string usernameField;
        
        private string passwordField;
        
        private string annoField;
        
        private string provinceField;
        
        private string comuniField;
        
        /// <remarks/>
        public string Username {
            get {
                return this.usernameField;
            }
            set {
                this.usernameField = value;
            }
        }
        
        /// <remarks/>
        public string Password {
            get {
                return this.passwordField;
            }
            set {
                this.passwordField = value;
            }
        }
        
        /// <remarks/>
        public string Anno {
            get {
                return this.annoField;
            }
            set {
                this.annoField = value;
            }
        }
        
        /// <remarks/>
        public string Province {
            get {
                return this.provinceField;
            }
            set {
                this.provinceField = value;
            }
        }
        
        /// <remarks/>
        public string Comuni {
            get {
                return this.comuniField;
            }
            set {
                this.comuniField = value;
            }
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.sonoincloud.it/")]
    public partial class EstrattoXmlAddizionaliComunaliRequestBody {
        
        private string usernameField;
        
        private string passwordField;
        
        private string annoField;
        
        private string provinceField;
        
        private string comuniField;
        
        /// <remarks/>
        public string Username {
            get {
                return this.usernameField;
            }
            set {
                this.usernameField = value;
            }
        }
        
        /// <remarks/>
        public string Password {
            get {
                return this.passwordField;
            }
            set {
                this.passwordField = value;
            }
        }
        
        /// <remarks/>
        public string Anno {
            get {
                return this.annoField;
            }
            set {
                this.annoField = value;
            }
        }
        
        /// <remarks/>
        public string Province {
            get {
                return this.provinceField;
            }
            set {
                this.provinceField = value;
            }
        }
        
        /// <remarks/>
        public string Comuni {
            get {
                return this.comuniField;
            }
            set {
                this.comuniField = value;
            }
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.sonoincloud.it/")]
    public partial class EstrattoCompletoAliquoteImuRequestBody {
        
        private string usernameField;
        
        private string passwordField;
        
        private string annoField;
        
        private string formatoField;
        
        /// <remarks/>
        public string Username {
            get {
                return this.usernameField;
            }
            set {
                this.usernameField = value;
            }
        }
        
        /// <remarks/>
        public string Password {
            get {
                return this.passwordField;
            }
            set {
                this.passwordField = value;
            }
        }
        
        /// <remarks/>
        public string Anno {
            get {
                return this.annoField;
            }
            set {
                this.annoField = value;
            }
        }
        
        /// <remarks/>
        public string Formato {
            get {
                return this.formatoField;
            }
            set {
                this.formatoField = value;
            }
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.sonoincloud.it/")]
    public partial class EstrattoCompletoAliquoteTasiRequestBody {
        
        private string usernameField;
        
        private string passwordField;
        
        private string annoField;
        
        private string formatoField;
        
        /// <remarks/>
        public string Username {
            get {
                return this.usernameField;
            }
            set {
                this.usernameField = value;
            }
        }
        
        /// <remarks/>
        public string Password {
            get {
                return this.passwordField;
            }
            set {
                this.passwordField = value;
            }
        }
        
        /// <remarks/>
        public string Anno {
            get {
                return this.annoField;
            }
            set {
                this.annoField = value;
            }
        }
        
        /// <remarks/>
        public string Formato {
            get {
                return this.formatoField;
            }
            set {
                this.formatoField = value;
            }
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.sonoincloud.it/")]
    public partial class EstrattoCompletoAliquoteTariRequestBody {
        
        private string usernameField;
        
        private string passwordField;
        
        private string annoField;
        
        private string formatoField;
        
        /// <remarks/>
        public string Username {
            get {
                return this.usernameField;
            }
            set {
                this.usernameField = value;
            }
        }
        
        /// <remarks/>
        public string Password {
            get {
                return this.passwordField;
            }
            set {
                this.passwordField = value;
            }
        }
        
        /// <remarks/>
        public string Anno {
            get {
                return this.annoField;
            }
            set {
                this.annoField = value;
            }
        }
        
        /// <remarks/>
        public string Formato {
            get {
                return this.formatoField;
            }
            set {
                this.formatoField = value;
            }
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.sonoincloud.it/")]
    public partial class EstrattoCompletoAddizionaliComunaliRequestBody {
        
        private string usernameField;
        
        private string passwordField;
        
        private string annoField;
        
        private string formatoField;
        
        /// <remarks/>
        public string Username {
            get {
                return this.usernameField;
            }
            set {
                this.usernameField = value;
            }
        }
        
        /// <remarks/>
        public string Password {
            get {
                return this.passwordField;
            }
            set {
                this.passwordField = value;
            }
        }
        
        /// <remarks/>
        public string Anno {
            get {
                return this.annoField;
            }
            set {
                this.annoField = value;
            }
        }
        
        /// <remarks/>
        public string Formato {
            get {
                return this.formatoField;
            }
            set {
                this.formatoField = value;
            }
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.sonoincloud.it/")]
    public partial class DocumentiImuRequestBody {
        
        private string usernameField;
        
        private string passwordField;
        
        private string annoField;
        
        private string comuneField;
        
        /// <remarks/>
        public string Username {
            get {
                return this.usernameField;
            }
            set {
                this.usernameField = value;
            }
        }
        
        /// <remarks/>
        public string Password {
            get {
                return this.passwordField;
            }
            set {
                this.passwordField = value;
            }
        }
        
        /// <remarks/>
        public string Anno {
            get {
                return this.annoField;
            }
            set {
                this.annoField = value;
            }
        }
        
        /// <remarks/>
        public string Comune {
            get {
                return this.comuneField;
            }
            set {
                this.comuneField = value;
            }
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.sonoincloud.it/")]
    public partial class DocumentiTasiRequestBody {
        
        private string usernameField;
        
        private string passwordField;
        
        private string annoField;
        
        private string comuneField;
        
        /// <remarks/>
        public string Username {
            get {
                return this.usernameField;
            }
            set {
                this.usernameField = value;
            }
        }
        
        /// <remarks/>
        public string Password {
            get {
                return this.passwordField;
            }
            set {
                this.passwordField = value;
            }
        }
        
        /// <remarks/>
        public string Anno {
            get {
                return this.annoField;
            }
            set {
                this.annoField = value;
            }
        }
        
        /// <remarks/>
        public string Comune {
            get {
                return this.comuneField;
            }
            set {
                this.comuneField = value;
            }
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.sonoincloud.it/")]
    public partial class DocumentiTariRequestBody {
        
        private string usernameField;
        
        private string passwordField;
        
        private string annoField;
        
        private string comuneField;
        
        /// <remarks/>
        public string Username {
            get {
                return this.usernameField;
            }
            set {
                this.usernameField = value;
            }
        }
        
        /// <remarks/>
        public string Password {
            get {
                return this.passwordField;
            }
            set {
                this.passwordField = value;
            }
        }
        
        /// <remarks/>
        public string Anno {
            get {
                return this.annoField;
            }
            set {
                this.annoField = value;
            }
        }
        
        /// <remarks/>
        public string Comune {
            get {
                return this.comuneField;
            }
            set {
                this.comuneField = value;
            }
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.sonoincloud.it/")]
    public partial class ChiamateResidueRequestBody {
        
        private string usernameField;
        
        private string passwordField;
        
        private string annoField;
        
        private string metodoField;
        
        /// <remarks/>
        public string Username {
            get {
                return this.usernameField;
            }
            set {
                this.usernameField = value;
            }
        }
        
        /// <remarks/>
        public string Password {
            get {
                return this.passwordField;
            }
            set {
                this.passwordField = value;
            }
        }
        
        /// <remarks/>
        public string Anno {
            get {
                return this.annoField;
            }
            set {
                this.annoField = value;
            }
        }
        
        /// <remarks/>
        public string Metodo {
            get {
                return this.metodoField;
            }
            set {
                this.metodoField = value;
            }
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.sonoincloud.it/")]
    public partial class EstrattoModificheRequestBody {
        
        private string usernameField;
        
        private string passwordField;
        
        private string dallaDataField;
        
        private string allaDataField;
        
        /// <remarks/>
        public string Username {
            get {
                return this.usernameField;
            }
            set {
                this.usernameField = value;
            }
        }
        
        /// <remarks/>
        public string Password {
            get {
                return this.passwordField;
            }
            set {
                this.passwordField = value;
            }
        }
        
        /// <remarks/>
        public string DallaData {
            get {
                return this.dallaDataField;
            }
            set {
                this.dallaDataField = value;
            }
        }
        
        /// <remarks/>
        public string AllaData {
            get {
                return this.allaDataField;
            }
            set {
                this.allaDataField = value;
            }
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class EstrattoXmlAliquoteImuRequest {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="EstrattoXmlAliquoteImu", Namespace="http://www.sonoincloud.it/", Order=0)]
        public EstrattoXmlAliquoteImuRequestBody Body;
        
        public EstrattoXmlAliquoteImuRequest() {
        }
        
        public EstrattoXmlAliquoteImuRequest(EstrattoXmlAliquoteImuRequestBody Body) {
            this.Body = Body;
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class EstrattoXmlAliquoteTasiRequest {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="EstrattoXmlAliquoteTasi", Namespace="http://www.sonoincloud.it/", Order=0)]
        public EstrattoXmlAliquoteTasiRequestBody Body;
        
        public EstrattoXmlAliquoteTasiRequest() {
        }
        
        public EstrattoXmlAliquoteTasiRequest(EstrattoXmlAliquoteTasiRequestBody Body) {
            this.Body = Body;
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class EstrattoXmlAliquoteTariRequest {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="EstrattoXmlAliquoteTari", Namespace="http://www.sonoincloud.it/", Order=0)]
        public EstrattoXmlAliquoteTariRequestBody Body;
        
        public EstrattoXmlAliquoteTariRequest() {
        }
        
        public EstrattoXmlAliquoteTariRequest(EstrattoXmlAliquoteTariRequestBody Body) {
            this.Body = Body;
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class EstrattoXmlAddizionaliComunaliRequest {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="EstrattoXmlAddizionaliComunali", Namespace="http://www.sonoincloud.it/", Order=0)]
        public EstrattoXmlAddizionaliComunaliRequestBody Body;
        
        public EstrattoXmlAddizionaliComunaliRequest() {
        }
        
        public EstrattoXmlAddizionaliComunaliRequest(EstrattoXmlAddizionaliComunaliRequestBody Body) {
            this.Body = Body;
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class EstrattoCompletoAliquoteImuRequest {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="EstrattoCompletoAliquoteImu", Namespace="http://www.sonoincloud.it/", Order=0)]
        public EstrattoCompletoAliquoteImuRequestBody Body;
        
        public EstrattoCompletoAliquoteImuRequest() {
        }
        
        public EstrattoCompletoAliquoteImuRequest(EstrattoCompletoAliquoteImuRequestBody Body) {
            this.Body = Body;
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class EstrattoCompletoAliquoteTasiRequest {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="EstrattoCompletoAliquoteTasi", Namespace="http://www.sonoincloud.it/", Order=0)]
        public EstrattoCompletoAliquoteTasiRequestBody Body;
        
        public EstrattoCompletoAliquoteTasiRequest() {
        }
        
        public EstrattoCompletoAliquoteTasiRequest(EstrattoCompletoAliquoteTasiRequestBody Body) {
            this.Body = Body;
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class EstrattoCompletoAliquoteTariRequest {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="EstrattoCompletoAliquoteTari", Namespace="http://www.sonoincloud.it/", Order=0)]
        public EstrattoCompletoAliquoteTariRequestBody Body;
        
        public EstrattoCompletoAliquoteTariRequest() {
        }
        
        public EstrattoCompletoAliquoteTariRequest(EstrattoCompletoAliquoteTariRequestBody Body) {
            this.Body = Body;
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class EstrattoCompletoAddizionaliComunaliRequest {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="EstrattoCompletoAddizionaliComunali", Namespace="http://www.sonoincloud.it/", Order=0)]
        public EstrattoCompletoAddizionaliComunaliRequestBody Body;
        
        public EstrattoCompletoAddizionaliComunaliRequest() {
        }
        
        public EstrattoCompletoAddizionaliComunaliRequest(EstrattoCompletoAddizionaliComunaliRequestBody Body) {
            this.Body = Body;
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class DocumentiImuRequest {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="DocumentiImu", Namespace="http://www.sonoincloud.it/", Order=0)]
        public DocumentiImuRequestBody Body;
        
        public DocumentiImuRequest() {
        }
        
        public DocumentiImuRequest(DocumentiImuRequestBody Body) {
            this.Body = Body;
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class DocumentiTasiRequest {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="DocumentiTasi", Namespace="http://www.sonoincloud.it/", Order=0)]
        public DocumentiTasiRequestBody Body;
        
        public DocumentiTasiRequest() {
        }
        
        public DocumentiTasiRequest(DocumentiTasiRequestBody Body) {
            this.Body = Body;
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class DocumentiTariRequest {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="DocumentiTari", Namespace="http://www.sonoincloud.it/", Order=0)]
        public DocumentiTariRequestBody Body;
        
        public DocumentiTariRequest() {
        }
        
        public DocumentiTariRequest(DocumentiTariRequestBody Body) {
            this.Body = Body;
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class ChiamateResidueRequest {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="ChiamateResidue", Namespace="http://www.sonoincloud.it/", Order=0)]
        public ChiamateResidueRequestBody Body;
        
        public ChiamateResidueRequest() {
        }
        
        public ChiamateResidueRequest(ChiamateResidueRequestBody Body) {
            this.Body = Body;
        }
    }
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class EstrattoModificheRequest {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Name="EstrattoModifiche", Namespace="http://www.sonoincloud.it/", Order=0)]
        public EstrattoModificheRequestBody Body;
        
        public EstrattoModificheRequest() {
        }
        
        public EstrattoModificheRequest(EstrattoModificheRequestBody Body) {
            this.Body = Body;
        }
    }
}
