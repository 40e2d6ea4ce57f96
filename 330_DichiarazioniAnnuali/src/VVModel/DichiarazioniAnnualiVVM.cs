/*
 * Runs the Certificazione Unica (CU) part of the annual declarations screen. It picks the model
 * year, builds the side panel of CU sections, and shows the CU front page for that year. It loads,
 * saves, deletes and recalculates that front page through the provider. It opens the instruction
 * and model PDFs and prints ordinary or summary CU PDFs, either for one company, in batch for all
 * companies, or as one file per employee. CertificazioneUnica must run first, because it sets
 * AnnoModello, the panel and the rectification list. Later steps share AnnoRedditi, AnnoModello,
 * AziendaCorrente, AziendaStampa, nomefile, the batch flag and the page stack ListaUC.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Collections;
using System.IO;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media.Animation;
using Microsoft.Win32;
using Libreria;
using GestioneAnagrafica.Model;
using Controlli;
using Controlli.Command;
using Controlli.Messaggio;
using LibreriaPDF;
using Libreria.GestioneTabelle;
using System.Runtime.CompilerServices;
using DichiarazioniAnnuali;
using DichiarazioniAnnuali.Model;


namespace DichiarazioniAnnuali.VVModel
{
    #region classe DichiarazioniAnnualiVVM

    public partial class DichiarazioniAnnualiVVM : Libreria.ZENRELORModel
    {
        #region proprietà

        #region bitmap
        private System.Windows.Media.Imaging.BitmapImage iconaseleziona;
        #endregion

        #region bool

        private bool swfilecu;
        private bool swcula;
        private bool swculd;

        private bool swld;
        private bool swintegrativild;
        private bool swrecuperointeressi;
        private bool swla;
        private bool swst;
        private bool swcc2012;

        private bool swcudstampa;
        private bool swcustampa;
        private bool sw770stampa;
        private bool sworiginalecud;
        private bool sworiginale770;
        private bool swcopiacud;
        private bool swcopia770;
        private bool swcopiadatorecud;
        private bool swcopiacontribuente770;
        private bool sw8permillecud;
        private bool swfronteretrocud;
        private bool swstampafrontespizio;
        private bool swstampatutto770;

        private bool swstampala;
        private bool swstampald;
        private bool swstampast;
        private bool swstampasv;
        private bool swstampasx;
        private bool swstampass;
        private bool swstampasy;

        /// <summary>
        /// Batch flag for CU printing. When it is true, files go straight into the export folder
        /// with no save dialog and no viewer. It is compared with == true and != true, so null
        /// behaves like false.
        /// </summary>
        private bool? swsenzavisualizzazione;

        private bool swcorrezioneai;
        private bool swirepa;

        private bool swfrontespiziocu;
        /// <summary>
        /// Whether the front-page section is included in a CU print. The two print-type setters
        /// below switch it on or off.
        /// </summary>
        public bool swFrontespizioCU
        {
            get { return swfrontespiziocu; }
            set
            {
                swfrontespiziocu = value;
                OnPropertyChanged("swFrontespizioCU");
            }
        }

        private bool swstampacusintetica;
        /// <summary>
        /// Choosing the summary CU clears the ordinary choice. If no section is selected, it turns
        /// on LA and LD and leaves the front page off. If no copy is selected, it turns on all
        /// three copies. Setting false only stores the value, so a selection the user already made
        /// is never overwritten.
        /// </summary>
        public bool swStampaCUSintetica
        {
            get { return swstampacusintetica; }
            set
            {
                swstampacusintetica = value;

                if (value)
                {
                    swStampaCUOrdinaria = false;
                    if (swCULD == false && swCULA == false && swFrontespizioCU == false)
                    {
                        swFrontespizioCU = false;
                        swCULA = true;
                        swCULD = true;
                    }
                    if (swOriginaleCUD == false && swCopiaCUD == false && swCopiaDatoreCUD == false)
                    {
                        swOriginaleCUD = true;
                        swCopiaCUD = true;
                        swCopiaDatoreCUD = true;
                    }
                }

                OnPropertyChanged("swStampaCUSintetica");
            }
        }

        private bool swstampacuordinaria;
        /// <summary>
        /// Mirrors the summary setter. The difference is that the ordinary CU defaults the front
        /// page to on when no section is selected.
        /// </summary>
        public bool swStampaCUOrdinaria
        {
            get { return swstampacuordinaria; }
            set
            {
                swstampacuordinaria = value;

                if (value)
                {
                    // The setter of the other print type only clears this one when bridator own value
                    // is true. Assigning false therefore never bounces back here, and there is no
                    // recursion.
                    swStampaCUSintetica = false;
                    if (swCULD == false && swCULA == false && swFrontespizioCU == false)
                    {
                        swFrontespizioCU = true;
                        swCULA = true;
                        swCULD = true;
                    }
                    if (swOriginaleCUD == false && swCopiaCUD == false && swCopiaDatoreCUD == false)
                    {
                        swOriginaleCUD = true;
                        swCopiaCUD = true;
                        swCopiaDatoreCUD = true;
                    }
                }
                OnPropertyChanged("swStampaCUOrdinaria");
            }
        }
        #endregion

        #region comandi

        /// <summary>
        /// Set by CertificazioneUnica. It leaves the CU page through EsciCU.
        /// </summary>
        public DelegateCommand EsciCUCommand { get; private set; }
        /// <summary>
        /// Set by MostraFrontespizioCU before the model check, so the user can leave the front page
        /// even when no model exists for the year.
        /// </summary>
        public DelegateCommand EsciFrontespizioCUCommand { get; private set; }
        /// <summary>
        /// Enabled only while a front page is loaded (AbilitaAggiornaFrontespizioCU).
        /// </summary>
        public DelegateCommand AggiornaFrontespizioCUCommand { get; private set; }
        /// <summary>
        /// Enabled only for a loaded front page with a non-zero Id.
        /// </summary>
        public DelegateCommand CancellaFrontespizioCUCommand { get; private set; }
        /// <summary>
        /// Shares the enable rule of the delete command, so recalculation also needs a front page
        /// with a non-zero Id.
        /// </summary>
        public DelegateCommand RicalcolaFrontespizioCUCommand { get; private set; }
        #endregion

        #region stack
        // stack pagine ricerca
        public Stack<UserControl> ListaUC;
        #endregion

        #region DateTime

        /// <summary>
        /// Snapshot of the signing date taken when the front page is loaded. AggiornaFrontespizioCU
        /// compares against it to notice that the user changed the date.
        /// </summary>
        private DateTime? datafirma;
        /// <summary>
        /// Snapshot of the commitment date, used the same way as datafirma.
        /// </summary>
        private DateTime? dataimpegno;
        private DateTime datastampa;
        #endregion

        #region modelli

        private Libreria.Email.AccountUtente accountinvio;

        public LibreriaPDF.MergePdf Pdf770;



        private System.IO.StreamWriter file770;

        /// <summary>
        /// Output name for CU printing. It first holds the bare model name used to check that the
        /// template exists. It is then replaced by the full file path that the year-specific
        /// builder writes.
        /// </summary>
        private string nomefile;

        private int totb;

        private int totd;
        private int tote;
        private int totf;



        private int totg;

        private int toth;

        private int toti;

        private int totj;

        private int totc;


        private string cfpercipiente;


        private System.Windows.Controls.UserControl quadroattivo;

        /// <summary>
        /// Data access used to read, save, delete and recalculate the CU front page and to spread
        /// dates across companies.
        /// </summary>
        private DichiarazioniAnnuali.DataAccess.DichiarazioniAnnualiProvider provider;
        private ObservableCollection<InfoCud> listala;


        private DichiarazioniAnnuali.Model.Latestata770 testatalacorrente;

        private DichiarazioniAnnuali.Model.Ladettaglio770 quadrolacorrente;




        private ObservableCollection<Soggettiestinti> listaestinti;

        private DichiarazioniAnnuali.Model.Soggettiestinti estintocorrente;

        private ObservableCollection<DichiarazioniAnnuali.Model.Ladettaglio770> quadrila;


        private DichiarazioniAnnuali.Model.Quadrost rigostcorrente;

        private ObservableCollection<DichiarazioniAnnuali.Model.Quadrost> righist;


        private DichiarazioniAnnuali.Model.Quadrost2 rigost2corrente;

        private ObservableCollection<DichiarazioniAnnuali.Model.Quadrost2> righist2;


        private DichiarazioniAnnuali.Model.Quadrosv rigosvcorrente;

        private ObservableCollection<DichiarazioniAnnuali.Model.Quadrosv> righisv;


        private DichiarazioniAnnuali.Model.Testatasx quadrosxcorrente;

        private ObservableCollection<DichiarazioniAnnuali.Model.Dettagliosx> righisx;

        private DichiarazioniAnnuali.Model.Dettagliosx rigosxcorrente;


        private DichiarazioniAnnuali.Model.Quadross quadrosscorrente;

        private bool modificast;


        private DichiarazioniAnnuali.Model.Quadrosy quadrosycorrente;

        private DichiarazioniAnnuali.Model.Quadrosyesteri quadrosyesterocorrente;

        private ObservableCollection<DichiarazioniAnnuali.Model.Quadrosyesteri> datisyesteri;

        private bool nuovosyestero;

        private int totquadrisy;
        #endregion

        #region int

        private int mesestampa;
        private int annostampa;
        private int annoredditi;

        private int? rigoattuale;
        private int? progressivoattuale;

        private int totaledichiarazionielenco;

        #endregion

        #region ObservableCollection

        private Aziende aziendacorrente;
        private Aziende aziendaacquisizione;
        private Aziende aziendastampa;
        private Aziende aziendaquadra;
        private ObservableCollection<Dipendente> listadipendenti;
        private ObservableCollection<Dipendente> listadipendentistampa;
        private Dipendente dipendenteacquisizione;
        private Dipendente dipendentestampa;

        private ObservableCollection<DatoDichiarazione> datielencodichiarazioni;

        private DichiarazioniAnnuali.Model.Frontespizio770 frontespiziocorrente;


        private ObservableCollection<Quadross> quadriss;



        private Aziende aziendafile;
        private Aziende aziendaital;

        // lista delle selezioni per file telematico CU
        private SelezioniAnagrafiche selezioneanagraficafile;
        private ObservableCollection<SelezioniAnagrafiche> listaselezionianagrafiche;
        // studi commercialisti per invii telematici di CU e 770
        private ObservableCollection<Studio> listastudi;
        private Studio studiocorrente;
        // serve quando si presenta una schermata per richiedere lo studio ma in stampa non è presente
        private Studio studiocorrentestampa;
        // serve quando si devono leggere le attestazioni e non è malizioso prendere come studio quello installato sulla macchina
        private Studio studiofornitore;

        private ObservableCollection<Aziende> aziendefile;

        private bool switalld;

        private bool switalla;

        private bool switalst;

        private bool switalsx;

        private string prggarlalor;

        private string arcgarlalor;

        private bool switalstampa;



        // mail per invio comunicazione dati fiscali
        private bool abilitanota;
        private bool abilitasceltanota;
        private ObservableCollection<DatiEmail> dipendentiemail;
        private ObservableCollection<DatoAPPCedolino> dipendentiapp;
        private ObservableCollection<Libreria.Email.AccountUtente> accounts;



        private ObservableCollection<InfoCud> listacud;

        private string descrizionerigo;

        /// <summary>
        /// Model year chosen by CertificazioneUnica. It can be lower than AnnoRedditi + 1 when the
        /// newer model does not exist yet.
        /// </summary>
        private int annomodello;

        private ObservableCollection<Tabelle> notecud;

        private Tabelle notacud;

        // per tabella comuni al 31 dicembre, indispensabile per casi di modifiche ai comuni
        private string comunefiscaleannoprecedente;
        private string comunefiscaleanno;
        private string comunefiscaleannosuccessivo;

        private Percipiente percipientecorrente;

        private ObservableCollection<Percipiente> listapercipienti;


        private Ldtestata770 testatacorrente;

        private ObservableCollection<Lddettaglio770> dettagli770;

        private Lddettaglio770 dettagliocorrente;

        private ObservableCollection<Annotazioni770> annotazionicorrenti;

        private Annotazioni770 annotazionecorrente;


        #endregion

        #region Tabelle

        private Tabelle ordinestampaaziende;

        private ObservableCollection<Tabelle> listaattivita;
        private Tabelle attivitastampa;
        private Tabelle tipostampa;

        private ObservableCollection<Tabelle> tipirettifichecu;
        /// <summary>
        /// Rectification types offered on the CU screens. CertificazioneUnica rebuilds the list
        /// with codes A, R and S.
        /// </summary>
        public ObservableCollection<Tabelle> TipiRettificheCU
        {
            get { return tipirettifichecu; }
            set
            {
                tipirettifichecu = value;
                OnPropertyChanged("TipiRettificheCU");
            }
        }

        private Tabelle tiporettificacu;
        /// <summary>
        /// The rectification type the user selected from TipiRettificheCU.
        /// </summary>
        public Tabelle TipoRettificaCU
        {
            get { return tiporettificacu; }
            set
            {
                tiporettificacu = value;
                OnPropertyChanged("TipoRettificaCU");
            }
        }

        private FrontespizioCU frontespiziocucorrente;
        /// <summary>
        /// Front page being edited, loaded by CaricaFrontespizioCU for the current company and
        /// income year. The update command needs it to be non-null, and the delete and recalculate
        /// commands also need a non-zero Id.
        /// </summary>
        public FrontespizioCU FrontespizioCUCorrente
        {
            get { return frontespiziocucorrente; }
            set
            {
                frontespiziocucorrente = value;
                OnPropertyChanged("FrontespizioCUCorrente");
            }
        }

        #endregion

        #region tipi grafici

        private Visibility swcudvisible;
        private Visibility swcuvisible;
        private Visibility correzioneaivisible;
        private Visibility irepavisible;

        private Visibility visibilitycorrmesicarichi;
        /// <summary>
        /// Derived only from AnnoRedditi. It is visible for income year 2023 and collapsed for
        /// every other year.
        /// </summary>
        public Visibility VisibilityCorrMesiCarichi
        {
            get
            {
                return AnnoRedditi == 2023 ? Visibility.Visible : Visibility.Collapsed;
            }
        }

        private Visibility visibilitycorr25;
        public Visibility VisibilityCorr25
        {
            get { return visibilitycorr25; }
            set
            {
                visibilitycorr25 = value;
                OnPropertyChanged("VisibilityCorr25");
            }
        }

        #endregion

        #region string
        private string stringaacquisizioneld;
        private string stringaacquisizionela;
        private string stringaacquisizione;
        private string stringastampa;

        // protocollo file telematico
        private string protocolloinvio;
        /// <summary>
        /// Submission protocol of the CU telematic file. The setter raises change notification so
        /// bound controls refresh.
        /// </summary>
        public string ProtocolloInvio
        {
            get { return protocolloinvio; }
            set
            {
                protocolloinvio = value;
                OnPropertyChanged("ProtocolloInvio");
            }
        }

        #endregion

        #region int
        /// <summary>
        /// Income-year threshold used by ModelliCU. Years up to and including 2014 get the single
        /// combined model file, and later years get separate ordinary and summary files.
        /// </summary>
        private const int AnnoAttuale = 2014;

        #endregion
        #endregion

        #region metodi

        #region inizializzazione procedura certificazione unica

        /// <summary>
        /// Entry point of the CU procedure. It fixes the model year, rebuilds the side panel with
        /// one button per CU section, shows the CU management view and fills the rectification
        /// types. The other CU methods rely on AnnoModello and TipiRettificheCU being set here.
        /// </summary>
        public void CertificazioneUnica()
        {
            // Searches downward from the year after the income year for the first year that
            // esistemodello accepts. For example, with AnnoRedditi 2024 it tries 2025 first and
            // falls back to 2024 if the 2025 model is not available.
            int i = this.AnnoRedditi + 1;
            while (!esistemodello(i)) i--;
            this.AnnoModello = i;
            // The general exit closes the whole DichiarazioniAnnuali page, while EsciCUCommand
            // below only leaves the CU page.
            this.EsciCommand = new DelegateCommand(o => InfoGlobali.ChiudiPagina("DichiarazioniAnnuali"), o => true);
            // The panel is emptied before adding buttons, so calling this again does not duplicate
            // them. The panel is also made visible in case a section hid it.
            this.Pannello.Svuota();
            if (this.Pannello.Visibility == Visibility.Collapsed) this.Pannello.Visibility = Visibility.Visible;
            // Clears the highlighted button, so no section appears selected when the CU menu
            // opens.
            this.Pannello.BottoneAttivo = "";
            this.Pannello.AggiungiBottone("Frontespizio", FrontespizioCU);
            this.Pannello.AggiungiBottone("Lavoro Dipendente", QuadroLDCU);
            this.Pannello.AggiungiBottone("Lavoro Autonomo", QuadroLACU);
            this.Pannello.AggiungiBottone("Elenco Dichiarazioni", ElencoDichiarazioni);
            this.Pannello.AggiungiBottone("File Telematico", FileTelematicoCU);
            this.Pannello.AggiungiBottone("Quadrature", Quadrature);
            this.Pannello.AggiungiBottone("Totali", TotaliLD);
            this.Pannello.AggiungiBottone("Istruzioni", IstruzioniCU);
            this.Pannello.AggiungiBottone("Modelli", ModelliCU);
            this.EsciCUCommand = new DelegateCommand(o => EsciCU(), o => true);
            InfoPage.VediPage<DichiarazioniAnnuali.View.UCGestioneCU>(ListaUC, this);
            // A new collection is built on every call, so entering CU again does not add the three
            // types twice.
            TipiRettificheCU = new ObservableCollection<Tabelle>();
            TipiRettificheCU.Add(new Tabelle() { Codice = "A", Descrizione = "Annullamento" });
            TipiRettificheCU.Add(new Tabelle() { Codice = "R", Descrizione = "Reinvio Parziale" });
            TipiRettificheCU.Add(new Tabelle() { Codice = "S", Descrizione = "Sostituzione" });

        }
        /// <summary>
        /// Hides the panel and shows the front-page management view, then fills it. This order is
        /// required because MostraFrontespizioCU takes that view from the top of ListaUC.
        /// </summary>
        public void FrontespizioCU()
        {
            this.Pannello.Visibility = Visibility.Collapsed;
            InfoPage.VediPage<DichiarazioniAnnuali.View.UCFrontespizioCUGestione>(ListaUC, this);
            MostraFrontespizioCU();
        }

        /// <summary>
        /// The employee-income section reuses the existing CUD model screen.
        /// </summary>
        public void QuadroLDCU()
        {
            ModelliCUD();
        }

        /// <summary>
        /// The self-employment section reuses the existing LA screen.
        /// </summary>
        public void QuadroLACU()
        {
            QuadroLA();
        }

        public void FileTelematicoCU()
        {
            // The CU flag is set before the telematic screen is initialised, so that screen runs
            // in CU mode.
            this.swFileCU = true;
            inizializzauctelematico();
        }

        /// <summary>
        /// Leaves the current CU page and shows the panel again with no active button. CreaPannello
        /// then rebuilds the panel's contents.
        /// </summary>
        public void EsciCU()
        {
            InfoPage.EsciPage(ListaUC);
            this.Pannello.Visibility = Visibility.Visible;
            this.Pannello.BottoneAttivo = "";
            CreaPannello();
        }
        #endregion inizializzazione procedura

        #region quadro F.U

        /// <summary>
        /// Fills the front-page view with the year-specific control and its commands, then loads
        /// the data. If no FrontespizioCU model exists for the model year, it stops after setting
        /// the exit command, so the view stays empty but can still be left.
        /// </summary>
        public void MostraFrontespizioCU()
        {
            this.EsciFrontespizioCUCommand = new DelegateCommand(o => esciquadri(), o => true);
            if(!esistemodello("FrontespizioCU", this.annomodello)) return;
            AnnoModello = annomodello;
            // The update, delete and recalculate commands are created only after the model check,
            // so they exist only when a year-specific front page will be shown.
            this.AggiornaFrontespizioCUCommand = new DelegateCommand(o => AggiornaFrontespizioCU(),  o => AbilitaAggiornaFrontespizioCU());
            this.CancellaFrontespizioCUCommand = new DelegateCommand(o => CancellaFrontespizioCU(), o => AbilitaCancellaFrontespizioCU());
            this.RicalcolaFrontespizioCUCommand = new DelegateCommand(o => RicalcolaFrontespizioCU(), o => AbilitaCancellaFrontespizioCU());
            // Relies on FrontespizioCU having just placed this view at the top of ListaUC.
            DichiarazioniAnnuali.View.UCFrontespizioCUGestione p = (ListaUC.Peek() as DichiarazioniAnnuali.View.UCFrontespizioCUGestione);
            // The front-page control is found by name from the model year, so each year needs bridator
            // own class in a namespace named after that year.
            string nomeclasse = "DichiarazioniAnnuali.Anno" + AnnoModello.ToString() + ".UCFrontespizioCU";
            // Built from the class name string. For example, model year 2025 gives
            // DichiarazioniAnnuali.Anno2025.UCFrontespizioCU.
            object o1 = creaElemento(nomeclasse);
            QuadroAttivo = (o1 as UserControl);
            p.svmodello.Content = QuadroAttivo;
            // Two ways the submission commitment can be taken: Id 1 by the taxpayer, Id 2 by the
            // intermediary.
            TipiImpegniFrontespizio = new ObservableCollection<SezioneFrontespizio>();
            TipiImpegniFrontespizio.Add(new SezioneFrontespizio() { Id = 1, Descrizione = "Dal contribuente" });
            TipiImpegniFrontespizio.Add(new SezioneFrontespizio() { Id = 2, Descrizione = "Dall'intermediario" });
            // Loading comes last, after the control and its lists exist for the data to bind to.
            CaricaFrontespizioCU();
        }
        public bool AbilitaAggiornaFrontespizioCU()
        {
            return this.FrontespizioCUCorrente != null;
        }
        public bool AbilitaCancellaFrontespizioCU()
        {
            if (this.FrontespizioCUCorrente == null) return false;
            return this.FrontespizioCUCorrente.Id != 0;
        }
        /// <summary>
        /// Reads the front page for the current company and income year. It also keeps copies of
        /// its two dates, so AggiornaFrontespizioCU can tell whether the user edited them.
        /// </summary>
        public void CaricaFrontespizioCU() 
        {
            this.FrontespizioCUCorrente = provider.GetFrontespizioCU(this.AziendaCorrente.Id, this.AnnoRedditi);
            this.datafirma = this.FrontespizioCUCorrente.DataFirmaSostituto;
            this.dataimpegno = this.FrontespizioCUCorrente.DataImpegno;
        }
        /// <summary>
        /// Before saving, each date that differs from its loaded copy triggers a question about
        /// applying it to every company for the income year. Comparing the nullable values also
        /// counts a date added to or cleared from an empty field as a change. The snapshot is
        /// refreshed whatever the answer, so the same question is not asked again on the next save.
        /// Only after these checks is the current company's record written.
        /// </summary>
        public void AggiornaFrontespizioCU()
        {
            if (this.datafirma != this.FrontespizioCUCorrente.DataFirmaSostituto)
            {
                MessageBoxResult m = MessageBox.Show("Imposto la data firma sostituto per tutte le aziende?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                if (m == MessageBoxResult.Yes) provider.Cambiadatasostituto(this.FrontespizioCUCorrente.DataFirmaSostituto, AnnoRedditi);
                datafirma = this.FrontespizioCUCorrente.DataFirmaSostituto;
            }
            if (this.dataimpegno != this.FrontespizioCUCorrente.DataImpegno) {
                MessageBoxResult m = MessageBox.Show("Imposto la data impegno per tutte le aziende?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                if (m == MessageBoxResult.Yes) provider.Cambiadataimpegno(this.FrontespizioCUCorrente.DataImpegno, AnnoRedditi);
                    dataimpegno = this.FrontespizioCUCorrente.DataImpegno;
            }
            provider.AggiornaFrontespizioCU(this.FrontespizioCUCorrente);
        }

        public void CancellaFrontespizioCU()
        {
            // Deletion happens only after the user confirms. The page is then left, because the
            // view has nothing left to show.
            if (Libreria.Varie.ConfermaCancellazione())
            {
                provider.CancellaFrontespizioCU(this.FrontespizioCUCorrente.Id);
                esciquadri();
            }

        }

        /// <summary>
        /// Yes recalculates only the current company, No passes a null code so the provider handles
        /// all companies, and Cancel does nothing. The wait cursor covers the provider call. The
        /// front page is reloaded afterwards so the screen shows the recalculated values.
        /// </summary>
        public void RicalcolaFrontespizioCU() 
        {
            MessageBoxResult m = MessageBox.Show("Singola azienda?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNoCancel);
            if (m == MessageBoxResult.Cancel) return;
            int? codice = null;
            if (m == MessageBoxResult.Yes) codice = this.AziendaCorrente.Id;
            Mouse.OverrideCursor = Cursors.Wait;
            provider.RicalcolaFrontespizioCU(codice, AnnoRedditi);
            Mouse.OverrideCursor = Cursors.Arrow;
            CaricaFrontespizioCU();
        }

#endregion quadro F.U

        #region quadro modelli certificazioni uniche
        /// <summary>
        /// Opens the blank CU model PDFs for the income year. For example, AnnoRedditi 2014 opens
        /// MODELLICU.PDF, while 2015 opens both CUORDINARIO.PDF and CUSINTETICO.PDF.
        /// </summary>
        public void ModelliCU()
        {
            if (this.AnnoRedditi <= DichiarazioniAnnuali.VVModel.DichiarazioniAnnualiVVM.AnnoAttuale)
            {
                mostrafilepdf("MODELLICU.PDF");
            }
            else 
            {
                mostrafilepdf("CUORDINARIO.PDF");
                mostrafilepdf("CUSINTETICO.PDF");
            }
        }
        #endregion quadro modelli Certificazioni Uniche

        #region  quadro istruzioni certificazioni uniche
        /// <summary>
        /// Opens the CU instructions PDF.
        /// </summary>
        public void IstruzioniCU()
        {
            mostrafilepdf("ISTRUZIONICU.PDF");
        }
        #endregion
        #region quadro stampa CU
        private void StampaCU()
        {
            // questa routine inizializza le istruzioni per la stampa della C.U.
            int m = AnnoModello ; // serve per stampare solo sui moduli che sono stati già cambiati
            // If no template exists for the model year, the user is warned and the data are
            // printed on the previous year's model.
            if (!LibreriaPDF.ClonePdf.ExistsPdf("CU" + AnnoModello.ToString()))
            {
                MessageBox.Show("Il modello CU " + AnnoModello.ToString() + " non è ancora disponibile, i dati verranno stampati sul modello " + (AnnoModello-1).ToString());
                m--;
            }
            // Only model year 2015 has a branch here, so any other year, including one reached
            // after the fallback, prints nothing.
            switch (m)
            {
                case 2015:
                    StampaCU2015(m);
                    break;
            }
            
        }

        /// <summary>
        /// Prints the chosen CU type for every company in ListaAziende. Each company becomes
        /// AziendaStampa in turn, and the batch flag sends each file to its own export folder with
        /// no dialog or viewer. The flag is cleared through the field after the loop.
        /// </summary>
        private void StampaCertificazioneUnicaAziende(TipoStampaCU tipoStampa)
        {
            // Batch mode: each company is written to bridator export folder with no dialog and no
            // viewer. The flag is cleared after the loop, but only if no exception interrupts it.
            this.swSenzaVisualizzazione = true;
            foreach (Aziende a in ListaAziende)
            {
                AziendaStampa = a;
                StampaCertificazioneUnica(tipoStampa);
            }
            this.swsenzavisualizzazione = false;

        }
        /// <summary>
        /// Prints one CU PDF, ordinary or summary, for AziendaStampa. It first checks the template,
        /// falling back to the previous year when it is missing. It then builds the output path,
        /// removes any old file, calls the builder for the model year, and merges and opens the
        /// result. The template check must run while nomefile still holds the bare model name,
        /// before it is turned into a path.
        /// </summary>
        private void StampaCertificazioneUnica(TipoStampaCU tipostampa) 
        {
            // questa routine inizializza le istruzioni per la stampa della C.U.
            this.nomefile = "CUSINTETICA" + AnnoModello.ToString();
            string stipo = "CU SINTETICA";
            if (tipostampa == TipoStampaCU.Ordinario)
            {
                this.nomefile = "CUORDINARIA" + AnnoModello.ToString();
                stipo="CU ORDINARIA";
            }
            int m = AnnoModello; // serve per stampare solo sui moduli che sono stati già cambiati
            // A missing template lowers only m, the year used to pick the builder. The folder and
            // file name below still use AnnoModello.
            if (!ClonePdf.ExistsPdf(this.nomefile))
            {
                MessageBox.Show("Il modello " + stipo + " non è ancora disponibile, i dati verranno stampati sul modello " + (AnnoModello - 1).ToString());
                m--;
            }
            MergePdf m1 = null;
            // The export folder sits on the shared server folder. When a company is set, a
            // subfolder named after its code padded to four digits is added, followed by the model
            // year. For example, company code 7 and model 2025 give Azienda 0007 and then 2025.
            string nomecartella = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\StampeExport";
            if (this.AziendaStampa != null) nomecartella = nomecartella + @"\Azienda " + this.AziendaStampa.Codice.ToString("0000");
            nomecartella = nomecartella + @"\" + AnnoModello.ToString("0000");
            // In batch mode the folder is created if needed and the file name is fixed. Otherwise
            // the user picks the name in a save dialog that starts in that folder.
            if (this.swsenzavisualizzazione == true)
            {
                if (!Directory.Exists(nomecartella)) Directory.CreateDirectory(nomecartella);
                this.nomefile = nomecartella + @"\" + this.nomefile + ".PDF";
            }
            else this.nomefile = Varie.SalvaFile(nomecartella, this.nomefile, "PDF"); // prende in considerazione la directory e l'estensione dei files pdf
            // A null name stops the print before anything is deleted or built.
            if (this.nomefile == null) return;
            // An existing file is removed first. If it is locked by another program, the user is
            // told to close it and the print is abandoned.
            if (File.Exists(this.nomefile))
            {
                try
                {
                    File.Delete(this.nomefile);
                }
                catch (IOException)
                {
                    MessageBox.Show("Il file che si sta tentando di sovrascrivere risulta aperto da un'altra applicazione. Chiudere l'applicazione e ripetere l'operazione", InfoGlobali.TitoloMessaggio);
                    return;
                }
            }
            // Each model year has its own ordinary and summary builder. A year outside 2016–2025,
            // such as 2015 reached by the fallback, leaves m1 null, so nothing is merged or
            // opened.
            switch (m)
            {
                case 2016:
                    if (tipostampa == TipoStampaCU.Ordinario)
                    {
                        m1 = StampaCUOrdinaria2016();
                    }
                    else
                    {
                        m1 = StampaCUSintetica2016();
                    }
                    break;
                case 2017:
                    if (tipostampa == TipoStampaCU.Ordinario)
                    {
                        m1 = StampaCUOrdinaria2017();
                    }
                    else
                    {
                        m1 = StampaCUSintetica2017();
                    }
                    break;
                case 2018:
                    if (tipostampa == TipoStampaCU.Ordinario)
                    {
                        m1 = StampaCUOrdinaria2018();
                    }
                    else
                    {
                        m1 = StampaCUSintetica2018();
                    }
                    break;
                case 2019:
                    if (tipostampa == TipoStampaCU.Ordinario)
                    {
                        m1 = StampaCUOrdinaria2019();
                    }
                    else
                    {
                        m1 = StampaCUSintetica2019();
                    }
                    break;
                case 2020:
                    if (tipostampa == TipoStampaCU.Ordinario)
                    {
                        m1 = StampaCUOrdinaria2020();
                    }
                    else
                    {
                        m1 = StampaCUSintetica2020();
                    }
                    break;
                case 2021:
                    if (tipostampa == TipoStampaCU.Ordinario)
                    {
                        m1 = StampaCUOrdinaria2021();
                    }
                    else
                    {
                        m1 = StampaCUSintetica2021();
                    }
                    break;
                case 2022:
                    if (tipostampa == TipoStampaCU.Ordinario)
                    {
                        m1 = StampaCUOrdinaria2022();
                    }
                    else
                    {
                        m1 = StampaCUSintetica2022();
                    }
                    break;
                case 2023:
                    if (tipostampa == TipoStampaCU.Ordinario)
                    {
                        m1 = StampaCUOrdinaria2023();
                    }
                    else
                    {
                        m1 = StampaCUSintetica2023();
                    }
                    break;
                case 2024:
                    if (tipostampa == TipoStampaCU.Ordinario)
                    {
                        m1 = StampaCUOrdinaria2024();
                    }
                    else
                    {
                        m1 = StampaCUSintetica2024();
                    }
                    break;
                case 2025:
                    if (tipostampa == TipoStampaCU.Ordinario)
                    {
                        m1 = StampaCUOrdinaria2025();
                    }
                    else
                    {
                        m1 = StampaCUSintetica2025();
                    }
                    break;
            }
            // Merging happens only when the builder returned a merger holding at least one file.
            // The viewer opens only outside batch mode.
            if ((m1 != null) && (m1.GetFileCount() != 0))
            {
                StringaStampa = "Preparazione file Pdf...";
                m1.MergeDocs();
                if (this.swsenzavisualizzazione != true)
                {
                    StringaStampa = "Apertura file Pdf...";
                    Varie.ProcessStart(this.nomefile);
                }
            }
        }

        /// <summary>
        /// Writes one summary CU per employee, each file named after the employee's tax code, into
        /// a CUSuddivise folder under the company and model year. With a company selected, it
        /// handles just that company and then offers to zip the files. With no company, it asks for
        /// confirmation, handles every company in ListaAziende and skips the zip question.
        /// </summary>
        public void StampaCUPDF() // stampa delle singole cu sintetiche di ciascun dipendente per il salva come pdf 
        {
            bool swsalva = true;
            // Starts as a one-item list holding AziendaStampa. When that is null, the list is
            // replaced by all companies.
            ObservableCollection<Aziende> listaaziende = new ObservableCollection<Aziende>();
            listaaziende.Add(this.AziendaStampa);
            if (this.AziendaStampa == null)
            {
                MessageBoxResult m = MessageBox.Show("Confermi la stampa dei pdf singoli per tutte le aziende?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                if (m == MessageBoxResult.No) return;
                listaaziende = new ObservableCollection<Aziende>(this.ListaAziende);
                swsalva = false;
            }
            foreach (Aziende a in listaaziende)
            {

                StringaStampa = "Stampo pdf singoli " + a.RagionprineVane;
                this.AziendaStampa = a;
                // Forces LD with only the original copy for every file, so each employee's PDF
                // holds a single copy of the summary certificate.
                swCULD = true;
                this.swOriginaleCUD = true;
                this.swCopiaCUD = false;
                this.swCopiaDatoreCUD = false;
                
                MergePdf m1 = null;
                string nomecartella = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\StampeExport";
                nomecartella = nomecartella + @"\Azienda " + this.AziendaStampa.Codice.ToString("0000");
                nomecartella = nomecartella + @"\" + AnnoModello.ToString() + @"\CUSuddivise";
                if (!Directory.Exists(nomecartella)) Directory.CreateDirectory(nomecartella);
                // Old files are removed first, so the folder, and any zip made from it, holds only
                // this run's files.
                foreach (var f in Directory.GetFiles(nomecartella)) File.Delete(f);
                foreach (Dipendente d in this.ListaDipendentiStampa)
                {
                    this.DipendenteStampa = d;
                    // Uses AnnoModello directly, with no fallback to the previous year's template.
                    // A year with no case leaves m1 null and the employee is skipped.
                    switch (AnnoModello)
                    {
                        case 2016:
                            m1 = StampaCUSintetica2016(nomecartella + "\\" + d.CodiceFiscale + ".PDF");
                            break;
                        case 2017:
                            m1 = StampaCUSintetica2017(nomecartella + "\\" + d.CodiceFiscale + ".PDF");
                            break;
                        case 2018:
                            m1 = StampaCUSintetica2018(nomecartella + "\\" + d.CodiceFiscale + ".PDF");
                            break;
                        case 2019:
                            m1 = StampaCUSintetica2019(nomecartella + "\\" + d.CodiceFiscale + ".PDF");
                            break;
                        case 2020:
                            m1 = StampaCUSintetica2020(nomecartella + "\\" + d.CodiceFiscale + ".PDF");
                            break;
                        case 2021:
                            m1 = StampaCUSintetica2021(nomecartella + "\\" + d.CodiceFiscale + ".PDF");
                            break;
                        case 2022:
                            m1 = StampaCUSintetica2022(nomecartella + "\\" + d.CodiceFiscale + ".PDF");
                            break;
                        case 2023:
                            m1 = StampaCUSintetica2023(nomecartella + "\\" + d.CodiceFiscale + ".PDF");
                            break;
                        case 2024:
                            m1 = StampaCUSintetica2024(nomecartella + "\\" + d.CodiceFiscale + ".PDF");
                            break;
                        case 2025:
                            // For model 2025 under licence code "21", the file name also carries
                            // the employee's name after the tax code.
                            if (Libreria.InfoGlobali.LicenzaUso == "21") m1 = StampaCUSintetica2025(nomecartella + "\\" + d.CodiceFiscale + " " + d.RagionprineVane + ".PDF");
                            else m1 = StampaCUSintetica2025(nomecartella + "\\" + d.CodiceFiscale + ".PDF");
                            break;
                    }
                    if (m1 != null)
                    {

                        this.StringaStampa = "Preparazione file Pdf...";
                        m1.MergeDocs();
                    }
                }
                if (swsalva)
                {
                    // Offered only in single-company mode. It zips every file in the company's
                    // CUSuddivise folder into an archive named after the company and model year.
                    // An empty name from the save dialog skips the zip.
                    MessageBoxResult fax = MessageBox.Show("Vuoi zippare i files generati?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                    if (fax == MessageBoxResult.Yes)
                    {
                        string nzip = Libreria.Varie.SalvaFile("CU Sintetica " + this.AziendaStampa.RagionprineVane + this.AnnoModello.ToString("0000"), ".zip");
                        if (!string.IsNullOrEmpty(nzip))
                        {
                            ArrayList listafiles = new ArrayList(Directory.GetFiles(nomecartella));
                            Zip.ZipFiles(nomecartella, nzip, listafiles);
                        }
                    }
                }


            }
        }
        #endregion

        #endregion
    }
    #endregion




}
