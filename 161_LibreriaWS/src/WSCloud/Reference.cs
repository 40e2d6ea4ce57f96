namespace LibreriaWS.WSCloud {
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.ServiceModel.ServiceContractAttribute(ConfigurationName="LibreriaWS.WSCloud.WSCloudSoap")]
    [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
    public interface WSCloudSoap {
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/EseguiBackup", ReplyAction="*")]
        EseguiBackupResponse EseguiBackup(EseguiBackupRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/EseguiBackup", ReplyAction="*")]
        System.Threading.Tasks.Task<EseguiBackupResponse> EseguiBackupAsync(EseguiBackupRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/EseguiRipristino", ReplyAction="*")]
        EseguiRipristinoResponse EseguiRipristino(EseguiRipristinoRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/EseguiRipristino", ReplyAction="*")]
        System.Threading.Tasks.Task<EseguiRipristinoResponse> EseguiRipristinoAsync(EseguiRipristinoRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/PubblicaFTP", ReplyAction="*")]
        PubblicaFTPResponse PubblicaFTP(PubblicaFTPRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/PubblicaFTP", ReplyAction="*")]
        System.Threading.Tasks.Task<PubblicaFTPResponse> PubblicaFTPAsync(PubblicaFTPRequest request);
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("svcutil", "2.2.0-preview1.23462.5")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://tempuri.org/")]
    public partial class EseguiBackupRequest {
        
        [System.Xml.Serialization.XmlElementAttribute("EseguiBackup", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, Order=0)]
        public EseguiBackupBody EseguiBackup;
        
        public EseguiBackupRequest() {
        }
        
        public EseguiBackupRequest(EseguiBackupBody EseguiBackup) {
            this.EseguiBackup = EseguiBackup;
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("svcutil", "2.2.0-preview1.23462.5")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://tempuri.org/")]
    public partial class EseguiBackupResponse {
        
        [System.Xml.Serialization.XmlElementAttribute("EseguiBackupResponse", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, Order=0)]
        public EseguiBackupResponseBody EseguiBackupResponse1;
        
        public EseguiBackupResponse() {
        }
        
        public EseguiBackupResponse(EseguiBackupResponseBody EseguiBackupResponse1) {
            this.EseguiBackupResponse1 = EseguiBackupResponse1;
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("svcutil", "2.2.0-preview1.23462.5")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://tempuri.org/")]
    public partial class EseguiBackupBody {
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, Order=0)]
        public string NomeFileDaSalvare;
        
        public EseguiBackupBody() {
        }
        
        public EseguiBackupBody(string NomeFileDaSalvare) {
            this.NomeFileDaSalvare = NomeFileDaSalvare;
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("svcutil", "2.2.0-preview1.23462.5")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://tempuri.org/")]
    public partial class EseguiBackupResponseBody {
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, Order=0)]
        public bool EseguiBackupResult;
        
        public EseguiBackupResponseBody() {
        }
        
        public EseguiBackupResponseBody(bool EseguiBackupResult) {
            this.EseguiBackupResult = EseguiBackupResult;
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("svcutil", "2.2.0-preview1.23462.5")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://tempuri.org/")]
    public partial class EseguiRipristinoRequest {
        
        [System.Xml.Serialization.XmlElementAttribute("EseguiRipristino", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, Order=0)]
        public EseguiRipristinoBody EseguiRipristino;
        
        public EseguiRipristinoRequest() {
        }
        
        public EseguiRipristinoRequest(EseguiRipristinoBody EseguiRipristino) {
            this.EseguiRipristino = EseguiRipristino;
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("svcutil", "2.2.0-preview1.23462.5")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://tempuri.org/")]
    public partial class EseguiRipristinoResponse {
        
        [System.Xml.Serialization.XmlElementAttribute("EseguiRipristinoResponse", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, Order=0)]
        public EseguiRipristinoResponseBody EseguiRipristinoResponse1;
        
        public EseguiRipristinoResponse() {
        }
        
        public EseguiRipristinoResponse(EseguiRipristinoResponseBody EseguiRipristinoResponse1) {
            this.EseguiRipristinoResponse1 = EseguiRipristinoResponse1;
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("svcutil", "2.2.0-preview1.23462.5")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://tempuri.org/")]
    public partial class EseguiRipristinoBody {
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, Order=0)]
        public string path;
        
        public EseguiRipristinoBody() {
        }
        
        public EseguiRipristinoBody(string path) {
            this.path = path;
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("svcutil", "2.2.0-preview1.23462.5")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://tempuri.org/")]
    public partial class EseguiRipristinoResponseBody {
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, Order=0)]
        public bool EseguiRipristinoResult;
        
        public EseguiRipristinoResponseBody() {
        }
        
        public EseguiRipristinoResponseBody(bool EseguiRipristinoResult) {
            this.EseguiRipristinoResult = EseguiRipristinoResult;
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("svcutil", "2.2.0-preview1.23462.5")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://tempuri.org/")]
    public partial class PubblicaFTPRequest {
        
        [System.Xml.Serialization.XmlElementAttribute("PubblicaFTP", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, Order=0)]
        public PubblicaFTPBody PubblicaFTP;
        
        public PubblicaFTPRequest() {
        }
        
        public PubblicaFTPRequest(PubblicaFTPBody PubblicaFTP) {
            this.PubblicaFTP = PubblicaFTP;
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("svcutil", "2.2.0-preview1.23462.5")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://tempuri.org/")]
    public partial class PubblicaFTPResponse {
        
        [System.Xml.Serialization.XmlElementAttribute("PubblicaFTPResponse", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, Order=0)]
        public PubblicaFTPResponseBody PubblicaFTPResponse1;
        
        public PubblicaFTPResponse() {
        }
        
        public PubblicaFTPResponse(PubblicaFTPResponseBody PubblicaFTPResponse1) {
            this.PubblicaFTPResponse1 = PubblicaFTPResponse1;
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("svcutil", "2.2.0-preview1.23462.5")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://tempuri.org/")]
    public partial class PubblicaFTPBody {
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, Order=0)]
        public string host;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, Order=1)]
        public string username;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, Order=2)]
        public string password;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, Order=3)]
        public string folderName;
        
        public PubblicaFTPBody() {
        }
        
        public PubblicaFTPBody(string host, string username, string password, string folderName) {
            this.host = host;
            this.username = username;
            this.password = password;
            this.folderName = folderName;
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("svcutil", "2.2.0-preview1.23462.5")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://tempuri.org/")]
    public partial class PubblicaFTPResponseBody {
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, Order=0)]
        public bool PubblicaFTPResult;
        
        public PubblicaFTPResponseBody() {
        }
        
        public PubblicaFTPResponseBody(bool PubblicaFTPResult) {
            this.PubblicaFTPResult = PubblicaFTPResult;
        }
    }
}
