/*
 * A WPF view-model for the memo and agenda screens. It holds the values the views bind to, loads
 * and saves memos, readings, expense rows, mail accounts and payroll deadlines through
 * MemorandumProvider, and moves between pages by handing ListaUC to Libreria.InfoPage. The
 * constructor fills the lookup lists and picks the current technician, and that setter loads the
 * event list. A memo edit flows through ItemCorrente to the edit page, and Aggiorna or Cancella
 * persist it; EsciPageGestione then reloads the list and leaves the page. The popup commands work
 * on ListaEventiSelezionati, and the expense, account and email sub-pages share ItemCorrente,
 * TecnicoCorrente and AccountCorrente.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;

using Libreria;
using Memorandum.DataAccess;
using System.Windows.Controls;
using System.Collections.ObjectModel;
using System.ComponentModel;
using Libreria.GestioneTabelle;
using Memorandum.Model;
using Libreria.Model;
using System.Windows.Input;
using System.Windows;
using GestioneAnagrafica.DataAccess;
using Libreria.DataContext;
using LibreriaPaghe.DataAccess;
using Main;
using GestioneAnagrafica.Model;

namespace Memorandum.VVModel
{
    /// <summary>
    /// Every setter below raises PropertyChanged with its own name as a string literal. If a
    /// property is renamed, its string must change with it, or the bound views stop refreshing that
    /// value.
    /// </summary>
    public class MemorandumVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Given to the constructor and used by nearly every load and save here. Anagrafica lookups
        /// instead call GestioneAnagraficaProvider statically, and grouping rows are read through
        /// GestioneDB directly.
        /// </summary>
        MemorandumProvider provider;

        /// <summary>
        /// Page stack shared with the host. Nothing in this class assigns it, so the caller must
        /// set it before any Vedi, Esci or Cambia method runs, because each of them passes it to
        /// InfoPage.
        /// </summary>
        public Stack<UserControl> ListaUC;

        /// <summary>
        /// Aggiunge una event handler che si aziona ogni volta che una proprietà viene modificata, per tenere aggiornata la grafica su tutti i campi e sfruttare a pieno il sistema asincrono della grafica di wpf
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged = ((o, e) => { });

        /// <summary>
        /// il controller chiama questo metodo ogni volta che deve cambiare un campo di un oggetto nella rappresentazione view che verrebbe automaticamente cambiato
        /// grazie al binding + xaml + wpf + InotifyPropertyChanged
        /// </summary>
        /// <param name="propertyName"></param>
        protected void OnPropertyChanged(string propertyName)
        {
            // The event starts with an empty handler that outside code cannot remove, so this test
            // is only a guard; raising it reaches that no-op handler plus any bound views.
            if (PropertyChanged != null) PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// One ContextMenu instance for the whole lifetime. CreaPopup empties and refills it on
        /// each opening, and EseguiComandoPopup closes it after running a command.
        /// </summary>
        ContextMenu popupmenu = new ContextMenu();

        #region "Proprietà"

        private Tecnici tecnicocorrente;
        public Tecnici TecnicoCorrente
        {
            get { return tecnicocorrente; }
            set
            {
                tecnicocorrente = value;
                OnPropertyChanged("TecnicoCorrente");

                // Choosing a technician reloads the events at once with whatever filters are set
                // at that moment. The constructor relies on this, so DirezioneFiltro must already
                // be non-null when the setter first runs.
                CaricaDati();                                                   // Carica gli eventi
            }
        }

        private ObservableCollection<Tecnici> listatecnici;
        public ObservableCollection<Tecnici> ListaTecnici
        {
            get { return listatecnici; }
            set
            {
                listatecnici = value;
                OnPropertyChanged("ListaTecnici");
            }
        }

        /// <summary>
        /// Sender choices for the filter: a copy of the technicians with a placeholder of Id 0 put
        /// first by the constructor.
        /// </summary>
        private ObservableCollection<Tecnici> listamittenti;
        public ObservableCollection<Tecnici> ListaMittenti
        {
            get { return listamittenti; }
            set
            {
                listamittenti = value;
                OnPropertyChanged("ListaMittenti");
            }
        }

        /// <summary>
        /// Passed unchanged to provider.CaricaDati. Changing it does not reload by itself; the next
        /// CaricaDati call applies it.
        /// </summary>
        Tecnici mittentefiltro;
        public Tecnici MittenteFiltro
        {
            get { return mittentefiltro; }
            set
            {
                mittentefiltro = value;
                OnPropertyChanged("MittenteFiltro");
            }
        }

        /// <summary>
        /// Type list whose Selezionato flags act as a multi-select filter. The whole list goes to
        /// provider.CaricaDati, and the constructor ticks codes A and C.
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipi { get; set; }
        /// <summary>
        /// Fixed recipient modes G, C, P and T. Aggiorna treats C and T as modes that need ticked
        /// entries in ListaDestinatari.
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipiDestinatari { get; set; }

        /// <summary>
        /// Direction choices built in the constructor; only the Codice of the chosen entry reaches
        /// the provider.
        /// </summary>
        public ObservableCollection<Tabelle> ListaDirezioniFiltro { get; set; }
        Tabelle direzionefiltro;
        /// <summary>
        /// Read without a null check in CaricaDati, so it must stay set. The constructor assigns
        /// the first entry, T, before any technician is chosen.
        /// </summary>
        public Tabelle DirezioneFiltro
        {
            get { return direzionefiltro; }
            set
            {
                direzionefiltro = value;
                OnPropertyChanged("DirezioneFiltro");
            }
        }

        /// <summary>
        /// Start of the date range used by CaricaDati and Appuntamenti. The constructor sets both
        /// ends to today, giving a one-day range.
        /// </summary>
        DateTime datainiziofiltro;
        public DateTime DataInizioFiltro
        {
            get { return datainiziofiltro; }
            set
            {
                datainiziofiltro = value;
                OnPropertyChanged("DataInizioFiltro");
            }
        }
        DateTime datafinefiltro;
        public DateTime DataFineFiltro
        {
            get { return datafinefiltro; }
            set
            {
                datafinefiltro = value;
                OnPropertyChanged("DataFineFiltro");
            }
        }

        bool swincludiletti;
        /// <summary>
        /// Passed to provider.CaricaDati to decide whether events already read are included; a new
        /// value takes effect on the next reload.
        /// </summary>
        public bool swIncludiLetti
        {
            get { return swincludiletti; }
            set
            {
                swincludiletti = value;
                OnPropertyChanged("swIncludiLetti");
            }
        }

        private ObservableCollection<Memorandum.Model.Memorandum> listaeventi;
        /// <summary>
        /// Replaced by a new collection on each reload rather than changed in place, so views
        /// follow it through the property notification.
        /// </summary>
        public ObservableCollection<Memorandum.Model.Memorandum> ListaEventi
        {
            get { return listaeventi; }
            set
            {
                listaeventi = value;
                OnPropertyChanged("ListaEventi");
            }
        }

        private Memorandum.Model.Memorandum itemcorrente;
        /// <summary>
        /// The memo being added, edited, mailed or given expense rows. Aggiungi, Modifica, Gestisci
        /// and the popup commands all replace it, so each page works on whatever was set last.
        /// </summary>
        public Memorandum.Model.Memorandum ItemCorrente
        {
            get { return itemcorrente; }
            set
            {
                itemcorrente = value;
                OnPropertyChanged("ItemCorrente");
            }
        }

        private ObservableCollection<Tabelle> listacategorie;
        public ObservableCollection<Tabelle> ListaCategorie
        {
            get { return listacategorie; }
            set
            {
                listacategorie = value;
                OnPropertyChanged("ListaCategorie");
            }
        }

        /// <summary>
        /// Tick list of recipients for modes C and T. It starts empty and this class only reads it;
        /// Aggiorna turns each ticked entry's Id into a Memorandumdestinatari row.
        /// </summary>
        private ObservableCollection<Tabelle> listadestinatari = new ObservableCollection<Tabelle>();
        public ObservableCollection<Tabelle> ListaDestinatari
        {
            get { return listadestinatari; }
            set
            {
                listadestinatari = value;
                OnPropertyChanged("ListaDestinatari");
            }
        }

        private ObservableCollection<Tabelle> listatipiricorrenze;
        /// <summary>
        /// Recurrence choices for new events; the NESSUNA entry has a null Codice.
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipiRicorrenze
        {
            get { return listatipiricorrenze; }
            set
            {
                listatipiricorrenze = value;
                OnPropertyChanged("ListaTipiRicorrenze");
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

        private ObservableCollection<Memorandum.Model.Memorandum> listaeventiselezionati;
        /// <summary>
        /// Current selection in the event list. It is never assigned here, so the view must supply
        /// it. CreaPopup, EseguiComandoPopup, Lettura and Letture read it, and several commands use
        /// element 0.
        /// </summary>
        public ObservableCollection<Memorandum.Model.Memorandum> ListaEventiSelezionati
        {
            get { return listaeventiselezionati; }
            set
            {
                listaeventiselezionati = value;
                OnPropertyChanged("ListaEventiSelezionati");
            }
        }

        private ObservableCollection<Memorandumletture> listaletture;
        /// <summary>
        /// Readings of one event, filled by Letture before its modal window opens.
        /// </summary>
        public ObservableCollection<Memorandumletture> ListaLetture
        {
            get { return listaletture; }
            set
            {
                listaletture = value;
                OnPropertyChanged("ListaLetture");
            }
        }

        /// <summary>
        /// Starts in mode G. This class only stores and notifies the value and never reads it.
        /// </summary>
        private string tipovisualizzazione = "G";
        /// <summary>
        /// G giorno T settimana M mese
        /// </summary>
        public string TipoVisualizzazione
        {
            get { return tipovisualizzazione; }
            set
            {
                tipovisualizzazione = value;
                OnPropertyChanged("TipoVisualizzazione");
            }
        }

        DateTime datacorrente;
        /// <summary>
        /// Reference day for the agenda, set to today by VediAgenda. The two week properties below
        /// derive from it but raise no notification of their own.
        /// </summary>
        public DateTime DataCorrente
        {
            get { return datacorrente; }
            set
            {
                datacorrente = value;
                OnPropertyChanged("DataCorrente");
            }
        }

        /// <summary>
        /// Monday of the week that holds DataCorrente, found by stepping back by the weekday's
        /// offset. For example, a Thursday steps back 3 days and a Sunday 6, so weeks always run
        /// from Monday to Sunday.
        /// </summary>
        public DateTime DataInizioSettimana
        {
            get
            {
                DateTime dayc = DataCorrente;
                switch (DataCorrente.DayOfWeek)
                {
                    case DayOfWeek.Monday:
                        dayc = DataCorrente;
                        break;
                    case DayOfWeek.Tuesday:
                        dayc = DataCorrente.AddDays(-1);
                        break;
                    case DayOfWeek.Wednesday:
                        dayc = DataCorrente.AddDays(-2);
                        break;
                    case DayOfWeek.Thursday:
                        dayc = DataCorrente.AddDays(-3);
                        break;
                    case DayOfWeek.Friday:
                        dayc = DataCorrente.AddDays(-4);
                        break;
                    case DayOfWeek.Saturday:
                        dayc = DataCorrente.AddDays(-5);
                        break;
                    case DayOfWeek.Sunday:
                        dayc = DataCorrente.AddDays(-6);
                        break;
                }
                return dayc;

            }
        }
        /// <summary>
        /// Sunday of the same week: a Monday adds 6 days, a Saturday adds 1 and a Sunday keeps its
        /// date. For a Wednesday the start is 2 days back and the end 4 days ahead, so together
        /// with DataInizioSettimana the span is always 7 days including both ends.
        /// </summary>
        public DateTime DataFineSettimana
        {
            get
            {
                DateTime dayc = DataCorrente;
                switch (DataCorrente.DayOfWeek)
                {
                    case DayOfWeek.Monday:
                        dayc = DataCorrente.AddDays(6);
                        break;
                    case DayOfWeek.Tuesday:
                        dayc = DataCorrente.AddDays(5);
                        break;
                    case DayOfWeek.Wednesday:
                        dayc = DataCorrente.AddDays(4);
                        break;
                    case DayOfWeek.Thursday:
                        dayc = DataCorrente.AddDays(3);
                        break;
                    case DayOfWeek.Friday:
                        dayc = DataCorrente.AddDays(2);
                        break;
                    case DayOfWeek.Saturday:
                        dayc = DataCorrente.AddDays(1);
                        break;
                    case DayOfWeek.Sunday:
                        dayc = DataCorrente;
                        break;
                }
                return dayc;
            }
        }


        private Memorandum.Model.Memorandum agendacorrente;
        /// <summary>
        /// Only stored and notified; no method in this class reads or sets it.
        /// </summary>
        public Memorandum.Model.Memorandum AgendaCorrente
        {
            get { return agendacorrente; }
            set
            {
                agendacorrente = value;
                OnPropertyChanged("AgendaCorrente");
            }
        }

        private ObservableCollection<GestioneAnagrafica.Model.Anagrafica> listaanagrafica;
        /// <summary>
        /// Loaded once in the constructor by calling
        /// GestioneAnagraficaProvider.GetAnagrafiche(false).
        /// </summary>
        public ObservableCollection<GestioneAnagrafica.Model.Anagrafica> ListaAnagrafica
        {
            get { return listaanagrafica; }
            set
            {
                listaanagrafica = value;
                OnPropertyChanged("ListaAnagrafica");
            }
        }

        private ObservableCollection<Memorandumnotaspese> listanotaspese;
        /// <summary>
        /// Expense rows of ItemCorrente for one day and technician. Gestisci and the Nota spese
        /// command reload it, while AggiornaNotaSpese and CancellaNotaSpese keep it in step locally
        /// without a reload.
        /// </summary>
        public ObservableCollection<Memorandumnotaspese> ListaNotaSpese
        {
            get { return listanotaspese; }
            set
            {
                listanotaspese = value;
                OnPropertyChanged("ListaNotaSpese");
            }
        }

        private bool abilitanotaspese;
        /// <summary>
        /// True while a single expense row is open for editing. The add and edit methods set it,
        /// and saving, deleting or opening the page clears it.
        /// </summary>
        public bool AbilitaNotaSpese
        {
            get { return abilitanotaspese; }
            set
            {
                abilitanotaspese = value;
                OnPropertyChanged("AbilitaNotaSpese");
            }
        }

        Memorandumnotaspese notaspesecorrente;
        /// <summary>
        /// The row being edited, null outside edit mode. AggiornaNotaSpese and CancellaNotaSpese
        /// read it without a check, so the view calls them only while it is set.
        /// </summary>
        public Memorandumnotaspese NotaSpeseCorrente
        {
            get { return notaspesecorrente; }
            set
            {
                notaspesecorrente = value;
                OnPropertyChanged("NotaSpeseCorrente");
            }
        }

        private ObservableCollection<Memorandum.Model.Account> listaaccount;
        /// <summary>
        /// Mail accounts from provider.CaricaAccount, reloaded by both VediAccount and VediEmail.
        /// </summary>
        public ObservableCollection<Memorandum.Model.Account> ListaAccount
        {
            get { return listaaccount; }
            set
            {
                listaaccount = value;
                OnPropertyChanged("ListaAccount");
            }
        }

        private bool abilitaaccount;
        /// <summary>
        /// True while one account is open for editing, following the same pattern as
        /// AbilitaNotaSpese.
        /// </summary>
        public bool AbilitaAccount
        {
            get { return abilitaaccount; }
            set
            {
                abilitaaccount = value;
                OnPropertyChanged("AbilitaAccount");
            }
        }

        private Memorandum.Model.Account accountcorrente;
        /// <summary>
        /// The account being edited on the account page, or the sending account on the email page,
        /// where InviaEmail passes its Id to Email.SendEmail.
        /// </summary>
        public Memorandum.Model.Account AccountCorrente
        {
            get { return accountcorrente; }
            set
            {
                accountcorrente = value;
                OnPropertyChanged("AccountCorrente");
            }
        }


        private ObservableCollection<Tabelle> listatipidestinatariemail;
        /// <summary>
        /// Mail recipient categories told apart by Id 1 to 4 rather than by Codice; the chosen Id
        /// goes to provider.CaricaDestinatariEmail.
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipiDestinatariEmail
        {
            get { return listatipidestinatariemail; }
            set
            {
                listatipidestinatariemail = value;
                OnPropertyChanged("ListaTipiDestinatariEmail");
            }
        }

        Tabelle tipodestinatariemail;
        public Tabelle TipoDestinatariEmail
        {
            get { return tipodestinatariemail; }
            set
            {
                tipodestinatariemail = value;
                OnPropertyChanged("TipoDestinatariEmail");
            }
        }

        private ObservableCollection<Memorandum.Model.Anagrafica> listadestinatariemail;
        /// <summary>
        /// Candidate addresses for the picker page. ConfermaDestinatariEmail merges the entries
        /// with Selezione set into ItemCorrente.ListaDestinatari.
        /// </summary>
        public ObservableCollection<Memorandum.Model.Anagrafica> ListaDestinatariEmail
        {
            get { return listadestinatariemail; }
            set
            {
                listadestinatariemail = value;
                OnPropertyChanged("ListaDestinatariEmail");
            }
        }

        private string oggettofiltro;
        /// <summary>
        /// Subject filter, passed unchanged to provider.CaricaDati.
        /// </summary>
        public string OggettoFiltro
        {
            get { return oggettofiltro; }
            set
            {
                oggettofiltro = value;
                OnPropertyChanged("OggettoFiltro");
            }
        }

        private ObservableCollection<Tabelle> listaprovenienze;
        /// <summary>
        /// Source filter list, trimmed in the constructor by module and given a leading NON
        /// DEFINITA entry; the whole list goes to provider.CaricaDati.
        /// </summary>
        public ObservableCollection<Tabelle> ListaProvenienze
        {
            get { return listaprovenienze; }
            set
            {
                listaprovenienze = value;
                OnPropertyChanged("ListaProvenienze");
            }
        }

        private string destinatariomailfiltro;
        /// <summary>
        /// Unlike the other filters, this one is applied in memory after the provider query, as a
        /// substring match on DestinatarioMail that ignores case.
        /// </summary>
        public string DestinatarioMailFiltro
        {
            get { return destinatariomailfiltro; }
            set
            {
                destinatariomailfiltro = value;
                OnPropertyChanged("DestinatarioMailFiltro");
            }
        }

        private int mesecorrente;
        /// <summary>
        /// Month of the payroll deadlines. VediScadenzePaghe sets it to the month after the global
        /// one, turning month 13 into January of the next year.
        /// </summary>
        public int MeseCorrente
        {
            get { return mesecorrente; }
            set
            {
                mesecorrente = value;
                OnPropertyChanged("MeseCorrente");
            }
        }

        private int annocorrente;
        public int AnnoCorrente
        {
            get { return annocorrente; }
            set
            {
                annocorrente = value;
                OnPropertyChanged("AnnoCorrente");
            }
        }

        private bool assuntimese;
        /// <summary>
        /// The flags from here through EscludiExtra go to provider.CreaScadenzePaghe in this order.
        /// VediScadenzePaghe resets three of them and sets AltreScadenze, while ApprendistiMese and
        /// EscludiExtra keep their earlier values; EscludiExtra starts true.
        /// </summary>
        public bool AssuntiMese
        {
            get { return assuntimese; }
            set
            {
                assuntimese = value;
                OnPropertyChanged("AssuntiMese");
            }
        }

        private bool licenziatimese;
        public bool LicenziatiMese
        {
            get { return licenziatimese; }
            set
            {
                licenziatimese = value;
                OnPropertyChanged("LicenziatiMese");
            }
        }

        private bool variantimese;
        public bool VariantiMese
        {
            get { return variantimese; }
            set
            {
                variantimese = value;
                OnPropertyChanged("VariantiMese");
            }
        }

        private bool apprendistimese;
        public bool ApprendistiMese
        {
            get { return apprendistimese; }
            set
            {
                apprendistimese = value;
                OnPropertyChanged("ApprendistiMese");
            }
        }

        private bool altrescadenze;
        public bool AltreScadenze
        {
            get { return altrescadenze; }
            set
            {
                altrescadenze = value;
                OnPropertyChanged("AltreScadenze");
            }
        }

        private bool escludiextra = true;
        public bool EscludiExtra
        {
            get { return escludiextra; }
            set
            {
                escludiextra = value;
                OnPropertyChanged("EscludiExtra");
            }
        }

        private ObservableCollection<Tabelle> listastudi;
        /// <summary>
        /// Filled by both CaricaDestinatariEmail and VediScadenzePaghe. Each then selects the first
        /// entry with First(), so the provider must return at least one studio.
        /// </summary>
        public ObservableCollection<Tabelle> ListaStudi
        {
            get { return listastudi; }
            set
            {
                listastudi = value;
                OnPropertyChanged("ListaStudi");
            }
        }

        Tabelle studiocorrente;
        public Tabelle StudioCorrente
        {
            get { return studiocorrente; }
            set
            {
                studiocorrente = value;
                OnPropertyChanged("StudioCorrente");
            }
        }

        private ObservableCollection<Memorandum.Model.Memorandum> listascadenzepaghe;
        /// <summary>
        /// Deadlines made by CreaScadenzePaghe that are not yet saved. StampaScadenzePaghe prints
        /// from this list and ConservaScadenzePaghe saves each entry.
        /// </summary>
        public ObservableCollection<Memorandum.Model.Memorandum> ListaScadenzePaghe
        {
            get { return listascadenzepaghe; }
            set
            {
                listascadenzepaghe = value;
                OnPropertyChanged("ListaScadenzePaghe");
            }
        }

        private ObservableCollection<GestioneAnagrafica.Model.SelezioniAnagrafiche> listaraggruppamenti;
        /// <summary>
        /// Top-level groupings, meaning rows with IdSelezioniAnagrafiche 0, preceded by an empty
        /// entry of Id 0 that stands for no grouping filter.
        /// </summary>
        public ObservableCollection<GestioneAnagrafica.Model.SelezioniAnagrafiche> ListaRaggruppamenti
        {
            get { return listaraggruppamenti; }
            set
            {
                listaraggruppamenti = value;
                OnPropertyChanged("ListaRaggruppamenti");
            }
        }

        GestioneAnagrafica.Model.SelezioniAnagrafiche raggruppamentofiltro;
        /// <summary>
        /// When its Id is not 0, LeggiDestinatariEmail fills its SelezioniAnagraficheDettaglio with
        /// member ids before querying.
        /// </summary>
        public GestioneAnagrafica.Model.SelezioniAnagrafiche RaggruppamentoFiltro
        {
            get { return raggruppamentofiltro; }
            set
            {
                raggruppamentofiltro = value;
                OnPropertyChanged("RaggruppamentoFiltro");
            }
        }

        private ObservableCollection<Tabelle> listaprodotti;
        /// <summary>
        /// Product choices for the recipient picker; CaricaDestinatariEmail selects the first
        /// entry.
        /// </summary>
        public ObservableCollection<Tabelle> ListaProdotti
        {
            get { return listaprodotti; }
            set
            {
                listaprodotti = value;
                OnPropertyChanged("ListaProdotti");
            }
        }

        Tabelle prodottofiltro;
        public Tabelle ProdottoFiltro
        {
            get { return prodottofiltro; }
            set
            {
                prodottofiltro = value;
                OnPropertyChanged("ProdottoFiltro");
            }
        }

        private int? giornoinizio;
        /// <summary>
        /// Optional lower bound on the day of the month for StampaScadenzePaghe; null or 0 sets no
        /// bound.
        /// </summary>
        public int? GiornoInizio
        {
            get { return giornoinizio; }
            set
            {
                giornoinizio = value;
                OnPropertyChanged("GiornoInizio");
            }
        }

        private int? giornofine;
        /// <summary>
        /// Optional upper bound on the day of the month; null or 0 sets no bound.
        /// </summary>
        public int? GiornoFine
        {
            get { return giornofine; }
            set
            {
                giornofine = value;
                OnPropertyChanged("GiornoFine");
            }
        }

        #endregion

        /// <summary>
        /// Costruttore
        /// </summary>
        /// <param name="provider"></param>
        public MemorandumVVM(MemorandumProvider provider)
        {
            // Order matters here. The provider is stored first, and the type, direction, date and
            // source lists are all set before TecnicoCorrente, whose setter loads the events using
            // them.
            this.provider = provider;

            ListaTecnici = this.provider.GetListaTecnici();

            // Copying into a new collection keeps the placeholder out of ListaTecnici.
            ListaMittenti = new ObservableCollection<Tecnici>(ListaTecnici);
            ListaMittenti.Insert(0, new Tecnici() { Id = 0, Descrizione = "NULLO" });

            ListaCategorie = provider.CaricaCategorie();

            ListaTipi = provider.GetListaTipi();
            // First() needs codes A and C to exist in the provider's type list. Ticking them here
            // shapes the first load, which runs when TecnicoCorrente is set.
            ListaTipi.First(x => x.Codice == "A").Selezionato = true;
            ListaTipi.First(x => x.Codice == "C").Selezionato = true;

            ListaDirezioniFiltro = new ObservableCollection<Tabelle>();
            ListaDirezioniFiltro.Add(new Tabelle() { Codice = "T", Descrizione = "TUTTE" });
            ListaDirezioniFiltro.Add(new Tabelle() { Codice = "U", Descrizione = "USCITA" });
            ListaDirezioniFiltro.Add(new Tabelle() { Codice = "E", Descrizione = "ENTRATA" });
            ListaDirezioniFiltro.Add(new Tabelle() { Codice = "P", Descrizione = "PERSONALI" });

            DirezioneFiltro = ListaDirezioniFiltro.First();

            // The end date is copied from the start date, so the first load covers today only.
            DataInizioFiltro = DateTime.Today.Date;
            DataFineFiltro = DataInizioFiltro;

            ListaTipiDestinatari = new ObservableCollection<Tabelle>();
            ListaTipiDestinatari.Add(new Tabelle() { Codice = "G", Descrizione = "PER TUTTI" });
            ListaTipiDestinatari.Add(new Tabelle() { Codice = "C", Descrizione = "CATEGORIE" });
            ListaTipiDestinatari.Add(new Tabelle() { Codice = "P", Descrizione = "PERSONALE" });
            ListaTipiDestinatari.Add(new Tabelle() { Codice = "T", Descrizione = "TECNICI" });

            // per la generazione degli eventi
            ListaTipiRicorrenze = new ObservableCollection<Tabelle>();
            // The null Codice matches the null TipoRicorrenza that Aggiungi gives a new memo.
            ListaTipiRicorrenze.Add(new Tabelle() { Codice = null, Descrizione = "NESSUNA" });
            ListaTipiRicorrenze.Add(new Tabelle() { Codice = "G", Descrizione = "GIORNALIERA" });
            ListaTipiRicorrenze.Add(new Tabelle() { Codice = "S", Descrizione = "SETTIMANALE" });
            ListaTipiRicorrenze.Add(new Tabelle() { Codice = "M", Descrizione = "MENSILE" });
            ListaTipiRicorrenze.Add(new Tabelle() { Codice = "A", Descrizione = "ANNUALE" });

            ListaAnagrafica = GestioneAnagraficaProvider.GetAnagrafiche(false);

            ListaTipiDestinatariEmail = new ObservableCollection<Tabelle>();
            ListaTipiDestinatariEmail.Add(new Tabelle() { Id = 1, Descrizione = "AZIENDE" });
            ListaTipiDestinatariEmail.Add(new Tabelle() { Id = 2, Descrizione = "CLIENTI/FORNITORI" });
            ListaTipiDestinatariEmail.Add(new Tabelle() { Id = 3, Descrizione = "TECNICI" });
            // The fourth category is offered only when the order-management module is active.
            if (Varie.controlloattivazionemodulo(Moduli.GestioneOrdini)) ListaTipiDestinatariEmail.Add(new Tabelle() { Id = 4, Descrizione = "CLIENTI INTERNO" });

            TipoDestinatariEmail = ListaTipiDestinatariEmail.First();

            ListaProvenienze = Libreria.GestioneTabelle.GestoreTabelle.GetTabelle((int)Costanti.TipoTabella.ProvenienzeEventi);
            // Without the monitor module the source CM is dropped, and without the basic
            // technical-assistance module every code starting with RL is dropped. Each step builds
            // a new collection from the filtered sequence.
            if (!Varie.controlloattivazionemodulo(Moduli.WinMonitor))
            {
                ListaProvenienze = new ObservableCollection<Tabelle>(ListaProvenienze.Where(x => x.Codice != "CM"));
            }
            if (!Varie.controlloattivazionemodulo(Moduli.AssistenzaTecnicaBase))
            {
                ListaProvenienze = new ObservableCollection<Tabelle>(ListaProvenienze.Where(x => !x.Codice.StartsWith("RL")));
            }
            // Inserted after the filtering, so the placeholder is always first and starts
            // selected.
            ListaProvenienze.Insert(0, new Tabelle() { Id = 0, Codice = null, Descrizione = "NON DEFINITA", Selezionato = true });

            // Selezione di default (di solito quella dell'utente)
            if (ListaTecnici.Count() != 0)
            {
                // Id dei tecnici di default
                if (!FunzioniNumeriche.IsNullOrZero(InfoGlobali.TecnicoUtente)) TecnicoCorrente = ListaTecnici.FirstOrDefault(x => x.Id == InfoGlobali.TecnicoUtente);
                // Falls back to the first technician when the global user technician is null or
                // zero or is not in the list. With an empty list, TecnicoCorrente stays null and
                // no load happens.
                if (TecnicoCorrente == null) TecnicoCorrente = ListaTecnici.First();
            }

            // Import vecchi dati
            StatoLock statolock = Lock.IsLocked("TravasoAgenda", (int)TipoLock.Locked);
            // The old-agenda import runs only when Lock.IsLocked returns a state other than Still
            // or MyLock for the TravasoAgenda key.
            if (statolock != StatoLock.Still && statolock != StatoLock.MyLock) ImportaDatiVecchi();
        }

        /// <summary>
        /// Reloads ListaEventi with every current filter. With no technician it returns at once and
        /// leaves the previous list in place.
        /// </summary>
        internal void CaricaDati()
        {
            if (TecnicoCorrente == null) return;
            ListaEventi = provider.CaricaDati(TecnicoCorrente.Id, DataInizioFiltro, DataFineFiltro, ListaTipi, DirezioneFiltro.Codice, swIncludiLetti, MittenteFiltro, OggettoFiltro, ListaProvenienze);
            // Both sides are lower-cased before Contains, so the filter "ABC" keeps an event
            // mailed to "abc@host". When the filter is non-empty, events with a null
            // DestinatarioMail are dropped.
            if (!String.IsNullOrEmpty(DestinatarioMailFiltro)) ListaEventi = new ObservableCollection<Model.Memorandum>(ListaEventi.Where(x => x.DestinatarioMail != null && x.DestinatarioMail.ToLower().Contains(DestinatarioMailFiltro.ToLower())));
        }

        public void Aggiungi()
        {
            // Creates the new memo for the current technician with type C, recipient mode G and no
            // recurrence, then opens the edit page; TecnicoCorrente must be set.
            ItemCorrente = new Model.Memorandum();
            ItemCorrente.IdTecnico = TecnicoCorrente.Id;
            ItemCorrente.Tipo = "C";                        // default cubber
            ItemCorrente.TipoDestinatari = "G";             // Per tutti
            ItemCorrente.TipoRicorrenza = null;

            VediPageGestione();
        }

        /// <summary>
        /// modifica il memorandum indicato
        /// </summary>
        public void Modifica(int idmemorandum)
        {
            // Edits a fresh copy from the provider rather than the row in the list. If the memo
            // has any reading the user must confirm, and No, the default button, cancels.
            ItemCorrente = provider.GetMemorandum(idmemorandum);
            if (ItemCorrente.ListaLetture.Count() != 0)
            {
                if (System.Windows.MessageBox.Show("Messaggio già letto! Confermi la modifica?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            }
            VediPageGestione();
        }

        public void EsciPageGestione()
        {
            // Reloads before leaving, so changes made on the edit page show when the previous page
            // returns.
            CaricaDati();
            Libreria.InfoPage.EsciPage(ListaUC);
        }

        public void VediPageGestione()
        {
            // Opens the edit page on top of the stack, bound to this view-model.
            Libreria.InfoPage.VediPage<UCMemorandumGestione>(ListaUC, this);
        }

        public void Aggiorna()
        {
            // The recipient rows are rebuilt from scratch on every save attempt, so rows already
            // on ItemCorrente are discarded even when validation then stops the save.
            ItemCorrente.ListaDestinatari = new ObservableCollection<Model.Memorandumdestinatari>();
            // Modes C and T need at least one ticked recipient.
            if ((ItemCorrente.TipoDestinatari == "C" || ItemCorrente.TipoDestinatari == "T") && ListaDestinatari.Count(x => x.Selezionato) == 0)
            {
                MessageBox.Show("Impostare almeno un destinatario!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // For type A both Data and OraFine are required, and the subject is required for every
            // type.
            if (ItemCorrente.Tipo == "A" && (FunzioniNumeriche.IsNullOrZero(ItemCorrente.Data) || FunzioniNumeriche.IsNullOrZero(ItemCorrente.OraFine)) || String.IsNullOrEmpty(ItemCorrente.Oggetto))
            {
                MessageBox.Show("Dati incompleti!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            if (String.IsNullOrEmpty(ItemCorrente.Oggetto))
            {
                MessageBox.Show("Impostare l'oggetto!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            if (ItemCorrente.TipoDestinatari == "C" || ItemCorrente.TipoDestinatari == "T")
            {
                // Each ticked entry's Id becomes an IdDestinatario row; modes G and P add none.
                foreach (Tabelle item in ListaDestinatari.Where(x => x.Selezionato))
                {
                    ItemCorrente.ListaDestinatari.Add(new Memorandumdestinatari() { IdDestinatario = item.Id });
                }
            }
            // If the provider save fails the edit page stays open; on success the list reloads and
            // the page closes.
            if (!provider.Aggiorna(ItemCorrente)) return;
            this.EsciPageGestione();
        }

        public void Cancella()
        {
            // An event with any reading cannot be deleted. Otherwise the user must confirm, with
            // No as the default.
            if (ItemCorrente.ListaLetture.Count() != 0)
            {
                MessageBox.Show("Impossibile cancellare eventi già letti!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            if (!provider.Cancella(ItemCorrente)) return;
            this.EsciPageGestione();
        }

        #region Popup

        internal ContextMenu CreaPopup()
        {
            // The same ContextMenu instance is reused. Bridator items are rebuilt from the current
            // selection every time it opens.
            popupMenu.Items.Clear();

            // popup visualizzato solo se selezionato un elemento nella listview
            if (ListaEventiSelezionati.Count() != 0)
            {
                // With exactly one selected event the menu offers Visualizza always, Modifica for
                // direction U or P, Letto or Non letto depending on swLetto, Letture for U, and
                // Allegati for type E with attachments under the checked licence code. With
                // several selected it offers one item: Non letti if any is read, else Letti; three
                // selected with one read gives Non letti.
                if (ListaEventiSelezionati.Count() == 1)
                {
                    popupMenu.Items.Add(CreaRigoPopup("Visualizza"));
                    if (ListaEventiSelezionati[0].Direzione == "U" || ListaEventiSelezionati[0].Direzione == "P") popupMenu.Items.Add(CreaRigoPopup("Modifica"));
                    if (ListaEventiSelezionati[0].swLetto) popupMenu.Items.Add(CreaRigoPopup("Non letto")); else popupMenu.Items.Add(CreaRigoPopup("Letto"));
                    if (ListaEventiSelezionati[0].Direzione == "U" && ListaEventiSelezionati[0].Direzione != "P") popupMenu.Items.Add(CreaRigoPopup("Letture"));
                    if (InfoGlobali.LicenzaUso == "21" && ListaEventiSelezionati[0].Tipo == "E" && !String.IsNullOrEmpty(ListaEventiSelezionati[0].Allegati)) popupMenu.Items.Add(CreaRigoPopup("Allegati"));
                }
                else
                {
                    // multiselezione
                    if (ListaEventiSelezionati.Count(x => x.swLetto) > 0) popupMenu.Items.Add(CreaRigoPopup("Non letti")); else popupMenu.Items.Add(CreaRigoPopup("Letti"));
                }
                // Nota spese comes last and only for a single event of type A.
                if (ListaEventiSelezionati.Count() == 1 && ListaEventiSelezionati[0].Tipo == "A") popupMenu.Items.Add(CreaRigoPopup("Nota spese"));
            }

            return popupMenu;
        }

        /// <summary>
        /// Crea il singolo item dentro il l'oggetto popupmenu da replicare in base al tipo di dato
        /// </summary>
        /// <param name="Content"></param>
        /// <returns></returns>
        private MenuItem CreaRigoPopup(string Content)
        {
            // The header text is also the command key, because EseguiComandoPopup switches on
            // these same strings; a header that matches no case label does nothing.
            MenuItem rigoPopup = new MenuItem();
            rigoPopup.Header = Content;
            rigoPopup.Click += new RoutedEventHandler(EseguiComandoPopup);
            return rigoPopup;
        }

        /// <summary>
        /// Esegui comando popup
        /// </summary>
        public void EseguiComandoPopup(object sender, System.Windows.RoutedEventArgs e)
        {
            // The cast means this handler is meant only for items built by CreaRigoPopup.
            MenuItem sendermenuitem = (MenuItem)sender;
            switch (sendermenuitem.Header.ToString())
            {
                case "Modifica":
                    // Uses element 0, which is safe to read because Modifica is offered only for a
                    // single selection.
                    Modifica(ListaEventiSelezionati[0].Id);
                    break;
                case "Letto":
                case "Letti":
                    // The singular and plural labels run the same bulk call over the whole
                    // selection.
                    Lettura(true);
                    break;
                case "Non letto":
                case "Non letti":
                    Lettura(false);
                    break;
                case "Letture":
                    Letture();
                    break;
                case "Nota spese":
                    // Opens the expense page for the selected event with a fresh list for its
                    // Giorno and the current technician, outside edit mode.
                    ItemCorrente = ListaEventiSelezionati[0];
                    ItemCorrente.Giorno = ItemCorrente.Giorno;
                    ListaNotaSpese = provider.GetNotaSpese(ItemCorrente.Id, ItemCorrente.Giorno, TecnicoCorrente.Id);
                    AbilitaNotaSpese = false;
                    NotaSpeseCorrente = null;
                    Libreria.InfoPage.VediPage<UCMemorandumNotaSpese>(ListaUC, this);
                    break;
                case "Visualizza":
                    Model.Memorandum mm = ListaEventiSelezionati[0];
                    // Shows the body in a message box with the subject as its caption, without
                    // opening the edit page.
                    MessageBox.Show(mm.Corpo, mm.Oggetto);
                    break;
                case "Allegati":
                    ItemCorrente = ListaEventiSelezionati[0];
                    // The attachment is opened from the allegatiemail folder on the shared server
                    // path, named by the memo Id plus the extension of the stored Allegati name;
                    // for example, Id 42 with Allegati "a.pdf" opens 42.pdf there.
                    string pathsorgente = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\allegatiemail";
                    string pathallegato = pathsorgente + @"\" + ItemCorrente.Id.ToString() + System.IO.Path.GetExtension(ItemCorrente.Allegati);
                    Varie.ProcessStart(pathallegato);
                    break;
            }
            // Closes the shared menu after any command, including an unmatched header.
            popupMenu.IsOpen = false;       // nasconde il popup
        }

        #endregion

        #region Letti

        /// <summary>
        /// segna come letti o non letti gli eventi selezionati
        /// </summary>
        private void Lettura(bool sw)
        {
            // The provider is called only for events whose read state differs from the target.
            // Marking three events read when one is already read makes two calls, followed by a
            // single reload.
            foreach (Model.Memorandum item in ListaEventiSelezionati)
            {
                if (sw)
                {
                    if (!item.swLetto) provider.Lettura(item.Id, TecnicoCorrente.Id, item.Data, true);
                }
                else
                {
                    if (item.swLetto) provider.Lettura(item.Id, TecnicoCorrente.Id, item.Data, false);
                }
            }
            CaricaDati();
        }

        /// <summary>
        /// visualizza la lista dei tecnici che hanno effettuato la lettura
        /// </summary>
        private void Letture()
        {
            // Loads the readings of the first selected event before opening the modal window bound
            // to this view-model.
            ListaLetture = provider.CaricaLetture(ListaEventiSelezionati[0]);
            WPFletture finestra = new WPFletture(this);
            finestra.ShowDialog();
        }

        #endregion

        public ObservableCollection<Memorandum.Model.Memorandum> Appuntamenti()
        {
            // Returns the appointments for the filter date range and the current technician
            // without storing them in a property.
            ObservableCollection<Memorandum.Model.Memorandum> itemprog = provider.CaricaDatiAgenda(DataInizioFiltro, DataFineFiltro, TecnicoCorrente);
            return itemprog;
        }

        #region "Agenda"

        internal void VediAgenda()
        {
            // The agenda always opens on today's date, which also fixes the week shown by the week
            // properties.
            DataCorrente = DateTime.Now.Date;
            InfoPage.VediPage<UCAgenda>(ListaUC, this);
        }

        public void Gestisci(Model.AppuntamentoEventArgs args)
        {
            // Entry point from the agenda. The args give the memo Id and the specific day, because
            // expense rows are loaded by memo, day and technician.
            ItemCorrente = provider.GetMemorandum(args.Id);
            ItemCorrente.Giorno = args.Giorno;
            ListaNotaSpese = provider.GetNotaSpese(ItemCorrente.Id, ItemCorrente.Giorno, TecnicoCorrente.Id);
            AbilitaNotaSpese = false;
            NotaSpeseCorrente = null;
            Libreria.InfoPage.VediPage<UCMemorandumNotaSpese>(ListaUC, this);
        }

        #endregion

        #region Note spese

        public void ModificaNotaSpese(Memorandumnotaspese item)
        {
            // Edits the row in place; AggiornaNotaSpese then finds it already in the list and does
            // not add it again.
            NotaSpeseCorrente = item;
            AbilitaNotaSpese = true;
        }

        public void AggiungiNotaSpese()
        {
            NotaSpeseCorrente = new Memorandumnotaspese();
            // The new row is tied to the open memo and the current technician, but it reaches
            // ListaNotaSpese only after a successful save.
            NotaSpeseCorrente.IdMemorandum = ItemCorrente.Id;
            NotaSpeseCorrente.IdTecnico = TecnicoCorrente.Id;
            // Needs ItemCorrente.Giorno to have a value; Gestisci sets it from the agenda
            // arguments.
            NotaSpeseCorrente.Data = ItemCorrente.Giorno.Value;
            NotaSpeseCorrente.Descrizione = ItemCorrente.Oggetto;
            // The route text joins a fixed departure name, the event's Luogo and a return leg.
            NotaSpeseCorrente.Tratta = "Borgoverde - " + ItemCorrente.Luogo + " e ritorno";
            if (ItemCorrente.IdAnagrafica != null)
            {
                // The distance is doubled for the round trip, so a client 35 km away gives
                // KmMezzoProprio 70. A null or zero distance leaves the field unset.
                short? km = provider.KmCliente(ItemCorrente.IdAnagrafica);
                if (!FunzioniNumeriche.IsNullOrZero(km)) NotaSpeseCorrente.KmMezzoProprio = (short)(km * 2);
            }
            AbilitaNotaSpese = true;
        }

        public void AggiornaNotaSpese()
        {
            // If the save fails the row stays open. On success a new row is added to the list
            // (IndexOf below 0), while an edited row is already there, and edit mode ends.
            if (!provider.AggiornaNotaSpese(NotaSpeseCorrente)) return;
            if (ListaNotaSpese.IndexOf(NotaSpeseCorrente) < 0) ListaNotaSpese.Add(NotaSpeseCorrente);
            AbilitaNotaSpese = false;
            NotaSpeseCorrente = null;
        }

        public void CancellaNotaSpese()
        {
            // Id 0 marks a row that was never saved, so only the edit state is cleared. A saved
            // row is deleted through the provider and removed from the list.
            if (NotaSpeseCorrente.Id != 0)
            {
                provider.CancellaNotaSpese(NotaSpeseCorrente.Id);
                if (!(ListaNotaSpese.IndexOf(NotaSpeseCorrente) < 0)) ListaNotaSpese.Remove(NotaSpeseCorrente);
            }
            AbilitaNotaSpese = false;
            NotaSpeseCorrente = null;
        }

        #endregion

        #region Account

        internal void VediAccount()
        {
            // Each visit reloads the accounts and starts with none selected, outside edit mode.
            ListaAccount = provider.CaricaAccount();
            AccountCorrente = null;
            Libreria.InfoPage.VediPage<UCMemorandumAccount>(ListaUC, this);
        }

        public void ModificaAccount(Memorandum.Model.Account item)
        {
            // Edits the account object held in the list, so a successful save needs no
            // reinsertion.
            AccountCorrente = item;
            AbilitaAccount = true;
        }

        public void AggiungiAccount()
        {
            AccountCorrente = new Memorandum.Model.Account();
            AbilitaAccount = true;
        }

        public void AggiornaAccount()
        {
            // Same pattern as the expense rows: save, add to the list if new, then leave edit
            // mode. A failed save keeps the account open.
            if (!provider.AggiornaAccount(AccountCorrente)) return;
            if (ListaAccount.IndexOf(AccountCorrente) < 0) ListaAccount.Add(AccountCorrente);
            AbilitaAccount = false;
            AccountCorrente = null;
        }

        public void CancellaAccount()
        {
            // An unsaved account, with Id 0, is simply discarded without a provider call.
            if (AccountCorrente.Id != 0)
            {
                provider.CancellaAccount(AccountCorrente.Id);
                if (!(ListaAccount.IndexOf(AccountCorrente) < 0)) ListaAccount.Remove(AccountCorrente);
            }
            AbilitaAccount = false;
            AccountCorrente = null;
        }

        #endregion

        #region Email

        internal void VediEmail()
        {
            ListaAccount = provider.CaricaAccount();

            // The sender is the account whose address equals the technician's anagrafica email,
            // otherwise the one marked Predefinito, otherwise the first. With no accounts,
            // AccountCorrente keeps its previous value.
            if (ListaAccount.Count != 0)
            {
                GestioneAnagrafica.Model.Anagrafica anagraficatecnico = GestioneAnagraficaProvider.GetAnagrafica(TecnicoCorrente.IdAnagrafica);
                if (!String.IsNullOrEmpty(anagraficatecnico.IndirizzoEmail)) AccountCorrente = ListaAccount.FirstOrDefault(z => z.IndirizzoEmail == anagraficatecnico.IndirizzoEmail);

                if (AccountCorrente == null)
                {
                    AccountCorrente = ListaAccount.FirstOrDefault(z => z.Predefinito == true);
                    if (AccountCorrente == null) AccountCorrente = ListaAccount.FirstOrDefault();
                }
            }
            // Replaces the current page instead of pushing a new one; VediGestione switches back
            // the same way.
            Libreria.InfoPage.CambiaPage<UCMemorandumEmail>(ListaUC, this);
        }

        internal void VediGestione()
        {
            Libreria.InfoPage.CambiaPage<UCMemorandumGestione>(ListaUC, this);
        }

        #endregion

        #region Destinatari email

        internal void CaricaDestinatariEmail()
        {
            // Resets the studio, grouping and product filters to their first entries, runs the
            // first query with the mail category already chosen, then shows the picker page.
            ListaStudi = provider.GetStudi();
            StudioCorrente = ListaStudi.First();
            // Only rows whose IdSelezioniAnagrafiche is 0 become choices; rows that point at a
            // grouping are read later by LeggiDestinatariEmail as its members.
            var listaraggruppamenti = new ObservableCollection<SelezioniAnagrafiche>(GestioneDB.CaricaDati<SelezioniAnagrafiche, selezionianagrafiche>(new LibreriaDBContext()).Where(x => x.IdSelezioniAnagrafiche == 0));
            ListaRaggruppamenti = new ObservableCollection<GestioneAnagrafica.Model.SelezioniAnagrafiche>(listaraggruppamenti.Where(x => x.IdSelezioniAnagrafiche == 0));
            // The empty entry of Id 0 comes first and is selected, so the first query has no
            // grouping restriction.
            ListaRaggruppamenti.Insert(0, new GestioneAnagrafica.Model.SelezioniAnagrafiche() { Id = 0, Descrizione = "" });
            RaggruppamentoFiltro = ListaRaggruppamenti.First();
            ListaProdotti = provider.GetProdottiInterno();
            ProdottoFiltro = ListaProdotti.First();
            ListaDestinatariEmail = provider.CaricaDestinatariEmail(TipoDestinatariEmail.Id, StudioCorrente, RaggruppamentoFiltro, ProdottoFiltro);

            Libreria.InfoPage.CambiaPage<UCMemorandumDestinatariEmail>(ListaUC, this);
        }

        internal void LeggiDestinatariEmail()
        {
            // For a real grouping, the detail list is rebuilt from the rows that point at it, each
            // giving its IdAnagrafica. Grouping 5 with rows for anagrafiche 10 and 12 yields two
            // detail entries, with Id 10 and 12.
            if (RaggruppamentoFiltro != null && RaggruppamentoFiltro.Id != 0)
            {
                RaggruppamentoFiltro.SelezioniAnagraficheDettaglio = new ObservableCollection<SelezioniAnagraficheDettaglio>();
                var listaraggruppamenti = new ObservableCollection<SelezioniAnagrafiche>(GestioneDB.CaricaDati<SelezioniAnagrafiche, selezionianagrafiche>(new LibreriaDBContext()).Where(x => x.IdSelezioniAnagrafiche == RaggruppamentoFiltro.Id));
                foreach (var item in listaraggruppamenti)
                {
                    RaggruppamentoFiltro.SelezioniAnagraficheDettaglio.Add(new SelezioniAnagraficheDettaglio() { Id = item.IdAnagrafica.Value });
                }
            }
            // Runs the query with all four current filters, including the detail ids just filled.
            ListaDestinatariEmail = provider.CaricaDestinatariEmail(TipoDestinatariEmail.Id, StudioCorrente, RaggruppamentoFiltro, ProdottoFiltro);
        }

        internal void EsciPageDestinatariEmail()
        {
            // Returns to the email page without changing the recipients.
            Libreria.InfoPage.CambiaPage<UCMemorandumEmail>(ListaUC, this);
        }

        internal void ConfermaDestinatariEmail()
        {
            foreach (Memorandum.Model.Anagrafica itemselezionato in ListaDestinatariEmail.Where(x => x.Selezione))
            {
                // Adds only addresses not already present, comparing them lower-cased, so choosing
                // "A@x" when "a@x" is listed adds nothing. New addresses are appended to those
                // already on the memo.
                if (ItemCorrente.ListaDestinatari.FirstOrDefault(x => x.IndirizzoEmail.ToLower() == itemselezionato.IndirizzoEmail.ToLower()) == null)
                {
                    Memorandumdestinatari item = new Memorandumdestinatari();
                    item.IndirizzoEmail = itemselezionato.IndirizzoEmail;
                    ItemCorrente.ListaDestinatari.Add(item);
                }
            }
            Libreria.InfoPage.CambiaPage<UCMemorandumEmail>(ListaUC, this);
        }

        internal void InviaEmail()
        {
            // Requires at least one recipient, a subject and a body, checked in that order, before
            // anything is saved.
            if (ItemCorrente.ListaDestinatari.Count() == 0)
            {
                MessageBox.Show("Impostare almeno un destinatario!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            if (String.IsNullOrEmpty(ItemCorrente.Oggetto))
            {
                MessageBox.Show("Impostare l'oggetto!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            if (String.IsNullOrEmpty(ItemCorrente.Corpo))
            {
                MessageBox.Show("Impostare il corpo del messaggio!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // Joins the addresses with ";" and no separator after the last one, so a, b and c give
            // "a;b;c".
            StringBuilder listaemail = new StringBuilder();
            foreach (var item in ItemCorrente.ListaDestinatari)
            {
                listaemail.Append(item.IndirizzoEmail);
                if (item != ItemCorrente.ListaDestinatari.Last()) listaemail.Append(";");
            }
            // The memo is saved before sending, so a failed save sends nothing. If sending fails,
            // the saved memo stays and the page remains open.
            if (!provider.Aggiorna(ItemCorrente)) return;
            if (!Email.SendEmail(listaemail, ItemCorrente.Oggetto, ItemCorrente.Corpo, ItemCorrente.Allegati, AccountCorrente.Id)) return;
            this.EsciPageGestione();
        }

        #endregion

        #region Scadenze paghe

        internal void VediScadenzePaghe()
        {
            AssuntiMese = false;
            LicenziatiMese = false;
            VariantiMese = false;
            // When the global month is 12 this gives 13, and the check below turns it into month 1
            // of the next year.
            MeseCorrente = InfoGlobali.MeseCorrente + 1;
            AnnoCorrente = InfoGlobali.AnnoCorrente;
            AltreScadenze = true;

            if (MeseCorrente > 12)
            {
                MeseCorrente = 1;
                AnnoCorrente = AnnoCorrente + 1;
            }

            ListaStudi = provider.GetStudi();
            // Defaults to the first studio; its Id reaches provider.CreaScadenzePaghe.
            StudioCorrente = ListaStudi.First();

            InfoPage.VediPage<UCMemorandumScadenzePaghe>(ListaUC, this);
        }

        internal void CreaScadenzePaghe()
        {
            // Shows the wait cursor during the provider call, then restores whichever override was
            // active before.
            Cursor temp = Mouse.OverrideCursor;
            Mouse.OverrideCursor = Cursors.Wait;
            ListaScadenzePaghe = provider.CreaScadenzePaghe(AnnoCorrente, MeseCorrente, AssuntiMese, LicenziatiMese, VariantiMese, ApprendistiMese, AltreScadenze, EscludiExtra, StudioCorrente.Id);
            // Each generated deadline is given the current technician and recipient mode P before
            // it can be saved.
            foreach (Memorandum.Model.Memorandum item in ListaScadenzePaghe)
            {
                item.IdTecnico = TecnicoCorrente.Id;
                item.TipoDestinatari = "P";
            }
            Mouse.OverrideCursor = temp;
        }

        /// <summary>
        /// importa le vecchie agende non più utilizzato
        /// </summary>
        internal void ImportaDatiVecchi()
        {
            // Called from the constructor when the lock check allows it; the provider does all the
            // work.
            provider.ImportaDatiVecchi();
        }

        internal void StampaScadenzePaghe()
        {
            // Returns without printing when the end day is before the start day. If either day is
            // null the comparison is false and printing goes on.
            if (GiornoFine < GiornoInizio) return;
            ObservableCollection<Memorandum.Model.Memorandum> ListaScadenzePagheOrdinata = new ObservableCollection<Memorandum.Model.Memorandum>(ListaScadenzePaghe);
            // The bounds apply to the day of the month of Data. With bounds 10 and 20, a deadline
            // on the 15th is kept and one on the 25th dropped. Data.Value requires every deadline
            // to have a date.
            if (!(FunzioniNumeriche.IsNullOrZero(GiornoInizio))) ListaScadenzePagheOrdinata = new ObservableCollection<Model.Memorandum>(ListaScadenzePagheOrdinata.Where(x => x.Data.Value.Day >= GiornoInizio));
            if (!(FunzioniNumeriche.IsNullOrZero(GiornoFine))) ListaScadenzePagheOrdinata = new ObservableCollection<Model.Memorandum>(ListaScadenzePagheOrdinata.Where(x => x.Data.Value.Day <= GiornoFine));
            List<ParametriReport> ListaParametri = new List<ParametriReport>();
            // The header parameter names the month with InfoGlobali.DescrizioneMese.
            ListaParametri.Add(new ParametriReport() { Nome = "Intestazione", Valore = "Stampa scadenze del mese di " + InfoGlobali.DescrizioneMese(MeseCorrente, AnnoCorrente) });
            if (InfoGlobali.LicenzaUso == "21")
            {
                // Under the checked licence code, the user may sort by Oggetto, with Yes as the
                // default; otherwise the generated order is kept.
                if (MessageBox.Show("Vuoi la stampa per codice azienda?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                {
                    ListaScadenzePagheOrdinata = new ObservableCollection<Model.Memorandum>(ListaScadenzePagheOrdinata.OrderBy(o => o.Oggetto));
                }
            }
            // The report window gets the filtered list, the Scadenze.rdlc report and the header
            // parameter, and is shown modally.
            Main.ElsatixRepo finestra = new Main.ElsatixRepo(ListaScadenzePagheOrdinata, "Scadenze.rdlc", ListaParametri);
            finestra.ShowDialog();
        }

        /// <summary>
        /// Le scadenze paghe create in automatico 
        /// </summary>
        internal void ConservaScadenzePaghe()
        {
            // Saves the generated deadlines one at a time, each carrying the technician and
            // recipient mode set by CreaScadenzePaghe.
            foreach (Memorandum.Model.Memorandum item in ListaScadenzePaghe) provider.AggiornaScadenzaPaghe(item);
        }

        #endregion
    }
}
