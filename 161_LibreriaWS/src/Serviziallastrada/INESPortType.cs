namespace LibreriaWS.Serviziallastrada {
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.1.0")]
    [System.ServiceModel.ServiceContractAttribute(Namespace="https://servizionline.serviziallastrada.it/ws_utenti_servizio_aut", ConfigurationName="LibreriaWS.Serviziallastrada.INESPortType")]
    public interface INESPortType {
        
        [System.ServiceModel.OperationContractAttribute(Action="https://servizionline.serviziallastrada.it/ws_utenti_servizio_aut/index.php/rilascioPe" +
            "rmesso", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true, Style=System.ServiceModel.OperationFormatStyle.Rpc, Use=System.ServiceModel.OperationFormatUse.Encoded)]
        [return: System.ServiceModel.MessageParameterAttribute(Name="rilascioPermessoReturn")]
        string rilascioPermesso(string utente, string password, string codiceFiscale, string targa, int targaItaliana, int tipoVeicolo, string nome, string cognome, string comune, string numeroContrassegno);
        
        [System.ServiceModel.OperationContractAttribute(Action="https://servizionline.serviziallastrada.it/ws_utenti_servizio_aut/index.php/rilascioPe" +
            "rmesso", ReplyAction="*")]
        [return: System.ServiceModel.MessageParameterAttribute(Name="rilascioPermessoReturn")]
        System.Threading.Tasks.Task<string> rilascioPermessoAsync(string utente, string password, string codiceFiscale, string targa, int targaItaliana, int tipoVeicolo, string nome, string cognome, string comune, string numeroContrassegno);
    }
}
