/*
 * Holds the state and commands for a WPF agenda screen that covers appointments, internal notices
 * and email notices, sender accounts, expense notes and payroll deadlines. The view-model does no
 * data work itself: each load, save or delete goes through the AgendaProvider given to the
 * constructor, and the results are kept in observable properties that raise change notifications
 * for binding. Sub-pages are pushed onto and popped from the ListaUC stack through InfoPage, and
 * modal windows receive this same instance. Notice handling depends on TipoComunicazione,
 * StatoFiltro and TecnicoFiltro together, so these must be set before a notice is composed, sent
 * or reloaded.
 */
using Agenda.DataAccess;
using Agenda.Model;
using Agenda.View;
using Controlli.Command;
using Libreria;
using Libreria.GestioneTabelle;
using Microsoft.EntityFrameworkCore.Storage;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Agenda.VVModel
{
   public class AgendaVVM : ZENRELORModel
   {
      /// <summary>
      /// Technicians loaded by the constructor. Lookups by id, the email recipient list and the
      /// notice recipient list all draw from it, the last two using clones.
      /// </summary>
      public ObservableCollection<Tecnico> listatecnici = new ObservableCollection<Tecnico>();
      private ObservableCollection<Agenda.Model.Agenda> listaappuntamenti = new ObservableCollection<Agenda.Model.Agenda>();
      private ObservableCollection<Clienti> listaClienti = new ObservableCollection<Clienti>();
      private ObservableCollection<Tabelle> listaricorrenze = new ObservableCollection<Tabelle>();
      private ObservableCollection<Tabelle> listatipoagenda = new ObservableCollection<Tabelle>();
      private ObservableCollection<Agenda.Model.Agenda> ListaAgenda = new ObservableCollection<Agenda.Model.Agenda>();

      /// <summary>
      /// Starts as an empty instance, so bindings to the expense note have a target before any note
      /// is loaded.
      /// </summary>
      private NotaSpese notaspesecorrente = new NotaSpese();
      private ObservableCollection<Prodotti> listaprodotti = new ObservableCollection<Prodotti>();

      /// <summary>
      /// Starts true, and CreaScadenzePaghe passes it to the provider as one of its options.
      /// </summary>
      private bool escludiextra = true;

      private ObservableCollection<Tabelle> lstato = new ObservableCollection<Tabelle>();

      #region VM

      private Visibility nuovavisible;
      public Visibility NuovaVisible
      {
         get => nuovavisible;
         set
         {
            nuovavisible = value;
            OnPropertyChanged(nameof(NuovaVisible));
         }
      }

      private Visibility leggivisible;
      public Visibility LeggiVisible
      {
         get => leggivisible;
         set
         {
            leggivisible = value;
            OnPropertyChanged(nameof(LeggiVisible));
         }
      }

      private Visibility swemailvisible;
      public Visibility swEmailVisible
      {
         get => swemailvisible;
         set
         {
            swemailvisible = value;
            OnPropertyChanged(nameof(swEmailVisible));
         }
      }
      private string testoricerca;
      public string TestoRicerca
      {
         get => testoricerca;
         set
         {
            testoricerca = value;
            OnPropertyChanged(nameof(TestoRicerca));
         }
      }
      private Nullable<bool> swconfermaunica;
      public Nullable<bool> swConfermaUnica
      {
         get => swconfermaunica;
         set
         {
            swconfermaunica = value;
            OnPropertyChanged(nameof(swConfermaUnica));
         }
      }

      private List<Tabelle> tipicomunicazione;
      public List<Tabelle> TipiComunicazione
      {
         get => tipicomunicazione;
         set
         {
            tipicomunicazione = value;
            OnPropertyChanged(nameof(TipiComunicazione));
         }
      }
      private Tabelle tipocomunicazione;
      public Tabelle TipoComunicazione
      {
         get => tipocomunicazione;
         set
         {
            // The old value is kept so the recipient list is reloaded only when the choice really
            // changes. The comparison is by reference, so an equal but different Tabelle instance
            // counts as a change.
            var tmpcom = tipocomunicazione;
            tipocomunicazione = value;
            // Riempo i destinatari
            if (tipocomunicazione != tmpcom)
               RicaricaSelezioneTecnici();
            // The email-only controls are shown only for code "E", and every other code hides
            // them.
            if (tipocomunicazione.Codice == "E")
               swEmailVisible = Visibility.Visible;
            else
               swEmailVisible = Visibility.Hidden;
            OnPropertyChanged(nameof(TipoComunicazione));
         }
      }

      /// <summary>
      /// Filters the notice recipients by the current notice type. It does nothing until both the
      /// recipient list and the type exist, which is why callers invoke it again after filling the
      /// list.
      /// </summary>
      private void RicaricaSelezioneTecnici()
      {
         if (LTecniciComunicazioni == null || TipoComunicazione == null) return;
         foreach (Tecnico? t in LTecniciComunicazioni)
         {
            // Matching technicians become visible. Only type "G" (global) selects them
            // automatically, and for other matching types the user's earlier selection is kept.
            if (t.TipoTecnicoComunicazione == TipoComunicazione.Codice)
            {
               t.Visibility = Visibility.Visible;
               if (t.TipoTecnicoComunicazione == "G")
                  t.IsSelected = true;
            }
            else
            {
               // A technician of another type is hidden and also unselected, so a hidden row can
               // never end up among the selected recipients.
               t.Visibility = Visibility.Collapsed;
               t.IsSelected = false;
            }
         }
      }

      private ObservableCollection<Tabelle> listastudi;

      public ObservableCollection<Tabelle> ListaStudi
      {
         get => listastudi;
         set
         {
            listastudi = value;
            OnPropertyChanged(nameof(ListaStudi));
         }
      }

      private Tabelle studiocorrente;
      public Tabelle StudioCorrente
      {
         get => studiocorrente;
         set
         {
            studiocorrente = value;
            OnPropertyChanged(nameof(StudioCorrente));
         }
      }

      /// <summary>
      /// Set by MostraAppuntamenti before the appointment window is opened, so that window finds
      /// the data already loaded.
      /// </summary>
      public ObservableCollection<VistaAppuntamenti> DaVisualizzare { get; set; }

      /// <summary>
      /// Can run only while AgendaCorrente is valid (see HandleCanAggiornaCommand).
      /// </summary>
      public DelegateCommand AggiornaCommand { get; private set; }
      public ObservableCollection<Agenda.Model.Agenda> ListaAppuntamenti
      {
         get => listaappuntamenti;
         set
         {
            listaappuntamenti = value;
            OnPropertyChanged(nameof(ListaAppuntamenti));
         }
      }

      /// <summary>
      /// GetAppuntamento searches the cached ListaAppuntamenti, so Appuntamenti or CaricaEventi
      /// must have loaded a range containing the id. If it did not, the dialog opens with a null
      /// current appointment. The call blocks until the dialog closes, and then the Agenda page is
      /// closed.
      /// </summary>
      internal void VaiAdAppuntamento(int id)
      {
         AgendaCorrente = GetAppuntamento(id);
         WPFAgendaAppuntamento frm = new WPFAgendaAppuntamento(this);
         frm.WindowStartupLocation = WindowStartupLocation.CenterScreen;
         frm.ShowDialog();
         InfoGlobali.ChiudiPagina("Agenda");
      }

      internal void Chiudi()
      {
         InfoGlobali.ChiudiPagina("Agenda");
      }

      private DateTime datainiziofiltro;

      public DateTime DataInizioFiltro
      {
         get => datainiziofiltro;
         set
         {
            datainiziofiltro = value;
            OnPropertyChanged(nameof(DataInizioFiltro));
         }
      }

      private DateTime datafinefiltro;

      public DateTime DataFineFiltro
      {
         get => datafinefiltro;
         set
         {
            datafinefiltro = value;
            OnPropertyChanged(nameof(DataFineFiltro));
         }
      }
      private string visualizzazioneCorrente;
      public string VisualizzazioneCorrente
      {
         get => visualizzazioneCorrente;
         set
         {
            visualizzazioneCorrente = value;
            OnPropertyChanged(nameof(VisualizzazioneCorrente));
         }
      }
      private string titolofinestraattivita;
      public string TitoloFinestraAttivita
      {
         get => titolofinestraattivita;
         set
         {
            titolofinestraattivita = value;
            OnPropertyChanged(nameof(TitoloFinestraAttivita));
         }
      }

      private Visibility visibilitacreascadenze;
      public Visibility VisibilitaCreaScadenze
      {
         get => visibilitacreascadenze;
         set
         {
            visibilitacreascadenze = value;
            OnPropertyChanged(nameof(VisibilitaCreaScadenze));
         }
      }

      private string titoloeventi;
      public string TitoloEventi
      {
         get => titoloeventi;
         set
         {
            // The setter stores bridator value with the prefix added, so the getter returns the full
            // title and not the value that was assigned.
            titoloeventi = "Elenco eventi dal " + value;
            OnPropertyChanged(nameof(TitoloEventi));
         }
      }
      private bool mostraeventiletti;

      public bool MostraEventiLetti
      {
         get => mostraeventiletti;
         set
         {
            mostraeventiletti = value;
            OnPropertyChanged(nameof(MostraEventiLetti));
         }
      }

      /// <summary>
      /// Navigation stack of user controls. The page methods hand it to InfoPage to show or leave a
      /// page, and VediPageComunicazioni reads its top after showing the notices page.
      /// </summary>
      public Stack<UserControl> ListaUC;
      private AgendaProvider provider;

      public ObservableCollection<Clienti> ListaClienti
      {
         get { return listaClienti; }
         set
         {
            listaClienti = value;
            OnPropertyChanged(nameof(ListaClienti));
         }
      }

      private string tipovisualizzazione;
      public string TipoVisualizzazione
      {
         get => tipovisualizzazione;
         set
         {
            tipovisualizzazione = value;
            OnPropertyChanged(nameof(TipoVisualizzazione));
         }
      }

      /// <summary>
      /// The constructor sets it to DateTime.Now, so it includes the time of day, and the week
      /// bounds below keep that time.
      /// </summary>
      private DateTime datacorrente;
      public DateTime DataCorrente
      {
         get => datacorrente;
         set
         {
            datacorrente = value;
            OnPropertyChanged(nameof(DataCorrente));
         }
      }

      /// <summary>
      /// Start of the Monday-based week that contains DataCorrente. On a Wednesday the value is
      /// moved back 2 days to Monday, and on a Sunday it is moved back 6 days, so Sunday counts as
      /// the last day of the week.
      /// </summary>
      public DateTime DataInizioSettimana
      {
         get
         {
            var toReturn = DataCorrente;
            switch (DataCorrente.DayOfWeek)
            {
               case DayOfWeek.Monday:
                  toReturn = DataCorrente;
                  break;
               case DayOfWeek.Tuesday:
                  toReturn = DataCorrente.AddDays(-1);
                  break;
               case DayOfWeek.Wednesday:
                  toReturn = DataCorrente.AddDays(-2);
                  break;
               case DayOfWeek.Thursday:
                  toReturn = DataCorrente.AddDays(-3);
                  break;
               case DayOfWeek.Friday:
                  toReturn = DataCorrente.AddDays(-4);
                  break;
               case DayOfWeek.Saturday:
                  toReturn = DataCorrente.AddDays(-5);
                  break;
               case DayOfWeek.Sunday:
                  toReturn = DataCorrente.AddDays(-6);
                  break;
            }
            return toReturn;
         }
      }

      /// <summary>
      /// End of the same Monday-based week. A Wednesday moves forward 4 days to Sunday, a Saturday
      /// 1 day, and a Sunday stays as it is.
      /// </summary>
      public DateTime DataFineSettimana
      {
         get
         {
            var toReturn = DataCorrente;
            switch (DataCorrente.DayOfWeek)
            {
               case DayOfWeek.Monday:
                  toReturn = DataCorrente.AddDays(6);
                  break;
               case DayOfWeek.Tuesday:
                  toReturn = DataCorrente.AddDays(5);
                  break;
               case DayOfWeek.Wednesday:
                  toReturn = DataCorrente.AddDays(4);
                  break;
               case DayOfWeek.Thursday:
                  toReturn = DataCorrente.AddDays(3);
                  break;
               case DayOfWeek.Friday:
                  toReturn = DataCorrente.AddDays(2);
                  break;
               case DayOfWeek.Saturday:
                  toReturn = DataCorrente.AddDays(1);
                  break;
               case DayOfWeek.Sunday:
                  toReturn = DataCorrente;
                  break;
            }
            return toReturn;
         }
      }

      private Agenda.Model.Agenda agendaCorrente;
      public Agenda.Model.Agenda AgendaCorrente
      {
         get => agendaCorrente;
         set
         {
            agendaCorrente = value;
            OnPropertyChanged(nameof(AgendaCorrente));
         }
      }
      public ObservableCollection<Tecnico> ListaTecnici
      {
         get { return listatecnici; }
         set
         {
            listatecnici = value;
            OnPropertyChanged(nameof(ListaTecnici));
         }
      }


      public ObservableCollection<Tabelle> ListaRicorrenze
      {
         get { return listaricorrenze; }
         set
         {
            listaricorrenze = value;
            OnPropertyChanged(nameof(ListaRicorrenze));
         }
      }

      public ObservableCollection<Tabelle> ListaTipoAgenda
      {
         get { return listatipoagenda; }
         set
         {
            listatipoagenda = value;
            OnPropertyChanged(nameof(ListaTipoAgenda));
         }
      }

      /// <summary>
      /// The technician that appointments, events, notices and payroll deadlines are loaded or
      /// created for. The constructor tries the logged-in user's technician first.
      /// </summary>
      private Tecnico tecnicofiltro;
      public Tecnico TecnicoFiltro
      {
         get => tecnicofiltro;
         set
         {
            tecnicofiltro = value;
            OnPropertyChanged(nameof(TecnicoFiltro));
         }
      }

      public NotaSpese NotaSpeseCorrente
      {
         get => notaspesecorrente;
         set
         {
            notaspesecorrente = value;
            OnPropertyChanged(nameof(NotaSpeseCorrente));
         }
      }

      public ObservableCollection<Prodotti> ListaProdotti
      {
         get => listaprodotti;
         set
         {
            listaprodotti = value;
            OnPropertyChanged(nameof(ListaProdotti));
         }
      }

      private Prodotti prodottofiltro;
      public Prodotti ProdottoFiltro
      {
         get => prodottofiltro;
         set
         {
            prodottofiltro = value;
            OnPropertyChanged(nameof(ProdottoFiltro));
         }
      }

      private int mesecorrente;
      public int MeseCorrente
      {
         get => mesecorrente;
         set
         {
            mesecorrente = value;
            OnPropertyChanged(nameof(MeseCorrente));
         }
      }

      private int annocorrente;
      public int AnnoCorrente
      {
         get => annocorrente;
         set
         {
            annocorrente = value;
            OnPropertyChanged(nameof(AnnoCorrente));
         }
      }

      private bool assuntimese;
      public bool AssuntiMese
      {
         get => assuntimese;
         set
         {
            assuntimese = value;
            OnPropertyChanged(nameof(AssuntiMese));
         }
      }

      private bool licenziatimese;
      public bool LicenziatiMese
      {
         get => licenziatimese;
         set
         {
            licenziatimese = value;
            OnPropertyChanged(nameof(LicenziatiMese));
         }
      }
      private bool variantimese;
      public bool VariantiMese
      {
         get => variantimese;
         set
         {
            variantimese = value;
            OnPropertyChanged(nameof(VariantiMese));
         }
      }
      private bool apprendistimese;
      public bool ApprendistiMese
      {
         get => apprendistimese;
         set
         {
            apprendistimese = value;
            OnPropertyChanged(nameof(ApprendistiMese));
         }
      }
      private bool altrescadenze;
      public bool AltreScadenze
      {
         get => altrescadenze;
         set
         {
            altrescadenze = value;
            OnPropertyChanged(nameof(AltreScadenze));
         }
      }

      public bool EscludiExtra
      {
         get { return escludiextra; }
         set
         {
            escludiextra = value;
            OnPropertyChanged(nameof(EscludiExtra));
         }
      }

      public DelegateCommand InvioComunicazioniCommand { get; private set; }
      public DelegateCommand EsciComunicazioniCommand { get; private set; }
      public DelegateCommand SelezionaComunicazioniCommand { get; private set; }
      public DelegateCommand SelezionaDestinatariComunicazioniCommand { get; private set; }
      public DelegateCommand CaricaDestinatariComunicazioniCommand { get; private set; }

      /// <summary>
      /// Choosing a state also sets the column label: no state, "I" or "U" label the column
      /// "Destinatari", and any other state labels it "Mittente". For example, "A" gives
      /// "Mittente".
      /// </summary>
      private Tabelle statofiltro;
      public Tabelle StatoFiltro
      {
         get => statofiltro;
         set
         {
            statofiltro = value;
            IntDestinatari = "Destinatari";
            if (statofiltro != null)
               if (statofiltro.Codice != "I" && statofiltro.Codice != "U")
                  IntDestinatari = "Mittente";
            OnPropertyChanged(nameof(StatoFiltro));
         }
      }
      /// <summary>
      /// These flags choose which groups CaricaDestinatariComunicazioni loads as email recipients.
      /// They are plain auto-properties and raise no change notification.
      /// </summary>
      public bool IsDestinariAzienda { get; set; }
      public bool IsDestinariClifor { get; set; }
      public bool IsDestinariTecnici { get; set; }
      public bool IsDestinariClientiInterno { get; set; }
      public bool IsDestinariDipendenti { get; set; }
      public Visibility IsInternoVisibility { get; set; }
      public Visibility IsPagheVisibility { get; set; }
      string intdestinatari;
      public string IntDestinatari
      {
         get => intdestinatari;
         set
         {
            intdestinatari = value;
            OnPropertyChanged(nameof(IntDestinatari));
         }
      }

      private bool iscomunicazionienabled;
      public bool IsComunicazioniEnabled
      {
         get => iscomunicazionienabled;
         set
         {
            iscomunicazionienabled = value;
            OnPropertyChanged(nameof(IsComunicazioniEnabled));
         }
      }
      private Account accountfiltro;
      public Account AccountFiltro
      {
         get => accountfiltro;
         set
         {
            accountfiltro = value;
            OnPropertyChanged(nameof(AccountFiltro));
         }
      }

      public DelegateCommand EsciAccountCommand { get; private set; }
      public DelegateCommand AggiornaAccountCommand { get; private set; }
      public DelegateCommand CancellaAccountCommand { get; private set; }

      public ObservableCollection<Tabelle> LStato
      {
         get => lstato;
         set
         {
            lstato = value;
            OnPropertyChanged(nameof(LStato));
         }
      }

      private ObservableCollection<Tecnico> destinatariemail;
      public ObservableCollection<Tecnico> DestinatariEmail
      {
         get => destinatariemail;
         set
         {
            destinatariemail = value;
            OnPropertyChanged(nameof(DestinatariEmail));
         }
      }

      /// <summary>
      /// Changing this list triggers a reload only when the old list was null, so the first
      /// assignment applies the type filter. Later replacements rely on the caller to call
      /// RicaricaSelezioneTecnici once the list is filled.
      /// </summary>
      private ObservableTecnicoList ltecnicicomunicazioni;
      public ObservableTecnicoList LTecniciComunicazioni
      {
         get => ltecnicicomunicazioni;
         set
         {
            var tmpcom = ltecnicicomunicazioni;
            ltecnicicomunicazioni = value;
            if (tmpcom == null)
               RicaricaSelezioneTecnici();
            OnPropertyChanged(nameof(LTecniciComunicazioni));
         }
      }

      public ICollectionView LComunicazioniView;

      /// <summary>
      /// One menu instance is reused: CreaPopup empties and refills it on each call.
      /// </summary>
      ContextMenu popupMenuComunicazioni = new ContextMenu();

      private ObservableCollection<Comunicazioni> lcomunicazioni;
      public ObservableCollection<Comunicazioni> LComunicazioni
      {
         get => lcomunicazioni;
         set
         {
            lcomunicazioni = value;
            OnPropertyChanged(nameof(LComunicazioni));
         }
      }
      public string NomeFileAllegato { get; set; }

      private ObservableCollection<Account> listaaccount = new ObservableCollection<Account>();
      public ObservableCollection<Account> ListaAccount
      {
         get { return listaaccount; }
         set
         {
            listaaccount = value;
            OnPropertyChanged(nameof(ListaAccount));
         }
      }

      private Comunicazioni comunicazionecorrente;
      public Comunicazioni ComunicazioneCorrente
      {
         get => comunicazionecorrente;
         set
         {
            comunicazionecorrente = value;
            OnPropertyChanged(nameof(ComunicazioneCorrente));
         }
      }

      private Account accountcorrente;
      public Account AccountCorrente
      {
         get => accountcorrente;
         set
         {
            accountcorrente = value;
            OnPropertyChanged(nameof(AccountCorrente));
         }
      }
      /// <summary>
      /// Can-execute check for sending: false while no notice is being edited, and otherwise
      /// whatever the notice reports as valid.
      /// </summary>
      private bool AbilitaInvioCommand()
      {
         if (ComunicazioneCorrente == null)
            return false;
         return ComunicazioneCorrente.IsValid;
      }

      /// <summary>
      /// The menu is rebuilt on every opening. Bridator entries depend on the state: "A" can be marked
      /// read or removed, "E" can be restored, marked read or deleted for good, and "L" can be
      /// removed or marked unread again. With no current notice, the previous menu is returned
      /// unchanged.
      /// </summary>
      public ContextMenu CreaPopup()
      {
         if (ComunicazioneCorrente == null) return popupMenuComunicazioni;
         popupMenuComunicazioni.Items.Clear();
         MenuItem header = new MenuItem();
         header.Header = ComunicazioneCorrente.Destinatari + " " + ComunicazioneCorrente.Oggetto;
         popupMenuComunicazioni.Items.Add(header);
         popupMenuComunicazioni.Items.Add(new Separator());
         switch (ComunicazioneCorrente.Stato)
         {
            case "A":
               popupMenuComunicazioni.Items.Add(CreaRigoPopup("Letto"));
               popupMenuComunicazioni.Items.Add(CreaRigoPopup("Elimina"));
               break;
            case "E":
               popupMenuComunicazioni.Items.Add(CreaRigoPopup("Arrivo non letto"));
               popupMenuComunicazioni.Items.Add(CreaRigoPopup("Letto"));
               popupMenuComunicazioni.Items.Add(CreaRigoPopup("Cancella"));
               break;
            case "L":
               popupMenuComunicazioni.Items.Add(CreaRigoPopup("Elimina"));
               popupMenuComunicazioni.Items.Add(CreaRigoPopup("Arrivo non letto"));
               break;
         }
         return popupMenuComunicazioni;
      }

      /// <summary>
      /// The header text also serves as the command key, because EseguiComandoPopup switches on it.
      /// A label must match one of its cases exactly to do anything.
      /// </summary>
      private MenuItem CreaRigoPopup(string Content)
      {
         MenuItem toret = new MenuItem();
         toret.Header = Content;
         toret.Click += EseguiComandoPopup;
         return toret;
      }
      /// <summary>
      /// Maps each menu label to an action. "Letto" sets state L, "Elimina" sets E and "Arrivo non
      /// letto" sets A. "Cancella" deletes the notice only after a Yes answer, with No as the
      /// default button. The menu is closed in every case.
      /// </summary>
      private void EseguiComandoPopup(object sender, RoutedEventArgs e)
      {
         MenuItem mi = (MenuItem)sender;
         switch (mi.Header.ToString())
         {
            case "Letto":
               AggiornaStatoComunicazione("L");
               break;
            case "Elimina":
               AggiornaStatoComunicazione("E");
               break;
            case "Arrivo non letto":
               AggiornaStatoComunicazione("A");
               break;
            case "Cancella":
               if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
               {
                  CancellaComunicazioni();
                  VisualizzaComunicazioni();
               }
               break;
         }
         popupMenuComunicazioni.IsOpen = false;

      }
      /// <summary>
      /// Changes the current notice's state, saves it with the current notice type code, and
      /// reloads the list for StatoFiltro. A notice moved out of the filtered state therefore
      /// disappears from the list at once.
      /// </summary>
      private void AggiornaStatoComunicazione(string stato)
      {
         ComunicazioneCorrente.Stato = stato;
         provider.AggiornaComunicazioni(ComunicazioneCorrente, TipoComunicazione.Codice);
         VisualizzaComunicazioni();
      }


      /// <summary>
      /// The order of setup matters here. TecnicoFiltro must be set before communications are
      /// added, and TipoComunicazione is set before LTecniciComunicazioni exists, so bridator reload
      /// does nothing at that point. The menu state "A" and VisualizzazioneCorrente must both be
      /// set before ControlloVisibilita runs.
      /// </summary>
      public AgendaVVM(AgendaProvider provider)
      {
         // The provider is stored first because every later step of the constructor loads data
         // through it.
         this.provider = provider;
         TipoVisualizzazione = "G";
         ListaTecnici = provider.GetTecnici();
         ListaClienti = provider.GetClienti();
         ListaRicorrenze = provider.GetRicorrenze();
         ListaTipoAgenda = provider.GetTipoAgenda();
         // A null or zero user technician means no user-specific filter, and the first technician
         // in the list is used instead. The same fallback applies when the provider finds no
         // technician for the id.
         if (InfoGlobali.TecnicoUtente != null && InfoGlobali.TecnicoUtente != 0)
            TecnicoFiltro = provider.GetTecnico((int)InfoGlobali.TecnicoUtente);
         if (TecnicoFiltro == null) TecnicoFiltro = ListaTecnici.FirstOrDefault();
         AggiornaCommand = new DelegateCommand(o => Aggiorna(), o => HandleCanAggiornaCommand());
         DataCorrente = DateTime.Now;
         ListaStudi = provider.GetStudi();
         // The studio is matched by the id the provider returns for the current company. With no
         // current company, StudioCorrente stays null.
         if (InfoGlobali.IdAziendaCorrente != null)
            StudioCorrente = ListaStudi.FirstOrDefault(x => x.Id == provider.GetIdStudio(InfoGlobali.IdAziendaCorrente));
         // The four notice types are built here and not loaded from data: G global, C by category,
         // P personal, E email. "P" is the starting choice.
         TipiComunicazione = new List<Tabelle>();
         TipiComunicazione.Add(new Tabelle { Codice = "G", Descrizione = "GLOBALE" });
         TipiComunicazione.Add(new Tabelle { Codice = "C", Descrizione = "PER CATEGORIA" });
         TipiComunicazione.Add(new Tabelle { Codice = "P", Descrizione = "PERSONALE" });
         TipiComunicazione.Add(new Tabelle { Codice = "E", Descrizione = "EMAIL" });
         TipoComunicazione = tipicomunicazione.First(x => x.Codice == "P");
         RicaricaSelezioneTecnici();
         InvioComunicazioniCommand = new DelegateCommand(o => AggiornaComunicazioni(), o => AbilitaInvioCommand());
         EsciComunicazioniCommand = new DelegateCommand(o => EsciPageComunicazioni(), o => true);
         SelezionaComunicazioniCommand = new DelegateCommand(o => SelezionaComunicazioni(), o => true);
         SelezionaDestinatariComunicazioniCommand = new DelegateCommand(o => SelezionaDestinatariComunicazioni(), o => true);
         CaricaDestinatariComunicazioniCommand = new DelegateCommand(o => CaricaDestinatariComunicazioni(), o => true);
         LComunicazioni = provider.GetComunicazioni();
         LStato = provider.GetStato();
         // Starts by listing notices in state "A". The explicit "Mittente" assignment after it
         // gives the same label the StatoFiltro setter gives for "A".
         StatoFiltro = LStato.FirstOrDefault(z => z.Codice == "A");
         IntDestinatari = "Mittente";
         IsComunicazioniEnabled = true;
         VisualizzazioneCorrente = "A";
         ListaProdotti = provider.GetProdotti();
         ControlloVisibilita();
         EsciAccountCommand = new DelegateCommand(o => EsciPageAccount(), o => true);
         AggiornaAccountCommand = new DelegateCommand(o => AggiornaAccount(), o => true);
         CancellaAccountCommand = new DelegateCommand(o => CancellaAccount(), o => true);

      }

      bool HandleCanAggiornaCommand()
      {
         return agendaCorrente.IsValid;
      }

      public void Aggiorna()
      {
         provider.Aggiorna(AgendaCorrente);
      }

      /// <summary>
      /// An appointment with a non-zero IdModificato is saved again with that id moved into
      /// IdEliminato and IdModificato cleared, so it is recorded as a deletion instead of being
      /// removed. An appointment with no such id is deleted through the provider.
      /// </summary>
      public void Cancella()
      {
         if (AgendaCorrente.IdModificato != 0)
         {
            AgendaCorrente.IdEliminato = AgendaCorrente.IdModificato;
            agendaCorrente.IdModificato = 0;
            provider.Aggiorna(AgendaCorrente);
         }
         else
            provider.Cancella(AgendaCorrente);
      }

      /// <summary>
      /// Replaces ListaAppuntamenti with the appointments of TecnicoFiltro between the filter
      /// dates. The cache that GetAppuntamento searches is refreshed here.
      /// </summary>
      public ObservableCollection<Agenda.Model.Agenda> Appuntamenti()
      {
         ListaAppuntamenti = provider.CaricaDatiAgenda(DataInizioFiltro, DataFineFiltro, TecnicoFiltro);
         return ListaAppuntamenti;
      }

      public Agenda.Model.Agenda GetAppuntamento(int id)
      {
         return ListaAppuntamenti.FirstOrDefault(z => z.Id == id);
      }

      /// <summary>
      /// The setter adds the prefix, so the title becomes "Elenco eventi dal dd/MM/yyyy al
      /// dd/MM/yyyy". The loaded events also replace ListaAppuntamenti, which means GetAppuntamento
      /// afterwards searches events.
      /// </summary>
      public ObservableCollection<Agenda.Model.Agenda> CaricaEventi(bool letti)
      {
         TitoloEventi = DataInizioFiltro.ToString("dd/MM/yyyy") + " al " + DataFineFiltro.ToString("dd/MM/yyyy");
         ListaAppuntamenti = provider.CaricaDatiEventi(DataInizioFiltro, DataFineFiltro, letti, TecnicoFiltro);
         return ListaAppuntamenti;
      }

      /// <summary>
      /// Returns null when no agenda type has the code.
      /// </summary>
      public Tabelle GetElementoTabella(string codice)
      {
         return ListaTipoAgenda.FirstOrDefault(x => x.Codice == codice);
      }

      /// <summary>
      /// Searches only the technicians loaded at construction and returns null for an unknown id.
      /// </summary>
      public Tecnico GetTecnico(int id)
      {
         return ListaTecnici.FirstOrDefault(x => x.Id == id);
      }
      #endregion

      #region Comunicazioni e Account
      /// <summary>
      /// Prepares a new notice in state "U" and switches the list filter to "U", which labels the
      /// column "Destinatari". It then opens the notices page in compose mode.
      /// </summary>
      public void AggiungiComunicazioni()
      {
         //  Riempo informazioni di default
         NuovaVisible = Visibility.Visible;
         LeggiVisible = Visibility.Hidden;
         ComunicazioneCorrente = new Comunicazioni();
         ComunicazioneCorrente.Tecnico = TecnicoFiltro;
         ComunicazioneCorrente.DataComunicazione = DateTime.Today;
         ComunicazioneCorrente.Stato = "U";
         ComunicazioneCorrente.IsModifica = true;
         StatoFiltro = LStato.FirstOrDefault(z => z.Codice == "U");
         // The technicians are cloned, so selection and visibility flags set while composing do
         // not change ListaTecnici. The technicians from ListaAltriTecnici come first in the list.
         LTecniciComunicazioni = new ObservableTecnicoList();
         foreach (Tecnico? t in provider.ListaAltriTecnici)
         {
            LTecniciComunicazioni.Add((Tecnico)t.Clone());
         }
         foreach (Tecnico? t in ListaTecnici)
         {
            LTecniciComunicazioni.Add((Tecnico)t.Clone());
         }
         // Needed here because the setter above ran while the new list was still empty, and a
         // non-null previous list skips the reload.
         RicaricaSelezioneTecnici();
         NomeFileAllegato = string.Empty;

         // The account button is shown only when at least one sending account exists. The sender
         // is chosen in this order: the account whose address equals the technician's email, then
         // the default account, then the first account.
         ComunicazioneCorrente.IsBtnVisibility = Visibility.Hidden;
         ListaAccount = provider.CaricaAccount();
         if (ListaAccount.Count != 0)
         {
            ComunicazioneCorrente.IsBtnVisibility = Visibility.Visible;
            if (!string.IsNullOrEmpty(TecnicoFiltro.Email))
            {
               AccountFiltro = ListaAccount.FirstOrDefault(z => z.IndirizzoEmail == TecnicoFiltro.Email);
            }
            if (AccountFiltro == null)
            {
               AccountFiltro = ListaAccount.FirstOrDefault(z => z.Predefinito == true);
               if (AccountFiltro == null)
                  AccountFiltro = ListaAccount.FirstOrDefault();
            }
         }
         VediPageComunicazioni(true);
      }

      /// <summary>
      /// Validates and sends the current notice. The condition reads as "no technician selected and
      /// type is not E" or "type is E and there is no email recipient", because &amp;&amp; binds
      /// tighter than ||. If either holds, only a warning is shown.
      /// </summary>
      public void AggiornaComunicazioni()
      {
         if (LTecniciComunicazioni.Count(x => x.IsSelected) == 0 && TipoComunicazione.Codice != "E" ||
            (TipoComunicazione.Codice == "E" && (DestinatariEmail == null || DestinatariEmail.Count == 0)))
            MessageBox.Show("Attenzione bisogna selezionare almeno un destinatario", InfoGlobali.TitoloMessaggio);
         else
         {
            // For email the group labels are added to the Destinatari text. For example, companies
            // plus technicians adds "Aziende Tecnici ". The addresses are collected separately for
            // sending.
            StringBuilder emails = new StringBuilder();
            if (TipoComunicazione.Codice == "E")
            {
               if (IsDestinariAzienda) ComunicazioneCorrente.Destinatari += "Aziende ";
               if (IsDestinariClifor) ComunicazioneCorrente.Destinatari += "Clienti/Fornitori ";
               if (IsDestinariTecnici) ComunicazioneCorrente.Destinatari += "Tecnici ";
               if (IsDestinariClientiInterno) ComunicazioneCorrente.Destinatari += "Clienti Interno ";
               if (IsDestinariDipendenti) ComunicazioneCorrente.Destinatari += "Dipendenti ";
               // Addresses are joined with ";" and no separator follows the last one. For
               // recipients a, b and c the result is "a;b;c". Last() compares by reference, so the
               // same Tecnico instance listed twice would end the list early at bridator first
               // occurrence.
               foreach (Tecnico t in DestinatariEmail)
               {
                  emails.Append(t.Email);
                  if (t != DestinatariEmail.Last()) emails.Append(";");
               }
            }
            else
            {
               // For other types the selected technician ids are added with a trailing "|" each.
               // For example, ids 3 and 7 give "3|7|".
               foreach (var Tecnico in LTecniciComunicazioni.Where(x => x.IsSelected))
                  ComunicazioneCorrente.Destinatari += Tecnico.Id.ToString() + "|";
            }
            if (TipoComunicazione.Codice == "E" && emails.Length > 0)
            {

               // When the email is not sent, the method returns before anything is saved, and the
               // compose page stays open.
               if (!Email.SendEmail(emails, ComunicazioneCorrente.Oggetto, ComunicazioneCorrente.Corpo, ComunicazioneCorrente.Allegati, AccountFiltro.Id))
                  return;
            }


            // The notice is saved first in state "I". The same instance is then changed further,
            // so the order of these steps sets what ends up stored.
            ComunicazioneCorrente.Stato = "I";
            provider.AggiornaComunicazioni(ComunicazioneCorrente, TipoComunicazione.Codice);
            if (!string.IsNullOrEmpty(ComunicazioneCorrente.Allegati))
            {
               // The attachment is copied into an Allegati folder on the shared server folder,
               // which is created if missing, and any file with the same name is overwritten. The
               // notice then points to the shared copy and not to the local file.
               var cartella = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Allegati";
               if (!Directory.Exists(cartella))
               {
                  Directory.CreateDirectory(cartella);
               }
               cartella = cartella + @"\" + NomeFileAllegato;
               File.Copy(ComunicazioneCorrente.Allegati, cartella, true);
               ComunicazioneCorrente.Allegati = cartella;
            }
            // Non-email notices are saved a second time in state "A", and that save also stores
            // the shared attachment path set above. Email notices keep state "I".
            if (TipoComunicazione.Codice != "E")
            {
               ComunicazioneCorrente.Stato = "A";
               provider.AggiornaComunicazioni(ComunicazioneCorrente, TipoComunicazione.Codice);
            }
            EsciPageComunicazioni();
         }

      }

      public void CancellaComunicazioni()
      {
         provider.CancellaComunicazioni(ComunicazioneCorrente);
      }

      /// <summary>
      /// Reloads notices for TecnicoFiltro in the selected state. With no state selected, the
      /// current list is left as it is.
      /// </summary>
      public void VisualizzaComunicazioni()
      {
         if (StatoFiltro != null)
            LComunicazioni = provider.CaricaComunicazioni(TecnicoFiltro, StatoFiltro.Codice);
      }
      /// <summary>
      /// Filter predicate for the notices view. A null item is hidden, an empty search shows
      /// everything, and otherwise Destinatari must contain the search text, ignoring case.
      /// </summary>
      internal bool LComunicazioniFiltroDati(object item)
      {
         Comunicazioni? detrazione = (Comunicazioni)item;
         if (detrazione == null)
            return false;

         if (string.IsNullOrEmpty(TestoRicerca))
            return true;

         bool visualizza = true;
         if (!detrazione.Destinatari.ToLower().Contains(TestoRicerca.ToLower())) visualizza = false;


         return visualizza;
      }
      /// <summary>
      /// Lets the user pick any file as the attachment, storing the bare file name for the shared
      /// copy and the full path for sending. Cancelling keeps the previous choice.
      /// </summary>
      void SelezionaComunicazioni()
      {
         Microsoft.Win32.OpenFileDialog dlg = new Microsoft.Win32.OpenFileDialog();
         dlg.DefaultExt = "*.*";
         dlg.Filter = "All documents (.)|*.*";
         if (dlg.ShowDialog() == true)
         {
            NomeFileAllegato = dlg.SafeFileName;
            ComunicazioneCorrente.Allegati = dlg.FileName;
         }
      }

      /// <summary>
      /// The group flags raise no change notification, so they are cleared before the recipients
      /// page is shown and bound. That way every selection starts empty.
      /// </summary>
      void SelezionaDestinatariComunicazioni()
      {
         IsDestinariClifor = false;
         IsDestinariAzienda = false;
         IsDestinariClientiInterno = false;
         IsDestinariTecnici = false;
         IsDestinariDipendenti = false;
         InfoPage.VediPage<UCComunicazioniDestinatari>(ListaUC, this);
      }

      /// <summary>
      /// Replaces the email recipients with the provider's result for the chosen groups and
      /// ProdottoFiltro. Clones of all loaded technicians are added when Tecnici is chosen. The
      /// call then returns to the page underneath.
      /// </summary>
      void CaricaDestinatariComunicazioni()
      {
         DestinatariEmail = provider.CaricaDestinatari(IsDestinariAzienda, IsDestinariClifor, IsDestinariClientiInterno, ProdottoFiltro, IsDestinariDipendenti);
         if (IsDestinariTecnici)
         {
            foreach (Tecnico? t in ListaTecnici)
            {
               DestinatariEmail.Add((Tecnico)t.Clone());
            }
         }
         EsciPageComunicazioni();
      }

      /// <summary>
      /// Opening the notices page disables the notice controls underneath until
      /// EsciPageComunicazioni enables them again. With nuovo false the page opens in read mode:
      /// the read controls are shown, and the compose and email controls are hidden.
      /// </summary>
      public void VediPageComunicazioni(bool nuovo)
      {
         InfoPage.VediPage<UCComunicazioni>(ListaUC, this);
         IsComunicazioniEnabled = false;
         if (!nuovo)
         {
            UCComunicazioni? uc = ListaUC.Peek() as UCComunicazioni;
            LeggiVisible = Visibility.Visible;
            NuovaVisible = Visibility.Hidden;
            swEmailVisible = Visibility.Hidden;
         }
      }
      public void EsciPageComunicazioni()
      {
         InfoPage.EsciPage(ListaUC);
         IsComunicazioniEnabled = true;
      }

      public void VisualizzaAccount()
      {
         ListaAccount = provider.CaricaAccount();
      }

      /// <summary>
      /// A new account always starts as non-default before its page opens.
      /// </summary>
      public void AggiungiAccount()
      {
         AccountCorrente = new Account();
         AccountCorrente.Predefinito = false;
         VediPageAccount();
      }
      public void AggiornaAccount()
      {
         provider.AggiornaAccount(AccountCorrente);
      }

      public void CancellaAccount()
      {
         provider.CancellaAccount(AccountCorrente);
         EsciPageAccount();
      }
      public void VediPageAccount()
      {
         InfoPage.VediPage<UCAccount>(ListaUC, this);
      }

      public void EsciPageAccount()
      {
         InfoPage.EsciPage(ListaUC);
      }

      #endregion

      #region Note spese
      public void SalvaNotaSpese()
      {
         provider.SalvaNotaSpese(NotaSpeseCorrente);
      }
      public void RicaricaNotaSpese()
      {
         provider.GetNotaSpese(AgendaCorrente);
      }

      internal void CancellNotaSpese()
      {
         provider.CancellaNotaSpese(NotaSpeseCorrente);
      }

      internal Agenda.Model.Agenda GetAppuntamentoOriginale(int id)
      {
         return provider.GetAppuntamentoOriginale(id);
      }

      #endregion

      #region Scadenze paghe
      /// <summary>
      /// Module 10 shows the internal-recipient options and module 4 the payroll options. The
      /// button that creates deadlines also needs view "E", so it stays hidden after construction,
      /// where the view is "A".
      /// </summary>
      public void ControlloVisibilita()
      {
         IsInternoVisibility = Visibility.Hidden;
         IsPagheVisibility = Visibility.Hidden;
         VisibilitaCreaScadenze = Visibility.Hidden;
         if (InfoGlobali.ModuloUtente == 10)
            IsInternoVisibility = Visibility.Visible;
         if (InfoGlobali.ModuloUtente == 4)
            IsPagheVisibility = Visibility.Visible;
         if (InfoGlobali.ModuloUtente == 4 && VisualizzazioneCorrente == "E")
            VisibilitaCreaScadenze = Visibility.Visible;
      }

      /// <summary>
      /// Shows the wait cursor while the provider creates the deadlines for the chosen year, month
      /// and options, for TecnicoFiltro and StudioCorrente. The cursor is then set to Arrow instead
      /// of being cleared.
      /// </summary>
      internal void CreaScadenzePaghe()
      {
         Mouse.OverrideCursor = Cursors.Wait;
         provider.CreaScadenzePaghe(AnnoCorrente, MeseCorrente, AssuntiMese, LicenziatiMese, VariantiMese, ApprendistiMese, AltreScadenze, EscludiExtra, TecnicoFiltro.Id, StudioCorrente.Id);
         Mouse.OverrideCursor = Cursors.Arrow;
      }
      #endregion

      /// <summary>
      /// Loads the logged-in user's appointments into DaVisualizzare before the window is built,
      /// then shows the window as a modal dialog.
      /// </summary>
      public void MostraAppuntamenti()
      {
         DaVisualizzare = provider.MostraAppuntamenti(InfoGlobali.TecnicoUtente);
         WPFAppuntamenti frm = new WPFAppuntamenti(this);
         frm.WindowStartupLocation = WindowStartupLocation.CenterScreen;
         frm.ShowDialog();
      }

      /// <summary>
      /// Closes the notice for the given technician through the provider and reloads it from
      /// storage. It then either shows it in read mode or closes the Agenda page.
      /// </summary>
      public void ChiudiComunicazioneEsterno(int idcomunicazione, int? idtecnico, bool mostramaschera)
      {
         provider.ChiudiComunicazione(idcomunicazione, idtecnico);
         ComunicazioneCorrente = provider.GetComunicazione(idcomunicazione);
         if (mostramaschera)
            VediPageComunicazioni(false);
         else
            InfoGlobali.ChiudiPagina("Agenda");
      }
   }
}
