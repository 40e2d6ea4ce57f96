/*
 * Drives the payroll-book print page: it holds the chosen office, company, activity, employee,
 * month, year and payslip type, and turns stored payslips into printable rows. Print commands set
 * TipoStampa, then CalcoloCedoliniTampone walks companies and activities. PreparaDatiAnteprima
 * stamps per-page validation numbers, or PreparaDatiRiassuntiva sums payslips into one, and
 * PreparaAnteprima appends the rows built by the shared CalcoloCedoliniVVM to
 * ListaCedoliniTampone. The rows go to a report shown on screen or split into PDF files, which
 * email sending and a web upload then read back. Both row lists must be reset before each build.
 */
using CalcoloCedolini.DataAccess;
using CalcoloCedolini.Model;
using CalcoloCedolini.VVModel;
using Controlli.Command;
using GestioneAnagrafica;
using GestioneAnagrafica.DataAccess;
using Libreria;
using static Libreria.GestioneDB;
using LibroUnico.DataAccess;
using LibroUnico.Model;
using Main;
using Newtonsoft.Json;
using Presenze.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Net.Mail;
using System.Reflection;
using System.Text;
using System.Threading;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media.Imaging;
using System.Windows.Threading;


namespace LibroUnico.VVModel
{
    /// <summary>
    /// Every setter below raises OnPropertyChanged, inherited from the base class, so WPF bindings
    /// refresh; the month and year setters also reload dependent lists.
    /// </summary>
    public class LibroUnicoVVM : ZENRELORModel
    {
        /// <summary>
        /// Print kind read by PreparaDatiAnteprima, CalcoloCedoliniTampone and the export naming.
        /// Cedolini and the two split kinds print full numbered payslips, Presenze prints
        /// attendance pages with P numbering, Riassuntiva totals per company and
        /// RiassuntivaAttivita totals per activity.
        /// </summary>
        public enum eTipoStampa
        {
            Cedolini=1,
            Presenze=2,
            Riassuntiva=3,
            RiassuntivaAttivita=4,
            StampaSuddivisa=5,
            StampaSuddivisaAttivita=6,
        }
        // Proprietà Aggiuntive
        private Libreria.Email.AccountUtente accountinvio;
        /// <summary>
        /// Sending account chosen in the email window; InviaCedolini refuses to send while it is
        /// null and copies its SMTP host, port, credentials and TLS/SSL flags into every message.
        /// </summary>
        public Libreria.Email.AccountUtente AccountInvio { get { return accountinvio; } set { accountinvio = value; OnPropertyChanged("AccountInvio"); } }

        private ObservableCollection<Libreria.Email.AccountUtente> accounts;
        /// <summary>
        /// Filled by InvioEmail from Libreria.Email.LeggiAccounts just before the email window
        /// opens, so the window can offer a sending account.
        /// </summary>
        public ObservableCollection<Libreria.Email.AccountUtente> Accounts { get { return accounts; } set { accounts = value; OnPropertyChanged("Accounts"); } }


        private ObservableCollection<DatiEmail> dipendentiemail;
        /// <summary>
        /// One entry per PDF found in the company's CedoliniSuddivisi folder; InviaCedolini mails
        /// only entries marked Selezionato that have an address.
        /// </summary>
        public ObservableCollection<DatiEmail> DipendentiEmail { get { return dipendentiemail; } set { dipendentiemail = value; OnPropertyChanged("DipendentiEmail"); } }

        private ObservableCollection<DatoAPPCedolino> datiappcedolini;
        /// <summary>
        /// Upload payload built by InviaDatiApp, one item per employee PDF of the TamponeAPP
        /// folder, each carrying the PDF as Base64.
        /// </summary>
        public ObservableCollection<DatoAPPCedolino> DatiAPPCedolini { get { return datiappcedolini; } set { datiappcedolini = value; OnPropertyChanged("DatiAPPCedolini"); } }

        #region Eventi

        public delegate void NuovoEvento(string evento);
        public event NuovoEvento OnNuovoEvento;

        #endregion Eventi

        #region Command
        // Comandi
        public DelegateCommand SelezioniAnagraficheCommand { get; private set; }
        /// <summary>
        /// All commands are built only by the first constructor, each always executable; with the
        /// four-argument constructor, or when the first one stops early, they stay null.
        /// </summary>
        public DelegateCommand CedoliniCommand { get; private set; }
        public DelegateCommand PresenzeCommand { get; private set; }
        public DelegateCommand RiassuntivaCommand { get; private set; }
        public DelegateCommand RiassuntivaAttivitaCommand { get; private set; }
        public DelegateCommand StampaSuddivisaCommand { get; private set; }
        public DelegateCommand InvioEmailCommand { get; private set; }
        public DelegateCommand InvioAPPCommand { get; private set; }
        public DelegateCommand ChiudiCommand { get; private set; }
        public DelegateCommand RistampaAnnoCommand { get; set; }

        #endregion Command

        #region Proprietà Variabili 

        /// <summary>
        /// Stack of pages shown in the host area; SelezioniAnagrafiche reads its top control and
        /// pushes the new one, so it must hold the visible page before that command runs.
        /// </summary>
        public Stack<UserControl> ListaUC;

        /// <summary>
        /// Defaults to Cedolini; each print entry point overwrites it before building rows, since
        /// the builders branch on it.
        /// </summary>
        private eTipoStampa tipostampa = eTipoStampa.Cedolini;

        public eTipoStampa TipoStampa
        {
            get { return tipostampa; }
            set { tipostampa = value; OnPropertyChanged("TipoStampa"); }
        }

        private int mesecorrente;
        private int annocorrente;

        public int MeseCorrente
        {
            get { return mesecorrente; }
            // CaricaDipendenti runs only when the value really changes, while CaricaCedolinitipi
            // runs on every assignment; both read LibroUnicoCorrente, so it must exist before the
            // first assignment, as both constructors ensure.
            set { int wtmp = mesecorrente; mesecorrente = value; if (wtmp != mesecorrente) CaricaDipendenti(); CaricaCedolinitipi(); OnPropertyChanged("MeseCorrente"); }
        }
        public int AnnoCorrente
        {
            get { return annocorrente; }
            // Same pattern as MeseCorrente: employees reload on change, payslip types on every
            // assignment.
            set { int wtmp = annocorrente; annocorrente = value; if (wtmp != annocorrente) CaricaDipendenti(); CaricaCedolinitipi(); OnPropertyChanged("AnnoCorrente"); }
        }

        /// <summary>
        /// Data access used for payslip reads, the print lock, validation-number sequences and
        /// numbering updates.
        /// </summary>
        private DataAccess.LibroUnicoProvider provider;
        private BitmapImage iconaseleziona;

        public BitmapImage IconaSeleziona
        {
            get { return iconaseleziona; }
            set { iconaseleziona = value; OnPropertyChanged("IconaSeleziona"); }
        }

        private LibroUnico.Model.LibroUnico librounicocorrente;

        /// <summary>
        /// Central selection and option object: office, company, activity, employee, payslip type,
        /// copy count, print date and time, the sw flags that steer printing, and Testo, which the
        /// build steps overwrite as progress text.
        /// </summary>
        public LibroUnico.Model.LibroUnico LibroUnicoCorrente
        {
            get { return librounicocorrente; }
            set { librounicocorrente = value; OnPropertyChanged("LibroUnicoCorrente"); }
        }

        private ObservableCollection<Studio> listastudi;

        public ObservableCollection<Studio> ListaStudi
        {
            get { return listastudi; }
            set { listastudi = value; OnPropertyChanged("ListaStudi"); }
        }


        private ObservableCollection<Aziende> listaaziende;

        public ObservableCollection<Aziende> ListaAziende
        {
            get { return listaaziende; }
            set { listaaziende = value; OnPropertyChanged("ListaAziende"); }
        }

        private ObservableCollection<LibroUnico.Model.Aziendeattivita> listaattivita;

        public ObservableCollection<LibroUnico.Model.Aziendeattivita> ListaAttivita
        {
            get { return listaattivita; }
            set { listaattivita = value; OnPropertyChanged("ListaAttivita"); }
        }

        private ObservableCollection<LibroUnico.Model.Dipendenti> listadipendenti;

        public ObservableCollection<LibroUnico.Model.Dipendenti> ListaDipendenti
        {
            get { return listadipendenti; }
            set { listadipendenti = value; OnPropertyChanged("ListaDipendenti"); }
        }

        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> tipiordinamentostampa;

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> TipiOrdinamentoStampa
        {
            get { return tipiordinamentostampa; }
            set { tipiordinamentostampa = value; OnPropertyChanged("TipiOrdinamentoStampa"); }
        }
        private Libreria.GestioneTabelle.Tabelle tipoordinamentostampa;

        /// <summary>
        /// Sort option chosen from TipiOrdinamentoStampa; its Id (1–5) is read directly by
        /// CaricaCedoliniAttivita and CalcoloCedoliniTampone, so a value must be set before
        /// printing, and only the first constructor sets one (Id 3).
        /// </summary>
        public Libreria.GestioneTabelle.Tabelle TipoOrdinamentoStampa
        {
            get { return tipoordinamentostampa; }
            set { tipoordinamentostampa = value; OnPropertyChanged("TipoOrdinamentoStampa"); }
        }

        private LibroUnico.Model.Aziendeattivita attivitafiltro;

        public LibroUnico.Model.Aziendeattivita AttivitaFiltro
        {
            get { return attivitafiltro; }
            set { attivitafiltro = value; OnPropertyChanged("AttivitaFiltro"); }
        }

        private ObservableCollection<LibroUnico.Model.Cedolinitipi> listacedolinitipi;

        /// <summary>
        /// Payslip types of the selected month and activity, rebuilt by CaricaCedolinitipi; types
        /// with Tipo "D" are left out.
        /// </summary>
        public ObservableCollection<LibroUnico.Model.Cedolinitipi> ListaCedolinitipi
        {
            get { return listacedolinitipi; }
            set { listacedolinitipi = value; OnPropertyChanged("ListaCedolinitipi"); }
        }

        private ObservableCollection<LibroUnico.Model.SelezioniAnagrafiche> listaselezionianagrafiche;

        public ObservableCollection<LibroUnico.Model.SelezioniAnagrafiche> ListaSelezioniAnagrafiche
        {
            get { return listaselezionianagrafiche; }
            set { listaselezionianagrafiche = value; OnPropertyChanged("ListaSelezioniAnagrafiche"); }
        }



        private CalcoloCedoliniProvider cedoliniprovider;

        public CalcoloCedoliniProvider CedoliniProvider
        {
            get { return cedoliniprovider; }
            set { cedoliniprovider = value; OnPropertyChanged("CedoliniProvider"); }
        }

        private CalcoloCedoliniVVM cedolinivvm;

        /// <summary>
        /// Shared payslip engine: this class loads its current company, activity, employee, payslip
        /// and type one at a time, then asks it for presence data and printable rows, so those
        /// fields always reflect the last payslip handled.
        /// </summary>
        public CalcoloCedoliniVVM CedoliniVVM
        {
            get { return cedolinivvm; }
            set { cedolinivvm = value; OnPropertyChanged("CedoliniVVM"); }
        }

        private ObservableCollection<CedolinoTampone> listacedolinitampone;

        /// <summary>
        /// Printable rows handed to the report; PreparaAnteprima appends to it across employees,
        /// activities and companies, and every build starts by replacing it with an empty list.
        /// </summary>
        public ObservableCollection<CedolinoTampone> ListaCedoliniTampone
        {
            get { return listacedolinitampone; }
            set { listacedolinitampone = value; OnPropertyChanged("ListaCedoliniTampone"); }
        }


        private bool btnisenabled;

        /// <summary>
        /// Bound to the buttons' enabled state; false while a print, split or upload runs.
        /// </summary>
        public bool btnIsEnabled
        {
            get { return btnisenabled; }
            set { btnisenabled = value; OnPropertyChanged("btnIsEnabled"); }
        }

        private bool swristampaanno;

        /// <summary>
        /// While true, the completed print is written with ShowPDF instead of opening the report
        /// dialog; only RistampaAnno sets it.
        /// </summary>
        public bool swRistampaAnno
        {
            get { return swristampaanno; }
            set { swristampaanno = value; OnPropertyChanged("swRistampaAnno"); }
        }

        Dictionary<int, CalcoloCedolini.Model.Dipendenti> dipendentecorrentecedolino;

        /// <summary>
        /// Maps payslip Id to its employee; recreated before each provider load, which fills it,
        /// and read by PreparaDatiAnteprima to find the employee of each payslip.
        /// </summary>
        public Dictionary<int, CalcoloCedolini.Model.Dipendenti> DipendenteCorrenteCedolino
        {
            get { return dipendentecorrentecedolino; }
            set { dipendentecorrentecedolino = value; OnPropertyChanged("DipendenteCorrenteCedolino"); }
        }


        private ObservableCollection<Cedolini> listacedolinistampariassuntiva;

        /// <summary>
        /// Payslips collected in summary mode; PreparaDatiRiassuntiva totals them and replaces the
        /// list with an empty one, so each company or activity is summed on its own.
        /// </summary>
        public ObservableCollection<Cedolini> ListaCedoliniStampaRiassuntiva
        {
            get { return listacedolinistampariassuntiva; }
            set { listacedolinistampariassuntiva = value; OnPropertyChanged("ListaCedoliniStampaRiassuntiva"); }
        }


        private string testoaggiuntivomail;

