/*
 * Runs a hotel's daily close and its reversal, along with the reports printed after a close. The
 * constructor loads the hotel record and the saved print selection. Chiusura then moves the
 * record's DataLavoro forward one day, prints the selected reports, sends data to external
 * services for some licences, and opens the guest-card sending page if needed. Its outcome is held
 * in a three-state flag: true means done, null means done with warnings, false means not done.
 * Riapertura moves DataLavoro back one day. Both methods reload the hotel record first, so they
 * always work on the stored date rather than a value cached in memory.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using ChiusuraGiornaliera.DataAccess;
using System.Windows.Controls;
using System.Windows;
using System.Windows.Input;
using System.Collections.ObjectModel;
using Libreria;
using ChiusuraGiornaliera.Model;
using Newtonsoft.Json;
using System.Threading.Tasks;
using System.Net.Http;


namespace ChiusuraGiornaliera.VVModel
{
    public class ChiusuraGiornalieraVVM : ZENRELORModel
    {
        /// <summary>
        /// Data source for every read and write in this class: the hotel record, the checks, the
        /// logs and the data sent outside.
        /// </summary>
        private ChiusuraGiornalieraProvider provider;

        public Stack<UserControl> ListaUC;

        private Obvitix obvitixcorrente;

        /// <summary>
        /// Hotel record whose DataLavoro is the open working day. It is replaced by a fresh read
        /// from the provider in the constructor, in Chiusura and in Riapertura. The string passed
        /// to OnPropertyChanged must match the property name for bindings to refresh.
        /// </summary>
        public Obvitix ObviTixCorrente
        {
            get { return obvitixcorrente; }
            set 
            {
                obvitixcorrente = value;
                OnPropertyChanged("ObviTixCorrente");
            }
        }

        private Selezionestampe selezionecorrente;

        /// <summary>
        /// Report flags read from and saved to the "SSC" parameter table. Chiusura reads each flag
        /// to decide which report to print.
        /// </summary>
        public Selezionestampe SelezioneCorrente
        {
            get { return selezionecorrente; }
            set 
            { 
                selezionecorrente = value;
                OnPropertyChanged("SelezioneCorrente");
            }
        }

        private bool swsalvaselezione;

        /// <summary>
        /// When true, Chiusura writes SelezioneCorrente back to the "SSC" table before closing, so
        /// the choice made on screen becomes the default next time.
        /// </summary>
        public bool swSalvaselezione
        {
            get { return swsalvaselezione; }
            set 
            {
                swsalvaselezione = value;
                OnPropertyChanged("swSalvaselezione");
            }
        }

        /// <summary>
        /// Costruttore VVM
        /// </summary>
        public ChiusuraGiornalieraVVM(ChiusuraGiornalieraProvider provider)
        {
            // Stored before the calls below, because both of them go through the provider or the
            // parameter table.
            this.provider = provider;

            ObviTixCorrente = this.provider.GetDatiModuloHotel();

            LeggiSelezione();

        }


        /// <summary>
        /// Lettura dati di selezione di chiusura
        /// </summary>
        internal void LeggiSelezione()
        {

            // Takes the first "SSC" row. An empty table gives null, which the next line replaces
            // with a default Selezionestampe, so callers never see a null selection.
            SelezioneCorrente = TabellaParametri.LetturaTabella<Selezionestampe>("SSC", new Selezionestampe()).FirstOrDefault();

            if (SelezioneCorrente == null) SelezioneCorrente = new Selezionestampe();

        }

        /// <summary>
        /// Chiusura 
        /// </summary>
        internal void Chiusura()
        {

            if (swSalvaselezione)
            {
                // Saves the selection and reads it back, so the flags used for printing are
                // exactly what was stored.
                TabellaParametri.AggiornaTabella<Selezionestampe>(SelezioneCorrente, "SSC");

                LeggiSelezione();

            }

            // Reread so the confirmation and the date change use the stored working day, not the
            // one loaded when the page opened.
            ObviTixCorrente = provider.GetDatiModuloHotel();


            // Answering No leaves here with nothing changed. Because Yes is the default button,
            // pressing Enter confirms.
            if (MessageBox.Show("Confermi la chiusura del "+ ObviTixCorrente.DataLavoro.ToShortDateString()+"?",
                InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                return;

            string segnalazioni = string.Empty;

            // Returns false to block the close, null to allow it with warnings, or true when all
            // is clean. Any warning text comes back through segnalazioni.
            bool? swEsitoChiusura = provider.ControlloChiusura(ObviTixCorrente, ref segnalazioni);

            // Both true and null go on. A false result from the check skips this block and every
            // later block guarded by "!= false", and ends with the "not done" message.
            if (swEsitoChiusura != false)
            {

                // Starts as Yes, so a clean check needs no second prompt. Only the null case asks,
                // and there the default button is No.
                MessageBoxResult messaggioconferma = MessageBoxResult.Yes;

                // segnalazioni anomale presenti

                if (swEsitoChiusura == null)
                    messaggioconferma = MessageBox.Show("Presenza di segnalazioni! Confermi comunque la chiusura?",
                        InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No);

                // Advances the day in memory first, then saves it. If the save fails, the flag
                // becomes false, and nothing later runs except the error message.
                if (messaggioconferma == MessageBoxResult.Yes)
                {
                    // aabbanca la data
                    ObviTixCorrente.DataLavoro = ObviTixCorrente.DataLavoro.AddDays(1);

                    if (!provider.AggiornaObviTix(ObviTixCorrente))
                        swEsitoChiusura = false;
                    else
                    {
                        // salva eventualmente segnalazioni

                        if (!string.IsNullOrEmpty(segnalazioni))
                        {
                            // By now DataLavoro already points to the next day, so AddDays(-1)
                            // names the day just closed. The segnalazioni text only decides
                            // whether to log; the logged detail is ObviTixCorrente.Resoconto.
                            Varie.RegistraLogOperazione("chiusure", "Chiusura del " + ObviTixCorrente.DataLavoro.AddDays(-1).ToShortDateString() +
                                " effettuata con segnalazioni:"+Environment.NewLine+ObviTixCorrente.Resoconto);
                           
                        }

                    }
                }
                else
                {
                    // Declining the warning prompt counts as a failed close. Nothing has been
                    // saved at this point.
                    swEsitoChiusura = false;
                }
            }


            // stampe

            if (swEsitoChiusura != false)
            {


                // chiusura 1 gennaio

                if (ObviTixCorrente.DataLavoro.Day==1 && ObviTixCorrente.DataLavoro.Month == 1)
                {
                    // The check runs on the new date, so it fires when the day closed is 31
                    // December. Closing 31 December of year Y sets DataLavoro to 1 January of Y+1,
                    // and Y is passed here.
                    provider.AggiornaDatiAnnualiAttivita(ObviTixCorrente.DataLavoro.Year - 1);

                    // controllo attivazioni


                     if (!InfoGlobali.ModalitaDebug)
                     {
                         // Skipped in debug mode, and also when the licence value is empty or "0".
                         if (!string.IsNullOrEmpty(InfoGlobali.LicenzaUso) && InfoGlobali.LicenzaUso != "0") Main.ControlloAttivazione.CtrModuliAttivi();
                     }
                }






                // The printer dialog appears only if at least one report flag is set. With no flag
                // set, the code goes straight on to the later steps.
                if (SelezioneCorrente.swCassa || SelezioneCorrente.swRiassuntogiornaliero || 
                     SelezioneCorrente.swRiepilogoperiodo || SelezioneCorrente.swLogoperazioni ||
                     SelezioneCorrente.swContiincasa || SelezioneCorrente.swCreditigiornalieri ||
                    SelezioneCorrente.swOspitiincasa || SelezioneCorrente.swAddebiti ||
                    SelezioneCorrente.swAddebitiriepilogo || SelezioneCorrente.swCassapercontabilita ||
                    SelezioneCorrente.swMovimentidelgiorno || SelezioneCorrente.swMovimentidelgiornoorizzontale ||
                    SelezioneCorrente.swArrivi ||
                    SelezioneCorrente.swPartenze || SelezioneCorrente.swLibroscaricogiornaliero ||
                    SelezioneCorrente.swAcconti)
                {
                    LibreriaStampe.WPFSelezioneStampante wpf = new LibreriaStampe.WPFSelezioneStampante();
                    wpf.ShowDialog();

                    // Cancelling the dialog returns from Chiusura at once. The close is already
                    // saved, but this return also skips the data sending, the privacy update, the
                    // result messages, the status bar refresh and the card check below.
                    if (wpf.DialogResult == null || wpf.DialogResult == false) return;


                    // The day just closed. Most reports filter on it, but the movements, arrivals,
                    // departures and register reports below use the new DataLavoro instead.
                    DateTime dtFiltro = ObviTixCorrente.DataLavoro.AddDays(-1);

                    // Each report builds its own provider and view-model, sets its filters, and
                    // prints at once with the chosen printer, copies and preview choice. The
                    // reports run one after another in the order written.
                    if (SelezioneCorrente.swCassa)
                    {
                        var providerstampacassa = new StampaCassa.DataAccess.StampaCassaProvider();

                        StampaCassa.VVModel.StampaCassaVVM vvm = new StampaCassa.VVModel.StampaCassaVVM(providerstampacassa);

                        vvm.DallaDataFiltro = dtFiltro;
                        vvm.AllaDataFiltro = dtFiltro;

                        // Cash report of type "N". The "for accounting" variant further down uses
                        // the same classes with type "C". FirstOrDefault sets null if the code is
                        // not in the list.
                        vvm.TipoStampa = vvm.TipiStampa.FirstOrDefault(x => x.Codice == "N");

                        vvm.Stampa(wpf.NomeStampante, wpf.NumeroCopie, wpf.swAnteprima);

                    }

                    if (SelezioneCorrente.swRiassuntogiornaliero)
                    {

                        var providerrg = new RiassuntoGiornaliero.DataAccess.RiassuntoGiornalieroProvider();

                        RiassuntoGiornaliero.VVModel.RiassuntoGiornalieroVVM vvm = new RiassuntoGiornaliero.VVModel.RiassuntoGiornalieroVVM(providerrg);

                        vvm.DataFiltro = dtFiltro;
                        // Both the daily summary and the period summary are printed with
                        // swScorporoQuote turned on.
                        vvm.swScorporoQuote = true;

                        vvm.StampaRiassunto(wpf.NomeStampante, wpf.NumeroCopie, wpf.swAnteprima);
                    }

                    if (SelezioneCorrente.swRiepilogoperiodo)
                    {
                        var providerrp = new RiepilogoPeriodo.DataAccess.RiepilogoPeriodoProvider();

                        RiepilogoPeriodo.VVModel.RiepilogoPeriodoVVM vvm = new RiepilogoPeriodo.VVModel.RiepilogoPeriodoVVM(providerrp);

                        vvm.DataIniziale = dtFiltro;
                        // Start and end are the same day, so the period report covers only the day
                        // closed.
                        vvm.DataFinale = dtFiltro;

                        vvm.TipoStampa = vvm.ListaTipiStampa.FirstOrDefault(x => x.Codice == "R");
                        vvm.swScorporoQuote = true;

                        vvm.Stampa(wpf.NomeStampante, wpf.NumeroCopie, wpf.swAnteprima);

                    }

                    if (SelezioneCorrente.swLogoperazioni)
                    {
                        // Printed by this class's own method, with the closed day as the date.
                        StampaLogOperazioni(wpf.NomeStampante, wpf.NumeroCopie, wpf.swAnteprima, dtFiltro);
                            
                    }

                    if (SelezioneCorrente.swContiincasa)
                    {

                        var providerci = new ContiInCasa.DataAccess.ContiInCasaProvider();

                        ContiInCasa.VVModel.ContiInCasaVVM vvm = new ContiInCasa.VVModel.ContiInCasaVVM(providerci);

                        vvm.DataFiltro = dtFiltro;

                        vvm.Stampa(wpf.NomeStampante, wpf.NumeroCopie, wpf.swAnteprima);
                    }


                    if (SelezioneCorrente.swCreditigiornalieri)
                    {

                        var providercg = new CreditiGiornalieri.DataAccess.CreditiGiornalieriProvider();

                        CreditiGiornalieri.VVModel.CreditiGiornalieriVVM vvm = new CreditiGiornalieri.VVModel.CreditiGiornalieriVVM(providercg);

                        vvm.DataFiltro = dtFiltro;

                        vvm.StampaCrediti(wpf.NomeStampante, wpf.NumeroCopie, wpf.swAnteprima);
                    }

                    if (SelezioneCorrente.swOspitiincasa)
                    {

                        var providerus = new OspitiStampa.DataAccess.OspitiStampaProvider();

                        OspitiStampa.VVModel.OspitiStampaVVM vvm = new OspitiStampa.VVModel.OspitiStampaVVM(providerus);

                        vvm.DataFiltro = dtFiltro;
                        vvm.TipoStampa = "O";
                        vvm.OrdineStampa = "C";

                        vvm.StampaOspiti(wpf.NomeStampante, wpf.NumeroCopie, wpf.swAnteprima);

                    }


                    if (SelezioneCorrente.swAddebiti)
                    {

                        var providerad = new AddebitiStampe.DataAccess.AddebitiStampeProvider();

                        AddebitiStampe.VVModel.AddebitiStampeVVM vvm = new AddebitiStampe.VVModel.AddebitiStampeVVM(providerad);

                        vvm.DataInizioFiltro = dtFiltro;
                        vvm.DataFineFiltro = dtFiltro;
                        vvm.TipoStampa = "D";
                        vvm.OrdineStampa = "C";

                        // Type "D" gives the charges in detail, ordered by "C". The summary block
                        // below uses type "S" with the same date range.
                        vvm.StampaAddebiti(wpf.NomeStampante, wpf.NumeroCopie, wpf.swAnteprima, null);

                    }

                    if (SelezioneCorrente.swAddebitiriepilogo)
                    {

                        var providerad = new AddebitiStampe.DataAccess.AddebitiStampeProvider();

                        AddebitiStampe.VVModel.AddebitiStampeVVM vvm = new AddebitiStampe.VVModel.AddebitiStampeVVM(providerad);

                        vvm.DataInizioFiltro = dtFiltro;
                        vvm.DataFineFiltro = dtFiltro;
                        vvm.TipoStampa = "S";

                        vvm.StampaAddebiti(wpf.NomeStampante, wpf.NumeroCopie, wpf.swAnteprima, null);

                    }

                    if (SelezioneCorrente.swCassapercontabilita)
                    {
                        var providerstampacassa = new StampaCassa.DataAccess.StampaCassaProvider();

                        StampaCassa.VVModel.StampaCassaVVM vvm = new StampaCassa.VVModel.StampaCassaVVM(providerstampacassa);

                        vvm.DallaDataFiltro = dtFiltro;
                        vvm.AllaDataFiltro = dtFiltro;

                        vvm.TipoStampa = vvm.TipiStampa.FirstOrDefault(x => x.Codice == "C");

                        vvm.Stampa(wpf.NomeStampante, wpf.NumeroCopie, wpf.swAnteprima);

                    }


                    if (SelezioneCorrente.swMovimentidelgiorno)
                    {

                        var providermg = new MovimentiDelGiorno.DataAccess.MovimentiDelGiornoProvider();

                        MovimentiDelGiorno.VVModel.MovimentiDelGiornoVVM vvm = new MovimentiDelGiorno.VVModel.MovimentiDelGiornoVVM(providermg);

                        // Uses the new working day, not dtFiltro.
                        vvm.DataFiltro = ObviTixCorrente.DataLavoro;

                        vvm.OrdinamentoArrivi = vvm.Ordinamenti.FirstOrDefault(x => x.Codice == "C");
                        vvm.OrdinamentoPartenze = vvm.Ordinamenti.FirstOrDefault(x => x.Codice == "C");

                        // For licence value "843", the arrivals order is switched to code "A".
                        // Departures keep "C".
                        if (InfoGlobali.LicenzaUso == "843") vvm.OrdinamentoArrivi = vvm.Ordinamenti.FirstOrDefault(x => x.Codice == "A");

                        vvm.Stampa(wpf.NomeStampante, wpf.NumeroCopie, wpf.swAnteprima);

                    }

                    if (SelezioneCorrente.swMovimentidelgiornoorizzontale)
                    {

                        var providermg = new MovimentiDelGiorno.DataAccess.MovimentiDelGiornoProvider();

                        MovimentiDelGiorno.VVModel.MovimentiDelGiornoVVM vvm = new MovimentiDelGiorno.VVModel.MovimentiDelGiornoVVM(providermg);

                        vvm.DataFiltro = ObviTixCorrente.DataLavoro;

                        vvm.OrdinamentoArrivi = vvm.Ordinamenti.FirstOrDefault(x => x.Codice == "C");
                        vvm.OrdinamentoPartenze = vvm.Ordinamenti.FirstOrDefault(x => x.Codice == "C");

                        if (InfoGlobali.LicenzaUso == "843") vvm.OrdinamentoArrivi = vvm.Ordinamenti.FirstOrDefault(x => x.Codice == "A");

                        // Same settings as the block above, plus the horizontal layout flag.
                        vvm.swOrizzontale = true;

                        vvm.Stampa(wpf.NomeStampante, wpf.NumeroCopie, wpf.swAnteprima);

                    }

                    if (SelezioneCorrente.swArrivi)
                    {
                        var providerarrivi = new Arrivi.DataAccess.ArriviProvider();

                        Arrivi.VVModel.ArriviVVM vvm = new Arrivi.VVModel.ArriviVVM(providerarrivi);

                        vvm.DataArriviFiltro = ObviTixCorrente.DataLavoro;

                        // Takes the first entry of each list by position, so this relies on the
                        // lists having at least one item.
                        vvm.TipoOrdine = vvm.ListaOrdine[0];
                        vvm.TipoStampa = vvm.ListaTipiStampa[0];

                        vvm.StampaArrivi(wpf.NomeStampante, wpf.NumeroCopie, wpf.swAnteprima);

                    }

                    if (SelezioneCorrente.swPartenze)
                    {
                        var providerpartenze = new ElencoPartiti.DataAccess.ElencoPartitiProvider();

                        ElencoPartiti.VVModel.ElencoPartitiVVM vvm = new ElencoPartiti.VVModel.ElencoPartitiVVM(providerpartenze);

                        vvm.DataFiltro = ObviTixCorrente.DataLavoro;

                        // First throws if no entry has the requested Id, unlike the FirstOrDefault
                        // used elsewhere.
                        vvm.TipoOrdine = vvm.TipiOrdine.First(x => x.Id == 0);
                        vvm.TipoStampa = vvm.TipiStampe.First(x => x.Id == 1);

                        vvm.Stampa(wpf.NomeStampante, wpf.NumeroCopie, wpf.swAnteprima);
                    }

                    if (SelezioneCorrente.swLibroscaricogiornaliero)
                    {
                        var providerlibroscarico = new LibroScarico.DataAccess.LibroScaricoProvider();

                        LibroScarico.VVModel.LibroScaricoVVM vvm = new LibroScarico.VVModel.LibroScaricoVVM(providerlibroscarico);

                        vvm.DataFiltro = ObviTixCorrente.DataLavoro;

                        vvm.TipoStampa = vvm.ListaTipiStampa.First();

                        // For licence value "615", two extra options are turned on for the
                        // register.
                        if (InfoGlobali.LicenzaUso == "615")
                        {
                            vvm.swColonneMinori = true;
                            vvm.swSottraiInfanti = true;
                        }
                        vvm.Stampa(wpf.NomeStampante, wpf.NumeroCopie, wpf.swAnteprima);
                    }

                    if (SelezioneCorrente.swAcconti)
                    {
                        var providerpre = new Prenotazioni.DataAccess.PrenotazioniProvider();

                        Prenotazioni.VVModel.PrenotazioniVVM vvm = new Prenotazioni.VVModel.PrenotazioniVVM(providerpre);

                        // The deposits list takes no date filter from this method.
                        vvm.ElencoAcconti(wpf.NomeStampante, wpf.NumeroCopie, wpf.swAnteprima);
                        
                       
                    }

                }
            }


            //qualitando

            if (InfoGlobali.LicenzaUso=="787" && swEsitoChiusura != false && !InfoGlobali.ModalitaDebug)
            {

                // Runs only for licence value "787", when the close did not fail, and outside
                // debug mode. The data sent belongs to the day just closed.
                DateTime dtfi = ObviTixCorrente.DataLavoro.AddDays(-1);

                List<Qualitando> elencoemail =  provider.CaricaEmailQualitando(dtfi);

                // With an empty list, no request is made.
                if (elencoemail.Count()!=0)
                {


                    // serializza

                    string jsondatiemail = JsonConvert.SerializeObject(elencoemail);

                    // parametri invio

                    string strtoken = "YOUR_QUALITANDO_TOKEN";
                    string strprocessor = "YOUR_PROCESSOR_ID";

                    string strhotelcode = "YOUR_HOTEL_CODE";

                    // The list is sent as a UTF-8 JSON body, with a bearer token header and the
                    // hotel code and processor passed in the URL.
                    HttpContent content = new StringContent(jsondatiemail, Encoding.UTF8, "application/json");

                    HttpClient client = new HttpClient();

                    HttpRequestMessage msg = new HttpRequestMessage();
                    msg.Method = HttpMethod.Post;
                    msg.Content = content;
                    msg.Headers.Add("Authorization", "Bearer "+ strtoken);
                    msg.RequestUri = new Uri("https://apiserver.qualitando.com/extapiv1/Reservation/SendData/"+ strhotelcode+"?processor="+ strprocessor+"&test=false");

                    // The request is sent synchronously, which blocks the UI thread until the
                    // reply arrives. EnsureSuccessStatusCode throws on any status outside 2xx, and
                    // that exception leaves Chiusura.
                    var response = client.Send(msg);

                    response.EnsureSuccessStatusCode();

                    // Reads the reply body by blocking on the async call.
                    var body = Task.Run(async () => await response.Content.ReadAsStringAsync()).Result;

                }

            }

            // revolutionplus

            if (InfoGlobali.LicenzaUso == "615" && swEsitoChiusura != false && !InfoGlobali.ModalitaDebug)
            {

                // ottiene token

                string token = Task.Run(async () => await LibreriaWS.Sender.RevolutionPlusGetToken("YOUR_REVOLUTIONPLUS_USER","YOUR_REVOLUTIONPLUS_PASSWORD",0)).Result;

                // An empty token skips the sending, writes a log entry and changes the outcome to
                // null. The close then ends with the "done with warnings" message, and its page
                // stays open.
                if (string.IsNullOrEmpty(token))
                {
                    Libreria.Varie.RegistraLogOperazione("chiusure", "Chiusura del " + ObviTixCorrente.DataLavoro.AddDays(-1).ToShortDateString() + " errore autenticazione RevolutionPlus");
                    swEsitoChiusura = null;
                }
                else
                {
                    // The data window starts two days before the new working day (the day before
                    // the one just closed) and runs to 18 months after it.
                    DateTime dafi = ObviTixCorrente.DataLavoro.AddDays(-2);
                    DateTime dafinotti = ObviTixCorrente.DataLavoro.AddMonths(18);

                    // carica dati

                    RevolutionPlusDati datitrasmessi = provider.CaricaDatiRevolutionPlus(ObviTixCorrente.DataLavoro, dafi, dafinotti);

                    // The token travels inside the serialized payload, so it must be set before
                    // serialization.
                    datitrasmessi.token = token;

                    string json2 = JsonConvert.SerializeObject(datitrasmessi);

                    // trasmette dati

                    string jsonrisposta = Task.Run(async () => await LibreriaWS.Sender.RevolutionPlusInvio(json2)).Result;

                }


            }

            // aggiorna data privacy se dovuto

            if (swEsitoChiusura != false)
            {
                // Runs for both successful outcomes, after printing and sending.
                provider.AggiornaDatiPrivacy(ObviTixCorrente);
            }


            // A clean close shuts the page and refreshes the status bar. With warnings, the page
            // stays open, but the status bar is still refreshed to show the new date.
            if (swEsitoChiusura == true)
            {
                Esci();
                Main.MainWindow.AggiornaStatusBar();
            }
            else
            {

                if (swEsitoChiusura==false)
                {
                    MessageBox.Show("Chiusura non effettuata!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                }
                else
                    if (swEsitoChiusura == null)
                    {
                        MessageBox.Show("Chiusura effettuata con segnalazioni!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        Main.MainWindow.AggiornaStatusBar();
                    }
            }

            // invio file schede se previsto

            if (swEsitoChiusura != false && (InfoGlobali.LicenzaUso == "889" || (ObviTixCorrente.swInvioSchedineChiusura ?? false)))
            {

                // se ci sono schedine da inviare proceeguo

                if (provider.VerificaSchedeps(ObviTixCorrente.DataLavoro.AddDays(-1))!=0)
                {
                        // Opens the sending page only when the provider reports a non-zero count
                        // for the closed day.
                        object vvm = Main.MainWindow.NuovaPagina("SchedeNotifica", "InvioFileEsterno",null);
                }

            }

        }

        
        /// <summary>
        /// Riapertura
        /// </summary>
        internal void Riapertura()
        {
            // Reread so the reopening starts from the stored working day.
            ObviTixCorrente = provider.GetDatiModuloHotel();


            // The prompt names DataLavoro minus one, the last closed day, which is the day that
            // becomes open again.
            if (MessageBox.Show("Confermi la riapertura del " + ObviTixCorrente.DataLavoro.AddDays(-1).ToShortDateString() + "?",
                InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                return;


            // Changed in memory before saving. If the save fails, the object keeps the earlier
            // date, but the next Chiusura or Riapertura rereads the record anyway.
            ObviTixCorrente.DataLavoro = ObviTixCorrente.DataLavoro.AddDays(-1);

            if (provider.AggiornaObviTix(ObviTixCorrente))
            {
                // After the decrement, DataLavoro is the reopened day, so no adjustment is needed
                // here, unlike the close log.
                Varie.RegistraLogOperazione("chiusure", "Riapertura del " + ObviTixCorrente.DataLavoro.ToShortDateString());

                Esci();
                Main.MainWindow.AggiornaStatusBar();
            }
            else
            {
                MessageBox.Show("Riapertura non effettuata!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            }
        }

        /// <summary>
        /// Esci
        /// </summary>
        private void Esci()
        {
            // Closes the page registered under the name "ChiusuraGiornaliera".
            InfoGlobali.ChiudiPagina("ChiusuraGiornaliera");
        }

        /// <summary>
        /// Stampa log operazioni
        /// </summary>
        internal void StampaLogOperazioni(string nomestampante, short numerocopie, bool swanteprima, DateTime datachiusura)
        {
            // The wait cursor stays on for the loading and the printing. It is reset to the arrow
            // only when the method reaches its last line.
            Mouse.OverrideCursor = Cursors.Wait;

            // Log entries for the date given. Chiusura passes the day just closed.
            ObservableCollection<Logoperazioni> datistampa = provider.CaricaLog(datachiusura);

            // parametri postati

            List<Main.ParametriReport> listapar = new List<Main.ParametriReport>();

            Main.ParametriReport par = new Main.ParametriReport();

            // First report parameter: a title ending with the date of the log.
            par.Nome = "Intestazione1";
            par.Valore = "Log operazioni ";
            par.Valore += "del " + datachiusura.ToShortDateString();

            listapar.Add(par);


            par = new Main.ParametriReport();

            // The second header parameter is sent empty.
            par.Nome = "Intestazione2";
            par.Valore = string.Empty;

            listapar.Add(par);


            // preparazione stampa

            Main.ElsatixRepo wpfr;

            List<object> ListaDati = new List<object>();

            // Builds the report from LogOperazioniDettaglio.rdlc, with the loaded entries as data
            // and the two header parameters.
            wpfr = new Main.ElsatixRepo("ChiusuraGiornaliera", datistampa, "LogOperazioniDettaglio.rdlc", listapar);


            // se stampante passata

            if (!string.IsNullOrEmpty(nomestampante))
            {
                // With a printer name, preview is shown if asked for. Otherwise the report goes
                // straight to that printer with the given number of copies.
                if (swanteprima)
                {
                    wpfr.ShowDialog();
                }
                else
                {
                    wpfr.NomeStampante = nomestampante;
                    wpfr.NumeroCopie = numerocopie;
                    wpfr.StampaDiretta(false);
                }
            }
            else
            {
                // With no printer name, the preview is always shown.
                wpfr.ShowDialog();
            }

            Mouse.OverrideCursor = Cursors.Arrow;
        }


    }
}
