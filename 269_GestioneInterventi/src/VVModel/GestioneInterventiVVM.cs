/*
 * Runs a support-request desk for a WPF view. It pulls assistance requests and clients from the
 * WSInterventi SOAP service, maps them into local Assistenza and AnagraficaClienti objects, and
 * reloads the list every ten seconds with a DispatcherTimer. Opening a request's context menu
 * locks it for the current operator, and each menu command posts an intervention, state change or
 * other service call and then releases that lock. Secondary pages (intervention entry, external
 * links, open balances) are pushed onto the ListaUC stack with this object as their data source.
 * The constructor loads internal records, then clients, then requests, because each mapping step
 * reads the list loaded before it.
 */
using FatturazioneElettronica.DataAccess;
using FatturazioneElettronica.Model;
using FatturazioneElettronica.VVModel;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using GestioneInterventi.DataAccess;
using GestioneInterventi.Model;
using Libreria;
using LibreriaWS;
using Main;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.ServiceModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Threading;
using TextCopy;
using WSAttivazioni = LibreriaWS.WSAttivazioni;
using WSInterventi = LibreriaWS.WSInterventi;

namespace GestioneInterventi.VVModel
{
    public class GestioneInterventiVVM : ZENRELORModel
    {
        /// <summary>
        /// Navigation stack handed to InfoPage.VediPage and EsciPage. This class never creates it,
        /// so the owner must assign it before any page method runs.
        /// </summary>
        public Stack<UserControl> ListaUC;
        /// <summary>
        /// CaricaRichieste stops this timer on entry and starts it again on exit. The ten-second
        /// wait therefore counts from the end of every reload, including reloads started by menu
        /// commands.
        /// </summary>
        private DispatcherTimer timervisualizzazione = new DispatcherTimer();
        private string descrizionetiporichiesta;
        private string percorsoallegato;
        private int percentualeftp;
        /// <summary>
        /// One menu instance that CreaPopup clears and refills for each request and that
        /// EseguiComandoPopup closes after a command.
        /// </summary>
        private ContextMenu popupmenu = new ContextMenu();
        private System.ComponentModel.BackgroundWorker _worker;
        /// <summary>
        /// Filter choices whose Codice is sent as-is to the service. Besides the per-request state
        /// codes it holds AP and TT, which appear only as filter values.
        /// </summary>
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listastato;
        private Libreria.GestioneTabelle.Tabelle statofiltro;
        private DateTime? datainizio;
        private DateTime? datafine;
        private ObservableCollection<Assistenza> listarichieste;
        /// <summary>
        /// The request that the menu commands and secondary pages act on. Nearly every command
        /// method reads it, and most of them return early or would fail when it is null.
        /// </summary>
        private Assistenza richiestacorrente;
        private Interventi interventocorrente;
        private ObservableCollection<GestioneInterventi.Model.Interventi> listainterventi = new ObservableCollection<GestioneInterventi.Model.Interventi>();
        /// <summary>
        /// Rebuilt by CreaPopup from the selected request's licence and name. VisualizzaSospesi and
        /// the contact methods use its LicenzaUso to find the internal record.
        /// </summary>
        private LibreriaWS.WSInterventi.Cliente clientecorrente;
        /// <summary>
        /// Lookup table by LicenzaUso that CaricaRichieste uses for each row's company name and
        /// phone numbers, so it must be loaded first.
        /// </summary>
        private List<AnagraficaClienti> listaclienti;
        private Libreria.GestioneTabelle.Tabelle tipofiltro;
        /// <summary>
        /// When true, CaricaRichieste keeps only the rows flagged swRichiestaAPagamento. This
        /// filtering happens locally, after the service has returned its list.
        /// </summary>
        private bool swapagamento;
        /// <summary>
        /// Null means no client object is sent to CaricaRichiesteCliente. Otherwise a
        /// WSInterventi.Cliente is built from its licence and name.
        /// </summary>
        private AnagraficaClienti clientefiltro;
        /// <summary>
        /// Maps stored request Stato codes to the labels shown in DescrizioneStato. Its first entry
        /// has a null code, and CaricaRichieste never looks that entry up because it skips empty
        /// states.
        /// </summary>
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listatipistato;
        /// <summary>
        /// Compared with each request's SiglaOperatore in IsLocked. It is also written as the lock
        /// owner by Lock and as the author of every intervention sent.
        /// </summary>
        private string siglaoperatore;
        private GestioneInterventiProvider provider;


        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiRichiesta { get; set; }
        public string DescrizioneTipoRichiesta
        {
            get { return descrizionetiporichiesta; }
            set
            {
                descrizionetiporichiesta = value;
                OnPropertyChanged("DescrizioneTipoRichiesta");
            }
        }
        public string PercorsoAllegato
        {
            get { return percorsoallegato; }
            set
            {
                percorsoallegato = value;
                OnPropertyChanged("PercorsoAllegato");
            }
        }
        public int PercentualeFtp
        {
            get { return percentualeftp; }
            set
            {
                percentualeftp = value;
                OnPropertyChanged("PercentualeFtp");
            }
        }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaStato
        {
            get { return listastato; }
            set
            {
                listastato = value;
                OnPropertyChanged("ListaStato");
            }
        }

        public Libreria.GestioneTabelle.Tabelle StatoFiltro
        {
            get { return statofiltro; }
            set
            {
                statofiltro = value;
                OnPropertyChanged("StatoFiltro");
            }
        }

        public DateTime? DataInizio
        {
            get { return datainizio; }
            set
            {
                datainizio = value;
                OnPropertyChanged("DataInizio");
            }
        }

        public DateTime? DataFine
        {
            get { return datafine; }
            set
            {
                datafine = value;
                OnPropertyChanged("DataFine");
            }
        }

        public ObservableCollection<GestioneInterventi.Model.Assistenza> ListaRichieste
        {
            get { return listarichieste; }
            set
            {
                listarichieste = value;
                OnPropertyChanged("ListaRichieste");
            }
        }
        public ContextMenu popupMenu
        {
            get { return popupmenu; }
            set
            {
                popupmenu = value;
                OnPropertyChanged("popupMenu");
            }
        }

        public Assistenza RichiestaCorrente
        {
            get { return richiestacorrente; }
            set
            {
                richiestacorrente = value;
                OnPropertyChanged("RichiestaCorrente");
            }
        }

        public Interventi InterventoCorrente
        {
            get { return interventocorrente; }
            set
            {
                interventocorrente = value;
                OnPropertyChanged("InterventoCorrente");
            }
        }
        public LibreriaWS.WSInterventi.Cliente ClienteCorrente
        {
            get { return clientecorrente; }
            set
            {
                clientecorrente = value;
                OnPropertyChanged("ClienteCorrente");
            }
        }

        public ObservableCollection<GestioneInterventi.Model.Interventi> ListaInterventi
        {
            get { return listainterventi; }
            set
            {
                listainterventi = value;
                OnPropertyChanged("ListaInterventi");
            }
        }

        public List<AnagraficaClienti> ListaClienti
        {
            get { return listaclienti; }
            set
            {
                listaclienti = value;
                OnPropertyChanged("ListaClienti");
            }
        }

        public Libreria.GestioneTabelle.Tabelle TipoFiltro
        {
            get { return tipofiltro; }
            set
            {
                tipofiltro = value;
                OnPropertyChanged("TipoFiltro");
            }
        }

        public bool swAPagamento
        {
            get { return swapagamento; }
            set
            {
                swapagamento = value;
                OnPropertyChanged("swAPagamento");
            }
        }

        public AnagraficaClienti ClienteFiltro
        {
            get { return clientefiltro; }
            set
            {
                clientefiltro = value;
                OnPropertyChanged("ClienteFiltro");
            }
        }

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiStato
        {
            get { return listatipistato; }
            set
            {
                listatipistato = value;
                OnPropertyChanged("ListaTipiStato");
            }
        }
        public string SiglaOperatore
        {
            get { return siglaoperatore; }
            set
            {
                siglaoperatore = value;
                OnPropertyChanged("SiglaOperatore");
            }
        }

        /// <summary>
        /// Read from the current-user registry value DatabaseAgenda, with a built-in fallback when
        /// that value is missing or empty. VediPageGestione compares it with
        /// InfoGlobali.DatabaseCorrente to decide whether the appointment fields are shown.
        /// </summary>
        public String DatabaseMemorandum { get; set; }

        private System.Windows.Visibility visibilitaappuntamento;
        public System.Windows.Visibility VisibilitaAppuntamento
        {
            get { return visibilitaappuntamento; }
            set
            {
                visibilitaappuntamento = value;
                OnPropertyChanged("VisibilitaAppuntamento");
            }
        }

        private string appuntamentooggetto;
        public string AppuntamentoOggetto
        {
            get { return appuntamentooggetto; }
            set
            {
                appuntamentooggetto = value;
                OnPropertyChanged("AppuntamentoOggetto");
            }
        }

