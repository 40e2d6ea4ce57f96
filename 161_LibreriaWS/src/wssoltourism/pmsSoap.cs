namespace LibreriaWS.wssoltourism {
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.0.2")]
    [System.ServiceModel.ServiceContractAttribute(Namespace="http://tempuri.org/", ConfigurationName="LibreriaWS.wssoltourism.pmsSoap")]
    public interface pmsSoap {        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/Tipologia", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        LibreriaWS.wssoltourism.xsdService Tipologia(int IDFornitoreOspite, string Token);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/Tipologia", ReplyAction="*")]
        System.Threading.Tasks.Task<LibreriaWS.wssoltourism.xsdService> TipologiaAsync(int IDFornitoreOspite, string Token);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/ElencoPrenotazioni", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        LibreriaWS.wssoltourism.xsdService ElencoPrenotazioni(int IDFornitoreOspite, string DataInizio, string DataFine, string Token);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/ElencoPrenotazioni", ReplyAction="*")]
        System.Threading.Tasks.Task<LibreriaWS.wssoltourism.xsdService> ElencoPrenotazioniAsync(int IDFornitoreOspite, string DataInizio, string DataFine, string Token);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/ElencoPrenotazioniSingola", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        LibreriaWS.wssoltourism.xsdService ElencoPrenotazioniSingola(int IDFornitoreOspite, decimal IDPrenotazione, string Token);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/ElencoPrenotazioniSingola", ReplyAction="*")]
        System.Threading.Tasks.Task<LibreriaWS.wssoltourism.xsdService> ElencoPrenotazioniSingolaAsync(int IDFornitoreOspite, decimal IDPrenotazione, string Token);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/DettaglioPrenotazione", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        LibreriaWS.wssoltourism.xsdService DettaglioPrenotazione(int IDPrenotazione, string Token);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/DettaglioPrenotazione", ReplyAction="*")]
        System.Threading.Tasks.Task<LibreriaWS.wssoltourism.xsdService> DettaglioPrenotazioneAsync(int IDPrenotazione, string Token);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/InfoPrenotazione", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        LibreriaWS.wssoltourism.xsdService InfoPrenotazione(int IDPrenotazione, string Token);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/InfoPrenotazione", ReplyAction="*")]
        System.Threading.Tasks.Task<LibreriaWS.wssoltourism.xsdService> InfoPrenotazioneAsync(int IDPrenotazione, string Token);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/SetPrenotazioneImportata", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        string SetPrenotazioneImportata(int IDPrenotazione, string Token);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/SetPrenotazioneImportata", ReplyAction="*")]
        System.Threading.Tasks.Task<string> SetPrenotazioneImportataAsync(int IDPrenotazione, string Token);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/SetPrezzi", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        string SetPrezzi(int IDFornitoreOspite, string Token, int IDTipologia, decimal Prezzo, System.DateTime DataInizio, System.DateTime DataFine);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/SetPrezzi", ReplyAction="*")]
        System.Threading.Tasks.Task<string> SetPrezziAsync(int IDFornitoreOspite, string Token, int IDTipologia, decimal Prezzo, System.DateTime DataInizio, System.DateTime DataFine);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/SetDisponibilità", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        string SetDisponibilità(int IDFornitoreOspite, string Token, int IDTipologia, int NumeroCamere, System.DateTime DataInizio, System.DateTime DataFine);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/SetDisponibilità", ReplyAction="*")]
        System.Threading.Tasks.Task<string> SetDisponibilitàAsync(int IDFornitoreOspite, string Token, int IDTipologia, int NumeroCamere, System.DateTime DataInizio, System.DateTime DataFine);
    }
}
