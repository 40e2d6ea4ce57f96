namespace LibreriaWS.wssoltourism {
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.ServiceModel.ServiceContractAttribute(Namespace="http://tempuri.org/", ConfigurationName="LibreriaWS.wssoltourism.pmsSoap")]
    public interface pmsSoap {
    }
}