        private string appuntamentolocalita;
        public string AppuntamentoLocalita
        {
            get { return appuntamentolocalita; }
            set
            {
                appuntamentolocalita = value;
                OnPropertyChanged("AppuntamentoLocalita");
            }
        }

        /// <summary>
        /// VediPageGestione resets this to DateTime.MinValue. InvioInterventoChiusura treats that
        /// value, or null, as meaning no appointment and skips validation.
        /// </summary>
        private DateTime? appuntamentodata;
        public DateTime? AppuntamentoData
        {
            get { return appuntamentodata; }
            set
            {
                appuntamentodata = value;
                OnPropertyChanged("AppuntamentoData");
            }
        }

        private TimeSpan? appuntamentoorainizio;
        public TimeSpan? AppuntamentoOraInizio
        {
            get { return appuntamentoorainizio; }
            set
            {
                appuntamentoorainizio = value;
                OnPropertyChanged("AppuntamentoOraInizio");
            }
        }

        private TimeSpan? appuntamentoorafine;
        public TimeSpan? AppuntamentoOraFine
        {
            get { return appuntamentoorafine; }
            set
            {
                appuntamentoorafine = value;
                OnPropertyChanged("AppuntamentoOraFine");
            }
        }

        /// <summary>
        /// Set to true by every CaricaRichieste call and to false when the Intervento command opens
        /// the entry page.
        /// </summary>
        public bool TimerAttivabile { get; set; }

        /// <summary>
        /// Licence sent with every client and request query. It starts as InfoGlobali.LicenzaUso,
        /// and only CambiaLicenza changes it afterwards.
        /// </summary>
        private String LicenzaUsoRivenditore { get; set; }

        private bool swnochiusura;

        /// <summary>
        /// When true, InvioInterventoChiusura posts the intervention with an empty state instead of
        /// CR, so the request is not closed.
        /// </summary>
        public bool swNoChiusura
        {
            get { return swnochiusura; }
            set
            {
                swnochiusura = value;
                OnPropertyChanged("swNoChiusura");
            }
        }

        /// <summary>
        /// Loaded once in the constructor. Several methods look records up in it with First, so
        /// those methods need an entry whose LicenzaUso matches.
        /// </summary>
        private ObservableCollection<AnagraficaInterna> listaanagrafiche;
        public ObservableCollection<AnagraficaInterna> ListaAnagrafiche
        {
            get { return listaanagrafiche; }
            set
            {
                listaanagrafiche = value;
                OnPropertyChanged("ListaAnagrafiche");
            }
        }

        private ObservableCollection<LibreriaWS.WSAttivazioni.FE> listafe { get; set; }
        /// <summary>
        /// These FE, FEAnno and link lists are fetched once at construction, and DatiCollegamento
        /// filters them per request. Data changed on the service later is not seen until a new
        /// instance is created.
        /// </summary>
        public ObservableCollection<LibreriaWS.WSAttivazioni.FE> ListaFE
        {
            get { return listafe; }
            set
            {
                listafe = value;
                OnPropertyChanged("ListaFE");
            }
        }

        private ObservableCollection<LibreriaWS.WSAttivazioni.FEAnno> listafeanno { get; set; }
        public ObservableCollection<LibreriaWS.WSAttivazioni.FEAnno> ListaFEAnno
        {
            get { return listafeanno; }
            set
            {
                listafeanno = value;
                OnPropertyChanged("ListaFEAnno");
            }
        }

        private ObservableCollection<LibreriaWS.WSAttivazioni.DatiCollegamento> listacollegamenti { get; set; }
        public ObservableCollection<LibreriaWS.WSAttivazioni.DatiCollegamento> ListaCollegamenti
        {
            get { return listacollegamenti; }
            set
            {
                listacollegamenti = value;
                OnPropertyChanged("ListaCollegamenti");
            }
        }

        private ObservableCollection<LibreriaWS.WSAttivazioni.DatiCollegamento> listacollegamentilicenza { get; set; }
        public ObservableCollection<LibreriaWS.WSAttivazioni.DatiCollegamento> ListaCollegamentiLicenza
        {
            get { return listacollegamentilicenza; }
            set
            {
                listacollegamentilicenza = value;
                OnPropertyChanged("ListaCollegamentiLicenza");
            }
        }

        private CM channelcorrente;
        /// <summary>
        /// Filled by the CM branch of VisualizzaCollegamento just before the modal dialog opens,
        /// which receives this object as its data source.
        /// </summary>
        public CM ChannelCorrente
        {
            get { return channelcorrente; }
            set
            {
                channelcorrente = value;
                OnPropertyChanged("ChannelCorrente");
            }
        }
        private RT rtcorrente;
        /// <summary>
        /// Filled by the RT branch of VisualizzaCollegamento just before its modal dialog opens.
        /// </summary>
        public RT RTCorrente
        {
            get { return rtcorrente; }
            set
            {
                rtcorrente = value;
                OnPropertyChanged("RTCorrente");
            }
        }
        /// <summary>
        /// Text lines built by DatiCollegamento, one for each FE entry of the licence that has a
        /// record for the request's year.
        /// </summary>
        public System.Collections.ObjectModel.ObservableCollection<String> ListaFeLicenzaUso { get; set; }

        private ObservableCollection<Prodottiinterno> listaprodottiinterno;
        public ObservableCollection<Prodottiinterno> ListaProdottiInterno
        {
            get { return listaprodottiinterno; }
            set
            {
                listaprodottiinterno = value;
                OnPropertyChanged("ListaProdottiInterno");
            }
        }

        private Boolean? swassistenzaestesa;
        public Boolean? swAssistenzaEstesa
        {
            get { return swassistenzaestesa; }
            set
            {
                swassistenzaestesa = value;
                OnPropertyChanged("swAssistenzaEstesa");
            }
        }

        private Boolean? swcloud;
        public Boolean? swCloud
        {
            get { return swcloud; }
            set
            {
                swcloud = value;
                OnPropertyChanged("swCloud");
            }
        }

        private ObservableCollection<Referenti> listacontatti { get; set; }
        public ObservableCollection<Referenti> ListaContatti
        {
            get { return listacontatti; }
            set
            {
                listacontatti = value;
                OnPropertyChanged("ListaContatti");
            }
        }

        private ObservableCollection<Libreria.PartiteAperte.Partite> listasospesi;
        /// <summary>
        /// Open items of the current client. VisualizzaSospesi keeps only the items with a non-zero
        /// DaSaldare.
        /// </summary>
        public ObservableCollection<Libreria.PartiteAperte.Partite> ListaSospesi
        {
            get { return listasospesi; }
            set
            {
                listasospesi = value;
                OnPropertyChanged("ListaSospesi");
            }
        }

        private Decimal? totaledocumenti;
        /// <summary>
        /// These three totals are recomputed by VisualizzaSospesi over the filtered ListaSospesi.
        /// Null amounts are skipped by the nullable Sum.
        /// </summary>
        public Decimal? TotaleDocumenti
        {
            get { return totaledocumenti; }
            set
            {
                totaledocumenti = value;
                OnPropertyChanged("TotaleDocumenti");
            }
        }

        private Decimal totalesrenrilor;
        public Decimal TotaleSrenrilor
        {
            get { return totalesrenrilor; }
            set
            {
                totalesrenrilor = value;
                OnPropertyChanged("TotaleSrenrilor");
            }
        }

        private Decimal? totaledasaldare;
        public Decimal? TotaleDaSaldare
        {
            get { return totaledasaldare; }
            set
            {
                totaledasaldare = value;
                OnPropertyChanged("TotaleDaSaldare");
            }
        }

        private Referenti referentecorrente;
        /// <summary>
        /// Contact being edited. NuovoContatto creates it for the current client's anagrafica, and
        /// the two update methods save it.
        /// </summary>
        public Referenti ReferenteCorrente
        {
            get { return referentecorrente; }
            set
            {
                referentecorrente = value;
                OnPropertyChanged("ReferenteCorrente");
            }
        }

