namespace LibreriaWS.WSInterventi {
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "2.2.0-preview1.23462.5")]
    public class WSInterventiSoapClient : System.ServiceModel.ClientBase<LibreriaWS.WSInterventi.WSInterventiSoap>, LibreriaWS.WSInterventi.WSInterventiSoap {
        
        public WSInterventiSoapClient(EndpointConfiguration endpointConfiguration) : 
                base(WSInterventiSoapClient.GetBindingForEndpoint(endpointConfiguration), WSInterventiSoapClient.GetEndpointAddress(endpointConfiguration)) {
            this.Endpoint.Name = endpointConfiguration.ToString();
        }
        
        public WSInterventiSoapClient(EndpointConfiguration endpointConfiguration, string remoteAddress) : 
                base(WSInterventiSoapClient.GetBindingForEndpoint(endpointConfiguration), new System.ServiceModel.EndpointAddress(remoteAddress)) {
            this.Endpoint.Name = endpointConfiguration.ToString();
        }
        
        public WSInterventiSoapClient(EndpointConfiguration endpointConfiguration, System.ServiceModel.EndpointAddress remoteAddress) : 
                base(WSInterventiSoapClient.GetBindingForEndpoint(endpointConfiguration), remoteAddress) {
            this.Endpoint.Name = endpointConfiguration.ToString();
        }
        
        public WSInterventiSoapClient(System.ServiceModel.Channels.Binding binding, System.ServiceModel.EndpointAddress remoteAddress) : 
                base(binding, remoteAddress) {
        }
        
        public string VerificaLicenza(string LicenzaUso, string Seriale) {
            return base.Channel.VerificaLicenza(LicenzaUso, Seriale);
        }
        
        public System.Threading.Tasks.Task<string> VerificaLicenzaAsync(string LicenzaUso, string Seriale) {
            return base.Channel.VerificaLicenzaAsync(LicenzaUso, Seriale);
        }
        
        public LibreriaWS.WSInterventi.Cliente[] CaricaClienti(string LicenzaUso) {
            return base.Channel.CaricaClienti(LicenzaUso);
        }
        
        public System.Threading.Tasks.Task<LibreriaWS.WSInterventi.Cliente[]> CaricaClientiAsync(string LicenzaUso) {
            return base.Channel.CaricaClientiAsync(LicenzaUso);
        }
        
        public int InvioRichiesta(LibreriaWS.WSInterventi.Assistenza item) {
            return base.Channel.InvioRichiesta(item);
        }
        
        public System.Threading.Tasks.Task<int> InvioRichiestaAsync(LibreriaWS.WSInterventi.Assistenza item) {
            return base.Channel.InvioRichiestaAsync(item);
        }
        
        public int RichiestaInvio(LibreriaWS.WSInterventi.Assistenza item) {
            return base.Channel.RichiestaInvio(item);
        }
        
        public System.Threading.Tasks.Task<int> RichiestaInvioAsync(LibreriaWS.WSInterventi.Assistenza item) {
            return base.Channel.RichiestaInvioAsync(item);
        }
        
        public int InvioRichiestaAPagamento(LibreriaWS.WSInterventi.Assistenza item, bool swRichiestaAPagamento) {
            return base.Channel.InvioRichiestaAPagamento(item, swRichiestaAPagamento);
        }
        
        public System.Threading.Tasks.Task<int> InvioRichiestaAPagamentoAsync(LibreriaWS.WSInterventi.Assistenza item, bool swRichiestaAPagamento) {
            return base.Channel.InvioRichiestaAPagamentoAsync(item, swRichiestaAPagamento);
        }
        
        public int RichiestaInvioAPagamento(LibreriaWS.WSInterventi.Assistenza item, bool swRichiestaAPagamento) {
            return base.Channel.RichiestaInvioAPagamento(item, swRichiestaAPagamento);
        }
        
        public System.Threading.Tasks.Task<int> RichiestaInvioAPagamentoAsync(LibreriaWS.WSInterventi.Assistenza item, bool swRichiestaAPagamento) {
            return base.Channel.RichiestaInvioAPagamentoAsync(item, swRichiestaAPagamento);
        }
        
        public int RichiestaInvioAssistenza(LibreriaWS.WSInterventi.Assistenza item, bool swRichiestaAPagamento, string allegato) {
            return base.Channel.RichiestaInvioAssistenza(item, swRichiestaAPagamento, allegato);
        }
        
        public System.Threading.Tasks.Task<int> RichiestaInvioAssistenzaAsync(LibreriaWS.WSInterventi.Assistenza item, bool swRichiestaAPagamento, string allegato) {
            return base.Channel.RichiestaInvioAssistenzaAsync(item, swRichiestaAPagamento, allegato);
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        LibreriaWS.WSInterventi.CaricaRichiesteResponse LibreriaWS.WSInterventi.WSInterventiSoap.CaricaRichieste(LibreriaWS.WSInterventi.CaricaRichiesteRequest request) {
            return base.Channel.CaricaRichieste(request);
        }
        
        public LibreriaWS.WSInterventi.Assistenza[] CaricaRichieste(string LicenzaUso, System.Nullable<System.DateTime> DataInizio, System.Nullable<System.DateTime> DataFine, string StatoFiltro) {
            LibreriaWS.WSInterventi.CaricaRichiesteRequest inValue = new LibreriaWS.WSInterventi.CaricaRichiesteRequest();
            inValue.LicenzaUso = LicenzaUso;
            inValue.DataInizio = DataInizio;
            inValue.DataFine = DataFine;
            inValue.StatoFiltro = StatoFiltro;
            LibreriaWS.WSInterventi.CaricaRichiesteResponse retVal = ((LibreriaWS.WSInterventi.WSInterventiSoap)(this)).CaricaRichieste(inValue);
            return retVal.CaricaRichiesteResult;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<LibreriaWS.WSInterventi.CaricaRichiesteResponse> LibreriaWS.WSInterventi.WSInterventiSoap.CaricaRichiesteAsync(LibreriaWS.WSInterventi.CaricaRichiesteRequest request) {
            return base.Channel.CaricaRichiesteAsync(request);
        }
        
        public System.Threading.Tasks.Task<LibreriaWS.WSInterventi.CaricaRichiesteResponse> CaricaRichiesteAsync(string LicenzaUso, System.Nullable<System.DateTime> DataInizio, System.Nullable<System.DateTime> DataFine, string StatoFiltro) {
            LibreriaWS.WSInterventi.CaricaRichiesteRequest inValue = new LibreriaWS.WSInterventi.CaricaRichiesteRequest();
            inValue.LicenzaUso = LicenzaUso;
            inValue.DataInizio = DataInizio;
            inValue.DataFine = DataFine;
            inValue.StatoFiltro = StatoFiltro;
            return ((LibreriaWS.WSInterventi.WSInterventiSoap)(this)).CaricaRichiesteAsync(inValue);
        }

        public LibreriaWS.WSInterventi.Interventi[] CaricaInterventi(int idrichiesta) {
            return base.Channel.CaricaInterventi(idrichiesta);
        }
        
        public System.Threading.Tasks.Task<LibreriaWS.WSInterventi.Interventi[]> CaricaInterventiAsync(int idrichiesta) {
            return base.Channel.CaricaInterventiAsync(idrichiesta);
        }
        
        public void TogliereUrgenza(int idassistenza) {
            base.Channel.TogliereUrgenza(idassistenza);
        }
        
        public System.Threading.Tasks.Task TogliereUrgenzaAsync(int idassistenza) {
            return base.Channel.TogliereUrgenzaAsync(idassistenza);
        }
        
        public bool ControlloSollecito(int idrichiesta) {
            return base.Channel.ControlloSollecito(idrichiesta);
        }
        
        public System.Threading.Tasks.Task<bool> ControlloSollecitoAsync(int idrichiesta) {
            return base.Channel.ControlloSollecitoAsync(idrichiesta);
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        LibreriaWS.WSInterventi.CaricaRichiesteClienteResponse LibreriaWS.WSInterventi.WSInterventiSoap.CaricaRichiesteCliente(LibreriaWS.WSInterventi.CaricaRichiesteClienteRequest request) {
            return base.Channel.CaricaRichiesteCliente(request);
        }
        
        public LibreriaWS.WSInterventi.Assistenza[] CaricaRichiesteCliente(string LicenzaUso, System.Nullable<System.DateTime> DataInizio, System.Nullable<System.DateTime> DataFine, string StatoFiltro, int TipoFiltro, LibreriaWS.WSInterventi.Cliente ClienteFiltro) {
            LibreriaWS.WSInterventi.CaricaRichiesteClienteRequest inValue = new LibreriaWS.WSInterventi.CaricaRichiesteClienteRequest();
            inValue.LicenzaUso = LicenzaUso;
            inValue.DataInizio = DataInizio;
            inValue.DataFine = DataFine;
            inValue.StatoFiltro = StatoFiltro;
            inValue.TipoFiltro = TipoFiltro;
            inValue.ClienteFiltro = ClienteFiltro;
            LibreriaWS.WSInterventi.CaricaRichiesteClienteResponse retVal = ((LibreriaWS.WSInterventi.WSInterventiSoap)(this)).CaricaRichiesteCliente(inValue);
            return retVal.CaricaRichiesteClienteResult;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<LibreriaWS.WSInterventi.CaricaRichiesteClienteResponse> LibreriaWS.WSInterventi.WSInterventiSoap.CaricaRichiesteClienteAsync(LibreriaWS.WSInterventi.CaricaRichiesteClienteRequest request) {
            return base.Channel.CaricaRichiesteClienteAsync(request);
        }
        
        public System.Threading.Tasks.Task<LibreriaWS.WSInterventi.CaricaRichiesteClienteResponse> CaricaRichiesteClienteAsync(string LicenzaUso, System.Nullable<System.DateTime> DataInizio, System.Nullable<System.DateTime> DataFine, string StatoFiltro, int TipoFiltro, LibreriaWS.WSInterventi.Cliente ClienteFiltro) {
            LibreriaWS.WSInterventi.CaricaRichiesteClienteRequest inValue = new LibreriaWS.WSInterventi.CaricaRichiesteClienteRequest();
            inValue.LicenzaUso = LicenzaUso;
            inValue.DataInizio = DataInizio;
            inValue.DataFine = DataFine;
            inValue.StatoFiltro = StatoFiltro;
            inValue.TipoFiltro = TipoFiltro;
            inValue.ClienteFiltro = ClienteFiltro;
            return ((LibreriaWS.WSInterventi.WSInterventiSoap)(this)).CaricaRichiesteClienteAsync(inValue);
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        LibreriaWS.WSInterventi.BloccaRichiestaResponse LibreriaWS.WSInterventi.WSInterventiSoap.BloccaRichiesta(LibreriaWS.WSInterventi.BloccaRichiestaRequest request) {
            return base.Channel.BloccaRichiesta(request);
        }
        
        public void BloccaRichiesta(int idrichiesta, string siglaoperatore, System.Nullable<System.DateTime> dataora, string nometerminale) {
            LibreriaWS.WSInterventi.BloccaRichiestaRequest inValue = new LibreriaWS.WSInterventi.BloccaRichiestaRequest();
            inValue.idrichiesta = idrichiesta;
            inValue.siglaoperatore = siglaoperatore;
            inValue.dataora = dataora;
            inValue.nometerminale = nometerminale;
            LibreriaWS.WSInterventi.BloccaRichiestaResponse retVal = ((LibreriaWS.WSInterventi.WSInterventiSoap)(this)).BloccaRichiesta(inValue);
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<LibreriaWS.WSInterventi.BloccaRichiestaResponse> LibreriaWS.WSInterventi.WSInterventiSoap.BloccaRichiestaAsync(LibreriaWS.WSInterventi.BloccaRichiestaRequest request) {
            return base.Channel.BloccaRichiestaAsync(request);
        }
        
        public System.Threading.Tasks.Task<LibreriaWS.WSInterventi.BloccaRichiestaResponse> BloccaRichiestaAsync(int idrichiesta, string siglaoperatore, System.Nullable<System.DateTime> dataora, string nometerminale) {
            LibreriaWS.WSInterventi.BloccaRichiestaRequest inValue = new LibreriaWS.WSInterventi.BloccaRichiestaRequest();
            inValue.idrichiesta = idrichiesta;
            inValue.siglaoperatore = siglaoperatore;
            inValue.dataora = dataora;
            inValue.nometerminale = nometerminale;
            return ((LibreriaWS.WSInterventi.WSInterventiSoap)(this)).BloccaRichiestaAsync(inValue);
        }
        
        public void SbloccaRichieste() {
            base.Channel.SbloccaRichieste();
        }
        
        public System.Threading.Tasks.Task SbloccaRichiesteAsync() {
            return base.Channel.SbloccaRichiesteAsync();
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        LibreriaWS.WSInterventi.InvioInterventoResponse LibreriaWS.WSInterventi.WSInterventiSoap.InvioIntervento(LibreriaWS.WSInterventi.InvioInterventoRequest request) {
            return base.Channel.InvioIntervento(request);
        }
        
        public int InvioIntervento(LibreriaWS.WSInterventi.Interventi item, string stato, System.Nullable<bool> swletturachiusura) {
            LibreriaWS.WSInterventi.InvioInterventoRequest inValue = new LibreriaWS.WSInterventi.InvioInterventoRequest();
            inValue.item = item;
            inValue.stato = stato;
            inValue.swletturachiusura = swletturachiusura;
            LibreriaWS.WSInterventi.InvioInterventoResponse retVal = ((LibreriaWS.WSInterventi.WSInterventiSoap)(this)).InvioIntervento(inValue);
            return retVal.InvioInterventoResult;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<LibreriaWS.WSInterventi.InvioInterventoResponse> LibreriaWS.WSInterventi.WSInterventiSoap.InvioInterventoAsync(LibreriaWS.WSInterventi.InvioInterventoRequest request) {
            return base.Channel.InvioInterventoAsync(request);
        }
        
        public System.Threading.Tasks.Task<LibreriaWS.WSInterventi.InvioInterventoResponse> InvioInterventoAsync(LibreriaWS.WSInterventi.Interventi item, string stato, System.Nullable<bool> swletturachiusura) {
            LibreriaWS.WSInterventi.InvioInterventoRequest inValue = new LibreriaWS.WSInterventi.InvioInterventoRequest();
            inValue.item = item;
            inValue.stato = stato;
            inValue.swletturachiusura = swletturachiusura;
            return ((LibreriaWS.WSInterventi.WSInterventiSoap)(this)).InvioInterventoAsync(inValue);
        }
        
        public void CancellaIntervento(int idrichiesta, int idintervento) {
            base.Channel.CancellaIntervento(idrichiesta, idintervento);
        }
        
        public System.Threading.Tasks.Task CancellaInterventoAsync(int idrichiesta, int idintervento) {
            return base.Channel.CancellaInterventoAsync(idrichiesta, idintervento);
        }
        
        public void InvioTecnici(LibreriaWS.WSInterventi.Tecnici[] listatecnici) {
            base.Channel.InvioTecnici(listatecnici);
        }
        
        public System.Threading.Tasks.Task InvioTecniciAsync(LibreriaWS.WSInterventi.Tecnici[] listatecnici) {
            return base.Channel.InvioTecniciAsync(listatecnici);
        }
        
        public void CancellaTecnici() {
            base.Channel.CancellaTecnici();
        }
        
        public System.Threading.Tasks.Task CancellaTecniciAsync() {
            return base.Channel.CancellaTecniciAsync();
        }
        
        public void InvioTecnico(LibreriaWS.WSInterventi.Tecnici tecnico) {
            base.Channel.InvioTecnico(tecnico);
        }
        
        public System.Threading.Tasks.Task InvioTecnicoAsync(LibreriaWS.WSInterventi.Tecnici tecnico) {
            return base.Channel.InvioTecnicoAsync(tecnico);
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        LibreriaWS.WSInterventi.CaricaTecnicoResponse LibreriaWS.WSInterventi.WSInterventiSoap.CaricaTecnico(LibreriaWS.WSInterventi.CaricaTecnicoRequest request) {
            return base.Channel.CaricaTecnico(request);
        }
        
        public string CaricaTecnico(string licenzauso, System.Nullable<int> idtecnico) {
            LibreriaWS.WSInterventi.CaricaTecnicoRequest inValue = new LibreriaWS.WSInterventi.CaricaTecnicoRequest();
            inValue.licenzauso = licenzauso;
            inValue.idtecnico = idtecnico;
            LibreriaWS.WSInterventi.CaricaTecnicoResponse retVal = ((LibreriaWS.WSInterventi.WSInterventiSoap)(this)).CaricaTecnico(inValue);
            return retVal.CaricaTecnicoResult;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<LibreriaWS.WSInterventi.CaricaTecnicoResponse> LibreriaWS.WSInterventi.WSInterventiSoap.CaricaTecnicoAsync(LibreriaWS.WSInterventi.CaricaTecnicoRequest request) {
            return base.Channel.CaricaTecnicoAsync(request);
        }
        
        public System.Threading.Tasks.Task<LibreriaWS.WSInterventi.CaricaTecnicoResponse> CaricaTecnicoAsync(string licenzauso, System.Nullable<int> idtecnico) {
            LibreriaWS.WSInterventi.CaricaTecnicoRequest inValue = new LibreriaWS.WSInterventi.CaricaTecnicoRequest();
            inValue.licenzauso = licenzauso;
            inValue.idtecnico = idtecnico;
            return ((LibreriaWS.WSInterventi.WSInterventiSoap)(this)).CaricaTecnicoAsync(inValue);
        }
        
        public bool DirittoAssistenzaEstesa(string LicenzaUso) {
            return base.Channel.DirittoAssistenzaEstesa(LicenzaUso);
        }
        
        public System.Threading.Tasks.Task<bool> DirittoAssistenzaEstesaAsync(string LicenzaUso) {
            return base.Channel.DirittoAssistenzaEstesaAsync(LicenzaUso);
        }
        
        public string Login(string username, string password) {
            return base.Channel.Login(username, password);
        }
        
        public System.Threading.Tasks.Task<string> LoginAsync(string username, string password) {
            return base.Channel.LoginAsync(username, password);
        }
        
        public void LoginJson(string username, string password, string callback) {
            base.Channel.LoginJson(username, password, callback);
        }
        
        public System.Threading.Tasks.Task LoginJsonAsync(string username, string password, string callback) {
            return base.Channel.LoginJsonAsync(username, password, callback);
        }
        
        public void SalvaSegnalazione(string username, string referente, string segnalazione, string callback) {
            base.Channel.SalvaSegnalazione(username, referente, segnalazione, callback);
        }
        
        public System.Threading.Tasks.Task SalvaSegnalazioneAsync(string username, string referente, string segnalazione, string callback) {
            return base.Channel.SalvaSegnalazioneAsync(username, referente, segnalazione, callback);
        }
        
        public void GetSegnalazioni(string username, string callback) {
            base.Channel.GetSegnalazioni(username, callback);
        }
        
        public System.Threading.Tasks.Task GetSegnalazioniAsync(string username, string callback) {
            return base.Channel.GetSegnalazioniAsync(username, callback);
        }
        
        public void GetSegnalazione(int id, string callback) {
            base.Channel.GetSegnalazione(id, callback);
        }
        
        public System.Threading.Tasks.Task GetSegnalazioneAsync(int id, string callback) {
            return base.Channel.GetSegnalazioneAsync(id, callback);
        }
        
        public void ChiudiSegnalazione(int id, string callback) {
            base.Channel.ChiudiSegnalazione(id, callback);
        }
        
        public System.Threading.Tasks.Task ChiudiSegnalazioneAsync(int id, string callback) {
            return base.Channel.ChiudiSegnalazioneAsync(id, callback);
        }
        
        public int RegistraRichiestaDemo(string ragionprinevane, string indirizzoemail, string tiporichiesta, string tipodemo, System.DateTime datascadenza) {
            return base.Channel.RegistraRichiestaDemo(ragionprinevane, indirizzoemail, tiporichiesta, tipodemo, datascadenza);
        }
        
        public System.Threading.Tasks.Task<int> RegistraRichiestaDemoAsync(string ragionprinevane, string indirizzoemail, string tiporichiesta, string tipodemo, System.DateTime datascadenza) {
            return base.Channel.RegistraRichiestaDemoAsync(ragionprinevane, indirizzoemail, tiporichiesta, tipodemo, datascadenza);
        }
        
        public void InviaMail(int id, string indirizzoemail) {
            base.Channel.InviaMail(id, indirizzoemail);
        }
        
        public System.Threading.Tasks.Task InviaMailAsync(int id, string indirizzoemail) {
            return base.Channel.InviaMailAsync(id, indirizzoemail);
        }
        
        public LibreriaWS.WSInterventi.LicenzeDemo[] GetLicenzeDemo() {
            return base.Channel.GetLicenzeDemo();
        }
        
        public System.Threading.Tasks.Task<LibreriaWS.WSInterventi.LicenzeDemo[]> GetLicenzeDemoAsync() {
            return base.Channel.GetLicenzeDemoAsync();
        }
        
        public void UpdateRichiestaDemo(int idrichiesta, string ragionprinevane, string indirizzoemail, string tiporichiesta, string tipodemo, System.DateTime datascadenza) {
            base.Channel.UpdateRichiestaDemo(idrichiesta, ragionprinevane, indirizzoemail, tiporichiesta, tipodemo, datascadenza);
        }
        
        public System.Threading.Tasks.Task UpdateRichiestaDemoAsync(int idrichiesta, string ragionprinevane, string indirizzoemail, string tiporichiesta, string tipodemo, System.DateTime datascadenza) {
            return base.Channel.UpdateRichiestaDemoAsync(idrichiesta, ragionprinevane, indirizzoemail, tiporichiesta, tipodemo, datascadenza);
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        LibreriaWS.WSInterventi.GetDataScadenzaDemoResponse LibreriaWS.WSInterventi.WSInterventiSoap.GetDataScadenzaDemo(LibreriaWS.WSInterventi.GetDataScadenzaDemoRequest request) {
            return base.Channel.GetDataScadenzaDemo(request);
        }
        
        public System.Nullable<System.DateTime> GetDataScadenzaDemo(int id, out string tipodemo, out string ragionprinevane) {
            LibreriaWS.WSInterventi.GetDataScadenzaDemoRequest inValue = new LibreriaWS.WSInterventi.GetDataScadenzaDemoRequest();
            inValue.id = id;
            LibreriaWS.WSInterventi.GetDataScadenzaDemoResponse retVal = ((LibreriaWS.WSInterventi.WSInterventiSoap)(this)).GetDataScadenzaDemo(inValue);
            tipodemo = retVal.tipodemo;
            ragionprinevane = retVal.ragionprinevane;
            return retVal.GetDataScadenzaDemoResult;
        }
        
        public System.Threading.Tasks.Task<LibreriaWS.WSInterventi.GetDataScadenzaDemoResponse> GetDataScadenzaDemoAsync(LibreriaWS.WSInterventi.GetDataScadenzaDemoRequest request) {
            return base.Channel.GetDataScadenzaDemoAsync(request);
        }
        
        public LibreriaWS.WSInterventi.TurniAssistenza[] GetPeriodi(System.DateTime datainizio, System.DateTime datafine) {
            return base.Channel.GetPeriodi(datainizio, datafine);
        }
        
        public System.Threading.Tasks.Task<LibreriaWS.WSInterventi.TurniAssistenza[]> GetPeriodiAsync(System.DateTime datainizio, System.DateTime datafine) {
            return base.Channel.GetPeriodiAsync(datainizio, datafine);
        }
        
        public bool AggiornaPeriodi(LibreriaWS.WSInterventi.TurniAssistenza[] lista) {
            return base.Channel.AggiornaPeriodi(lista);
        }
        
        public System.Threading.Tasks.Task<bool> AggiornaPeriodiAsync(LibreriaWS.WSInterventi.TurniAssistenza[] lista) {
            return base.Channel.AggiornaPeriodiAsync(lista);
        }
        
        public bool AggiornaPeriodo(LibreriaWS.WSInterventi.TurniAssistenza turno) {
            return base.Channel.AggiornaPeriodo(turno);
        }
        
        public System.Threading.Tasks.Task<bool> AggiornaPeriodoAsync(LibreriaWS.WSInterventi.TurniAssistenza turno) {
            return base.Channel.AggiornaPeriodoAsync(turno);
        }
        
        public void CancellaPeriodo(int idturno) {
            base.Channel.CancellaPeriodo(idturno);
        }
        
        public System.Threading.Tasks.Task CancellaPeriodoAsync(int idturno) {
            return base.Channel.CancellaPeriodoAsync(idturno);
        }
        
        public LibreriaWS.WSInterventi.Festivita[] GetFestivita() {
            return base.Channel.GetFestivita();
        }
        
        public System.Threading.Tasks.Task<LibreriaWS.WSInterventi.Festivita[]> GetFestivitaAsync() {
            return base.Channel.GetFestivitaAsync();
        }
        
        public bool AggiornaFestivita(LibreriaWS.WSInterventi.Festivita festa) {
            return base.Channel.AggiornaFestivita(festa);
        }
        
        public System.Threading.Tasks.Task<bool> AggiornaFestivitaAsync(LibreriaWS.WSInterventi.Festivita festa) {
            return base.Channel.AggiornaFestivitaAsync(festa);
        }
        
        public void CancellaFestivita(int idfesta) {
            base.Channel.CancellaFestivita(idfesta);
        }
        
        public System.Threading.Tasks.Task CancellaFestivitaAsync(int idfesta) {
            return base.Channel.CancellaFestivitaAsync(idfesta);
        }
        
        public int CtrAssistenze(System.DateTime dataodierna, int licenzauso) {
            return base.Channel.CtrAssistenze(dataodierna, licenzauso);
        }
        
        public System.Threading.Tasks.Task<int> CtrAssistenzeAsync(System.DateTime dataodierna, int licenzauso) {
            return base.Channel.CtrAssistenzeAsync(dataodierna, licenzauso);
        }
        
        public int TecnicoAssistenza(System.DateTime dataodierna) {
            return base.Channel.TecnicoAssistenza(dataodierna);
        }
        
        public System.Threading.Tasks.Task<int> TecnicoAssistenzaAsync(System.DateTime dataodierna) {
            return base.Channel.TecnicoAssistenzaAsync(dataodierna);
        }
        
        public string TelefonoLicenza(int LicenzaUso) {
            return base.Channel.TelefonoLicenza(LicenzaUso);
        }
        
        public System.Threading.Tasks.Task<string> TelefonoLicenzaAsync(int LicenzaUso) {
            return base.Channel.TelefonoLicenzaAsync(LicenzaUso);
        }
        
        public bool GetCoreCliente(int licenzauso) {
            return base.Channel.GetCoreCliente(licenzauso);
        }
        
        public System.Threading.Tasks.Task<bool> GetCoreClienteAsync(int licenzauso) {
            return base.Channel.GetCoreClienteAsync(licenzauso);
        }
        
        public int[] GetCoreClienti() {
            return base.Channel.GetCoreClienti();
        }
        
        public System.Threading.Tasks.Task<int[]> GetCoreClientiAsync() {
            return base.Channel.GetCoreClientiAsync();
        }
        
        public void PutCoreCliente(bool swcore, int licenzauso) {
            base.Channel.PutCoreCliente(swcore, licenzauso);
        }
        
        public System.Threading.Tasks.Task PutCoreClienteAsync(bool swcore, int licenzauso) {
            return base.Channel.PutCoreClienteAsync(swcore, licenzauso);
        }
        
        public bool GetAssistenzaCliente(int licenzauso) {
            return base.Channel.GetAssistenzaCliente(licenzauso);
        }
        
        public System.Threading.Tasks.Task<bool> GetAssistenzaClienteAsync(int licenzauso) {
            return base.Channel.GetAssistenzaClienteAsync(licenzauso);
        }
        
        public void ClienteBloccato(bool swbloccato, int licenzauso) {
            base.Channel.ClienteBloccato(swbloccato, licenzauso);
        }
        
        public System.Threading.Tasks.Task ClienteBloccatoAsync(bool swbloccato, int licenzauso) {
            return base.Channel.ClienteBloccatoAsync(swbloccato, licenzauso);
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        LibreriaWS.WSInterventi.AggiornaDataScadenzaResponse LibreriaWS.WSInterventi.WSInterventiSoap.AggiornaDataScadenza(LibreriaWS.WSInterventi.AggiornaDataScadenzaRequest request) {
            return base.Channel.AggiornaDataScadenza(request);
        }
        
        public void AggiornaDataScadenza(System.Nullable<short> licenzauso, System.Nullable<System.DateTime> datascadenza) {
            LibreriaWS.WSInterventi.AggiornaDataScadenzaRequest inValue = new LibreriaWS.WSInterventi.AggiornaDataScadenzaRequest();
            inValue.licenzauso = licenzauso;
            inValue.datascadenza = datascadenza;
            LibreriaWS.WSInterventi.AggiornaDataScadenzaResponse retVal = ((LibreriaWS.WSInterventi.WSInterventiSoap)(this)).AggiornaDataScadenza(inValue);
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<LibreriaWS.WSInterventi.AggiornaDataScadenzaResponse> LibreriaWS.WSInterventi.WSInterventiSoap.AggiornaDataScadenzaAsync(LibreriaWS.WSInterventi.AggiornaDataScadenzaRequest request) {
            return base.Channel.AggiornaDataScadenzaAsync(request);
        }
        
        public System.Threading.Tasks.Task<LibreriaWS.WSInterventi.AggiornaDataScadenzaResponse> AggiornaDataScadenzaAsync(System.Nullable<short> licenzauso, System.Nullable<System.DateTime> datascadenza) {
            LibreriaWS.WSInterventi.AggiornaDataScadenzaRequest inValue = new LibreriaWS.WSInterventi.AggiornaDataScadenzaRequest();
            inValue.licenzauso = licenzauso;
            inValue.datascadenza = datascadenza;
            return ((LibreriaWS.WSInterventi.WSInterventiSoap)(this)).AggiornaDataScadenzaAsync(inValue);
        }
        
        public System.DateTime Pasquetta(int anno) {
            return base.Channel.Pasquetta(anno);
        }
        
        public System.Threading.Tasks.Task<System.DateTime> PasquettaAsync(int anno) {
            return base.Channel.PasquettaAsync(anno);
        }

        public virtual System.Threading.Tasks.Task OpenAsync() {
            return System.Threading.Tasks.Task.Factory.FromAsync(((System.ServiceModel.ICommunicationObject)(this)).BeginOpen(null, null), new System.Action<System.IAsyncResult>(((System.ServiceModel.ICommunicationObject)(this)).EndOpen));
        }
        
        private static System.ServiceModel.Channels.Binding GetBindingForEndpoint(EndpointConfiguration endpointConfiguration) {
            if ((endpointConfiguration == EndpointConfiguration.WSInterventiSoap)) {
                System.ServiceModel.BasicHttpBinding result = new System.ServiceModel.BasicHttpBinding();
                result.MaxBufferSize = int.MaxValue;
                result.ReaderQuotas = System.Xml.XmlDictionaryReaderQuotas.Max;
                result.MaxReceivedMessageSize = 2147483647;
                result.AllowCookies = true;
                return result;
            }
            if ((endpointConfiguration == EndpointConfiguration.WSInterventiSoap12)) {
                System.ServiceModel.Channels.CustomBinding result = new System.ServiceModel.Channels.CustomBinding();
                System.ServiceModel.Channels.TextMessageEncodingBindingElement textBindingElement = new System.ServiceModel.Channels.TextMessageEncodingBindingElement();
                textBindingElement.MessageVersion = System.ServiceModel.Channels.MessageVersion.CreateVersion(System.ServiceModel.EnvelopeVersion.Soap12, System.ServiceModel.Channels.AddressingVersion.None);
                result.Elements.Add(textBindingElement);
                System.ServiceModel.Channels.HttpTransportBindingElement httpBindingElement = new System.ServiceModel.Channels.HttpTransportBindingElement();
                httpBindingElement.AllowCookies = true;
                httpBindingElement.MaxBufferSize = int.MaxValue;
                httpBindingElement.MaxReceivedMessageSize = 2147483647;
                result.Elements.Add(httpBindingElement);
                return result;
            }
            throw new System.InvalidOperationException(string.Format("L\'endpoint denominato \'{0}\' non è stato trovato.", endpointConfiguration));
        }
        
        private static System.ServiceModel.EndpointAddress GetEndpointAddress(EndpointConfiguration endpointConfiguration) {
            if ((endpointConfiguration == EndpointConfiguration.WSInterventiSoap)) {
                return new System.ServiceModel.EndpointAddress("http://www.assistenza-servizi.example/WS/wsinterventi.asmx");
            }
            if ((endpointConfiguration == EndpointConfiguration.WSInterventiSoap12)) {
                return new System.ServiceModel.EndpointAddress("http://www.assistenza-servizi.example/WS/wsinterventi.asmx");
            }
            throw new System.InvalidOperationException(string.Format("L\'endpoint denominato \'{0}\' non è stato trovato.", endpointConfiguration));
        }
        
        public enum EndpointConfiguration {
            
            WSInterventiSoap,
            
            WSInterventiSoap12,
        }
    }
}