        /// <summary>
        /// Free text added on a new line at the end of every email body.
        /// </summary>
        public string TestoAggiuntivoMail
        {
            get { return testoaggiuntivomail; }
            set { testoaggiuntivomail = value; OnPropertyChanged("TestoAggiuntivoMail"); }
        }

        private int ritardomail = 1;

        /// <summary>
        /// Seconds to wait after each successfully sent email; default 1.
        /// </summary>
        public int RitardoMail
        {
            get { return ritardomail; }
            set { ritardomail = value; OnPropertyChanged("RitardoMail"); }
        }
        #endregion Proprietà Variabili

        #region Costruttore e metodi di richiamo

        /// <summary>
        /// Costruttore
        /// </summary>
        /// <param name="provider">Provider di accesso ai dati del libro unico</param>
        public LibroUnicoVVM(LibroUnicoProvider provider)
        {
            // The office, company and command set-up below depends on the provider, so it is
            // stored first.
            this.provider = provider;
            // Created before the month and year are assigned, because their setters read it.
            LibroUnicoCorrente = new LibroUnico.Model.LibroUnico();

            CedoliniProvider = new CalcoloCedoliniProvider();
            // One CalcoloCedoliniProvider and one CalcoloCedoliniVVM serve every print of this
            // page; swRichiamoEsterno is set on the engine before any build reaches it.
            CedoliniVVM = new CalcoloCedoliniVVM(CedoliniProvider);
            CedoliniVVM.swRichiamoEsterno = true;

            // Inizializzazione Proprietà
            int wmesecorrente=0;
            int wannocorrente = 0;

            // The global current month and year are read and assigned through the setters, which
            // may load employees and payslip types right away.
            InfoGlobali.MeseAnnoCorrente(out wmesecorrente, out wannocorrente,true);
            MeseCorrente = wmesecorrente;
            AnnoCorrente = wannocorrente;
            IconaSeleziona = Libreria.Varie.CaricaImmagine("seleziona.png");
            // With no office data the page is closed at once and nothing below runs, so commands
            // and sort options stay unset.
            ListaStudi = this.provider.GetStudio();
            if (ListaStudi.Count == 0)
            {
                MessageBox.Show("Attenzione non esistono i dati del professionista.", InfoGlobali.TitoloMessaggio);
                Chiudi();
            }
            else
            {
                // With no current company (null or 0) the company search dialog opens; a choice
                // there sets InfoGlobali.IdAziendaCorrente, which the next lines cast to int.
                if (InfoGlobali.IdAziendaCorrente == null || InfoGlobali.IdAziendaCorrente == 0) RicercaAziende();
                LibroUnicoCorrente.Azienda = new Aziende();
                LibroUnicoCorrente.Azienda = this.provider.CaricaAzienda((int)InfoGlobali.IdAziendaCorrente);
                // An unknown company closes the page instead of continuing.
                if (LibroUnicoCorrente.Azienda == null)
                {
                    InfoGlobali.ChiudiPagina("LibroUnico");
                }
                else
                {
                    // A company without an office is refused, since the office supplies the
                    // authorization text and the numbering sequence.
                    if (LibroUnicoCorrente.Azienda.IdStudio.IsNullOrZero())
                    {
                        MessageBox.Show("Attenzione manca il professionista nei dati generali dell'azienda.", InfoGlobali.TitoloMessaggio);
                        InfoGlobali.ChiudiPagina("LibroUnico");
                    }
                    else
                    {
                        // First requires the company's office to be among the ListaStudi loaded
                        // above.
                        LibroUnicoCorrente.Studio = ListaStudi.First(z => z.Id == LibroUnicoCorrente.Azienda.IdStudio);


                        // Every command is always enabled; most just set TipoStampa and start a
                        // build.
                        SelezioniAnagraficheCommand = new DelegateCommand(o => SelezioniAnagrafiche(), t => true);
                        CedoliniCommand = new DelegateCommand(o => Cedolini(), t => true);
                        PresenzeCommand = new DelegateCommand(o => Presenze(), t => true);
                        RiassuntivaCommand = new DelegateCommand(o => Riassuntiva(), t => true);
                        RiassuntivaAttivitaCommand = new DelegateCommand(o => RiassuntivaAttivita(), t => true);
                        StampaSuddivisaCommand = new DelegateCommand(o => StampaSuddivisa(), t => true);
                        InvioEmailCommand = new DelegateCommand(o => InvioEmail(), t => true);
                        InvioAPPCommand = new DelegateCommand(o => InviaAPPThread(), t => true);
                        ChiudiCommand = new DelegateCommand(o => Chiudi(), t => true);
                        RistampaAnnoCommand = new DelegateCommand(o => RistampaAnno(), t => true);
                        btnIsEnabled = true;

                        // Ids 1–5 match the cases of the sort switch in CalcoloCedoliniTampone and
                        // the name/registration split in CaricaCedoliniAttivita; Id 3 (by
                        // activity, then name) is the default.
                        TipiOrdinamentoStampa = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
                        TipiOrdinamentoStampa.Add(new Libreria.GestioneTabelle.Tabelle { Id = 1, Descrizione = "Anagrafica" });
                        TipiOrdinamentoStampa.Add(new Libreria.GestioneTabelle.Tabelle { Id = 2, Descrizione = "Matricola" });
                        TipiOrdinamentoStampa.Add(new Libreria.GestioneTabelle.Tabelle { Id = 3, Descrizione = "Anagrafica per Attività" });
                        TipiOrdinamentoStampa.Add(new Libreria.GestioneTabelle.Tabelle { Id = 4, Descrizione = "Matricola per Attività" });
                        TipiOrdinamentoStampa.Add(new Libreria.GestioneTabelle.Tabelle { Id = 5, Descrizione = "Numero di vidimazione" });
                        TipoOrdinamentoStampa = TipiOrdinamentoStampa.FirstOrDefault(x => x.Id == 3);
                    }

                }
            }
        }

        /// <summary>
        /// Set-up from explicit ids: it creates its own provider, loads the given company and
        /// office, limits ListaStudi to that office, prepares an empty row list and one copy. No
        /// commands, CedoliniProvider, CedoliniVVM or sort option are created here. Month and year
        /// are assigned last so their setters see the loaded company.
        /// </summary>
        public LibroUnicoVVM(int idazienda,int idstudio,int anno, int mese)
        {
            LibroUnicoCorrente = new LibroUnico.Model.LibroUnico();
            provider = new LibroUnicoProvider();
            LibroUnicoCorrente.Azienda = provider.CaricaAzienda(idazienda);            
            // FirstOrDefault yields null when idstudio matches no office, and that null then
            // becomes the only entry of ListaStudi.
            LibroUnicoCorrente.Studio = provider.GetStudio().FirstOrDefault(x => x.Id == idstudio);
            ListaStudi = new ObservableCollection<Studio>();
            ListaStudi.Add(LibroUnicoCorrente.Studio);
            ListaCedoliniTampone = new ObservableCollection<CedolinoTampone>();
            LibroUnicoCorrente.NumeroCopie = 1;
        
            MeseCorrente = mese;
            AnnoCorrente = anno;

            
        }

        /// <summary>
        /// Apre un wpf per la ricerca/creazione dell'azienda
        /// </summary>
        public void RicercaAziende()
        {
            // The dialog returns the chosen company or null when none is chosen; only a choice
            // updates the global company id and name.
            GestioneAnagrafica.WPFRicercaAzienda ricerca = new GestioneAnagrafica.WPFRicercaAzienda();
            GestioneAnagrafica.Model.Aziende aziendecorrente = ricerca.ShowDialog();

            if (aziendecorrente != null)
            {
                // The id is stored as short, so it must fit that range.
                InfoGlobali.IdAziendaCorrente = (short)aziendecorrente.Id;
                InfoGlobali.AziendaCorrente = aziendecorrente.RagionprineVane;
            }

        }

        /// <summary>
        /// Rebuilds the payslip types for the current month, year and activity and picks a default.
        /// It needs a non-zero month and year and a selected activity, otherwise the list is left
        /// as it was. Types come from CedoliniProvider using the activity's CriterioCassa and
        /// swCalendarioSfasato, are copied into this module's model with CopiaProprieta, and those
        /// with Tipo "D" are skipped.
        /// </summary>
        public void CaricaCedolinitipi()
        {
            if (MeseCorrente != 0 && AnnoCorrente != 0 && LibroUnicoCorrente.Attivita != null)
            {
                ListaCedolinitipi = new ObservableCollection<LibroUnico.Model.Cedolinitipi>();
                foreach (var item in CedoliniProvider.CaricaCedolinitipi(MeseCorrente, AnnoCorrente, LibroUnicoCorrente.Attivita.CriterioCassa, LibroUnicoCorrente.Attivita.swCalendarioSfasato))
                {
                    if (item.Tipo!="D")
                    {
                        LibroUnico.Model.Cedolinitipi wrectipo = new LibroUnico.Model.Cedolinitipi();
                        CopiaProprieta(item, wrectipo);
                        this.ListaCedolinitipi.Add(wrectipo);
                    }
                   
                }

                if (LibroUnicoCorrente.Attivita == null) LibroUnicoCorrente.Cedolinitipi = ListaCedolinitipi.First();
                else
                {
                    int mesemensile = MeseCorrente;
                    int annomensile = AnnoCorrente;

                    // Periods are year*100+month: year 2024, month 5 gives 202405 and a next
                    // period of 202406; month 12 is capped, so for 2024 both periods are 202412.
                    int mesecompetenza = (annomensile * 100) + mesemensile;
                    int mesesuccessivo = mesemensile + 1;

                    if (mesesuccessivo > 12)
                    {
                        mesesuccessivo = 12;
                    }
                    int mesesucessivo = annomensile * 100 + mesesuccessivo;
                    int mesecertificazione=0;
                    int mesefiscale=0;

                    // CriterioCassa "C" moves both the fiscal and the certification period to the
                    // next month, "N" moves only the fiscal one, and any other value keeps both on
                    // the competence month: with 202405, "C" gives 202406/202406 and "N" gives
                    // 202406/202405.
                    if (LibroUnicoCorrente.Attivita.CriterioCassa == "C" || LibroUnicoCorrente.Attivita.CriterioCassa=="N") mesefiscale = mesesucessivo;
                    else mesefiscale = mesecompetenza;

                    if (LibroUnicoCorrente.Attivita.CriterioCassa == "C") mesecertificazione = mesesucessivo;
                    else mesecertificazione = mesecompetenza;
                    
                    // The default is the first type whose three periods all match; otherwise the
                    // first type in the list, or null when the list is empty.
                    LibroUnicoCorrente.Cedolinitipi = ListaCedolinitipi.FirstOrDefault(x => x.MeseCompetenza == mesecompetenza && x.MeseCertificazione==mesecertificazione && x.MeseFiscale==mesefiscale);
                    
                    if (LibroUnicoCorrente.Cedolinitipi == null) LibroUnicoCorrente.Cedolinitipi = ListaCedolinitipi.FirstOrDefault();



                }
            }
        }
        /// <summary>
        /// Opens the company selection page listing ListaAziende, so CaricaAziende must have run
        /// first; the new page takes the place of the visible one.
        /// </summary>
        private void SelezioniAnagrafiche()
        {
            ObservableCollection<GestioneAnagrafica.Model.AnagraficaSelezione> wlista = new ObservableCollection<GestioneAnagrafica.Model.AnagraficaSelezione>();
            foreach (var item in ListaAziende)
            {
                // Codice is cast to int for the selection model.
                wlista.Add(new GestioneAnagrafica.Model.AnagraficaSelezione { Id = item.Id, Codice = (int)item.Codice, RagionprineVane = item.RagionprineVane });
            }
            // The page being shown is replaced in bridator parent Grid by the new control, which is
            // pushed on ListaUC so it can navigate back.
            UserControl ucdaeliminare = ListaUC.Peek();
            GestioneAnagrafica.UCSelezioniAnagrafiche newUC = new GestioneAnagrafica.UCSelezioniAnagrafiche(wlista,ListaUC);
            ListaUC.Push(newUC);
            Grid newocntainer = ucdaeliminare.Parent as Grid;
            newocntainer.Children.Remove(ucdaeliminare);
            newocntainer.Children.Add(newUC);

        }

        /// <summary>
        /// Reloads the saved company selections from the provider.
        /// </summary>
        public void CaricaSelezioniAnagrafiche()
        {
            ListaSelezioniAnagrafiche = this.provider.CaricaSelezioniAnagrafiche();

        }

        /// <summary>
        /// Each of these entry points only sets the print kind and then shares StampaCedolini.
        /// </summary>
        private void Cedolini()
        {
            TipoStampa = eTipoStampa.Cedolini;
            StampaCedolini();
        }

        private void Presenze()
        {
            // Attendance printing consumes P validation numbers, so it asks first; the default
            // button is No.
            if (MessageBox.Show("Confermi la stampa vidimata delle presenze?",InfoGlobali.TitoloMessaggio,MessageBoxButton.YesNo,MessageBoxImage.Question,MessageBoxResult.No)==MessageBoxResult.No) return;
            TipoStampa = eTipoStampa.Presenze;
            StampaCedolini();
        }

        private void Riassuntiva()
        {
            TipoStampa = eTipoStampa.Riassuntiva;
            StampaCedolini();
        }

