namespace LibreriaWS.WSCloud
{
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped = false)]
    public partial class EseguiBackupRequest
    {
        [System.ServiceModel.MessageBodyMemberAttribute(Name = "EseguiBackup", Namespace = "http://tempuri.org/", Order = 0)]
        public LibreriaWS.WSCloud.EseguiBackupRequestBody Body;

        public EseguiBackupRequest(LibreriaWS.WSCloud.EseguiBackupRequestBody Body)
        {
            this.Body = Body;
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.Runtime.Serialization.DataContractAttribute(Namespace = "http://tempuri.org/")]
    public class EseguiBackupRequestBody
    {

        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue = false, Order = 0)]
        public string nomegruppo;

        public EseguiBackupRequestBody()
        {
        }

        public EseguiBackupRequestBody(string nomegruppo)
        {
            this.nomegruppo = nomegruppo;
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped = false)]
    public partial class EseguiBackupResponse
    {
        [System.ServiceModel.MessageBodyMemberAttribute(Name = "EseguiBackupResponse", Namespace = "http://tempuri.org/", Order = 0)]
        public LibreriaWS.WSCloud.EseguiBackupResponseBody Body;
    }
}
