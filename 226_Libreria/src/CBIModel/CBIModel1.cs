namespace Libreria.CBIModel {
    using System.Xml.Serialization;

    [System.SerializableAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.79.0")]
    [System.Xml.Serialization.XmlTypeAttribute(TypeName="CBIHdrSrv.001.07", Namespace="urn:CBI:xsd:CBIHdrSrv.001.07")]
    public class CBIHdrSrv00107 {
        
        private ServiceInformation _srvInfo;
        
        private SenderInformation _sender;
        
        private ReceiverInformation _receiver;
        
        private DiagnosticInformation _diagInfo;
        
        private CongruencyInformation _congrInfo;

        public CBIHdrSrv00107() {
            _congrInfo = new CongruencyInformation();
            _diagInfo = new DiagnosticInformation();
            _receiver = new ReceiverInformation();
            _sender = new SenderInformation();
            _srvInfo = new ServiceInformation();
        }

        public ServiceInformation SrvInfo {
            get {
                return this._srvInfo;
            }
            set {
                this._srvInfo = value;
            }
        }
        
        public SenderInformation Sender {
            get {
                return this._sender;
            }
            set {
                this._sender = value;
            }
        }
        
        public ReceiverInformation Receiver {
            get {
                return this._receiver;
            }
            set {
                this._receiver = value;
            }
        }
        
        public DiagnosticInformation DiagInfo {
            get {
                return this._diagInfo;
            }
            set {
                this._diagInfo = value;
            }
        }
        
        public CongruencyInformation CongrInfo {
            get {
                return this._congrInfo;
            }
            set {
                this._congrInfo = value;
            }
        }
    }

    [System.SerializableAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.79.0")]
    [System.Xml.Serialization.XmlTypeAttribute(TypeName="CBIPaymentRequest.00.04.00", Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.00")]
    public class CBIPaymentRequest000400 {
        
        private CBIGroupHeader _grpHdr;
        
        private CBIPaymentInstructionInformation _pmtInf;

        public CBIPaymentRequest000400() {
            _pmtInf = new CBIPaymentInstructionInformation();
            _grpHdr = new CBIGroupHeader();
        }

        public CBIGroupHeader GrpHdr {
            get {
                return this._grpHdr;
            }
            set {
                this._grpHdr = value;
            }
        }
        
        public CBIPaymentInstructionInformation PmtInf {
            get {
                return this._pmtInf;
            }
            set {
                this._pmtInf = value;
            }
        }
    }

    [System.SerializableAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.79.0")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:CBI:xsd:CBIPaymentRequest.00.04.00")]
    public class CBIGroupHeader {
        
        private string _msgId;
        
        private System.DateTime _creDtTm;
        
        private string _nbOfTxs;
        
        private decimal _ctrlSum;
        
        private CBIPartyIdentification1 _initgPty;
        
        private CBIBranchAndFinancialInstitutionIdentification1 _fwdgAgt;

        public CBIGroupHeader() {
            _initgPty = new CBIPartyIdentification1();
        }
        
        public string MsgId {
            get {
                return this._msgId;
            }
            set {
                this._msgId = value;
            }
        }
        
        public System.DateTime CreDtTm {
            get {
                return this._creDtTm;
            }
            set {
                this._creDtTm = value;
            }
        }
        
        public string NbOfTxs {
            get {
                return this._nbOfTxs;
            }
            set {
                this._nbOfTxs = value;
            }
        }
        
        public decimal CtrlSum {
            get {
                return this._ctrlSum;
            }
            set {
                this._ctrlSum = value;
            }
        }
        
        public CBIPartyIdentification1 InitgPty {
            get {
                return this._initgPty;
            }
            set {
                this._initgPty = value;
            }
        }

        public CBIBranchAndFinancialInstitutionIdentification1 FwdgAgt {
            get {
                return this._fwdgAgt;
            }
            set {
                this._fwdgAgt = value;
            }
        }
    }

    [System.SerializableAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.79.0")]
    public class CBIEnvelPaymentRequest000400 : System.Collections.Generic.List<CBIPaymentRequest000400> {
    }
}
