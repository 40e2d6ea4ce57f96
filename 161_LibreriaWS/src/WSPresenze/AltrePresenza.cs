namespace LibreriaWS.WSPresenze
{
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.Runtime.Serialization.DataContractAttribute(Name="AltrePresenza", Namespace="http://www.milanix.it/wspre")]
    public class AltrePresenza
    {
        [System.Runtime.Serialization.DataMemberAttribute(IsRequired=true)]
        public System.DateTime Data { get; set; }

        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=1)]
        public string Codice { get; set; }

        [System.Runtime.Serialization.DataMemberAttribute(IsRequired=true, Order=2)]
        public decimal Ore { get; set; }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.ServiceModel.ServiceContractAttribute(Namespace="http://www.milanix.it/wspre", ConfigurationName="LibreriaWS.WSPresenze.WSPresenzeSoap")]
    public interface WSPresenzeSoap
    {
    }
}
