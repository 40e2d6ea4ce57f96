namespace LibreriaWS.WSInterventi {
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.2.0-preview1.23462.5")]
    [System.ServiceModel.ServiceContractAttribute(Namespace="http://ws.vendor.example/ws", ConfigurationName="LibreriaWS.WSInterventi.WSInterventiSoap")]
    public interface WSInterventiSoap {
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/VerificaLicenza", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        string VerificaLicenza(string LicenzaUso, string Seriale);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/VerificaLicenza", ReplyAction="*")]
        System.Threading.Tasks.Task<string> VerificaLicenzaAsync(string LicenzaUso, string Seriale);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/CaricaClienti", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        Cliente[] CaricaClienti(string LicenzaUso);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/CaricaClienti", ReplyAction="*")]
        System.Threading.Tasks.Task<Cliente[]> CaricaClientiAsync(string LicenzaUso);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/InvioRichiesta", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        int InvioRichiesta(Assistenza item);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/InvioRichiesta", ReplyAction="*")]
        System.Threading.Tasks.Task<int> InvioRichiestaAsync(Assistenza item);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/RichiestaInvio", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        int RichiestaInvio(Assistenza item);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/RichiestaInvio", ReplyAction="*")]
        System.Threading.Tasks.Task<int> RichiestaInvioAsync(Assistenza item);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/InvioRichiestaAPagamento", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        int InvioRichiestaAPagamento(Assistenza item, bool swRichiestaAPagamento);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/InvioRichiestaAPagamento", ReplyAction="*")]
        System.Threading.Tasks.Task<int> InvioRichiestaAPagamentoAsync(Assistenza item, bool swRichiestaAPagamento);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/RichiestaInvioAPagamento", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        int RichiestaInvioAPagamento(Assistenza item, bool swRichiestaAPagamento);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/RichiestaInvioAPagamento", ReplyAction="*")]
        System.Threading.Tasks.Task<int> RichiestaInvioAPagamentoAsync(Assistenza item, bool swRichiestaAPagamento);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/RichiestaInvioAssistenza", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        int RichiestaInvioAssistenza(Assistenza item, bool swRichiestaAPagamento, string allegato);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/RichiestaInvioAssistenza", ReplyAction="*")]
        System.Threading.Tasks.Task<int> RichiestaInvioAssistenzaAsync(Assistenza item, bool swRichiestaAPagamento, string allegato);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/CaricaRichieste", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        CaricaRichiesteResponse CaricaRichieste(CaricaRichiesteRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/CaricaRichieste", ReplyAction="*")]
        System.Threading.Tasks.Task<CaricaRichiesteResponse> CaricaRichiesteAsync(CaricaRichiesteRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/CaricaInterventi", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        Interventi[] CaricaInterventi(int idrichiesta);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/CaricaInterventi", ReplyAction="*")]
        System.Threading.Tasks.Task<Interventi[]> CaricaInterventiAsync(int idrichiesta);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/TogliereUrgenza", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void TogliereUrgenza(int idassistenza);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/TogliereUrgenza", ReplyAction="*")]
        System.Threading.Tasks.Task TogliereUrgenzaAsync(int idassistenza);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/ControlloSollecito", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        bool ControlloSollecito(int idrichiesta);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/ControlloSollecito", ReplyAction="*")]
        System.Threading.Tasks.Task<bool> ControlloSollecitoAsync(int idrichiesta);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/CaricaRichiesteCliente", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        CaricaRichiesteClienteResponse CaricaRichiesteCliente(CaricaRichiesteClienteRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/CaricaRichiesteCliente", ReplyAction="*")]
        System.Threading.Tasks.Task<CaricaRichiesteClienteResponse> CaricaRichiesteClienteAsync(CaricaRichiesteClienteRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/BloccaRichiesta", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        BloccaRichiestaResponse BloccaRichiesta(BloccaRichiestaRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/BloccaRichiesta", ReplyAction="*")]
        System.Threading.Tasks.Task<BloccaRichiestaResponse> BloccaRichiestaAsync(BloccaRichiestaRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/SbloccaRichieste", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void SbloccaRichieste();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/SbloccaRichieste", ReplyAction="*")]
        System.Threading.Tasks.Task SbloccaRichiesteAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/InvioIntervento", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        InvioInterventoResponse InvioIntervento(InvioInterventoRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/InvioIntervento", ReplyAction="*")]
        System.Threading.Tasks.Task<InvioInterventoResponse> InvioInterventoAsync(InvioInterventoRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/CancellaIntervento", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void CancellaIntervento(int idrichiesta, int idintervento);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/CancellaIntervento", ReplyAction="*")]
        System.Threading.Tasks.Task CancellaInterventoAsync(int idrichiesta, int idintervento);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/InvioTecnici", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void InvioTecnici(Tecnici[] listatecnici);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/InvioTecnici", ReplyAction="*")]
        System.Threading.Tasks.Task InvioTecniciAsync(Tecnici[] listatecnici);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/CancellaTecnici", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void CancellaTecnici();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/CancellaTecnici", ReplyAction="*")]
        System.Threading.Tasks.Task CancellaTecniciAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/InvioTecnico", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void InvioTecnico(Tecnici tecnico);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/InvioTecnico", ReplyAction="*")]
        System.Threading.Tasks.Task InvioTecnicoAsync(Tecnici tecnico);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/CaricaTecnico", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        CaricaTecnicoResponse CaricaTecnico(CaricaTecnicoRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/CaricaTecnico", ReplyAction="*")]
        System.Threading.Tasks.Task<CaricaTecnicoResponse> CaricaTecnicoAsync(CaricaTecnicoRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/DirittoAssistenzaEstesa", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        bool DirittoAssistenzaEstesa(string LicenzaUso);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/DirittoAssistenzaEstesa", ReplyAction="*")]
        System.Threading.Tasks.Task<bool> DirittoAssistenzaEstesaAsync(string LicenzaUso);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/Login", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        string Login(string username, string password);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/Login", ReplyAction="*")]
        System.Threading.Tasks.Task<string> LoginAsync(string username, string password);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/LoginJson", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void LoginJson(string username, string password, string callback);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/LoginJson", ReplyAction="*")]
        System.Threading.Tasks.Task LoginJsonAsync(string username, string password, string callback);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/SalvaSegnalazione", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void SalvaSegnalazione(string username, string referente, string segnalazione, string callback);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/SalvaSegnalazione", ReplyAction="*")]
        System.Threading.Tasks.Task SalvaSegnalazioneAsync(string username, string referente, string segnalazione, string callback);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/GetSegnalazioni", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void GetSegnalazioni(string username, string callback);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/GetSegnalazioni", ReplyAction="*")]
        System.Threading.Tasks.Task GetSegnalazioniAsync(string username, string callback);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/GetSegnalazione", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void GetSegnalazione(int id, string callback);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/GetSegnalazione", ReplyAction="*")]
        System.Threading.Tasks.Task GetSegnalazioneAsync(int id, string callback);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/ChiudiSegnalazione", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void ChiudiSegnalazione(int id, string callback);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/ChiudiSegnalazione", ReplyAction="*")]
        System.Threading.Tasks.Task ChiudiSegnalazioneAsync(int id, string callback);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/RegistraRichiestaDemo", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        int RegistraRichiestaDemo(string ragionprinevane, string indirizzoemail, string tiporichiesta, string tipodemo, System.DateTime datascadenza);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/RegistraRichiestaDemo", ReplyAction="*")]
        System.Threading.Tasks.Task<int> RegistraRichiestaDemoAsync(string ragionprinevane, string indirizzoemail, string tiporichiesta, string tipodemo, System.DateTime datascadenza);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/InviaMail", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void InviaMail(int id, string indirizzoemail);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/InviaMail", ReplyAction="*")]
        System.Threading.Tasks.Task InviaMailAsync(int id, string indirizzoemail);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/GetLicenzeDemo", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        LicenzeDemo[] GetLicenzeDemo();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/GetLicenzeDemo", ReplyAction="*")]
        System.Threading.Tasks.Task<LicenzeDemo[]> GetLicenzeDemoAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/UpdateRichiestaDemo", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void UpdateRichiestaDemo(int idrichiesta, string ragionprinevane, string indirizzoemail, string tiporichiesta, string tipodemo, System.DateTime datascadenza);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/UpdateRichiestaDemo", ReplyAction="*")]
        System.Threading.Tasks.Task UpdateRichiestaDemoAsync(int idrichiesta, string ragionprinevane, string indirizzoemail, string tiporichiesta, string tipodemo, System.DateTime datascadenza);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/GetDataScadenzaDemo", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        GetDataScadenzaDemoResponse GetDataScadenzaDemo(GetDataScadenzaDemoRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/GetDataScadenzaDemo", ReplyAction="*")]
        System.Threading.Tasks.Task<GetDataScadenzaDemoResponse> GetDataScadenzaDemoAsync(GetDataScadenzaDemoRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/GetPeriodi", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        TurniAssistenza[] GetPeriodi(System.DateTime datainizio, System.DateTime datafine);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/GetPeriodi", ReplyAction="*")]
        System.Threading.Tasks.Task<TurniAssistenza[]> GetPeriodiAsync(System.DateTime datainizio, System.DateTime datafine);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/AggiornaPeriodi", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        bool AggiornaPeriodi(TurniAssistenza[] lista);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/AggiornaPeriodi", ReplyAction="*")]
        System.Threading.Tasks.Task<bool> AggiornaPeriodiAsync(TurniAssistenza[] lista);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/AggiornaPeriodo", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        bool AggiornaPeriodo(TurniAssistenza turno);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/AggiornaPeriodo", ReplyAction="*")]
        System.Threading.Tasks.Task<bool> AggiornaPeriodoAsync(TurniAssistenza turno);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/CancellaPeriodo", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void CancellaPeriodo(int idturno);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/CancellaPeriodo", ReplyAction="*")]
        System.Threading.Tasks.Task CancellaPeriodoAsync(int idturno);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/GetFestivita", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        Festivita[] GetFestivita();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/GetFestivita", ReplyAction="*")]
        System.Threading.Tasks.Task<Festivita[]> GetFestivitaAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/AggiornaFestivita", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        bool AggiornaFestivita(Festivita festa);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/AggiornaFestivita", ReplyAction="*")]
        System.Threading.Tasks.Task<bool> AggiornaFestivitaAsync(Festivita festa);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/CancellaFestivita", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void CancellaFestivita(int idfesta);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/CancellaFestivita", ReplyAction="*")]
        System.Threading.Tasks.Task CancellaFestivitaAsync(int idfesta);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/CtrAssistenze", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        int CtrAssistenze(System.DateTime dataodierna, int licenzauso);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/CtrAssistenze", ReplyAction="*")]
        System.Threading.Tasks.Task<int> CtrAssistenzeAsync(System.DateTime dataodierna, int licenzauso);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/TecnicoAssistenza", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        int TecnicoAssistenza(System.DateTime dataodierna);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/TecnicoAssistenza", ReplyAction="*")]
        System.Threading.Tasks.Task<int> TecnicoAssistenzaAsync(System.DateTime dataodierna);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/TelefonoLicenza", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        string TelefonoLicenza(int LicenzaUso);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/TelefonoLicenza", ReplyAction="*")]
        System.Threading.Tasks.Task<string> TelefonoLicenzaAsync(int LicenzaUso);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/GetCoreCliente", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        bool GetCoreCliente(int licenzauso);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/GetCoreCliente", ReplyAction="*")]
        System.Threading.Tasks.Task<bool> GetCoreClienteAsync(int licenzauso);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/GetCoreClienti", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        int[] GetCoreClienti();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/GetCoreClienti", ReplyAction="*")]
        System.Threading.Tasks.Task<int[]> GetCoreClientiAsync();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/PutCoreCliente", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void PutCoreCliente(bool swcore, int licenzauso);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/PutCoreCliente", ReplyAction="*")]
        System.Threading.Tasks.Task PutCoreClienteAsync(bool swcore, int licenzauso);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/GetAssistenzaCliente", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        bool GetAssistenzaCliente(int licenzauso);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/GetAssistenzaCliente", ReplyAction="*")]
        System.Threading.Tasks.Task<bool> GetAssistenzaClienteAsync(int licenzauso);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/ClienteBloccato", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void ClienteBloccato(bool swbloccato, int licenzauso);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/ClienteBloccato", ReplyAction="*")]
        System.Threading.Tasks.Task ClienteBloccatoAsync(bool swbloccato, int licenzauso);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/AggiornaDataScadenza", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        AggiornaDataScadenzaResponse AggiornaDataScadenza(AggiornaDataScadenzaRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/AggiornaDataScadenza", ReplyAction="*")]
        System.Threading.Tasks.Task<AggiornaDataScadenzaResponse> AggiornaDataScadenzaAsync(AggiornaDataScadenzaRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/Pasquetta", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        System.DateTime Pasquetta(int anno);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://ws.vendor.example/ws/Pasquetta", ReplyAction="*")]
        System.Threading.Tasks.Task<System.DateTime> PasquettaAsync(int anno);
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("svcutil", "2.2.0-preview1.23462.5")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://ws.vendor.example/ws")]
    public partial class CaricaRichiesteRequest {
        
        [System.Xml.Serialization.XmlElementAttribute("CaricaRichieste", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, Order=0)]
        public CaricaRichiesteBody CaricaRichieste;
        
        public CaricaRichiesteRequest() {
        }
        
        public CaricaRichiesteRequest(CaricaRichiesteBody CaricaRichieste) {
            this.CaricaRichieste = CaricaRichieste;
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("svcutil", "2.2.0-preview1.23462.5")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://ws.vendor.example/ws")]
    public partial class CaricaRichiesteResponse {
        
        [System.Xml.Serialization.XmlElementAttribute("CaricaRichiesteResponse", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, Order=0)]
        public CaricaRichiesteResponseBody CaricaRichiesteResponse1;
        
        public CaricaRichiesteResponse() {
        }
        
        public CaricaRichiesteResponse(CaricaRichiesteResponseBody CaricaRichiesteResponse1) {
            this.CaricaRichiesteResponse1 = CaricaRichiesteResponse1;
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("svcutil", "2.2.0-preview1.23462.5")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://ws.vendor.example/ws")]
    public partial class CaricaRichiesteClienteRequest {
        
        [System.Xml.Serialization.XmlElementAttribute("CaricaRichiesteCliente", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, Order=0)]
        public CaricaRichiesteClienteBody CaricaRichiesteCliente;
        
        public CaricaRichiesteClienteRequest() {
        }
        
        public CaricaRichiesteClienteRequest(CaricaRichiesteClienteBody CaricaRichiesteCliente) {
            this.CaricaRichiesteCliente = CaricaRichiesteCliente;
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("svcutil", "2.2.0-preview1.23462.5")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://ws.vendor.example/ws")]
    public partial class CaricaRichiesteClienteResponse {
        
        [System.Xml.Serialization.XmlElementAttribute("CaricaRichiesteClienteResponse", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, Order=0)]
        public CaricaRichiesteClienteResponseBody CaricaRichiesteClienteResponse1;
        
        public CaricaRichiesteClienteResponse() {
        }
        
        public CaricaRichiesteClienteResponse(CaricaRichiesteClienteResponseBody CaricaRichiesteClienteResponse1) {
            this.CaricaRichiesteClienteResponse1 = CaricaRichiesteClienteResponse1;
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("svcutil", "2.2.0-preview1.23462.5")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://ws.vendor.example/ws")]
    public partial class BloccaRichiestaRequest {
        
        [System.Xml.Serialization.XmlElementAttribute("BloccaRichiesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, Order=0)]
        public BloccaRichiestaBody BloccaRichiesta;
        
        public BloccaRichiestaRequest() {
        }
        
        public BloccaRichiestaRequest(BloccaRichiestaBody BloccaRichiesta) {
            this.BloccaRichiesta = BloccaRichiesta;
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("svcutil", "2.2.0-preview1.23462.5")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://ws.vendor.example/ws")]
    public partial class BloccaRichiestaResponse {
        
        [System.Xml.Serialization.XmlElementAttribute("BloccaRichiestaResponse", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, Order=0)]
        public BloccaRichiestaResponseBody BloccaRichiestaResponse1;
        
        public BloccaRichiestaResponse() {
        }
        
        public BloccaRichiestaResponse(BloccaRichiestaResponseBody BloccaRichiestaResponse1) {
            this.BloccaRichiestaResponse1 = BloccaRichiestaResponse1;
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("svcutil", "2.2.0-preview1.23462.5")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://ws.vendor.example/ws")]
    public partial class InvioInterventoRequest {
        
        [System.Xml.Serialization.XmlElementAttribute("InvioIntervento", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, Order=0)]
        public InvioInterventoBody InvioIntervento;
        
        public InvioInterventoRequest() {
        }
        
        public InvioInterventoRequest(InvioInterventoBody InvioIntervento) {
            this.InvioIntervento = InvioIntervento;
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("svcutil", "2.2.0-preview1.23462.5")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://ws.vendor.example/ws")]
    public partial class InvioInterventoResponse {
        
        [System.Xml.Serialization.XmlElementAttribute("InvioInterventoResponse", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, Order=0)]
        public InvioInterventoResponseBody InvioInterventoResponse1;
        
        public InvioInterventoResponse() {
        }
        
        public InvioInterventoResponse(InvioInterventoResponseBody InvioInterventoResponse1) {
            this.InvioInterventoResponse1 = InvioInterventoResponse1;
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("svcutil", "2.2.0-preview1.23462.5")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://ws.vendor.example/ws")]
    public partial class CaricaRichiesteBody {
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, Order=0)]
        public string LicenzaUso;
        
        public CaricaRichiesteBody() {
        }
        
        public CaricaRichiesteBody(string LicenzaUso) {
            this.LicenzaUso = LicenzaUso;
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("svcutil", "2.2.0-preview1.23462.5")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://ws.vendor.example/ws")]
    public partial class CaricaRichiesteResponseBody {
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, Order=0)]
        public Richiesta[] CaricaRichiesteResult;
        
        public CaricaRichiesteResponseBody() {
        }
        
        public CaricaRichiesteResponseBody(Richiesta[] CaricaRichiesteResult) {
            this.CaricaRichiesteResult = CaricaRichiesteResult;
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("svcutil", "2.2.0-preview1.23462.5")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://ws.vendor.example/ws")]
    public partial class Richiesta : object, System.ComponentModel.INotifyPropertyChanged {
        
        private int idrichiestaField;
        
        private int idclienteField;
        
        private string scadenzaField;
        
        private string urgenzaField;
        
        private int oreField;
        
        private string schedaField;
        
        private int foldernameField;
        
        private string versionewsField;
        
        private string descrizioneField;
        
        private string aggiornatoField;
        
        private string bloccatoField;
        
        private int idtecnicoField;
        
        private string modalitaregistrazioneField;
        
        private string edizioneField;
        
        private string tipoporgramField;
        
        private bool swtermineField;
        
        private int idassistenzaField;
        
        private string logField;
        
        private string numerotelefonoField;
        
        private string assistenzaField;
        
        public int idrichiesta {
            get {
                return this.idrichiestaField;
            }
            set {
                this.idrichiestaField = value;
                this.RaisePropertyChanged("idrichiesta");
            }
        }
        
        public int idcliente {
            get {
                return this.idclienteField;
            }
            set {
                this.idclienteField = value;
                this.RaisePropertyChanged("idcliente");
            }
        }
        
        public string scadenza {
            get {
                return this.scadenzaField;
            }
            set {
                this.scadenzaField = value;
                this.RaisePropertyChanged("scadenza");
            }
        }
        
        public string urgenza {
            get {
                return this.urgenzaField;
            }
            set {
                this.urgenzaField = value;
                this.RaisePropertyChanged("urgenza");
            }
        }
        
        public int ore {
            get {
                return this.oreField;
            }
            set {
                this.oreField = value;
                this.RaisePropertyChanged("ore");
            }
        }
        
        public string scheda {
            get {
                return this.schedaField;
            }
            set {
                this.schedaField = value;
                this.RaisePropertyChanged("scheda");
            }
        }
        
        public int foldername {
            get {
                return this.foldernameField;
            }
            set {
                this.foldernameField = value;
                this.RaisePropertyChanged("foldername");
            }
        }
        
        public string versionews {
            get {
                return this.versionewsField;
            }
            set {
                this.versionewsField = value;
                this.RaisePropertyChanged("versionews");
            }
        }
        
        public string descrizione {
            get {
                return this.descrizioneField;
            }
            set {
                this.descrizioneField = value;
                this.RaisePropertyChanged("descrizione");
            }
        }
        
        public string aggiornato {
            get {
                return this.aggiornatoField;
            }
            set {
                this.aggiornatoField = value;
                this.RaisePropertyChanged("aggiornato");
            }
        }
        
        public string bloccato {
            get {
                return this.bloccatoField;
            }
            set {
                this.bloccatoField = value;
                this.RaisePropertyChanged("bloccato");
            }
        }
        
        public int idtecnico {
            get {
                return this.idtecnicoField;
            }
            set {
                this.idtecnicoField = value;
                this.RaisePropertyChanged("idtecnico");
            }
        }
        
        public string modalitaregistrazione {
            get {
                return this.modalitaregistrazioneField;
            }
            set {
                this.modalitaregistrazioneField = value;
                this.RaisePropertyChanged("modalitaregistrazione");
            }
        }
        
        public string edizione {
            get {
                return this.edizioneField;
            }
            set {
                this.edizioneField = value;
                this.RaisePropertyChanged("edizione");
            }
        }
        
        public string tipoporgram {
            get {
                return this.tipoporgramField;
            }
            set {
                this.tipoporgramField = value;
                this.RaisePropertyChanged("tipoporgram");
            }
        }
        
        public bool swtermine {
            get {
                return this.swtermineField;
            }
            set {
                this.swtermineField = value;
                this.RaisePropertyChanged("swtermine");
            }
        }
        
        public int idassistenza {
            get {
                return this.idassistenzaField;
            }
            set {
                this.idassistenzaField = value;
                this.RaisePropertyChanged("idassistenza");
            }
        }
        
        public string log {
            get {
                return this.logField;
            }
            set {
                this.logField = value;
                this.RaisePropertyChanged("log");
            }
        }
        
        public string numerotelefono {
            get {
                return this.numerotelefonoField;
            }
            set {
                this.numerotelefonoField = value;
                this.RaisePropertyChanged("numerotelefono");
            }
        }
        
        public string assistenza {
            get {
                return this.assistenzaField;
            }
            set {
                this.assistenzaField = value;
                this.RaisePropertyChanged("assistenza");
            }
        }
    }
    
    public partial class Richiesta : object, System.ComponentModel.INotifyPropertyChanged {
        
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = this.PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
    }
}