        private void RiassuntivaAttivita()
        {
            TipoStampa = eTipoStampa.RiassuntivaAttivita;
            StampaCedolini();
            
        }
        /// <summary>
        /// Starts a print. A company selection with split printing flagged is diverted to
        /// StampaSuddivisa whatever kind the caller set; otherwise the build runs on a
        /// BackgroundWorker.
        /// </summary>
        private void StampaCedolini()
        {
            if (LibroUnicoCorrente.SelezioniAnagrafica != null && LibroUnicoCorrente.swStampaSuddivisa)
            {
                StampaSuddivisa();
                
            }
            else
            {
                BackgroundWorker bw = new BackgroundWorker();

                // Real prints are refused while another user holds the print lock; trial prints
                // (swStampaProva) skip both this check and taking the lock.
                if (!LibroUnicoCorrente.swStampaProva && provider.IsLocked() == StatoLock.Locked)
                {
                    MessageBox.Show("Attendere, processo di stampa in corso da parte dell'utente " + Libreria.Lock.GetUtenteLock() + " sul terminale " + Libreria.Lock.GetTerminaleLock());
                    return;
                }

                // DoWork builds rows on a pool thread; RunWorkerCompleted, raised back on the UI
                // thread when the worker is started from it, shows the report.
                bw.DoWork += new DoWorkEventHandler(bkgworkercedolini_DoWork);
                bw.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bkgworkercedolini_RunWorkerCompleted);

                bw.RunWorkerAsync();
            }

            }

        /// <summary>
        /// Takes the print lock for real prints, then resets both row lists before building so rows
        /// of an earlier run never mix in; the lock is released in RunWorkerCompleted.
        /// </summary>
        private void bkgworkercedolini_DoWork(object sender, DoWorkEventArgs e)
        {
            if (!LibroUnicoCorrente.swStampaProva) provider.Lock();
            btnIsEnabled = false;
            ListaCedoliniTampone = new ObservableCollection<CedolinoTampone>();
            ListaCedoliniStampaRiassuntiva = new ObservableCollection<Cedolini>();
            CalcoloCedoliniTampone();
        }

        /// <summary>
        /// Shows or exports the rows built by DoWork; no report is made when both lists are empty.
        /// </summary>
        private void bkgworkercedolini_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            btnIsEnabled = true;
            if (ListaCedoliniTampone.Count() == 0 && ListaCedoliniStampaRiassuntiva.Count() == 0) return;
            // swEsclusioneCorpo selects the layout without payslip body lines.
            string nomereport = "Cedolino.rdlc";
            if (LibroUnicoCorrente.swEsclusioneCorpo) nomereport = "Cedolinonocorpo.rdlc";

            // The licence code travels to the report as the parameter LicenzaUso.
            List<ParametriReport> wListaParametriReport = new List<ParametriReport>();
            ParametriReport wprmrlicenza = new ParametriReport();
            wprmrlicenza.Nome = "LicenzaUso";
            wprmrlicenza.Valore = InfoGlobali.LicenzaUso;
            wListaParametriReport.Add(wprmrlicenza);

            ElsatixRepo wVistaReport;

            if (!LibroUnicoCorrente.swCedolinoCommittenti)
            {
                wVistaReport = new ElsatixRepo("LibroUnico", ListaCedoliniTampone, nomereport, "CalcoloCedolini", wListaParametriReport);
            }
            else
            {
                // For committenti payslips each row is rebuilt with only the header, validation,
                // identity, days, hours and net values, so the report receives no other payslip
                // data.
                ObservableCollection<CedolinoTampone> wlistacedtampone = new ObservableCollection<CedolinoTampone>();
                foreach (var item in ListaCedoliniTampone)
                {
                    CedolinoTampone wrectampone = new CedolinoTampone();
                    wrectampone.CedolinoLogoInail = item.CedolinoLogoInail;
                    wrectampone.VidimazioneNumero = item.VidimazioneNumero;
                    wrectampone.VidimazioneDataOra = item.VidimazioneDataOra;
                    wrectampone.VidimazioneNRAutorizzazione = item.VidimazioneNRAutorizzazione;
                    wrectampone.RagionprineVane = item.RagionprineVane;
                    wrectampone.IndirizzoAzienda = item.IndirizzoAzienda;
                    wrectampone.LocalitaAzienda = item.LocalitaAzienda;
                    wrectampone.PosizioneInail = item.PosizioneInail;
                    wrectampone.MatricolaInps = item.MatricolaInps;
                    wrectampone.CodiceFiscaleAzienda = item.CodiceFiscaleAzienda;
                    wrectampone.DescrizioneMese = item.DescrizioneMese;
                    wrectampone.Nome = item.Nome;
                    wrectampone.Matricola = item.Matricola;
                    wrectampone.Livello = item.Livello;
                    wrectampone.GiorniRetribuiti = item.GiorniRetribuiti;
                    wrectampone.OreLavorate = item.OreLavorate;
                    wrectampone.GiorniLavorati = item.GiorniLavorati;
                    wrectampone.Netto = item.Netto;
                    wlistacedtampone.Add(wrectampone);
                }

                wVistaReport = new ElsatixRepo("LibroUnico", wlistacedtampone, nomereport, "CalcoloCedolini", wListaParametriReport);
            }
                
            // Export folder is company code and period: company 7, year 2024, month 3 gives
            // "Azienda 0007\202403".
            if (LibroUnicoCorrente.Azienda != null) wVistaReport.PathExport = "Azienda " + LibroUnicoCorrente.Azienda.Codice.ToString("0000") + @"\" + AnnoCorrente.ToString("0000") + MeseCorrente.ToString("00");
            // The export name follows the print kind; both summary kinds share "Riassuntiva", and
            // committenti mode overrides them all.
            if (TipoStampa == eTipoStampa.Cedolini) wVistaReport.NomeExport = "Cedolini";
            if (TipoStampa == eTipoStampa.Presenze) wVistaReport.NomeExport = "Presenze";
            if (TipoStampa == eTipoStampa.Riassuntiva) wVistaReport.NomeExport = "Riassuntiva";
            if (TipoStampa == eTipoStampa.RiassuntivaAttivita) wVistaReport.NomeExport = "Riassuntiva";
            if (LibroUnicoCorrente.swCedolinoCommittenti) wVistaReport.NomeExport = "Cedolini committenti";

