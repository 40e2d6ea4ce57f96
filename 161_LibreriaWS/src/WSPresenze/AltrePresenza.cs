namespace LibreriaWS.WSPresenze
{
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.Runtime.Serialization.DataContractAttribute(Name="AltrePresenza", Namespace="http://www.milanix.it/wspre")]
    public class AltrePresenza
    {
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.ServiceModel.ServiceContractAttribute(Namespace="http://www.milanix.it/wspre", ConfigurationName="LibreriaWS.WSPresenze.WSPresenzeSoap")]
    public interface WSPresenzeSoap
    {
    }
}