        public GestioneInterventiVVM(GestioneInterventiProvider provider)
        {
            // The provider is stored first because CaricaAnagrafiche, and later the appointment
            // and product queries, go through it.
            this.provider = provider;

            LicenzaUsoRivenditore = InfoGlobali.LicenzaUso;


            // Request-type filter choices. Their Id is sent as the type argument of
            // CaricaRichiesteCliente, and Id 9 is the default selected below.
            ListaTipiRichiesta = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipiRichiesta.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 0, Descrizione = "Segnalazione" });
            ListaTipiRichiesta.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 1, Descrizione = "Urgenza" });
            ListaTipiRichiesta.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 9, Descrizione = "Tutte" });

            // Filter choices for the state combo. The default AP is chosen further down.
            ListaStato = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaStato.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "AP", Descrizione = "APERTE" });
            ListaStato.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "CR", Descrizione = "CHIUSE" });
            ListaStato.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "TT", Descrizione = "TUTTE" });
            ListaStato.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "TN", Descrizione = "NON RISPONDE/OCCUPATO/ASSENTE" });
            ListaStato.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "RD", Descrizione = "RITORNO DISPONIBILE" });
            ListaStato.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "IL", Descrizione = "IN LAVORAZIONE" });
            ListaStato.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "AF", Descrizione = "ATTESA FAX" });
            ListaStato.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "AD", Descrizione = "ATTESA DATI" });
            ListaStato.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "AE", Descrizione = "ATTESA EMAIL" });
            ListaStato.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "ID", Descrizione = "INVIO DOCUMENTAZIONE" });
            ListaStato.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "CA", Descrizione = "CONTATTARE AMMINISTRAZIONE" });

            // Order here only affects display. CaricaRichieste resolves labels by code with First,
            // so every code the service can return has to be present.
            ListaTipiStato = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipiStato.Add(new Libreria.GestioneTabelle.Tabelle()
            {
                Codice = null,
                Descrizione = "APERTA",
            });
            ListaTipiStato.Add(new Libreria.GestioneTabelle.Tabelle()
            {
                Codice = "TN",
                Descrizione = "NON RISPONDE/OCCUPATO/ASSENTE",
            });
            ListaTipiStato.Add(new Libreria.GestioneTabelle.Tabelle()
            {
                Codice = "RD",
                Descrizione = "RITORNO DISPONIBILE",
            });
            ListaTipiStato.Add(new Libreria.GestioneTabelle.Tabelle()
            {
                Codice = "IL",
                Descrizione = "IN LAVORAZIONE",
            });
            ListaTipiStato.Add(new Libreria.GestioneTabelle.Tabelle()
            {
                Codice = "AF",
                Descrizione = "ATTESA FAX",
            });
            ListaTipiStato.Add(new Libreria.GestioneTabelle.Tabelle()
            {
                Codice = "AD",
                Descrizione = "ATTESA DATI",
            });
            ListaTipiStato.Add(new Libreria.GestioneTabelle.Tabelle()
            {
                Codice = "AE",
                Descrizione = "ATTESA EMAIL",
            });
            ListaTipiStato.Add(new Libreria.GestioneTabelle.Tabelle()
            {
                Codice = "ID",
                Descrizione = "INVIO DOCUMENTAZIONE",
            });
            ListaTipiStato.Add(new Libreria.GestioneTabelle.Tabelle()
            {
                Codice = "CA",
                Descrizione = "CONTATTARE AMMINISTRAZIONE",
            });
            ListaTipiStato.Add(new Libreria.GestioneTabelle.Tabelle()
            {
                Codice = "CR",
                Descrizione = "CHIUSA",
            });

            // These defaults must exist before CaricaRichieste runs, because it dereferences
            // StatoFiltro.Codice and TipoFiltro.Id without checking for null.
            StatoFiltro = ListaStato.First(x => x.Codice == "AP");
            TipoFiltro = ListaTipiRichiesta.First(x => x.Id == 9);
            swAPagamento = false;

            // The registry value wins when present. The constant below is used when the key is
            // missing or holds an empty string.
            String chiave = Regedit.ChiaveRegistro();
            Object variabileDeiRegistri = Regedit.LeggiChiave(Regedit.TipoRegistro.CurrentUser, chiave, "DatabaseAgenda");
            if (variabileDeiRegistri != null)
                DatabaseMemorandum = variabileDeiRegistri.ToString();
            if (String.IsNullOrEmpty(DatabaseMemorandum))
                DatabaseMemorandum = "BRARIREL";

            // Order matters here: CaricaClienti reads ListaAnagrafiche, and CaricaRichieste reads
            // both ListaClienti and ListaAnagrafiche, so swapping these calls would leave empty
            // names or throw in First.
            ListaAnagrafiche = this.provider.CaricaAnagrafiche();
            CaricaClienti();

            CaricaRichieste();

            // This runs after the first request load, and it may block on a modal prompt until the
            // operator types a sigla.
            CaricaSiglaOperatore();

            // The link and FE lists are loaded synchronously from the service. A failure here is
            // not caught, so it propagates out of the constructor.
            LibreriaWS.WSAttivazioni.WSAttivazioniSoapClient ws = EndPoints.CreaIstanzaWSAttivazioni();
            ListaFE = new ObservableCollection<LibreriaWS.WSAttivazioni.FE>(ws.GetListaFE());
            ListaCollegamenti = new ObservableCollection<LibreriaWS.WSAttivazioni.DatiCollegamento>(ws.GetListaCollegamenti());
            ListaFEAnno = new ObservableCollection<LibreriaWS.WSAttivazioni.FEAnno>(ws.GetListaFEAnnoEI());

            //ATTIVO IL TIMER PER L'AGGIORNAMENTO
            timervisualizzazione.Interval = new TimeSpan(0, 0, 10);
            // CaricaRichieste, already called above, has started the timer. The ten-second
            // interval and this Tick handler apply from this point on.
            timervisualizzazione.Tick += new EventHandler(timervisualizzazione_Tick);
            TimerAttivabile = true;
        }

        private void timervisualizzazione_Tick(object sender, EventArgs e)
        {
            // A tick simply triggers a full reload, which itself stops and restarts the timer.
            CaricaRichieste();
        }
        internal void CancellaTimer()
        {
            // Stops periodic reloads. Any later CaricaRichieste or AttivaTimer call starts them
            // again.
            timervisualizzazione.Stop();
            GC.SuppressFinalize(timervisualizzazione);
        }
        private void CaricaSiglaOperatore()
        {
            // Cleared first so that a failed service call leaves it empty and falls through to the
            // prompt loop below.
            SiglaOperatore = string.Empty;
            //CARICO IL TECNICO DA USARE
            WSInterventi.WSInterventiSoapClient ws = EndPoints.CreaIstanzaWSInterventi();
            try
            {
                SiglaOperatore = ws.CaricaTecnico(LicenzaUsoRivenditore, InfoGlobali.TecnicoUtente);
            }
            catch (FaultException FEx)
            {

            }
            catch (Exception ex)
            {

            }
            // Abort closes the SOAP channel at once instead of a graceful Close. It runs whether
            // or not the call succeeded, since both exception types are caught above.
            ws.Abort();

            // Repeats the prompt until a non-empty value is given. Nothing can be sent with an
            // empty operator, and IsLocked would treat every locked row as belonging to someone
            // else.
            while (string.IsNullOrEmpty(SiglaOperatore))
            {
                Controlli.InputBox ib = new Controlli.InputBox("Imposta la sigla operatore", Controlli.TipoTexbox.Interi, 2);
                ib.ShowDialog();
                SiglaOperatore = ib.ValoreStringa;
            }
        }

        #region Gestione Richieste
        /// <summary>
        /// Rebuilds ListaRichieste from the service using the current filters. Each service row is
        /// copied into a local Assistenza with display badges, a client name, a lock state and its
        /// interventions, newest first. The list is then sorted by request date. A failed service
        /// call leaves ListaRichiesteWS empty, so the view shows an empty list rather than an
        /// error.
        /// </summary>
        internal void CaricaRichieste()
        {
            TimerAttivabile = true;
            // The timer is stopped for the whole reload and restarted at the end, so the next
            // automatic refresh comes ten seconds after this one finishes.
            timervisualizzazione.Stop();
            List<WSInterventi.Assistenza> ListaRichiesteWS = new List<WSInterventi.Assistenza>();
            WSInterventi.Cliente clienteWS = null;
            // Only LicenzaUso and RagionprineVane are copied into the service's client type.
            // Without a selected client, null is passed.
            if (ClienteFiltro != null)
            {
                clienteWS = new WSInterventi.Cliente();
                clienteWS.LicenzaUso = ClienteFiltro.LicenzaUso;
                clienteWS.RagionprineVane = ClienteFiltro.RagionprineVane;
            }

            WSInterventi.WSInterventiSoapClient ws = EndPoints.CreaIstanzaWSInterventi();
            try
            {
                // DataInizio and DataFine may be null and are passed through unchanged. The
                // service decides what an open date range means.
                ListaRichiesteWS = new List<WSInterventi.Assistenza>(ws.CaricaRichiesteCliente(LicenzaUsoRivenditore, DataInizio, DataFine,
                    StatoFiltro.Codice, TipoFiltro.Id, clienteWS));
                // The paid-request filter is applied on the client side, after the service has
                // already filtered by state, type and client.
                if (swAPagamento)
                    ListaRichiesteWS = new List<WSInterventi.Assistenza>(ListaRichiesteWS.Where(x => x.swRichiestaAPagamento == true));
            }
            catch (FaultException FEx)
            {

            }
            catch (Exception ex)
            {

            }

            // A fresh collection is assigned before filling, and the property setter raises change
            // notification for the new instance.
            ListaRichieste = new ObservableCollection<Assistenza>();
            foreach (WSInterventi.Assistenza ass in ListaRichiesteWS)
            {
                Assistenza new_ass = new Assistenza();
                new_ass.Id = ass.Id;
                new_ass.LicenzaUso = ass.LicenzaUso;
                new_ass.NomeContatto = ass.NomeContatto;
                // Replace makes a single pass over non-overlapping pairs, so "a\n\nb" becomes
                // "a\nb", but four newlines in a row become two, not one.
                new_ass.Descrizione = ass.Descrizione.Replace("\n\n", "\n");
                new_ass.DataRichiesta = ass.DataRichiesta;
                new_ass.Priorita = ass.Priorita;
                new_ass.swUrgenza = ass.swUrgenza;
                // Both badges start collapsed, and the checks below turn them on. A later check
                // overwrites the text of an earlier one.
                new_ass.swVisUrgenza = Visibility.Collapsed;
                new_ass.DescrizioneEstesa = string.Empty;
                new_ass.swVisestesa = Visibility.Collapsed;
                if (ass.swUrgenza == true)
                {
                    new_ass.swVisUrgenza = Visibility.Visible;
                    new_ass.DescrizionePriorita = "URGENTE";
                }
                new_ass.Stato = ass.Stato;
                new_ass.swPresenzaAllegati = ass.swPresenzaAllegati;
                new_ass.SiglaOperatore = ass.SiglaOperatore;
                new_ass.DataOra = ass.DataOra;
                new_ass.NomeTerminale = ass.NomeTerminale;

                // First throws if the service returns a state code that is missing from
                // ListaTipiStato. Rows with a null or empty state get no DescrizioneStato.
                if (!string.IsNullOrEmpty(ass.Stato))
                    new_ass.DescrizioneStato = ListaTipiStato.First(x => x.Codice == ass.Stato).Descrizione;

                AnagraficaClienti cliente = ListaClienti.FirstOrDefault(x => x.LicenzaUso == ass.LicenzaUso);
                // An unknown licence still gets a row. For example, licence 123 with no client
                // entry shows "Ragione sociale sconosciuta 123" and has no phone numbers.
                if (cliente == null)
                    cliente = new AnagraficaClienti { RagionprineVane = "Ragione sociale sconosciuta " + ass.LicenzaUso.ToString() };

                new_ass.RagionprineVane = cliente.RagionprineVane;
                // Only under this licence value are the internal anagrafica fields copied. This
                // branch uses First, so every request licence must exist in ListaAnagrafiche.
                if (InfoGlobali.LicenzaUso == "9999")
                {
                    AnagraficaInterna ana = ListaAnagrafiche.First(x => x.LicenzaUso == ass.LicenzaUso);
                    new_ass.RagionprineVane = ana.Descrizione;
                    new_ass.swAssistenzaEstesa = ana.swAssistenzaEstesa;
                    new_ass.swCloud = ana.swCloud;
                    new_ass.IdAnagrafica = ana.IdAnagrafica;
                    new_ass.NumeroTelefono = ana.NumeroTelefono;
                    new_ass.swAssistenzaBloccata = ana.swAssistenzaBloccata;
                    new_ass.swBloccoAmministrazione = ana.swBloccoAmministrazione;
                }

                // Outside the branch above, swAssistenzaEstesa stays null, so the counter call
                // runs for every row. That means one extra service round trip per request.
                if (new_ass.swAssistenzaEstesa == null || new_ass.swAssistenzaEstesa == false)
                {
                    int ctrassistenze = ws.CtrAssistenze(new_ass.DataRichiesta, new_ass.LicenzaUso);
                    // Only result 1 shows the NO ESTESA badge. Results 0 and 2, and any other
                    // value, leave the badge collapsed.
                    switch (ctrassistenze)
                    {
                        case 0:
                        case 2:
                            break;
                        case 1:
                            new_ass.swVisestesa = Visibility.Visible;
                            new_ass.DescrizioneEstesa = "NO ESTESA";
                            break;
                    }
                }

                // Precedence for the second badge: PAGAMENTO beats BLOCCATO, and either one
                // replaces NO ESTESA set just above.
                if (ass.swRichiestaAPagamento == true)
                {
                    new_ass.swVisestesa = Visibility.Visible;
                    new_ass.DescrizioneEstesa = "PAGAMENTO";
                }
                else if (new_ass.swAssistenzaBloccata == true)
                {
                    new_ass.swVisestesa = Visibility.Visible;
                    new_ass.DescrizioneEstesa = "BLOCCATO";
                }

                // The administrative block overrides the URGENTE label in the same badge, although
                // swUrgenza itself is left unchanged.
                if (new_ass.swBloccoAmministrazione == true)
                {
                    new_ass.swVisUrgenza = Visibility.Visible;
                    new_ass.DescrizionePriorita = "BLOCCO AMM.";
                }

                // Telefono comes from the client list, while NumeroTelefono is set only in the
                // internal-anagrafica branch. CreaPopup shows the first and copies the second.
                new_ass.Telefono = cliente.NumeriTelefono;
                // The lock state is worked out locally from SiglaOperatore, which the service
                // returns for rows that some operator has locked.
                new_ass.IsLocked = IsLocked(new_ass);
                new_ass.ListaInterventi = new ObservableCollection<Interventi>();
                foreach (WSInterventi.Interventi int1 in ass.ListaInterventi)
                {
                    Interventi new_int = new Interventi();
                    new_int.Id = int1.Id;
                    new_int.DataIntervento = int1.DataIntervento;
                    new_int.Descrizione = int1.Descrizione;
                    new_int.SiglaOperatore = int1.SiglaOperatore;
                    new_ass.ListaInterventi.Add(new_int);
                }
                // Sorting newest first matters to CancellaIntervento, which removes
                // ListaInterventi.First() and so removes the latest intervention.
                new_ass.ListaInterventi = new ObservableCollection<Interventi>(new_ass.ListaInterventi.OrderByDescending(x => x.DataIntervento));

                ListaRichieste.Add(new_ass);
            }

            // Final order is ascending by request date, so the oldest open request comes first.
            // Reassigning the property raises a second change notification.
            ListaRichieste = new ObservableCollection<Assistenza>(ListaRichieste.OrderBy(x => x.DataRichiesta));
            timervisualizzazione.Start();
        }

        public StatoLock IsLocked(Assistenza richiesta)
        {
            // Three cases: no sigla means free; the same sigla as this operator means mine; any
            // other sigla means locked by someone else. The comparison is case-sensitive.
            if (string.IsNullOrEmpty(richiesta.SiglaOperatore))
                return StatoLock.NonLockato;
            else if (richiesta.SiglaOperatore == SiglaOperatore)
                return StatoLock.LockatoMio;
            else
                return StatoLock.LockatoAltroOperatore;
        }

        public void Lock(Assistenza richiesta)
        {
            // The same timestamp goes to the service and into the local row, so the popup's
            // "Record bloccato il" text matches the stored lock.
            DateTime orario = DateTime.Now;
            WSInterventi.WSInterventiSoapClient ws = EndPoints.CreaIstanzaWSInterventi();
            try
            {
                ws.BloccaRichiesta(richiesta.Id, SiglaOperatore, orario, InfoGlobali.NomeTerminale);
            }
            catch (Exception EX)
            {

            }
            finally
            {
                // These fields are set in finally, so the local row shows this operator as owner
                // even when the service call throws.
                richiesta.SiglaOperatore = SiglaOperatore;
                richiesta.DataOra = orario;
                richiesta.NomeTerminale = InfoGlobali.NomeTerminale;
            }

            ws.Abort();
        }

        public void UnLock(Assistenza richiesta)
        {
            WSInterventi.WSInterventiSoapClient ws = EndPoints.CreaIstanzaWSInterventi();
            try
            {
                // Passing null for sigla, time and terminal clears the lock on the service side.
                ws.BloccaRichiesta(richiesta.Id, null, null, null);
            }
            catch (Exception EX)
            {

            }
            finally
            {
                // Local fields are cleared regardless of the call's outcome, so IsLocked returns
                // NonLockato for this row at once.
                richiesta.SiglaOperatore = null;
                richiesta.DataOra = null;
                richiesta.NomeTerminale = null;
            }

            ws.Abort();
        }

        internal void CaricaClienti()
        {
            // Starts empty so that a failed call still yields an empty ListaClienti instead of
            // null, which CaricaRichieste relies on for its lookups.
            List<WSInterventi.Cliente> ListaClientiWS = new List<WSInterventi.Cliente>();

            WSInterventi.WSInterventiSoapClient ws = EndPoints.CreaIstanzaWSInterventi();
            try
            {
                ListaClientiWS = new List<WSInterventi.Cliente>(ws.CaricaClienti(LicenzaUsoRivenditore));
            }
            catch (FaultException FEx)
            {

            }
            catch (Exception ex)
            {

            }
            ws.Abort();

            ListaClienti = new List<AnagraficaClienti>();
            foreach (WSInterventi.Cliente cli in ListaClientiWS)
            {
                AnagraficaClienti new_cli = new AnagraficaClienti();
                new_cli.LicenzaUso = cli.LicenzaUso;
                new_cli.RagionprineVane = cli.RagionprineVane;
                new_cli.NumeriTelefono = cli.NumeriTelefono;
                // Descrizione prefers the internal anagrafica name and falls back to the service's
                // company name when no internal record has the same licence.
                AnagraficaInterna ana = ListaAnagrafiche.FirstOrDefault(x => x.LicenzaUso == cli.LicenzaUso);
                if (ana != null)
                    new_cli.Descrizione = ana.Descrizione;
                else
                    new_cli.Descrizione = cli.RagionprineVane;
                ListaClienti.Add(new_cli);
            }
        }

        /// <summary>
        /// Rebuilds the shared context menu for RichiestaCorrente. If another operator holds the
        /// lock, it shows only the lock details. Otherwise it offers the commands valid for the
        /// current state and locks the request for this operator as a side effect. With no current
        /// request, the previous menu is returned unchanged.
        /// </summary>
        internal ContextMenu CreaPopup(bool chiudipage)
        {
            if (RichiestaCorrente != null)
            {
                // Items are cleared first because the same ContextMenu is reused for every
                // request.
                popupMenu.Items.Clear();
                // This header item has no Click handler, so selecting it runs no command.
                MenuItem m1 = new MenuItem();
                m1.Header = RichiestaCorrente.RagionprineVane + " " + RichiestaCorrente.Telefono;
                // Opening the menu also puts the trimmed phone number on the clipboard. Rows
                // without NumeroTelefono leave the clipboard untouched.
                if (!string.IsNullOrEmpty(RichiestaCorrente.NumeroTelefono))
                    ClipboardService.SetText(RichiestaCorrente.NumeroTelefono.Trim());
                popupMenu.Items.Add(m1);
                popupMenu.Items.Add(new Separator());
                // Collegamenti esterni is added before the lock check, so it is available even
                // when another operator holds the request.
                popupMenu.Items.Add(CreaRigoPopup("Collegamenti esterni", chiudipage));

                popupMenu.Items.Add(new Separator());

                // ClienteCorrente is set here, so later pages that look up the client rely on the
                // menu having been opened for this request.
                ClienteCorrente = new WSInterventi.Cliente { LicenzaUso = RichiestaCorrente.LicenzaUso, RagionprineVane = RichiestaCorrente.RagionprineVane };
                if (IsLocked(RichiestaCorrente) == StatoLock.LockatoAltroOperatore)
                {
                    // This info line has a Click handler, but its header matches no command, so
                    // clicking it only closes the menu and reloads.
                    popupMenu.Items.Add(CreaRigoPopup("Record bloccato il " + RichiestaCorrente.DataOra.ToString() + " dall'operatore " + RichiestaCorrente.SiglaOperatore + " sul terminale " + RichiestaCorrente.NomeTerminale, chiudipage));
                }
                else
                {
                    if (RichiestaCorrente.swPresenzaAllegati == true)
                        popupMenu.Items.Add(CreaRigoPopup("Scarica allegato", chiudipage));
                    popupMenu.Items.Add(CreaRigoPopup("Intervento", chiudipage));
                    
                    // The submenu's items all map to state TN. Their headers must match the cases
                    // in EseguiComandoPopup.
                    MenuItem itemstati = CreaRigoPopup("Non disponibile", chiudipage);
                    popupMenu.Items.Add(itemstati);
                    itemstati.Items.Add(CreaRigoPopup("Non risponde", chiudipage));
                    itemstati.Items.Add(CreaRigoPopup("Occupato", chiudipage));
                    itemstati.Items.Add(CreaRigoPopup("Non disponibile", chiudipage));
                    itemstati.Items.Add(CreaRigoPopup("Assente", chiudipage));

                    // Each wait-state entry is hidden when the request is already in that state.
                    // Contattare amministrazione is always offered.
                    if (RichiestaCorrente.Stato != "IL")
                        popupMenu.Items.Add(CreaRigoPopup("In lavorazione", chiudipage));
                    if (RichiestaCorrente.Stato != "AF")
                        popupMenu.Items.Add(CreaRigoPopup("Attesa fax", chiudipage));
                    if (RichiestaCorrente.Stato != "AD")
                        popupMenu.Items.Add(CreaRigoPopup("Attesa dati", chiudipage));
                    if (RichiestaCorrente.Stato != "AE")
                        popupMenu.Items.Add(CreaRigoPopup("Attesa email", chiudipage));
                    popupMenu.Items.Add(CreaRigoPopup("Contattare amministrazione", chiudipage));
                    // Reopening and undoing a closure make sense only for closed requests, and
                    // Chiusura below is offered only for requests that are not closed.
                    if (RichiestaCorrente.Stato == "CR")
                    {
                        popupMenu.Items.Add(CreaRigoPopup("Riapertura", chiudipage));
                        popupMenu.Items.Add(CreaRigoPopup("Annullamento chiusura", chiudipage));
                    }

                    popupMenu.Items.Add(CreaRigoPopup("Rilascia", chiudipage));
                    if (RichiestaCorrente.Stato != "CR")
                        popupMenu.Items.Add(CreaRigoPopup("Chiusura", chiudipage));
                    if (RichiestaCorrente.swUrgenza == true)
                        popupMenu.Items.Add(CreaRigoPopup("Togliere Urgenza", chiudipage));

                    // The lock is taken only after the menu is built. Every command except
                    // Intervento then ends in Rilascia, so the lock lasts while the operator
                    // chooses.
                    Lock(RichiestaCorrente);
                    RichiestaCorrente.IsLocked = StatoLock.LockatoMio;
                }
            }
            return popupMenu;
        }

        private MenuItem CreaRigoPopup(String Content, bool chiudipage)
        {
            MenuItem item = new MenuItem();
            item.Header = Content;
            item.Click += new RoutedEventHandler(EseguiComandoPopup);
            // The page-closing flag is stored on the item but is not read in this class.
            item.Tag = chiudipage;
            return item;
        }

        /// <summary>
        /// Commands are selected by header text, so the labels in CreaPopup must match these cases
        /// exactly. "Non disponibile" is both the submenu title and one of bridator items.
        /// </summary>
        public void EseguiComandoPopup(object sender, RoutedEventArgs e)
        {
            // Every command except Intervento reloads the list after running, so state changes
            // made on the service appear at once.
            bool refresh = true;
            MenuItem sel = (MenuItem)sender;
            // The header text is the command key, so renaming a label in CreaPopup without
            // changing its case here silently disables that command.
            switch (sel.Header.ToString())
            {
                case "Non risponde":
                    InvioIntervento("Non risponde", "TN");
                    break;
                case "Occupato":
                    InvioIntervento("Occupato", "TN");
                    break;
                case "Non disponibile":
                    InvioIntervento("Non disponibile", "TN");
                    break;
                case "Assente":
                    InvioIntervento("Assente", "TN");
                    break;
                case "Rilascia":
                    Rilascia();
                    break;
                case "In lavorazione":
                    InvioIntervento("In lavorazione", "IL");
                    break;
                case "Attesa fax":
                    InvioIntervento("Attesa fax", "AF");
                    break;
                case "Attesa dati":
                    InvioIntervento("Attesa dati", "AD");
                    break;
                case "Attesa email":
                    InvioIntervento("Attesa email", "AE");
                    break;
                case "Contattare amministrazione":
                    InvioIntervento("Contattare amministrazione", "CA");
                    break;
                case "Riapertura":
                    // Reopening posts an intervention with state AP.
                    InvioIntervento("Riapertura", "AP");
                    break;
                case "Annullamento chiusura":
                    CancellaIntervento();
                    break;
                case "Chiusura":
                    // Closing from the menu posts the fixed text "Date spiegazioni" with state CR.
                    // A detailed closing text goes through InvioInterventoChiusura on the entry
                    // page instead.
                    InvioIntervento("Date spiegazioni", "CR");
                    break;
                case "Intervento":
                    VediPageGestione();
                    // No reload here, because reloading would rebuild RichiestaCorrente's row
                    // while the entry page is working on it. The lock is kept until that page
                    // sends or leaves.
                    refresh = false;
                    TimerAttivabile = false;
                    break;
                case "Scarica allegato":
                    ScaricaAllegato();
                    break;
                case "Collegamenti esterni":
                    DatiCollegamento();
                    break;
                case "Togliere Urgenza":
                    TogliereUrgenza();
                    break;
            }

            // The menu is closed explicitly because a command may open a dialog or change page
            // while it is still showing.
            popupMenu.IsOpen = false;
            if (refresh)
                CaricaRichieste();
        }

        /// <summary>
        /// Finds the first file in the FTP folder "allegati" whose name starts with the request Id,
        /// lets the user pick a save path, downloads it, copies it from the shared folder to that
        /// path and opens it.
        /// </summary>
        private void ScaricaAllegato()
        {
            GestioneFtp ftp = new GestioneFtp();

            // A null list skips the search entirely, and the confirmation message below still
            // appears.
            String[] arr = ftp.GetFileList("allegati", "");

            if (arr != null)
            {
                foreach (string file in arr)
                {
                    // The Id is zero-padded to ten digits. For Id 42 the prefix is "0000000042",
                    // and a file named "0000000042_report.pdf" matches.
                    if (file.Substring(0, 10) == RichiestaCorrente.Id.ToString("0000000000"))
                    {
                        // Character 10 is the separator after the prefix. For the example above,
                        // nomefile becomes "report.pdf".
                        String nomefile = file.Substring(11);
                        string estensione = string.Empty;
                        // The split is at the first dot, so "a.b.pdf" gives the name "a" and the
                        // extension "b.pdf". A name that starts with a dot (pos 0) or has no dot
                        // keeps bridator whole text as the name, with an empty extension.
                        int pos = nomefile.IndexOf(".");
                        if (pos > 0)
                        {
                            estensione = nomefile.Substring(pos + 1);
                            nomefile = nomefile.Substring(0, pos);
                        }
                        // The copy source is the file's full name under DNRCOPIETEMP on the
                        // configured server share, not the trimmed display name.
                        String sorgente = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\DNRCOPIETEMP\\" + file;

                        // An empty path, such as a cancelled save dialog, skips both the download
                        // and the copy.
                        string percorso = Varie.SalvaFile(nomefile, estensione);
                        if (!String.IsNullOrEmpty(percorso))
                        {
                            // The download runs before File.Copy, which reads from the
                            // shared-folder path built above.
                            ftp.ScaricoFtp("allegati", file);
                            File.Copy(sorgente, percorso);
                            Varie.ProcessStart(percorso);
                        }
                        // Only the first matching file is handled, even if several share the
                        // prefix.
                        break;
                    }
                }
            }
            MessageBox.Show("Allegato scaricato", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }

        private void Rilascia()
        {
            // Clears the lock on the service and locally. The row is refreshed by the reload that
            // EseguiComandoPopup runs afterwards.
            UnLock(RichiestaCorrente);
            RichiestaCorrente.IsLocked = StatoLock.NonLockato;
        }

        private void InvioIntervento(String descrizione)
        {
            // An empty state posts the intervention text without changing the request's state.
            InvioIntervento(descrizione, "");
        }
        private void InvioIntervento(String descrizione, String stato)
        {
            // Without a current request nothing is sent and the lock is not released.
            if (RichiestaCorrente == null)
                return;
            WSInterventi.WSInterventiSoapClient ws = EndPoints.CreaIstanzaWSInterventi();
            try
            {
                WSInterventi.Interventi inte = new WSInterventi.Interventi();
                inte.IdAssistenza = RichiestaCorrente.Id;
                inte.DataIntervento = DateTime.Now;
                inte.Descrizione = descrizione;
                inte.SiglaOperatore = SiglaOperatore;
                // The third argument is null here. InvioInterventoChiusura is the one that passes
                // a read flag.
                ws.InvioIntervento(inte, stato, null);
            }
            catch (FaultException FEx)
            {

            }
            catch (Exception EX)
            {

            }
            ws.Abort();

            // Runs even when the send failed, so the request is unlocked in both cases.
            Rilascia();
        }

        private void TogliereUrgenza()
        {
            if (RichiestaCorrente == null)
                return;
            WSInterventi.WSInterventiSoapClient ws = EndPoints.CreaIstanzaWSInterventi();
            try
            {
                // The service call is keyed by request Id only, and Rilascia follows whatever the
                // outcome.
                ws.TogliereUrgenza(RichiestaCorrente.Id);
            }
            catch (FaultException FEx)
            {

            }
            catch (Exception EX)
            {

            }
            ws.Abort();

            Rilascia();
        }

        private void CancellaIntervento()
        {
            if (RichiestaCorrente == null)
                return;
            WSInterventi.WSInterventiSoapClient ws = EndPoints.CreaIstanzaWSInterventi();
            try
            {
                // First takes the newest intervention, since CaricaRichieste sorted the list
                // descending by date. It throws when the request has no interventions.
                ws.CancellaIntervento(RichiestaCorrente.Id, RichiestaCorrente.ListaInterventi.First().Id);
            }
            catch (FaultException FEx)
            {

            }
            catch (Exception EX)
            {

            }
            ws.Abort();

            Rilascia();
        }
        #endregion

        #region Page Gestione Interventi

        public void EsciPageGestione()
        {
            // The list is reloaded before the page is popped, so the page beneath shows the state
            // left by the intervention just sent.
            CaricaRichieste();
            Libreria.InfoPage.EsciPage(ListaUC);
        }

        public void VediPageGestione()
        {
            // A fresh intervention object gives the entry page an empty description each time it
            // opens.
            InterventoCorrente = new Interventi();

            // Appointment fields appear only when the configured database name matches the current
            // one, compared without regard to case.
            if (DatabaseMemorandum.ToUpper() == InfoGlobali.DatabaseCorrente.ToUpper())
                VisibilitaAppuntamento = System.Windows.Visibility.Visible;
            else
                VisibilitaAppuntamento = System.Windows.Visibility.Hidden;
            AppuntamentoOggetto = string.Empty;
            AppuntamentoLocalita = string.Empty;
            // MinValue, not null, marks no appointment chosen. InvioInterventoChiusura checks
            // both.
            AppuntamentoData = DateTime.MinValue;
            AppuntamentoOraInizio = null;
            AppuntamentoOraFine = null;

            Libreria.InfoPage.VediPage<UCGestioneInterventiGestione>(ListaUC, this);
        }

        /// <summary>
        /// Validates the optional appointment, adds its summary to the description, and posts the
        /// intervention with state CR unless swNoChiusura is set. It then saves the appointment,
        /// may notify the licence, releases the lock and leaves the page. An invalid appointment
        /// shows an error and returns before anything is sent.
        /// </summary>
        internal void InvioInterventoChiusura()
        {
            // Tri-state result: null means no appointment, true means valid, false means invalid
            // and aborts the send.
            bool? ctrapp = null;
            if (AppuntamentoData.HasValue && AppuntamentoData != DateTime.MinValue)
            {
                ctrapp = true;
                if (string.IsNullOrEmpty(AppuntamentoOggetto))
                    ctrapp = false;

                // Both times must be non-null and non-zero, so an appointment starting at exactly
                // 00:00 is rejected.
                if (Libreria.FunzioniNumeriche.IsNullOrZero(AppuntamentoOraInizio))
                    ctrapp = false;

                if (Libreria.FunzioniNumeriche.IsNullOrZero(AppuntamentoOraFine))
                    ctrapp = false;

                // Equal times pass. A start of 09:00 with an end of 08:30 fails and aborts the
                // send.
                if (ctrapp == true && AppuntamentoOraFine < AppuntamentoOraInizio)
                    ctrapp = false;

                if (ctrapp == false)
                {
                    MessageBox.Show("Controllare i dati dell'appuntamento", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return;
                }
                else
                {
                    // The first five characters of the time's default format keep hours and
                    // minutes, so 09:30 gives "09:30". The date part follows the current culture's
                    // short format.
                    String s = "Fissato appuntamento il " + AppuntamentoData.Value.ToShortDateString() + " alle " + AppuntamentoOraInizio.Value.ToString().Substring(0, 5);
                    // With an existing description, the appointment line is appended on a new line
                    // rather than replacing what the operator typed.
                    if (String.IsNullOrEmpty(InterventoCorrente.Descrizione))
                        InterventoCorrente.Descrizione = s;
                    else
                        InterventoCorrente.Descrizione += Environment.NewLine + s;
                }
            }

            WSInterventi.WSInterventiSoapClient ws = EndPoints.CreaIstanzaWSInterventi();
            try
            {
                bool? swletturachiusura = RichiestaCorrente.swLetturaChiusura;
                // When the notification flag is on, the read flag is forced to false. The
                // notification is sent separately further down.
                if (RichiestaCorrente.swLetturaChiusuraComunicazione == true)
                    swletturachiusura = false;

                WSInterventi.Interventi inte = new WSInterventi.Interventi();
                inte.IdAssistenza = RichiestaCorrente.Id;
                inte.DataIntervento = DateTime.Now;
                inte.Descrizione = InterventoCorrente.Descrizione;
                inte.SiglaOperatore = SiglaOperatore;

                // The state argument decides whether the request is closed: "CR" closes it and an
                // empty string leaves its state as it is.
                ws.InvioIntervento(inte, swNoChiusura ? "" : "CR", swletturachiusura);
            }
            catch (FaultException FEx)
            {

            }
            catch (Exception EX)
            {

            }
            ws.Abort();

            // The appointment is saved only when it passed validation, and this happens after the
            // service call regardless of that call's result.
            if (ctrapp == true)
                provider.AggiornaAppuntamento(RichiestaCorrente.LicenzaUso, AppuntamentoData, AppuntamentoOraInizio, AppuntamentoOraFine, AppuntamentoOggetto, AppuntamentoLocalita);

            // This service call is outside any try block, so a failure here propagates and skips
            // Rilascia and leaving the page.
            if (RichiestaCorrente.swLetturaChiusuraComunicazione == true)
            {
                LibreriaWS.WSAttivazioni.WSAttivazioniSoapClient wsa = EndPoints.CreaIstanzaWSAttivazioni();
                wsa.PutNotificheLicenza("ZENRELOR", "Chiusura intervento", InterventoCorrente.Descrizione, RichiestaCorrente.LicenzaUso.ToString());
            }
            // The lock taken when the menu opened is released before leaving, and EsciPageGestione
            // then reloads the list.
            Rilascia();
            EsciPageGestione();
        }

        /// <summary>
        /// Gathers everything the links page shows for the current request's licence: link records,
        /// per-year FE details as text lines, support and cloud flags, internal products and
        /// contacts. Then it pushes that page.
        /// </summary>
        public void DatiCollegamento()
        {
            // The timer is stopped so reloads do not run while the links page is open. AttivaTimer
            // starts it again.
            FermaTimer();

            // Link records store the licence as a string, so the numeric licence is converted
            // before comparing. FE records below are compared without conversion.
            ListaCollegamentiLicenza = new ObservableCollection<WSAttivazioni.DatiCollegamento>(ListaCollegamenti.Where(x => x.LicenzaUso == RichiestaCorrente.LicenzaUso.ToString()));

            ListaFeLicenzaUso = new ObservableCollection<String>();
            foreach (WSAttivazioni.FE fe in ListaFE.Where(x => x.LicenzaUso == RichiestaCorrente.LicenzaUso))
            {
                // Only the FE record for the year of the request date counts. An FE without one
                // produces no line.
                WSAttivazioni.FEAnno feanno = ListaFEAnno.FirstOrDefault(x => x.IdFE == fe.Id && x.Esercizio == RichiestaCorrente.DataRichiesta.Year);
                if (feanno != null)
                {
                    string descriz = string.Empty;
                    descriz = fe.Descrizione.Trim() + " - ";
                    // An xml-only entry shows just that fact, with a suffix when the portal code
                    // is TS. Otherwise the line lists Username, PasswordSito and CodiceAzienda,
                    // then the send mode.
                    if (feanno.swSoloXml == true)
                    {
                        descriz += "Solo xml";
                        if (feanno.Portale == "TS")
                            descriz += " - TeamSystem";
                    }
                    else
                    {
                        descriz += "Username : " + feanno.Username;
                        descriz += " - Password : " + feanno.PasswordSito;
                        descriz += " - Codice : " + feanno.CodiceAzienda + " - ";
                        if (feanno.swSoloInvio == true)
                            descriz += "Solo invio";
                        else
                            descriz += "Invio e ricezione";
                    }
                    ListaFeLicenzaUso.Add(descriz);
                }
            }

            // The flags are copied from the request, so they hold values only for rows filled in
            // the internal-anagrafica branch of CaricaRichieste.
            swAssistenzaEstesa = RichiestaCorrente.swAssistenzaEstesa;
            swCloud = RichiestaCorrente.swCloud;

            ListaProdottiInterno = provider.GetProdottiInterno(RichiestaCorrente.LicenzaUso);
            // IdAnagrafica is also set only in that branch, so for other rows contacts are
            // requested with its default value.
            ListaContatti = GestioneAnagraficaProvider.GetListaReferenti(RichiestaCorrente.IdAnagrafica);

            Libreria.InfoPage.VediPage<UCGestioneInterventiCollegamenti>(ListaUC, this);
        }


        /// <summary>
        /// Parses a link's pipe-separated Valori by position according to its Tipo and opens the
        /// matching modal dialog with this object as its source. Other Tipo values do nothing.
        /// </summary>
        internal void VisualizzaCollegamento(object oggettocollegato)
        {
            WSAttivazioni.DatiCollegamento dati = oggettocollegato as WSAttivazioni.DatiCollegamento;
            // Empty fields are kept by Split, so positions stay fixed. For example, "a||b" yields
            // three elements, the middle one empty.
            String[] arr = dati.Valori.Split('|');
            switch (dati.Tipo)
            {
                // The RT layout needs at least ten fields, indices 0 to 9. Index 7 is not read,
                // and indices 10 to 12 are optional flags.
                case "RT":
                    RTCorrente = new RT();
                    RTCorrente.RTTipo = arr[0];
                    if (!string.IsNullOrEmpty(arr[1]))
                    {
                        // The optional labels are stripped by length, so "Str:12" becomes "12".
                        // The check is case-sensitive.
                        if (arr[1].StartsWith("Str:"))
                            arr[1] = arr[1].Substring(4);
                        RTCorrente.IdStrutturaRicettiva = arr[1];
                    }
                    if (!string.IsNullOrEmpty(arr[2]))
                    {
                        if (arr[2].StartsWith("Sez:"))
                            arr[2] = arr[2].Substring(4);
                        RTCorrente.Sezionale = arr[2];
                    }
                    RTCorrente.RTMatricola = arr[3];
                    RTCorrente.RTModello = arr[4];
                    RTCorrente.RTIndirizzoIP = arr[5];
                    RTCorrente.RTPorta = arr[6];
                    // "Copie:2" becomes 2. Anything that is not a number after stripping makes
                    // Convert.ToInt32 throw.
                    if (!string.IsNullOrEmpty(arr[8]))
                    {
                        if (arr[8].StartsWith("Copie:"))
                            arr[8] = arr[8].Substring(6);
                        RTCorrente.RTNumeroCopie = Convert.ToInt32(arr[8]);
                    }

                    RTCorrente.RTStampaQuantita = false;
                    // Flags match on lowercase text, so "QTA" and "qta" both turn quantity
                    // printing on.
                    if (arr[9].ToLower() == "qta")
                        RTCorrente.RTStampaQuantita = true;

                    RTCorrente.RTArrotondamento = false;
                    RTCorrente.RTRidotto = false;
                    RTCorrente.RTPausa = false;

                    // The length check comes first, so older records with only ten fields leave
                    // these three flags false.
                    if (arr.Count() > 10 && !string.IsNullOrEmpty(arr[10]) && arr[10].ToLower() == "arr")
                    {
                        RTCorrente.RTArrotondamento = true;
                    }
                    if (arr.Count() > 11 && !string.IsNullOrEmpty(arr[11]) && arr[11].ToLower() == "ridotto")
                    {
                        RTCorrente.RTRidotto = true;
                    }
                    if (arr.Count() > 12 && !string.IsNullOrEmpty(arr[12]) && arr[12].ToLower() == "pci")
                    {
                        RTCorrente.RTPausa = true;
                    }
                    //VISUALIZZO LA POPUP DEL RT
                    WPFRT rt = new WPFRT(this);
                    rt.ShowDialog();
                    break;
                // The CM layout needs five fields: type, user, password, code and a two-way flag.
                case "CM":
                    ChannelCorrente = new CM();
                    ChannelCorrente.TipoChannelManager = arr[0];
                    ChannelCorrente.UtenteChannelManager = arr[1];
                    ChannelCorrente.PasswordChannelManager = arr[2];
                    ChannelCorrente.CodiceHotelChannelManager = arr[3];
                    ChannelCorrente.sw2Vie = false;
                    // Only the text "true", in any case, sets the flag. Any other value leaves it
                    // false.
                    if (arr[4].ToLower() == "true")
                        ChannelCorrente.sw2Vie = true;

                    //VISUALIZZO LA POPUP DEL CHANNEL MANAGER
                    WPFChannelManager cm = new WPFChannelManager(this);
                    cm.ShowDialog();
                    break;
            }
        }

        internal void VisualizzaSospesi()
        {
            // Uses ClienteCorrente, which CreaPopup sets. IdClifor must have a value, since .Value
            // is read directly.
            AnagraficaInterna ana = ListaAnagrafiche.First(x => x.LicenzaUso == ClienteCorrente.LicenzaUso);
            ListaSospesi = Libreria.PartiteAperte.LeggiPartite(ana.IdClifor.Value, 0, "C");

            // Fully settled items are dropped before the totals are computed, so the totals cover
            // only open amounts.
            ListaSospesi = new ObservableCollection<Libreria.PartiteAperte.Partite>(ListaSospesi.Where(x => x.DaSaldare != 0));

            TotaleDocumenti = ListaSospesi.Select(x => x.Importo).Sum();
            TotaleSrenrilor = ListaSospesi.Select(x => x.Srenrilor).Sum();
            TotaleDaSaldare = ListaSospesi.Select(x => x.DaSaldare).Sum();

            Libreria.InfoPage.VediPage<UCVisualizzaSospesi>(ListaUC, this);
        }

        /// <summary>
        /// View instance that LeggiXml, UCDocumento and ChiudiDocumento resize and drive. It must
        /// be assigned by the page before any of them is called.
        /// </summary>
        public UCVisualizzaSospesi UCP;

        private FatturazioneElettronicaProvider ProviderFE { get; set; }
        public FatturazioneElettronicaVVM VVMFE { get; set; }
        /// <summary>
        /// Opens an electronic document either embedded in the balances page or through the FE
        /// module's external viewer. The choice depends on the available screen width. A null or
        /// zero id does nothing.
        /// </summary>
        internal void LeggiXml(Int32? idfe)
        {
            // A new FE provider and view model are created on each call, so no state carries over
            // between documents.
            ProviderFE = new FatturazioneElettronicaProvider();
            VVMFE = new FatturazioneElettronicaVVM(ProviderFE);

            if (!Libreria.FunzioniNumeriche.IsNullOrZero(idfe))
            {
                Tabellafe tabfe = ProviderFE.GetTabellaFe(idfe.Value);
                String percorsofile = VVMFE.VisualizzaDocumentoEsterno(idfe);
                // UCDocumento(true) resizes the page and reports whether there is room for the
                // embedded pane. When there is not, the external viewer is used instead.
                if (!UCDocumento(true))
                {
                    VVMFE.VisualizzazioneDocumentoEsterno(percorsofile, tabfe);
                }
                else
                {
                    // The attachments button starts hidden with idfe 0 and is shown only for a
                    // table entry flagged with an attachment, so a previous document's setting
                    // does not linger.
                    UCP.btnAllegati.Visibility = System.Windows.Visibility.Hidden;
                    UCP.idfe = 0;
                    if (tabfe != null && tabfe.swAllegato == true)
                    {
                        UCP.btnAllegati.Visibility = System.Windows.Visibility.Visible;
                        UCP.idfe = tabfe.Id;
                    }
                    UCP.webDocumento.Navigate(new Uri("file:///" + percorsofile));
                }
            }
        }

        /// <summary>
        /// Returns true and widens the page to 1780 with an 880 document column only when requested
        /// and the usable width allows it. Otherwise it sets the 900 layout with the column
        /// collapsed and returns false.
        /// </summary>
        internal bool UCDocumento(bool swvisualizzazione)
        {
            if(!swvisualizzazione)
            {
                UCP.Width = 900;
                UCP.grdDoc.Width = new System.Windows.GridLength(0);
                return false;
            }

            // Usable width is the screen width minus 50, minus the space a right-side taskbar
            // takes. For a 1920 screen with its taskbar at the bottom that gives 1870, wide
            // enough.
            double wtelaeffettiva = SystemParameters.PrimaryScreenWidth - 50 - (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Right - System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Right);

            // With a 1680 screen the usable width is 1630, so the narrow layout is kept and the
            // caller falls back to the external viewer.
            if (wtelaeffettiva < 1780)
            {
                UCP.Width = 900;
                UCP.grdDoc.Width = new System.Windows.GridLength(0);
                return false;
            }

            UCP.Width = 1780;
            UCP.grdDoc.Width = new System.Windows.GridLength(880);
            return true;
            
        }

        internal void ChiudiDocumento()
        {
            // Collapses the document column and sets a width of 980.
            UCP.Width = 980;
            UCP.grdDoc.Width = new System.Windows.GridLength(0);
        }

        internal void NuovoContatto()
        {
            // The new contact is tied to the internal anagrafica of ClienteCorrente, and First
            // requires that record to exist.
            AnagraficaInterna ana = ListaAnagrafiche.First(x => x.LicenzaUso == ClienteCorrente.LicenzaUso);
            ReferenteCorrente = new Referenti();
            ReferenteCorrente.IdAnagrafica = ana.IdAnagrafica;
            WPFReferenti wr = new WPFReferenti(this);
            wr.ShowDialog();
        }

        internal void AggiornaReferente()
        {
            AnagraficaInterna ana = ListaAnagrafiche.First(x => x.LicenzaUso == ClienteCorrente.LicenzaUso);
            // Saves the contact and then reloads the whole contact list for the same anagrafica,
            // so the page reflects what was stored.
            GestioneAnagraficaProvider.AggiornaReferente(ReferenteCorrente);
            ListaContatti = GestioneAnagraficaProvider.GetListaReferenti(ana.IdAnagrafica);
        }

        internal void AggiornaIdReferente()
        {
            AnagraficaInterna ana = ListaAnagrafiche.First(x => x.LicenzaUso == ClienteCorrente.LicenzaUso);
            // Same pattern as AggiornaReferente, using the provider's id-update call.
            GestioneAnagraficaProvider.AggiornaIdReferente(ReferenteCorrente);
            ListaContatti = GestioneAnagraficaProvider.GetListaReferenti(ana.IdAnagrafica);
        }

        internal void FermaTimer()
        {
            timervisualizzazione.Stop();
        }

        internal void AttivaTimer()
        {
            timervisualizzazione.Start();
        }

        #endregion

        internal void CambiaLicenza()
        {
            // Switching licence is allowed only under this licence value. Otherwise the call does
            // nothing.
            if (InfoGlobali.LicenzaUso != "9999")
                return;

            // The timer is stopped so no automatic reload runs with the old licence while the
            // prompt is open.
            FermaTimer();
            Controlli.InputBox ib = new Controlli.InputBox("Licenza d'uso", Controlli.TipoTexbox.Interi, 6);
            // A cancelled prompt keeps the current licence, but both lists are still reloaded
            // below.
            if (ib.ShowDialog())
                LicenzaUsoRivenditore = ib.Valore.ToString();
            // Clients are reloaded before requests because the request mapping looks names up in
            // ListaClienti. CaricaRichieste also restarts the timer.
            CaricaClienti();
            CaricaRichieste();
        }

        /// <summary>
        /// Flattens the current list into report rows, one per intervention, and opens the
        /// StampaInterventi report. A request with three interventions gives three rows, and one
        /// with none gives a single row without intervention fields.
        /// </summary>
        internal void Stampa()
        {
            ObservableCollection<AssistenzaStampa> stampa = new ObservableCollection<AssistenzaStampa>();
            foreach (Assistenza ass in ListaRichieste)
            {
                if (ass.ListaInterventi.Count() == 0)
                {
                    AssistenzaStampa nuovo = new AssistenzaStampa();
                    nuovo.LicenzaUso = ass.LicenzaUso;
                    nuovo.Id = ass.Id;
                    nuovo.RagionprineVane = ass.RagionprineVane;
                    nuovo.DataRichiesta = ass.DataRichiesta;
                    nuovo.NomeContatto = ass.NomeContatto;
                    nuovo.Descrizione = ass.Descrizione;
                    stampa.Add(nuovo);
                }
                else
                {
                    foreach (Interventi int1 in ass.ListaInterventi)
                    {
                        AssistenzaStampa nuovo = new AssistenzaStampa();
                        nuovo.LicenzaUso = ass.LicenzaUso;
                        nuovo.Id = ass.Id;
                        nuovo.RagionprineVane = ass.RagionprineVane;
                        nuovo.DataRichiesta = ass.DataRichiesta;
                        nuovo.NomeContatto = ass.NomeContatto;
                        nuovo.Descrizione = ass.Descrizione;
                        nuovo.IdIntervento = int1.Id;
                        nuovo.DataIntervento = int1.DataIntervento;
                        nuovo.DescrizioneIntervento = int1.Descrizione;
                        nuovo.SiglaOperatore = int1.SiglaOperatore;
                        stampa.Add(nuovo);
                    }
                }
            }

            // Ordering by request Id and then intervention Id keeps each request's rows together,
            // in intervention Id order rather than the date order used on screen.
            stampa = new ObservableCollection<AssistenzaStampa>(stampa.OrderBy(x => x.Id).ThenBy(d => d.IdIntervento));
            ElsatixRepo elsatix = new ElsatixRepo("GestioneInterventi", stampa, "StampaInterventi.rdlc");
            elsatix.Show();
        }

        internal void SbloccaRichieste()
        {
            WSInterventi.WSInterventiSoapClient ws = EndPoints.CreaIstanzaWSInterventi();
            try
            {
                // A failure is ignored, and the list is reloaded either way so the lock states
                // shown match what the service returns.
                ws.SbloccaRichieste();
            }
            catch (Exception Ex)
            {

            }
            ws.Abort();
            CaricaRichieste();
        }
    }
}