            // The lock is released before the modal report opens, so other users can print while
            // it is shown.
            if (!LibroUnicoCorrente.swStampaProva) provider.UnLock();
            // Year reprints write a PDF without showing the dialog.
            if (!swRistampaAnno) wVistaReport.ShowDialog();
            else
                wVistaReport.ShowPDF();

        }
        /// <summary>
        /// Prepara il cedolino tampone per la stampa dei cedolini
        /// </summary>
        private void CalcoloCedoliniTampone()
        {
            // Fills ListaCedoliniTampone, and in summary mode prints summaries, for the current
            // selection. The engine gets the period first because its presence and payslip lookups
            // use it.
            CedoliniVVM.AnnoCorrente = AnnoCorrente;
            CedoliniVVM.MeseCorrente = MeseCorrente;
            // With swStampaStudioLul the office name, or TestoStampaNomeStudio when filled, is
            // printed on the payslips.
            if (LibroUnicoCorrente.Studio.swStampaStudioLul == true)
            {
                CedoliniVVM.RagionprineVaneStudio = LibroUnicoCorrente.Studio.RagionprineVane;
                if (!string.IsNullOrEmpty(LibroUnicoCorrente.Studio.TestoStampaNomeStudio)) CedoliniVVM.RagionprineVaneStudio = LibroUnicoCorrente.Studio.TestoStampaNomeStudio;
            }

          
           
            // stampa multipla


            if (LibroUnicoCorrente.SelezioniAnagrafica != null)
            {
                // Company-selection path: the payslip type is set once for all companies, then
                // each company gets its own registry data and activities.
                CedoliniVVM.CedolinitipiCorrente = (CalcoloCedolini.Model.Cedolinitipi)LibroUnicoCorrente.Cedolinitipi;
                List<LibroUnico.Model.Aziende> listaaziendeselezionate = new List<LibroUnico.Model.Aziende>();
                // swTutte takes every loaded company; otherwise each selected Id is looked up, and
                // Ids not in ListaAziende are dropped.
                if (LibroUnicoCorrente.SelezioniAnagrafica.swTutte.GetValueOrDefault())
                    listaaziendeselezionate = ListaAziende.ToList();
                else
                {
                    foreach (int item in LibroUnicoCorrente.SelezioniAnagrafica.SelezioniAnagraficheDettaglio)
                    {
                        LibroUnico.Model.Aziende wrecselezionata = ListaAziende.FirstOrDefault(z => z.Id == item);
                        if (wrecselezionata != null)
                            listaaziendeselezionate.Add(wrecselezionata);
                    }

                }
                // swOrdineAziende prints companies by name; without it they keep list or selection
                // order.
                if (LibroUnicoCorrente.swOrdineAziende) 
                    listaaziendeselezionate = listaaziendeselezionate.OrderBy(z => z.RagionprineVane).ToList();
                foreach (GestioneAnagrafica.Model.Aziende item in listaaziendeselezionate)
                {
                    CedoliniVVM.AziendaCorrente = item;
                    // Each company's registry record is loaded for the engine before its
                    // activities are walked.
                    CedoliniVVM.AnagraficaAzienda = GestioneAnagraficaProvider.GetAnagrafica(item.IdAnagrafica);
                    ObservableCollection<CalcoloCedolini.Model.Aziendeattivita> wListaAttivita = CedoliniProvider.CaricaAttivita(item);
                    foreach (var itemattivita in wListaAttivita)
                    {
                        CaricaCedoliniAttivita(itemattivita);
                        // Per-activity summaries are totalled after each activity; company
                        // summaries after all bridator activities.
                        if (TipoStampa == eTipoStampa.RiassuntivaAttivita) PreparaDatiRiassuntiva();
                    }
                    if (TipoStampa == eTipoStampa.Riassuntiva) PreparaDatiRiassuntiva();
                }
            }
        
            // fine stampa multipla
            else
            {
                // Single-company path; with no company nothing is built.
                if (LibroUnicoCorrente.Azienda == null) return;
                CedoliniVVM.AziendaCorrente = (GestioneAnagrafica.Model.Aziende)LibroUnicoCorrente.Azienda;
                CedoliniVVM.AnagraficaAzienda = GestioneAnagraficaProvider.GetAnagrafica(LibroUnicoCorrente.Azienda.IdAnagrafica);

                // Summary kinds: RiassuntivaAttivita with a chosen activity totals only that
                // activity; otherwise every activity is loaded and totalled per activity or, for
                // Riassuntiva, once after all of them.
                if (TipoStampa == eTipoStampa.Riassuntiva || TipoStampa==eTipoStampa.RiassuntivaAttivita)
                {
                    if (TipoStampa == eTipoStampa.RiassuntivaAttivita && LibroUnicoCorrente.Attivita!=null)
                    {
                        // The chosen activity is looked up among the company's activities by Id,
                        // and the collected payslips are totalled right after.
                        CalcoloCedolini.Model.Aziendeattivita wattivita = CedoliniProvider.CaricaAttivita(CedoliniVVM.AziendaCorrente).FirstOrDefault(z => z.Id == LibroUnicoCorrente.Attivita.Id);
                        CaricaCedoliniAttivita(wattivita);
                        PreparaDatiRiassuntiva();
                    }
                    else
                    {
                        ObservableCollection<CalcoloCedolini.Model.Aziendeattivita> wListaAttivita = CedoliniProvider.CaricaAttivita(CedoliniVVM.AziendaCorrente);


                        foreach (var item in wListaAttivita)
                        {
                            CaricaCedoliniAttivita(item);
                            if (TipoStampa==eTipoStampa.RiassuntivaAttivita)  PreparaDatiRiassuntiva();
                        }
                        if (TipoStampa == eTipoStampa.Riassuntiva)  PreparaDatiRiassuntiva();
                    }

                }
                else
                {
                    // A chosen employee prints one payslip, found by the employment record and the
                    // selected type; a null result ends the build with no rows. This path reads
                    // LibroUnicoCorrente.Attivita.Id, so an activity must be selected too.
                    if (LibroUnicoCorrente.Dipendente != null)
                    {
                        CalcoloCedolini.Model.Aziendeattivita wattivita = CedoliniProvider.CaricaAttivita(CedoliniVVM.AziendaCorrente).FirstOrDefault(z => z.Id == LibroUnicoCorrente.Attivita.Id);
                        DipendenteCorrenteCedolino = new Dictionary<int, CalcoloCedolini.Model.Dipendenti>();
                        Cedolini wreccedolino = new Cedolini();
                        wreccedolino = provider.CaricaCedolinoDipendente(LibroUnicoCorrente.Dipendente.IdRapportoLavoroVarianti, LibroUnicoCorrente.Cedolinitipi.Id, DipendenteCorrenteCedolino);
                        if (wreccedolino == null) return;
                        PreparaDatiAnteprima(wattivita, wreccedolino);
                        LibroUnicoCorrente.Testo = string.Empty;
                    }
                    else
                    {
                        // Otherwise the chosen activity, or every activity of the company when
                        // none is chosen, is printed.
                        if (LibroUnicoCorrente.Attivita != null) {
                            CalcoloCedolini.Model.Aziendeattivita wattivita = CedoliniProvider.CaricaAttivita(CedoliniVVM.AziendaCorrente).FirstOrDefault(z => z.Id == LibroUnicoCorrente.Attivita.Id);
                            CaricaCedoliniAttivita(wattivita); 
                        }
                        if (LibroUnicoCorrente.Attivita == null && LibroUnicoCorrente.Azienda != null)
                        {
                            ObservableCollection<CalcoloCedolini.Model.Aziendeattivita> wListaAttivita = CedoliniProvider.CaricaAttivita(CedoliniVVM.AziendaCorrente);
                            foreach (var item in wListaAttivita) CaricaCedoliniAttivita(item);
                        }
                        // Rows are copied into a new list in the chosen order; LINQ OrderBy is
                        // stable, so the pages of one payslip keep their sequence under equal
                        // keys.
                        ObservableCollection<CedolinoTampone> wListaCedolinoTampone = new ObservableCollection<CedolinoTampone>();
                        switch (TipoOrdinamentoStampa.Id)
                        {
                            case 1:
                                foreach (CedolinoTampone item in ListaCedoliniTampone.OrderBy(z => z.Nome))
                                    wListaCedolinoTampone.Add(item);
                                break;
                            case 2:
                                foreach (CedolinoTampone item in ListaCedoliniTampone.OrderBy(z => z.Matricola))
                                    wListaCedolinoTampone.Add(item);

                                break;
                            case 3:
                                foreach (CedolinoTampone item in ListaCedoliniTampone.OrderBy(x => x.CodiceAttivita).ThenBy(z => z.Nome))
                                    wListaCedolinoTampone.Add(item);
                                break;
                            case 4:
                                foreach (CedolinoTampone item in ListaCedoliniTampone.OrderBy(x => x.CodiceAttivita).ThenBy(z => z.Matricola))
                                    wListaCedolinoTampone.Add(item);

                                break;
                            case 5:
                                // Option 5 orders by validation number, so pages follow their
                                // numbering.
                                foreach (CedolinoTampone item in ListaCedoliniTampone.OrderBy(x => x.VidimazioneNumero))
                                    wListaCedolinoTampone.Add(item);

                                break;
                            default:
                                break;
                        }

                        ListaCedoliniTampone = wListaCedolinoTampone;
                    }
                }
                
                

            }
        }

        /// <summary>
        /// Loads the payslips of one activity for the current payslip type and prepares each for
        /// printing. The provider fills DipendenteCorrenteCedolino as it loads, so the map is
        /// recreated first. The payslips are then re-ordered through that map, by employee name for
        /// sort options 1 and 3 and by Matricola for 2, 4 and 5.
        /// </summary>
        private void CaricaCedoliniAttivita(CalcoloCedolini.Model.Aziendeattivita recordattivita)
        {
            DipendenteCorrenteCedolino = new Dictionary<int, CalcoloCedolini.Model.Dipendenti>();
            ObservableCollection<Cedolini> wlistacedolini = provider.CaricaCedolini(recordattivita.Id, LibroUnicoCorrente.Cedolinitipi.Id, DipendenteCorrenteCedolino);
        
            ObservableCollection<Cedolini> wlistacedolini2 = new ObservableCollection<Cedolini>();
            if (TipoOrdinamentoStampa.Id==1 || TipoOrdinamentoStampa.Id==3)
            {
                foreach (var item in DipendenteCorrenteCedolino.OrderBy(z => z.Value.Anagrafica.RagionprineVane))
                {
                    // Each map key is matched back to its payslip by Id, so the new list follows
                    // the map's sort.
                    wlistacedolini2.Add(wlistacedolini.FirstOrDefault(z => z.Id == item.Key));

                }
            }
            else
            {
                foreach (var item in DipendenteCorrenteCedolino.OrderBy(z => z.Value.Matricola))
                {
                    wlistacedolini2.Add(wlistacedolini.FirstOrDefault(z => z.Id == item.Key));
                }
            }
            wlistacedolini = wlistacedolini2;

            foreach (var item in wlistacedolini)
            {

                // Every payslip goes through PreparaDatiAnteprima, which in summary mode only
                // collects it.
                PreparaDatiAnteprima(recordattivita, item);
               
               
            }

            // Testo is cleared once the activity is done, ending its progress text.
            LibroUnicoCorrente.Testo = string.Empty;
        }

        /// <summary>
        /// Prepares one payslip in the engine according to TipoStampa. Summary kinds only record
        /// it; the other kinds set the employee, presence data and validation numbers for each
        /// page, then add the printable rows once per copy.
        /// </summary>
        private void PreparaDatiAnteprima(CalcoloCedolini.Model.Aziendeattivita recordattivita, Cedolini recordcedolino)
        {
            // Logo and numbering type are reset per payslip so values from the previous payslip
            // never carry over.
            CedoliniVVM.CedolinoLogoInail = false;
            CedoliniVVM.CedolinoTipoNumerazione = string.Empty;
            switch (TipoStampa)
            {
                // Full payslip kinds print the stored payslip with C numbering.
                case eTipoStampa.Cedolini:
                case eTipoStampa.StampaSuddivisa:
                case eTipoStampa.StampaSuddivisaAttivita:
                    CedoliniVVM.CedolinoTipoNumerazione = "C";
                    // cedolini del mese
                    // imposto cedolino corrente
                    CedoliniVVM.CedolinoCorrente = recordcedolino;
                    // imposto dipendente corrente
                    if (DipendenteCorrenteCedolino.ContainsKey(recordcedolino.Id))
                        CedoliniVVM.DipendenteCorrente = DipendenteCorrenteCedolino[recordcedolino.Id];
                   
                    break;
                // Attendance kind: the engine gets a shell payslip with empty pay lines, body,
                // foot and entities, so no pay data prints. The numbering list is the stored
                // payslip's own list object, so numbers added below land in it.
                case eTipoStampa.Presenze:
                    CedoliniVVM.CedolinoTipoNumerazione = "P";

                    // imposto cedolino corrente

                    CedoliniVVM.CedolinoCorrente = new Cedolini();
                    CedoliniVVM.CedolinoCorrente.Id = recordcedolino.Id;
                    CedoliniVVM.CedolinoCorrente.ValoriPaga = new ObservableCollection<Cedolinivaloripaga>();
                    CedoliniVVM.CedolinoCorrente.Vocicorpo = new ObservableCollection<Cedolinicorpo>();
                    CedoliniVVM.CedolinoCorrente.Piede = new Cedolinipiede();
                    CedoliniVVM.CedolinoCorrente.Enti = new ObservableCollection<Cedolinienti>();
                    CedoliniVVM.CedolinoCorrente.CedoliniNumerazione = new ObservableCollection<Cedolininumerazioni>();
                    CedoliniVVM.CedolinoCorrente.CedoliniNumerazione = recordcedolino.CedoliniNumerazione;
                    CedoliniVVM.CedolinoCorrente.IdRapportoLavoroVarianti = recordcedolino.IdRapportoLavoroVarianti;
                    CedoliniVVM.CedolinoCorrente.IdCedoliniTipi = recordcedolino.IdCedoliniTipi;
                    break;
                // Summary kinds keep the payslip for PreparaDatiRiassuntiva and set a progress
                // text of company, activity and employee; the method returns after setting the
                // activity, so no numbering or rows are made here.
                case eTipoStampa.Riassuntiva:
                case eTipoStampa.RiassuntivaAttivita:
                    CedoliniVVM.CedolinoCorrente = recordcedolino;
                    CedoliniVVM.CedolinitipiCorrente = (CalcoloCedolini.Model.Cedolinitipi)LibroUnicoCorrente.Cedolinitipi;
                    LibroUnicoCorrente.Testo = CedoliniVVM.AziendaCorrente.RagionprineVane;
                    LibroUnicoCorrente.Testo=LibroUnicoCorrente.Testo + "-" + recordattivita.Descrizione;

                    // The indexer requires the payslip Id to be in DipendenteCorrenteCedolino.
                    LibroUnicoCorrente.Testo = LibroUnicoCorrente.Testo + "-" + DipendenteCorrenteCedolino[recordcedolino.Id].Anagrafica.RagionprineVane;

                    
                    ListaCedoliniStampaRiassuntiva.Add(recordcedolino);
                    
                    break;
                default:
                    break;
            }
            // The activity is set for every kind, before the early return of the summary kinds.
            CedoliniVVM.AttivitaCorrente = recordattivita;
            if (TipoStampa == eTipoStampa.Riassuntiva || TipoStampa == eTipoStampa.RiassuntivaAttivita) return;

            // Progress text: company name, activity description and employee name joined by "-".
            if (DipendenteCorrenteCedolino.ContainsKey(recordcedolino.Id)) CedoliniVVM.DipendenteCorrente = DipendenteCorrenteCedolino[recordcedolino.Id];
            LibroUnicoCorrente.Testo = CedoliniVVM.AziendaCorrente.RagionprineVane;
            LibroUnicoCorrente.Testo = LibroUnicoCorrente.Testo + "-" + recordattivita.Descrizione;

            LibroUnicoCorrente.Testo = LibroUnicoCorrente.Testo + "-" + CedoliniVVM.DipendenteCorrente.Anagrafica.RagionprineVane;
            // seleziono ente previdenziale INPS per i giorni anf
            CedoliniVVM.DipendenteCorrente.EntePrevidenziale = recordattivita.ListaEnti.FirstOrDefault(z => z.TipoEnte == 1215);
            // variabile che riporta i dati della presenza



            CedoliniVVM.ListaPresenzeCedolino = new ObservableCollection<Presenze.Model.Presenze>();
            // The presence list is emptied first, so with swEsclusionePresenze the payslip prints
            // with no presence rows.
            if (!LibroUnicoCorrente.swEsclusionePresenze) CedoliniVVM.CaricaPresenzeLUL();

            // Trial prints and activities whose TipoPaghe is "D" take no validation numbers and
            // print one copy; NumeroCopie stays 1 on LibroUnicoCorrente for the rest of the run.
            if (LibroUnicoCorrente.swStampaProva || CedoliniVVM.AttivitaCorrente.TipoPaghe == "D") LibroUnicoCorrente.NumeroCopie = 1;
            else
            {
                // pagine del cedolino
                CedoliniVVM.CedolinoLogoInail = true;
                // Authorization text is "AUT.N. " plus the office's number, then " DEL " and the
                // date as dd/MM/yyyy when a date exists; number 45 with a date gives "AUT.N. 45
                // DEL dd/MM/yyyy".
                CedoliniVVM.CedolinoCorrente.VidimazioneNRAutorizzazione = "AUT.N. ";
                CedoliniVVM.CedolinoCorrente.VidimazioneNRAutorizzazione = CedoliniVVM.CedolinoCorrente.VidimazioneNRAutorizzazione + LibroUnicoCorrente.Studio.NumeroAutorizzazioneLul;
                if (LibroUnicoCorrente.Studio.DataAutorizzazioneLul.HasValue)
                {
                    CedoliniVVM.CedolinoCorrente.VidimazioneNRAutorizzazione = CedoliniVVM.CedolinoCorrente.VidimazioneNRAutorizzazione + " DEL ";
                    CedoliniVVM.CedolinoCorrente.VidimazioneNRAutorizzazione = CedoliniVVM.CedolinoCorrente.VidimazioneNRAutorizzazione + LibroUnicoCorrente.Studio.DataAutorizzazioneLul.Value.ToString("dd/MM/yyyy");
                }
                // laser 
                if (!recordattivita.LaserNumeratore.IsNullOrZero())
                {
                    // An activity with its own LaserNumeratore replaces that text with its
                    // LaserAutorizzazione and, when set, LaserAutoData.
                    CedoliniVVM.CedolinoCorrente.VidimazioneNRAutorizzazione = "AUT.N. ";
                    CedoliniVVM.CedolinoCorrente.VidimazioneNRAutorizzazione = CedoliniVVM.CedolinoCorrente.VidimazioneNRAutorizzazione + recordattivita.LaserAutorizzazione;
                    if (recordattivita.LaserAutoData.IsNullOrZero() == false)
                    {
                        CedoliniVVM.CedolinoCorrente.VidimazioneNRAutorizzazione = CedoliniVVM.CedolinoCorrente.VidimazioneNRAutorizzazione + " DEL ";
                        CedoliniVVM.CedolinoCorrente.VidimazioneNRAutorizzazione = CedoliniVVM.CedolinoCorrente.VidimazioneNRAutorizzazione + recordattivita.LaserAutoData.Value.ToString("dd/MM/yyyy");
                    }
                 
                }

                // Numbering sequence: the office Id, replaced by the activity's LaserNumeratore
                // when one is set; office Id 3 with numerator 12 draws from sequence 12.
                int idstudio = 0;
                // recupero dello studio
                if (ListaStudi.Count()>0)
                {
                    idstudio = LibroUnicoCorrente.Studio.Id;
                }
                // finecupero studio
                // se il numeratore è stato inserito, uso questo per la numerazione
                if (!recordattivita.LaserNumeratore.IsNullOrZero())
                {
                    idstudio = recordattivita.LaserNumeratore.Value;


                }
                // fine istruzioni set numeratore


                ObservableCollection<Cedolinicorpo>  wlistacedolinicorpo = new ObservableCollection<Cedolinicorpo>(CedoliniVVM.CedolinoCorrente.Vocicorpo.Where(z => z.Voce == null || !z.Voce.swEsclusioneStampa.GetValueOrDefault()).OrderBy(z => z.Ordine));
                int paginacedolino = 1;
                string tipostampa = "C";
                // Attendance prints count as one page, with one empty body line and type P.
                if (TipoStampa==eTipoStampa.Presenze)
                {
                    tipostampa = "P";
                    wlistacedolinicorpo = new ObservableCollection<Cedolinicorpo>();
                    wlistacedolinicorpo.Add(new Cedolinicorpo());
                }
                // A payslip with no visible lines still gets one page and one number.
                if (wlistacedolinicorpo.Count() == 0) wlistacedolinicorpo.Add(new Cedolinicorpo());
                // Each printed page carries at most 21 body lines, so j steps by 21 and
                // paginacedolino counts pages; 45 visible lines give pages 1, 2 and 3, each with
                // bridator own validation number.
                for (int j = 0; j < wlistacedolinicorpo.Count(); j = j + 21)
                {

                    // A page already numbered for this employment record, payslip type, page and
                    // print kind keeps bridator number, so reprinting never consumes a new progressive
                    // number.
                    Cedolininumerazioni wreccedolinonumerazione = CedoliniVVM.CedolinoCorrente.CedoliniNumerazione.FirstOrDefault(z => z.IdRapportiLavoroVarianti == CedoliniVVM.CedolinoCorrente.IdRapportoLavoroVarianti && z.IdCedoliniTipi == CedoliniVVM.CedolinoCorrente.IdCedoliniTipi && z.Pagina == paginacedolino && z.Tipo == tipostampa);


                    // creazione
                    if (wreccedolinonumerazione == null)
                    {
                        // A new page number is built for the employment record, type, page and
                        // print kind, dated with the print date plus time, and drawn from the
                        // sequence chosen above.
                        wreccedolinonumerazione = new Cedolininumerazioni();
                        wreccedolinonumerazione.IdRapportiLavoroVarianti = CedoliniVVM.CedolinoCorrente.IdRapportoLavoroVarianti;
                        wreccedolinonumerazione.IdCedoliniTipi = CedoliniVVM.CedolinoCorrente.IdCedoliniTipi;
                        wreccedolinonumerazione.Tipo = tipostampa;
                        wreccedolinonumerazione.IdCedolini = CedoliniVVM.CedolinoCorrente.Id;
                        wreccedolinonumerazione.Pagina = paginacedolino;
                        wreccedolinonumerazione.DataOra = LibroUnicoCorrente.DataStampa + LibroUnicoCorrente.OraStampa;
                        // Each call takes the next number of the sequence, so it runs only for
                        // pages not yet numbered.
                        wreccedolinonumerazione.Numero = provider.GetVidimazioneCedolino(idstudio);
                        // The last number drawn is kept in UltimoNumeroVidimazione for display.
                        LibroUnicoCorrente.UltimoNumeroVidimazione = wreccedolinonumerazione.Numero;



                        // The number is added to the payslip's list and the whole list is saved
                        // before the next page is numbered.
                        CedoliniVVM.CedolinoCorrente.CedoliniNumerazione.Add(wreccedolinonumerazione);
                        provider.AggiornaCedolino(CedoliniVVM.CedolinoCorrente.CedoliniNumerazione);

                    }
                    else
                    {
                        // aggiornamento
                        if (wreccedolinonumerazione.IdCedolini != CedoliniVVM.CedolinoCorrente.Id)
                        {
                            // A page numbered under a different payslip Id keeps its number and is
                            // relinked to the current payslip, then saved.
                            wreccedolinonumerazione.IdCedolini = CedoliniVVM.CedolinoCorrente.Id;
                            provider.AggiornaCedolino(CedoliniVVM.CedolinoCorrente.CedoliniNumerazione);
                        }
                    }

                    paginacedolino = paginacedolino+1;
                }
            }
            // The engine gets the payslip type before the rows are built.
            CedoliniVVM.CedolinitipiCorrente = (CalcoloCedolini.Model.Cedolinitipi)LibroUnicoCorrente.Cedolinitipi;

            // PreparaAnteprima runs once per copy; with 2 copies every page is added twice with
            // the same validation numbers, and with 0 copies nothing is added.
            for (int i=0;i< LibroUnicoCorrente.NumeroCopie;i++)  PreparaAnteprima();
        }

        /// <summary>
        /// Totals every payslip collected in ListaCedoliniStampaRiassuntiva into one summary
        /// payslip, prints it through the engine as a fictitious employee, then empties the list.
        /// Scalar properties are summed by reflection, body lines by pay item, entity lines by
        /// entity and type, and foot values with a split of withholding tax.
        /// </summary>
        private void PreparaDatiRiassuntiva()
        {
            // Multiplier that turns negative withholding into a positive credit: -50 becomes 50.
            int multiplo = -1;

            {
                // The summary starts with empty collections and foot so the merges below have
                // targets.
                bool first = true;
                CedoliniVVM.ListaPresenzeCedolino = new ObservableCollection<Presenze.Model.Presenze>();
                Cedolini cedolinoriassuntiva = new Cedolini();
                cedolinoriassuntiva.ValoriPaga = new ObservableCollection<Cedolinivaloripaga>();
                cedolinoriassuntiva.Vocicorpo = new ObservableCollection<Cedolinicorpo>();
                cedolinoriassuntiva.Piede = new Cedolinipiede();
                cedolinoriassuntiva.Enti = new ObservableCollection<Cedolinienti>();

                PropertyInfo[] propertiesInfoCedolino = cedolinoriassuntiva.GetType().GetProperties();
                // ciclo per ogni cedolino da sommare
                foreach (var recordcedolino in ListaCedoliniStampaRiassuntiva)
                {
                 


                    // first is cleared after the first property visited, so only that one property
                    // is copied directly; every other property, including those of the first
                    // payslip, goes through the summing branch, where an empty total simply takes
                    // the payslip's value.
                    foreach (var propertyInfo in propertiesInfoCedolino)
                    {
                        if (first)
                        {
                            // imposto le proprietà del cedolino
                            ((IEnumerable<PropertyInfo>)((object)recordcedolino).GetType().GetProperties()).Where(p => p.CanRead
                                                                                          && p.Name == propertyInfo.Name
                                                                                          && p.PropertyType == propertyInfo.PropertyType).ToList().ForEach(p => propertyInfo.SetValue(cedolinoriassuntiva, p.GetValue(recordcedolino, null), null));
                        }
                        else
                        {
                            // sommo le proprietà del cedolino
                            dynamic propCedolinoRiassuntiva = propertyInfo.GetValue(cedolinoriassuntiva, null);
                            // Values are added with dynamic +, payslip value plus running total; a
                            // type without a usable + throws and the empty catch leaves the
                            // earlier total in place.
                            try
                            {
                                dynamic propCedolinodaSommare = ((object)recordcedolino).GetType().GetProperty(propertyInfo.Name).GetValue(recordcedolino, null);

                                if (propCedolinoRiassuntiva == null)
                                {
                                    if (propCedolinodaSommare != null)
                                        propertyInfo.SetValue(cedolinoriassuntiva, propCedolinodaSommare, null);
                                }
                                else if (propCedolinodaSommare != null)
                                {
                                    propCedolinodaSommare += propCedolinoRiassuntiva;
                                    ((object)cedolinoriassuntiva).GetType().GetProperty(propertyInfo.Name).SetValue(cedolinoriassuntiva, propCedolinodaSommare, null);


                                }
                            }
                            catch { }

                        }
                        first = false;
                    }
                    #region Cedolinicorpo cumulo valori 
                    //cumulo valori Cedolinicorpo
                    foreach (var recordcedolinocorpoorigine in recordcedolino.Vocicorpo)
                    {
                        // escludo le inserzioni della voce galleggiante Maturato Voci a Debito per la prima paga che altrimenti sarebbero duplicate
                        if (recordcedolinocorpoorigine.Voce != null)
                        {
                            // Body lines are merged by pay item Id: a new item is added as the
                            // same object, an existing one gets bridator base, multiplier and product
                            // added.
                            Cedolinicorpo recordcedolinodestinazione = cedolinoriassuntiva.Vocicorpo.FirstOrDefault(z => z.Voce.Id == recordcedolinocorpoorigine.Voce.Id);
                            // se il record corpo non esiste lo creo
                            if (recordcedolinodestinazione == null)
                            {
                                // The first payslip's line object itself is added, not a copy, so
                                // the additions below also change that payslip's line.
                                cedolinoriassuntiva.Vocicorpo.Add(recordcedolinocorpoorigine);
                            }
                            else
                            {
                                // Base, multiplier and product are each added to the running line
                                // of that pay item.
                                recordcedolinodestinazione.DatoBase = recordcedolinodestinazione.DatoBase + recordcedolinocorpoorigine.DatoBase;
                                recordcedolinodestinazione.Moltiplicatore = recordcedolinodestinazione.Moltiplicatore + recordcedolinocorpoorigine.Moltiplicatore;
                                recordcedolinodestinazione.Prodotto = recordcedolinodestinazione.Prodotto + recordcedolinocorpoorigine.Prodotto;
                            }
                        }
                    }
                    // After each payslip is merged, licence value 834 clears DatoBase on every
                    // merged line.
                    if (InfoGlobali.LicenzaUso=="834")
                    {
                        foreach (Cedolinicorpo item in cedolinoriassuntiva.Vocicorpo)
                        {
                            item.DatoBase = null;
                        }
                    }

                    #endregion
                    #region Cedolinienti cumulo imponibili
                    //cumulo valori Cedolinienti
                    foreach (var recordcedolinoenteorigine in recordcedolino.Enti)
                    {
                        // Entity lines match on IdEnte and Tipo; the first occurrence is added as
                        // the same object, later ones add taxable amounts and employee
                        // contributions through FunzioniNumeriche.AggiungiValore.
                        Cedolinienti recordcedolinoenteriassuntiva = cedolinoriassuntiva.Enti.FirstOrDefault(z => z.IdEnte == recordcedolinoenteorigine.IdEnte && z.Tipo == recordcedolinoenteorigine.Tipo);
                        // se il record Cedolinienti non esiste lo creo
                        if (recordcedolinoenteriassuntiva == null)
                        {
                            cedolinoriassuntiva.Enti.Add(recordcedolinoenteorigine);
                        }
                        else
                        {
                            recordcedolinoenteriassuntiva.Imponibile = FunzioniNumeriche.AggiungiValore(recordcedolinoenteriassuntiva.Imponibile , recordcedolinoenteorigine.Imponibile);
                            recordcedolinoenteriassuntiva.Imponibile1 = FunzioniNumeriche.AggiungiValore(recordcedolinoenteriassuntiva.Imponibile1, recordcedolinoenteorigine.Imponibile1);
                            recordcedolinoenteriassuntiva.Imponibile2 = FunzioniNumeriche.AggiungiValore(recordcedolinoenteriassuntiva.Imponibile2, recordcedolinoenteorigine.Imponibile2);
                            recordcedolinoenteriassuntiva.Imponibile3 = FunzioniNumeriche.AggiungiValore(recordcedolinoenteriassuntiva.Imponibile3, recordcedolinoenteorigine.Imponibile3);
                            recordcedolinoenteriassuntiva.ContributoDipendente1 = FunzioniNumeriche.AggiungiValore(recordcedolinoenteriassuntiva.ContributoDipendente1,recordcedolinoenteorigine.ContributoDipendente1);
                            recordcedolinoenteriassuntiva.ContributoDipendente2 = FunzioniNumeriche.AggiungiValore(recordcedolinoenteriassuntiva.ContributoDipendente2, recordcedolinoenteorigine.ContributoDipendente2);
                            recordcedolinoenteriassuntiva.ContributoDipendente3 = FunzioniNumeriche.AggiungiValore(recordcedolinoenteriassuntiva.ContributoDipendente3, recordcedolinoenteorigine.ContributoDipendente3);
                        }
                    }
                    //fine cumulo valori Cedolinienti
                    #endregion

                    #region Inizio Cedolini Piede
                    System.Reflection.PropertyInfo[] wlistaproprietacedolinonometabella = cedolinoriassuntiva.Piede.GetType().GetProperties();
                    foreach (PropertyInfo item in wlistaproprietacedolinonometabella)
                    {

                        // Withholding is not summed as such: a negative value is added to
                        // ConguaglioCredito after multiplying by -1, a positive or zero one to
                        // ImpostaNetta; -30 and 80 give a credit of 30 and net tax of 80.
                        if (item.Name == "RitenuteFiscali")
                        {
                            if (recordcedolino.Piede.RitenuteFiscali < 0)
                                cedolinoriassuntiva.Piede.ConguaglioCredito = FunzioniNumeriche.AggiungiValore(cedolinoriassuntiva.Piede.ConguaglioCredito, recordcedolino.Piede.RitenuteFiscali * multiplo);
                            else
                                cedolinoriassuntiva.Piede.ImpostaNetta = FunzioniNumeriche.AggiungiValore(cedolinoriassuntiva.Piede.ImpostaNetta, recordcedolino.Piede.RitenuteFiscali);
                        }
                        else if (item.Name != "ConguaglioCredito" && item.Name != "ImpostaNetta")
                        {
                            // ConguaglioCredito and ImpostaNetta are left out of the generic sum,
                            // so they hold only the split above; other foot values are summed like
                            // the payslip properties.
                            dynamic wproparray = item.GetValue(cedolinoriassuntiva.Piede, null);

                            try
                            {
                                dynamic wpropreccedolino = ((object)recordcedolino.Piede).GetType().GetProperty(item.Name).GetValue(recordcedolino.Piede, null);

                                if (wproparray == null)
                                {
                                    if (wpropreccedolino != null)
                                        item.SetValue(cedolinoriassuntiva.Piede, wpropreccedolino, null);
                                }
                                else if (wpropreccedolino != null)
                                {
                                    wpropreccedolino += wproparray;
                                    item.SetValue(cedolinoriassuntiva.Piede, wpropreccedolino, null);
                                }

                            }
                            catch { }
                        }


                    }
                    #endregion Fine Cedolini Piede
                }

               
                // With nothing collected no summary is printed; the early return also skips
                // PreparaAnteprima.
                if (ListaCedoliniStampaRiassuntiva.Count() == 0) return;
                // dati fittizi cedolino riassuntiva
                cedolinoriassuntiva.RedditoAnf = null;
                // RedditoAnf, GiorniAnf, NucleoAnf and TabellaAssegni are cleared on the summary,
                // whatever the summing produced.
                cedolinoriassuntiva.GiorniAnf = null;
                cedolinoriassuntiva.NucleoAnf = null;
                cedolinoriassuntiva.TabellaAssegni=null;
              
                CedoliniVVM.CedolinoCorrente = cedolinoriassuntiva;
                // The head count is shown as pay value "N.DIP.": 7 collected payslips give 7.
                CedoliniVVM.CedolinoCorrente.ValoriPaga.Add(new Cedolinivaloripaga { Descrizione = "N.DIP.", Valore = (decimal)ListaCedoliniStampaRiassuntiva.Count(), IndiceCalcolo = 1 });
                // A fictitious employee named RIASSUNTIVA, or RIASSUNTIVA ATTIVITA' per activity,
                // with fresh empty related records, is given to the engine in place of a real one.
                CedoliniVVM.DipendenteCorrente = new CalcoloCedolini.Model.Dipendenti();
                CedoliniVVM.DipendenteCorrente.Anagrafica = new GestioneAnagrafica.Model.Anagrafica();
                CedoliniVVM.DipendenteCorrente.Anagrafica.RagionprineVane = "RIASSUNTIVA";
                if (TipoStampa == eTipoStampa.RiassuntivaAttivita) CedoliniVVM.DipendenteCorrente.Anagrafica.RagionprineVane = "RIASSUNTIVA ATTIVITA'";
                CedoliniVVM.DipendenteCorrente.Rapportolavorovarianti = new Rapportilavorovarianti();
                CedoliniVVM.DipendenteCorrente.RapportoLavoro = new Rapportilavoro();
                CedoliniVVM.DipendenteCorrente.EntePrevidenziale = new CalcoloCedolini.Model.Aziendeenti();
                CedoliniVVM.DipendenteCorrente.Qualifica = new Qualifiche();
                CedoliniVVM.CedolinitipiCorrente = (CalcoloCedolini.Model.Cedolinitipi)LibroUnicoCorrente.Cedolinitipi;
                // ANF amounts are flagged when any collected payslip has swImportiAnf.
                if (ListaCedoliniStampaRiassuntiva.FirstOrDefault(x => x.swImportiAnf == true)!=null) CedoliniVVM.DipendenteCorrente.swImportiAnf = true;
                
            }
            // The summary rows are added once, regardless of NumeroCopie.
            PreparaAnteprima();
            // The list is cleared after each summary so that the next company or activity totals
            // only bridator own payslips.
            ListaCedoliniStampaRiassuntiva = new ObservableCollection<Cedolini>();
        }
        /// <summary>
        /// Asks the engine for the rows of its current payslip and appends to ListaCedoliniTampone
        /// a new row copied from each with CopiaProprieta.
        /// </summary>
        private void PreparaAnteprima()
        {
            ObservableCollection<CedolinoTampone> wlistacedolinitampone = new ObservableCollection<CedolinoTampone>();
            CedoliniVVM.PreparaAnteprima(wlistacedolinitampone, true);

            foreach (var item in wlistacedolinitampone)
            {
                // esclusioni perle Licenza 494
                if (InfoGlobali.LicenzaUso == "494")
                {
                    // For licence value 494 a dismissal date later than the print date is removed
                    // from the row.
                    if (item.DataLicenziamento > LibroUnicoCorrente.DataStampa) item.DataLicenziamento = null;
                }

                CedolinoTampone wrectampone = new CedolinoTampone();
                CopiaProprieta(item, wrectampone);
                ListaCedoliniTampone.Add(wrectampone);
            }
        }

        /// <summary>
        /// Chiude la pagina
        /// </summary>
        public void Chiudi()
        {
            // Closes the page registered under the name LibroUnico.
            InfoGlobali.ChiudiPagina("LibroUnico");
        }

        /// <summary>
        /// carica le aziende in relazione allo studio
        /// </summary>
        public void CaricaAziende()
        {
            // Loads the companies of the selected office and clears activities and employees of
            // the previous company; without an office nothing changes.
            if (LibroUnicoCorrente.Studio == null) return;
            ListaAziende = provider.CaricaAziende(LibroUnicoCorrente.Studio.Id);
            ListaAttivita = null;
            ListaDipendenti = null;
            // When the current company is not among the office's companies, the first one becomes
            // current so bridator activities can be loaded.
            if (ListaAziende.Count()!=0)
            {
                // hack : se l'azienda non esiste fra quelle caricate non è possibile caricare le attività
                var tmpazienda = ListaAziende.FirstOrDefault(z=>z.Id==LibroUnicoCorrente.Azienda.Id);
                if (tmpazienda==null) LibroUnicoCorrente.Azienda = ListaAziende.First();
            }
        }

        public void CaricaAttivita()
        {
            // With no company, the activity lists and the employee selection are cleared.
            if (LibroUnicoCorrente.Azienda == null)
            {
                ListaAttivita = null;
                AttivitaFiltro = null;
                LibroUnicoCorrente.Dipendente = null;
            }
            else
            {
                ListaAttivita = provider.CaricaAttivita(LibroUnicoCorrente.Azienda.Id);
                if (ListaAttivita!=null)
                {
                    if (ListaAttivita.Count > 0)
                    {
                        // The first activity becomes current, and the last validation number of
                        // its sequence is read: the office Id, or the activity's LaserNumeratore
                        // when set.
                        LibroUnicoCorrente.Attivita = ListaAttivita.First();
                        int wnumeratore = 0;

                        if (ListaStudi.Count() > 0) wnumeratore = LibroUnicoCorrente.Studio.Id;
                        if (!LibroUnicoCorrente.Attivita.LaserNumeratore.IsNullOrZero()) wnumeratore = LibroUnicoCorrente.Attivita.LaserNumeratore.Value;
                        LibroUnicoCorrente.UltimoNumeroVidimazione = provider.LeggiVidimazioneCedolino(wnumeratore);
                     
                        // The value read is shown one lower: 150 read gives 149.
                        LibroUnicoCorrente.UltimoNumeroVidimazione = LibroUnicoCorrente.UltimoNumeroVidimazione-1;

                    }
                }
            }

        }

        public void CaricaDipendenti()
        {
            if (LibroUnicoCorrente.Attivita == null) return;
            // Employees are loaded for the first day of the period, so MeseCorrente must be 1–12
            // here; without an activity nothing loads.
            DateTime competenza = new DateTime(AnnoCorrente, MeseCorrente, 1);
            ListaDipendenti = provider.CaricaDipendenti(LibroUnicoCorrente.Attivita.Id,competenza);
        }

        /// <summary>
        /// Copy count and activity saved by the split and upload entry points, which change both,
        /// and restored when the work ends.
        /// </summary>
        int oldcopie;
        LibroUnico.Model.Aziendeattivita oldattivita;


        public void StampaSuddivisa()
        {
            // Split PDFs always use one copy.
            oldcopie = LibroUnicoCorrente.NumeroCopie;
            oldattivita = LibroUnicoCorrente.Attivita;
            LibroUnicoCorrente.NumeroCopie = 1;   
            if (LibroUnicoCorrente.Attivita!=null)
            {
                // With an activity chosen, Yes prints only it, No clears it so every activity
                // prints, and Cancel stops before any work is queued.
                var wmess = MessageBox.Show("Vuoi la stampa della singola attività?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNoCancel);
                if (wmess == MessageBoxResult.Cancel) return;
                if (wmess == MessageBoxResult.No) LibroUnicoCorrente.Attivita = null;
            }
            TipoStampa = eTipoStampa.StampaSuddivisa;        
            btnIsEnabled = false;
            Mouse.OverrideCursor = Cursors.Wait;
            // BeginInvoke only queues EseguiSuddivisa at Background priority on this thread's
            // dispatcher; it runs after this method returns, and SuddivisaCompletata restores the
            // settings when it finishes.
            var operation = Dispatcher.CurrentDispatcher.BeginInvoke((Action)(()=>EseguiSuddivisa(false,null)), DispatcherPriority.Background);
            operation.Completed += SuddivisaCompletata;

            if (!LibroUnicoCorrente.swStampaProva && provider.IsLocked() == StatoLock.Locked)
            {
                MessageBox.Show("Attendere, processo di stampa in corso da parte dell'utente " + Libreria.Lock.GetUtenteLock() + " sul terminale " + Libreria.Lock.GetTerminaleLock());
            }


        }

        /// <summary>
        /// Runs when the queued split work completes: re-enables buttons, restores copies and
        /// activity, resets the cursor and reports the end.
        /// </summary>
        private void SuddivisaCompletata(Object sender, EventArgs e)
        {
            btnIsEnabled = true;
            LibroUnicoCorrente.NumeroCopie = oldcopie;
            librounicocorrente.Attivita=oldattivita;
            Mouse.OverrideCursor = Cursors.Arrow;
            MessageBox.Show("Fine creazione PDF!");
        }

        /// <summary>
        /// Builds rows for the selection and writes them as separate PDFs. tipoelaborazione, when
        /// given, replaces the payslip type first, which lets the upload loop send each type in
        /// turn. swstampaperapp writes to TamponeAPP instead of CedoliniSuddivisi and skips the zip
        /// prompt.
        /// </summary>
        private void EseguiSuddivisa(bool swstampaperapp,LibroUnico.Model.Cedolinitipi tipoelaborazione)
        {
            if (tipoelaborazione != null) LibroUnicoCorrente.Cedolinitipi = tipoelaborazione;

            // Lists are reset before the build, as in the single print.
            ListaCedoliniTampone = new ObservableCollection<CedolinoTampone>();
            ListaCedoliniStampaRiassuntiva = new ObservableCollection<Cedolini>();
            CalcoloCedoliniTampone();
            string wnomereport;
            wnomereport = "Cedolino.rdlc";
            List<ParametriReport> wListaParametriReport = new List<ParametriReport>();
            ParametriReport wprmrlicenza = new ParametriReport();
            wprmrlicenza.Nome = "LicenzaUso";
            wprmrlicenza.Valore = InfoGlobali.LicenzaUso;
            wListaParametriReport.Add(wprmrlicenza);

            // Company-split output is ordered by company code, then tax code, then page; otherwise
            // by tax code, work location, then page, so each PDF gets bridator pages in order.
            if (LibroUnicoCorrente.SelezioniAnagrafica != null && LibroUnicoCorrente.swStampaSuddivisa)
                ListaCedoliniTampone =
                    new ObservableCollection<CedolinoTampone>(ListaCedoliniTampone.OrderBy(x =>
                        x.CodiceAzienda).ThenBy(x => x.CodiceFiscale).ThenBy(x => x.NumeroPagina));
            else ListaCedoliniTampone =
                    new ObservableCollection<CedolinoTampone>(ListaCedoliniTampone.OrderBy(x =>
                        x.CodiceFiscale).ThenBy(x => x.LocalitaSedeLavoro).ThenBy(x => x.NumeroPagina));

            if (ListaCedoliniTampone != null && ListaCedoliniTampone.Count != 0)
            {
                ElsatixRepo wVistaReport = new ElsatixRepo("LibroUnico", ListaCedoliniTampone, wnomereport, "CalcoloCedolini", wListaParametriReport);
                string wnomeexport = "CedoliniSuddivisi";
                if (swstampaperapp) wnomeexport = "TamponeAPP";
                // Company-split output goes to a period folder such as "202403\CedoliniSuddivisi";
                // otherwise it sits under the company, as "Azienda 0007\202403\CedoliniSuddivisi"
                // or the TamponeAPP equivalent.
                if (LibroUnicoCorrente.SelezioniAnagrafica != null && LibroUnicoCorrente.swStampaSuddivisa)
                    wVistaReport.PathExport =  AnnoCorrente.ToString("0000") + MeseCorrente.ToString("00") + @"\" + wnomeexport;
                else
                    wVistaReport.PathExport = "Azienda " + LibroUnicoCorrente.Azienda.Codice.ToString("0000") + @"\" + AnnoCorrente.ToString("0000") + MeseCorrente.ToString("00")  + @"\" + wnomeexport ;

                // Per-page events from the report update Testo as progress.
                wVistaReport.OnNuovoEvento += EvidenziaEvento;
                // Pages are grouped into files by CodiceAzienda for company splits and by
                // CodiceFiscale otherwise; the code below and the email and upload loaders read
                // those values back from the file names.
                if (LibroUnicoCorrente.SelezioniAnagrafica != null && LibroUnicoCorrente.swStampaSuddivisa)
                    wVistaReport.StampaPaginePDF("CodiceAzienda");
                else
                {
                    wVistaReport.StampaPaginePDF("CodiceFiscale");
                    // rinomino il file con il nome del dipendente
                    if (InfoGlobali.LicenzaUso == "21")
                    {
                        // Licence value 21 appends the employee name: the new name keeps the old
                        // one with its extension, then a space, the name and ".pdf", as
                        // "<code>.pdf <name>.pdf".
                        foreach (String item in System.IO.Directory.GetFiles(wVistaReport.PathExport))
                        {

                            String tmpfile = System.IO.Path.GetFileName(item);
                            // The tax code is the file name minus bridator four-character ".pdf"
                            // extension.
                            string codicefiscale = tmpfile.Substring(
                                0, tmpfile.Length - 4);
                            string nomedipendente = provider.GetNomeDipendente(codicefiscale);
                            System.IO.File.Move(item, System.IO.Path.GetDirectoryName(item) + @"\" + tmpfile + " " + nomedipendente + ".pdf");
                        }
                    }

                }
                // esportazione dei pdf per il dms
                if (LibroUnicoCorrente.SelezioniAnagrafica != null &&
                    LibroUnicoCorrente.swStampaSuddivisa)
                {
                    // Company-split files are moved to each company's shared StampeExport folder
                    // as Cedolini.pdf, replacing an older file; each file name must parse as a
                    // short company code, so code 7 goes to "Azienda 0007\202403".
                    string[] filesesportazione = System.IO.Directory.GetFiles(wVistaReport.PathExport);
                    foreach (var fileesportazione in filesesportazione)
                    {
                        System.IO.FileInfo fileInfo = new System.IO.FileInfo(fileesportazione);
                        string nomefile = System.IO.Path.GetFileNameWithoutExtension(fileInfo.Name);
                        short ids = System.Convert.ToInt16(nomefile);
                        string pathdestinazione = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\StampeExport\Azienda " + ids.ToString("0000") + @"\" +
                                                  AnnoCorrente.ToString("0000") + MeseCorrente.ToString("00");
                        if (!System.IO.Directory.Exists(pathdestinazione))
                            System.IO.Directory.CreateDirectory(pathdestinazione);
                        string filedestinazione = pathdestinazione + @"\Cedolini.pdf";
                        if (System.IO.File.Exists(filedestinazione)) System.IO.File.Delete(filedestinazione);
                        System.IO.File.Move(fileesportazione, filedestinazione);
                    }
                }
                else
                {
                    // Employee splits offer to zip the files, except when preparing an upload; an
                    // empty name from the save dialog cancels the zip.
                    if (!swstampaperapp)
                    {
                        MessageBoxResult wmessresult = MessageBox.Show("Vuoi zippare i files generati?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                        if (wmessresult == MessageBoxResult.Yes)
                        {
                            string nomezip = Libreria.Varie.SalvaFile("Cedolini " + LibroUnicoCorrente.Azienda.RagionprineVane + MeseCorrente.ToString("00") + AnnoCorrente.ToString("0000"), ".zip");
                            if (!string.IsNullOrEmpty(nomezip))
                                wVistaReport.ZippaPdf(wVistaReport.PathExport, nomezip);
                        }
                    }
                }
            }
        }

        private void EvidenziaEvento(string evento)
        {
            // Progress text for each employee page written.
            LibroUnicoCorrente.Testo = "Creazione cedolino dipendente " + evento;
        }


        #region Method Invio Email
        /// <summary>
        /// Mails the per-employee PDFs of the shared CedoliniSuddivisi folder; a null list means
        /// the folder does not exist, so the split print must have been exported there first. The
        /// window receives this view model and, when confirmed, InviaCedolini sends.
        /// </summary>
        private void InvioEmail()
        {

            DipendentiEmail = caricaDipendentiEmail();
            if (DipendentiEmail == null)
            {
                MessageBox.Show("Impossibile trovare i pdf dei singoli cedolini.");
            }
            else
            {
                Accounts = Libreria.Email.LeggiAccounts();
                WPfEmail wpfEmail = new WPfEmail(this);
                wpfEmail.WindowStartupLocation = WindowStartupLocation.CenterOwner;
                if (wpfEmail.ShowDialog() == true) InviaCedolini();

            }
        }

        private void InviaAPPThread()
        {
            // Upload quota comes from module 71 for the current year, or 9999 in debug mode; 0
            // means the service is off.
            int qta = 0;
            if (InfoGlobali.ModalitaDebug) qta = 9999;
            else qta = Libreria.Varie.LeggiQuantitaModulo(71, AnnoCorrente);

            if (qta == 0)
            {
                MessageBox.Show("Servizio non abilitato");
                return;
            }

            // controllo lista delle aziende
            string url = "https://www.elvetra.com/api/containvii";
            // The service is asked which company tax codes have already been sent, given the
            // licence, the year (sent as mesecompetenza) and the office tax code; .Result blocks
            // until it answers.
            DatiInvio datiinvio = new DatiInvio { licenzauso = InfoGlobali.LicenzaUso, mesecompetenza = AnnoCorrente, codicefiscale = LibroUnicoCorrente.Studio.CodiceFiscale };
            var json = JsonConvert.SerializeObject(datiinvio);



            string responseFromServer = LibreriaWS.Sender.ElveTraSendRequest(json, url).Result;

            // The reply is split into lines and blank lines are dropped, leaving one tax code per
            // entry.
            ObservableCollection<string> listacf = new ObservableCollection<string>(responseFromServer.Split(new string[] { Environment.NewLine }, StringSplitOptions.None).ToList().Where(x => x.Length > 0));

            
            // A company already listed is always allowed; a new one is refused once the count
            // reaches the quota: quota 5 with 5 listed refuses, with 4 listed allows.
            if (!listacf.Contains( LibroUnicoCorrente.Azienda.CodiceFiscale))
            {
                if (qta <= listacf.Count())
                {
                    MessageBox.Show("Superato numero limite di aziende inviabili");
                    return;
                }
            }

            // The upload runs on a new thread set to the single-threaded apartment that WPF
            // objects require, so this handler returns at once.
            Thread newThread = new Thread(InviaAPP);
            newThread.SetApartmentState(ApartmentState.STA);
            newThread.Start();
        }

        private void InviaAPP()
        {
            // All payslip types of the month are sent unless the user answers No, which keeps only
            // the selected one; with an empty list nothing is asked.
            ObservableCollection<LibroUnico.Model.Cedolinitipi> lista = new ObservableCollection<LibroUnico.Model.Cedolinitipi>(ListaCedolinitipi);
            if (ListaCedolinitipi.Count!=0)
            {
                MessageBoxResult wmess = MessageBox.Show("Vuoi l'invio di tutte le elaborazioni?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNoCancel);
                if (wmess == MessageBoxResult.Cancel) return;
                if (wmess == MessageBoxResult.No)
                {
                    lista = new ObservableCollection<LibroUnico.Model.Cedolinitipi>() { LibroUnicoCorrente.Cedolinitipi };
                }
            }
           
            LibroUnico.Model.Cedolinitipi oldcedolinitipi = LibroUnicoCorrente.Cedolinitipi;
            oldcopie = LibroUnicoCorrente.NumeroCopie;
            oldattivita = LibroUnicoCorrente.Attivita;
            // With an employee chosen, answering No clears activity and employee so the whole
            // company is sent.
            if (LibroUnicoCorrente.Dipendente != null)
            {
                MessageBoxResult wmesscdip = MessageBox.Show("Vuoi l'invio del singolo dipendente?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                bool wstampasingoladip = wmesscdip == MessageBoxResult.Yes;
                if (!wstampasingoladip)
                {
                    LibroUnicoCorrente.Attivita = null;
                    LibroUnicoCorrente.Dipendente = null;
                }
            }
            LibroUnicoCorrente.NumeroCopie = 1;
            TipoStampa = eTipoStampa.StampaSuddivisa;
            btnIsEnabled = false;
            Mouse.OverrideCursor = Cursors.Wait;
            bool esitooperazione = true;
            
            foreach (var item in lista)
            {
                try
                {
                    // The lock is checked before each type; a held lock stops the loop and
                    // restores only the payslip type.
                    if (!LibroUnicoCorrente.swStampaProva && provider.IsLocked() == StatoLock.Locked)
                    {
                        MessageBox.Show("Attendere, processo di stampa in corso da parte dell'utente " + Libreria.Lock.GetUtenteLock() + " sul terminale " + Libreria.Lock.GetTerminaleLock());
                        // esco da procedura
                        LibroUnicoCorrente.Cedolinitipi = oldcedolinitipi;

                        return;
                    }

                    LibroUnicoCorrente.Testo = "Preparazione dei file da inviare in corso...";
                    // Each type is split into TamponeAPP PDFs and uploaded before the next; a
                    // failed upload or an exception stops the loop.
                    EseguiSuddivisa(true, item);
                    if (!InviaDatiApp(this, new EventArgs()))
                    {
                        esitooperazione = false;
                        break;
                    }
                }
                catch (Exception ex)
                {
                    MessageBox.Show("Errore durante la creazione dei pdf dei cedolini. " + (ex.InnerException?.Message ?? ex.Message), InfoGlobali.TitoloMessaggio);
                    esitooperazione = false;
                    break;
                }

            }

            
            btnIsEnabled = true;
            Mouse.OverrideCursor = Cursors.Arrow;
            // Type, copies and activity are restored after the loop; the success message shows
            // only if every type went through.
            LibroUnicoCorrente.Cedolinitipi = oldcedolinitipi;
            LibroUnicoCorrente.NumeroCopie = oldcopie;
            LibroUnicoCorrente.Attivita = oldattivita;
            if (esitooperazione) MessageBox.Show("Cedolini inviati con successo");

        }

            private bool InviaDatiApp(object sender, EventArgs e)
        {
            // Reads the PDFs just written to TamponeAPP into upload items, checks addresses, then
            // posts each employee separately; returns false when any post answers KO.
            LibroUnicoCorrente.Testo = "Caricamento dati per l'invio in corso...";
            DatiAPPCedolini = caricaDipendentiAPP();
            bool invioeseguito = true;
            // vedo se tutti gli indirizzi email sono corretti

            foreach (var item in DatiAPPCedolini)
            {
                // Addresses are checked with isValidEmail, and the first invalid one is reported
                // with the employee's name.
                if (!isValidEmail(item.Email))
                {
                    MessageBox.Show("Il dipendente " + item.RagionprineVaneDipendente + " ha un indirizzo email non valido " + item.Email + ". Correggerlo e ripetere l'operazione");
                    break;
                }
            }
            foreach (var item in DatiAPPCedolini)
            {
                LibroUnicoCorrente.Testo = "Invio dati del dipendente " + item.RagionprineVaneDipendente;
                // Each post carries a one-item array, so every employee gets its own request and
                // reply.
                ObservableCollection<DatoAPPCedolino> datiapp = new ObservableCollection<DatoAPPCedolino> { item };
                string myContent_json = JsonConvert.SerializeObject(datiapp);

                string url = "https://www.elvetra.com/api/uploadcedolini";
                // Debug mode posts to a local endpoint instead.
                if (InfoGlobali.ModalitaDebug) url = "https://localhost:7131/api/uploadcedolini";

                string responseFromServer = LibreriaWS.Sender.ElveTraSendRequest(myContent_json,url).Result;

                // A reply whose esito is "KO" shows its errori and marks the result as failed;
                // posting continues for the next employees.
                RispostaApp rispostaapp = JsonConvert.DeserializeObject<RispostaApp>(responseFromServer);
                if (rispostaapp.esito == "KO")
                {
                    MessageBox.Show("Errore invio cedolini : " + rispostaapp.errori);
                    invioeseguito = false;
                }

            }

            return invioeseguito;

        }

        /// <summary>
        /// Format check through MailAddress, whose constructor throws FormatException on a
        /// malformed address; caricaDipendentiAPP already drops null or empty addresses before they
        /// reach it.
        /// </summary>
        private bool isValidEmail(string emailaddress)
        {
            try
            {
                MailAddress m = new MailAddress(emailaddress);

                return true;
            }
            catch (FormatException)
            {
                return false;
            }
        }

        /// <summary>
        /// Builds the email list from the shared CedoliniSuddivisi folder of the current company
        /// and period, returning null when the folder is missing. Each .pdf file, in any letter
        /// case, is looked up by its name minus the four-character extension as a tax code.
        /// </summary>
        private ObservableCollection<DatiEmail> caricaDipendentiEmail()
        {
            ObservableCollection<DatiEmail> wlistadipendentiemail = new ObservableCollection<DatiEmail>();
            string pathsorgente = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\StampeExport\Azienda " + LibroUnicoCorrente.Azienda.Codice.ToString("0000") + @"\" + AnnoCorrente.ToString("0000") + MeseCorrente.ToString("00") + @"\CedoliniSuddivisi";
            if (!System.IO.Directory.Exists(pathsorgente)) return null;
            foreach (var file in System.IO.Directory.GetFiles(pathsorgente))
            {
                System.IO.FileInfo fileinfo = new System.IO.FileInfo(file);
                if (fileinfo.Extension.ToUpper() == ".PDF")
                {
                    wlistadipendentiemail.Add(provider.GetDatoEmail(fileinfo.Name.Substring(0, fileinfo.Name.Length - 4), fileinfo.FullName));
                }
            }
            return wlistadipendentiemail;
        }

        /// <summary>
        /// Builds upload items from the TamponeAPP folder: each PDF name without extension is the
        /// employee tax code, used to fetch address and name, and the file content is sent as
        /// Base64. A missing folder gives an empty list.
        /// </summary>
        private ObservableCollection<DatoAPPCedolino> caricaDipendentiAPP()
        {
            ObservableCollection<DatoAPPCedolino> wlistadipendentiapp = new ObservableCollection<DatoAPPCedolino>();
            string pathsorgente = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\StampeExport\Azienda " + LibroUnicoCorrente.Azienda.Codice.ToString("0000") + @"\" + AnnoCorrente.ToString("0000") + MeseCorrente.ToString("00") + @"\TamponeAPP";
            if (!System.IO.Directory.Exists(pathsorgente)) return wlistadipendentiapp;
            foreach (var file in System.IO.Directory.GetFiles(pathsorgente))
            {
                System.IO.FileInfo fileinfo = new System.IO.FileInfo(file);
                if (fileinfo.Extension.ToUpper() == ".PDF")
                {
                    string codicefiscale = fileinfo.Name.Substring(0, fileinfo.Name.Length - 4);
                    DatiEmail recorddipendenteemail = provider.GetDatoEmail(codicefiscale, fileinfo.FullName);
                    DatoAPPCedolino wdatoapp = new DatoAPPCedolino();
                    wdatoapp.IdUtente= fileinfo.Name.Substring(0, fileinfo.Name.Length - 4);
                    // Period, type id and description come from LibroUnicoCorrente.Cedolinitipi,
                    // which EseguiSuddivisa set to the type being sent.
                    wdatoapp.MeseCompetenza = LibroUnicoCorrente.Cedolinitipi.MeseCompetenza;
                    wdatoapp.IdCedoliniTipi = LibroUnicoCorrente.Cedolinitipi.Id;    
                    wdatoapp.Descrizione = LibroUnicoCorrente.Cedolinitipi.Descrizione;
                    wdatoapp.IdAzienda = LibroUnicoCorrente.Azienda.CodiceFiscale;
                    wdatoapp.IdConsulente = LibroUnicoCorrente.Studio.CodiceFiscale;
                    wdatoapp.RagionprineVaneConsulente = LibroUnicoCorrente.Studio.RagionprineVane;
                    wdatoapp.RagSocialeAzienda = LibroUnicoCorrente.Azienda.RagionprineVane;
                    wdatoapp.Email =recorddipendenteemail.IndirizzoEmail;
                    wdatoapp.Cedolino= Convert.ToBase64String(System.IO.File.ReadAllBytes(fileinfo.FullName));
                    wdatoapp.RagionprineVaneDipendente = recorddipendenteemail.Dipendente;
                    wdatoapp.LicenzaUso = InfoGlobali.LicenzaUso;
                    wdatoapp.Tipo = "CED";
                    wdatoapp.EmailAzienda= provider.GetEmail(LibroUnicoCorrente.Azienda.IdAnagrafica);
                    wdatoapp.EmailConsulente = provider.GetEmail(LibroUnicoCorrente.Studio.IdAnagrafica);
                    
                    wlistadipendentiapp.Add(wdatoapp);
                    // Each file is deleted once read, so the folder is empty for the next type;
                    // files of employees without an address are deleted too.
                    fileinfo.Delete();
                }
            }
            // Items without an email are dropped here.
            return new ObservableCollection<DatoAPPCedolino>( wlistadipendentiapp.Where(x => !String.IsNullOrEmpty(x.Email)));
        }

        /// <summary>
        /// Sends one email per selected employee with an address, attaching that employee's PDF. It
        /// stops at once when no account is chosen; other send errors are collected and shown
        /// together at the end.
        /// </summary>
        private void InviaCedolini()
        {
            bool erroreinvio = false;
            StringBuilder errori = new StringBuilder();
            Mouse.OverrideCursor = Cursors.Wait;
            if (AccountInvio == null)
            {
                Mouse.OverrideCursor = Cursors.Arrow;
                MessageBox.Show("Impostare l'account di invio");
                return;
            }
            // Subject is "Cedolino Paga " then month, year and company name, as "Cedolino Paga
            // 03/2024 <company> - ".
            string oggetto = "Cedolino Paga " + MeseCorrente.ToString("00") + "/" + AnnoCorrente.ToString() + " " + LibroUnicoCorrente.Azienda.RagionprineVane + " - ";
            string corpomessaggio = "Si rammenta l'obbligo di riscontrare il messaggio aziendale recante in allegato la busta paga, tramite una risposta di avvenuta ricezione. L’azienda mette a sua disposizione idonee tecnologie ed attrezzature informatiche per la ricezione e stampa del prospetto allegato";
            // Some licence values and one company tax code replace the default body; the last
            // matching rule wins, and the extra text is appended after any of them.
            if (InfoGlobali.LicenzaUso==  "884")
            {
                corpomessaggio = "Si prega di cliccare sul seguente link per notificare l’avvenuta ricezione del cedolino, grazie: http://ricevute.example/RicevutaCedolini/index.php";
                corpomessaggio = corpomessaggio + Environment.NewLine + "L’azienda provvederà a mettere a sua disposizione idonee tecnologie ed attrezzature informatiche per la ricezione e stampa del prospetto allegato.";
                corpomessaggio = corpomessaggio + "Attenzione questa è una email generata automaticamente. La preghiamo di non rispondere a questo indirizzo e - mail.Eventuali comunicazioni possono essere inviate all'indirizzo di posta elettronica" + " della Esempio Spa paghe@ricevute.example";
            }
            if (InfoGlobali.LicenzaUso == "928")
            {
                corpomessaggio = "QUESTO E’ UN MESSAGGIO DI POSTA ELETTRONICA AUTOMATICO CHE NON PREVEDE OBBLIGO DI RISPOSTA.";
                corpomessaggio = corpomessaggio + Environment.NewLine + "EVENTUALI SEGNALAZIONI RIFERITE ALL’ALLEGATA BUSTA PAGA POTRANNO ESSERE INOLTRATE SOLO DOPO IL GIORNO 20 DEL CORRENTE MESE";
                corpomessaggio = corpomessaggio + Environment.NewLine + "UFFICIO PERSONALE";
            }
            if (LibroUnicoCorrente.Azienda.CodiceFiscale== "00650800634")
            {
                corpomessaggio = "Si invia il cedolino paga del mese precedente come da Vostra disposizione. Si prega di consegnare copia firmata in originale del presente cedolino.";
            }
            // aggiunta di testo in coda al messaggio inserito manualmente
            if (!String.IsNullOrEmpty(TestoAggiuntivoMail))
            {
                corpomessaggio = corpomessaggio + Environment.NewLine + TestoAggiuntivoMail;
            }
            foreach (DatiEmail item in DipendentiEmail.Where(x => x.Selezionato == true))
            {
                if (!String.IsNullOrEmpty(item.IndirizzoEmail))
                {
                    // Licence value 422 sends a password-protected zip of the PDF, and item.File
                    // is switched to the zip for later sends too.
                    if (InfoGlobali.LicenzaUso == "422")
                    {
                        string wtmpfile = System.IO.Path.ChangeExtension(item.File, "zip");
                        Zip.CreaFileZip(wtmpfile, item.File, item.Password);
                        item.File = wtmpfile;
                    }
                    // The sender gets a copy of each email, except for licence value 928.
                    bool swccstesso = true;
                   if (InfoGlobali.LicenzaUso == "928") swccstesso = false;

                    EmailMailKit.DatiEmail wdatiemail = new EmailMailKit.DatiEmail
                    {
                        listadestinatari = new string[] { item.IndirizzoEmail },
                        swTSL = accountinvio.swTSL,
                        swSSL = accountinvio.swSSL,
                        swConfermaRicezione = true,
                        swCCStesso = swccstesso,
                        fileattach = item.File,
                        corpomessaggio = corpomessaggio,
                        oggetto = oggetto,
                        emailmittente=accountinvio.IndirizzoEmail,
                        ServerSMTP= accountinvio.ServerSMTP,
                        PortaSMTP=accountinvio.PortaSMTP,
                        Username=accountinvio.Username,
                        Password=accountinvio.Password
                    };
                    {
                        string result = EmailMailKit.EmailSent(wdatiemail);
                        // Success is recognized only by the exact text "Email inviata"; after a
                        // success the thread waits RitardoMail seconds before the next message.
                        if (result != "Email inviata")
                        {
                            erroreinvio = true;
                            errori.AppendLine("Errore durante l'invio del cedolini del dipendente" + item.Dipendente + " " + result);
                        }
                        else
                        {
                       
                            System.Threading.Thread.Sleep(RitardoMail*1000);
                        }
                    }
                }
            }
            Mouse.OverrideCursor = Cursors.Arrow;
            if (erroreinvio) MessageBox.Show(errori.ToString()); else MessageBox.Show("Cedolini inviati con successo");
        }
        #endregion Method Invio Email

        /// <summary>
        /// Same as StampaSuddivisa but one PDF per activity: the activity is cleared, the work is
        /// queued on the dispatcher, and SuddivisaCompletata restores copies and activity.
        /// </summary>
        public void StampaSuddivisaAttivita()
        {
            oldcopie = LibroUnicoCorrente.NumeroCopie;
            oldattivita = LibroUnicoCorrente.Attivita;
            LibroUnicoCorrente.NumeroCopie = 1;
            LibroUnicoCorrente.Attivita = null;
            TipoStampa = eTipoStampa.StampaSuddivisaAttivita;
            btnIsEnabled = false;
            Mouse.OverrideCursor = Cursors.Wait;
            var operation = Dispatcher.CurrentDispatcher.BeginInvoke((Action)(() => EseguiSuddivisaAttivita(false,null)), DispatcherPriority.Background);
            operation.Completed += SuddivisaCompletata;
            if (!LibroUnicoCorrente.swStampaProva && provider.IsLocked() == StatoLock.Locked)
            {
                MessageBox.Show("Attendere, processo di stampa in corso da parte dell'utente " + Libreria.Lock.GetUtenteLock() + " sul terminale " + Libreria.Lock.GetTerminaleLock());
            }
          

        }

        /// <summary>
        /// Walks ListaAttivita, making each one current, building its rows and writing them as one
        /// PDF named "Attivita &lt;code&gt; &lt;description&gt;" in the company's
        /// CedoliniSuddivisiAttivita folder on the share; activities with no rows make no file. The
        /// last activity stays current until SuddivisaCompletata restores the saved one.
        /// </summary>
        private void EseguiSuddivisaAttivita(bool swstampaperapp,LibroUnico.Model.Cedolinitipi tipoelaborazione)
        {
            if (tipoelaborazione != null) LibroUnicoCorrente.Cedolinitipi = tipoelaborazione;
            // Each activity is printed to bridator own PDF named by activity code and description.
            foreach (var recordattivita in ListaAttivita)
            {
                LibroUnicoCorrente.Attivita = recordattivita;
                ListaCedoliniTampone = new ObservableCollection<CedolinoTampone>();
                ListaCedoliniStampaRiassuntiva = new ObservableCollection<Cedolini>();
                CalcoloCedoliniTampone();
                string wnomereport;
                List<ParametriReport> wListaParametriReport;

                wnomereport = "Cedolino.rdlc";
                wListaParametriReport = new List<ParametriReport>();
                ParametriReport wprmrlicenza = new ParametriReport();
                wprmrlicenza.Nome = "LicenzaUso";
                wprmrlicenza.Valore = InfoGlobali.LicenzaUso;
                wListaParametriReport.Add(wprmrlicenza);
                if (ListaCedoliniTampone != null && ListaCedoliniTampone.Count != 0)
                {
                    ElsatixRepo wVistaReport = new ElsatixRepo("LibroUnico", ListaCedoliniTampone, wnomereport, "CalcoloCedolini", wListaParametriReport);
                    wVistaReport.NomeExport = "Attivita " + recordattivita.Codice.ToString()  + " " + recordattivita.Descrizione;
                    string pathbase = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\StampeExport";
                    wVistaReport.PathExport = pathbase + @"\Azienda " + LibroUnicoCorrente.Azienda.Codice.ToString("0000") + @"\" + AnnoCorrente.ToString("0000") + MeseCorrente.ToString("00") + @"\CedoliniSuddivisiAttivita";
                    wVistaReport.ShowPDF();

                }
            }
        }

       
        /// <summary>
        /// Reprints the whole year to PDF: for months 1 to 12 it sets MeseCorrente, which reloads
        /// the payslip types, and for each type shows a message, then calls the worker handlers
        /// directly on this thread; they do not read their arguments, so null is passed.
        /// </summary>
        private void RistampaAnno()
        {
            // swRistampaAnno makes each completed print go to ShowPDF instead of the dialog.
            swRistampaAnno = true;
            TipoStampa=eTipoStampa.Cedolini;
            int tempOldCorrente = MeseCorrente;
            LibroUnico.Model.Cedolinitipi tempOldCedoliniTipi = LibroUnicoCorrente.Cedolinitipi;
            for (int i = 1;i <=12 ; i++)
            {
                MeseCorrente = i;
                foreach (LibroUnico.Model.Cedolinitipi  recordcedolinotipi in ListaCedolinitipi)
                {
                    MessageBox.Show(recordcedolinotipi.Descrizione, recordcedolinotipi.MeseCompetenza.ToString());
                    bkgworkercedolini_DoWork(this,null);
                    bkgworkercedolini_RunWorkerCompleted(this,null);
                }
            }
            // The month is restored before the type, since the month setter picks a default type
            // that the next line overwrites.
            MeseCorrente = tempOldCorrente;
            LibroUnicoCorrente.Cedolinitipi = tempOldCedoliniTipi;
            swRistampaAnno = false;
        }
        #endregion Eventi di Avvio
    }
}
