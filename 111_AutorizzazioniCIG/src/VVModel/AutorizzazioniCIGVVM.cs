using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using AutorizzazioniCIG.DataAccess;
using AutorizzazioniCIG.Model;
using Controlli;
using Controlli.Command;
using Libreria;
using Libreria.GestioneTabelle;
using Main;
using Main.DataAccess;

namespace AutorizzazioniCIG.VVModel
{
    /// <summary>
    /// Every property setter stores its value and then calls OnPropertyChanged with the property
    /// name, so bound controls refresh. Two setters, TipoRichiestaCorrente and AziendaCorrente,
    /// also change other state, as noted at each. ListaUC must be assigned by the caller before any
    /// navigation: Nuovo, Modifica and the page helpers pass it to InfoPage, and Impostalvw does
    /// nothing while it is null.
    /// </summary>
    public class AutorizzazioniCIGVVM : ZENRELORModel
    {
        /// <summary>
        /// Stack delle usercontrol
        /// </summary>
        public Stack<UserControl> ListaUC;
        
        #region Variabili
        /// <summary>
        /// Two month and year pairs are kept. MeseCorrente and AnnoCorrente choose the
        /// authorisation period used for loading records, seeding new records and reading the COVID
        /// company data. MeseEventiCorrente and AnnoEventiCorrente choose the period whose events
        /// are read and new events are dated, and they also name the SR41 export files. The
        /// constructor gives both pairs the same value; Visualizza and VisualizzaEventi move the
        /// event pair afterwards.
        /// </summary>
        private int mesecorrente;
        private int annocorrente;
        private int meseeventicorrente;
        private int annoeventicorrente;
        private ObservableCollection<Tabelle> listatipirichieste;
        private ObservableCollection<Tabelle> listatipieventi;
        private ObservableCollection<Tabelle> listatipicig;
        private Tabelle tiporichiestacorrente;
        private Tabelle tipoeventocorrente;
        /// <summary>
        /// Backs a Visibility bound to the view. The TipoRichiestaCorrente setter makes it Hidden
        /// for code "A" and Visible for every other code, while Conferma sets it the other way
        /// round just before the detail page opens.
        /// </summary>
        private Visibility tipoautorizzazione;
        private ObservableCollection<Dipendenti> listadipendenti;
        /// <summary>
        /// Row chosen on the SR41 page; CancellaSR41 reads its Id, so it must be set before that
        /// method runs.
        /// </summary>
        private Autorizzazionicigsr41 sr41corrente;
        private Aziende aziendacorrente;
        private Aziendeenti aziendaentecorrente;
        private ObservableCollection<Aziende> laziende;
        private ObservableCollection<Tabelle> laziendeattivita;
        private Tabelle aziendaattivitacorrente;
        private Autorizzazionicig autorizzazionecigcorrente;
        private ObservableCollection<Autorizzazionicig> lautorizzazionicig;
        private ObservableCollection<AppoggioEventi> lappoggioeventi;
        private AppoggioEventi appoggioeventicorrente;
        private ObservableCollection<Tabelle> listatipicontributo;
        private ObservableCollection<Tabelle> listatipifondo;
        private ObservableCollection<RichiestaCig> dipendenticig;
        public bool swmodificatipo;
        private AutorizzazionicigNuovoEvento autorizzazionecignuovoeventocorrente;
        /// <summary>
        /// Data access object supplied to the constructor. Every load, save, delete and lookup in
        /// this class goes through it, so it must be stored before any property setter that calls
        /// it runs, such as AziendaCorrente.
        /// </summary>
        private AutorizzazioniCIGProvider provider;
        /// <summary>
        /// Date range read by ControlloCIG and DL1042020 once their dialogs close with a true
        /// result. Both methods pass it unchanged to the provider and print it in the second report
        /// heading line.
        /// </summary>
        private DateTime datainizio;
        private DateTime datafine;
        private Tabelle tipocontrollo;
        private ObservableCollection<Tabelle> listatipicontrollo;
        private Tabelle tiposgraviocig;
        private ObservableCollection<Tabelle> listatipisgraviocig;
        private ObservableCollection<Tabelle> listaorari;
        private ObservableCollection<Tabelle> listatipicovid;
        #endregion
        #region Comandi
        /// <summary>
        /// Each command is created in the constructor. Those built with a Can method are enabled
        /// only while that method returns true; the others are always enabled.
        /// </summary>
        public DelegateCommand ChiudiCommand { get; private set; }
        public DelegateCommand EsciCommand { get; private set; }
        public DelegateCommand NuovoCommand { get; private set; }
        public DelegateCommand VisualizzaAutorizzazioniCommand { get; private set; }
        public DelegateCommand EvaseAutorizzazioniCommand { get; private set; }
        public DelegateCommand InevaseAutorizzazioniCommand { get; private set; }
        public DelegateCommand VisualizzaCommand { get; private set; }
        public DelegateCommand SelezionaCommand { get; private set; }
        public DelegateCommand DeselezionaCommand { get; private set; }
        public DelegateCommand ConfermaCommand { get; private set; }
        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }
        public DelegateCommand FileTelematicoCommand { get; private set; }
        public DelegateCommand CreaEventoCommand { get; private set; }
        public DelegateCommand AggiornaNuovoEventoCommand { get; private set; }
        #endregion

        #region Proprietà
        
        
        public int MeseCorrente
        {
            get { return mesecorrente; }
            set
            {
                mesecorrente = value;
                OnPropertyChanged("MeseCorrente");
            }
        }

        public int AnnoCorrente
        {
            get { return annocorrente; }
            set
            {
                annocorrente = value;
                OnPropertyChanged("AnnoCorrente");
            }
        }

        public int MeseEventiCorrente
        {
            get { return meseeventicorrente; }
            set
            {
                meseeventicorrente = value;
                OnPropertyChanged("MeseEventiCorrente");
            }
        }

        public int AnnoEventiCorrente
        {
            get { return annoeventicorrente; }
            set
            {
                annoeventicorrente = value;
                OnPropertyChanged("AnnoEventiCorrente");
            }
        }

        public ObservableCollection<Tabelle> ListaTipiRichieste
        {
            get { return listatipirichieste; }
            set
            {
                listatipirichieste = value;
                OnPropertyChanged("ListaTipiRichieste");
            }
        }

        public ObservableCollection<Tabelle> ListaTipiEventi
        {
            get { return listatipieventi; }
            set
            {
                listatipieventi = value;
                OnPropertyChanged("ListaTipiEventi");
            }
        }

        public ObservableCollection<Tabelle> ListaTipiCig
        {
            get { return listatipicig; }
            set
            {
                listatipicig = value; OnPropertyChanged("ListaTipiCig");
            }
        }

        public Tabelle TipoRichiestaCorrente
        {
            get { return tiporichiestacorrente; }
            set
            {
                tiporichiestacorrente = value;
                // The setter resets visibility first, so a null type leaves it Visible, and code
                // "A" hides it. When a record is being edited its Tipo follows the new selection,
                // and Impostalvw swaps the list control in the page grid. During construction
                // ListaUC is still null, so that call returns at once.
                TipoAutorizzazione = Visibility.Visible;
                if (tiporichiestacorrente != null)
                {
                    if (tiporichiestacorrente.Codice == "A")
                        TipoAutorizzazione = Visibility.Hidden;
                    if (AutorizzazioneCIGCorrente != null)
                        AutorizzazioneCIGCorrente.Tipo = tiporichiestacorrente.Codice;
                    Impostalvw();
                }
                OnPropertyChanged("TipoRichiestaCorrente");
            }
        }

        public Tabelle TipoEventoCorrente
        {
            get { return tipoeventocorrente; }
            set
            {
                tipoeventocorrente = value;
                OnPropertyChanged("TipoEventoCorrente");
            }
        }

        /// <summary>
        /// Employees offered when a new event is created; CreaEvento fills it for the company and
        /// the event period each time it runs.
        /// </summary>
        public ObservableCollection<Dipendenti> ListaDipendenti
        {
            get { return listadipendenti; }
            set
            {
                listadipendenti = value;
                OnPropertyChanged("ListaDipendenti");
            }
        }

        public Visibility TipoAutorizzazione
        {
            get { return tipoautorizzazione; }
            set
            {
                tipoautorizzazione = value;
                OnPropertyChanged("TipoAutorizzazione");
            }
        }

        public Autorizzazionicigsr41 SR41Corrente
        {
            get { return sr41corrente; }
            set
            {
                sr41corrente = value;
                OnPropertyChanged("SR41Corrente");
            }
        }

        public Aziende AziendaCorrente
        {
            get { return aziendacorrente; }
            set
            {
                aziendacorrente = value;
                OnPropertyChanged("AziendaCorrente");
                // Choosing a company also selects the first entity in its AziendeEnti, when that
                // collection exists, and reloads the activity list from the provider by company
                // Id. The activity reload runs on every assignment, including reassigning the same
                // company, and AziendaEnteCorrente keeps its previous value when the new company
                // has no entity collection.
                if (aziendacorrente != null &&
                    aziendacorrente.AziendeEnti != null)
                    AziendaEnteCorrente = aziendacorrente.AziendeEnti.FirstOrDefault();

                LAziendeAttivita = provider.GetCaricaAziendeAttivita(AziendaCorrente.Id);
            }
        }

        public Aziendeenti AziendaEnteCorrente
        {
            get { return aziendaentecorrente; }
            set
            {
                aziendaentecorrente = value;
                OnPropertyChanged("AziendaEnteCorrente");
            }
        }

        public ObservableCollection<Aziende> LAziende
        {
            get { return laziende; }
            set
            {
                laziende = value;
                OnPropertyChanged("LAziende");
            }
        }

        public ObservableCollection<Tabelle> LAziendeAttivita
        {
            get { return laziendeattivita; }
            set
            {
                laziendeattivita = value;
                OnPropertyChanged("LAziendeAttivita");
            }
        }

        public Tabelle AziendaAttivitaCorrente
        {
            get { return aziendaattivitacorrente; }
            set
            {
                aziendaattivitacorrente = value;
                OnPropertyChanged("AziendaAttivitaCorrente");
            }
        }

        /// <summary>
        /// Employee list for "R" and "E" requests, loaded by Visualizza, or rebuilt by CreaFile
        /// from the ticked events for "T". The export methods read its Selezionato flags, so only
        /// selected entries reach most files.
        /// </summary>
        public ObservableCollection<RichiestaCig> DipendentiCig
        {
            get { return dipendenticig; }
            set
            {
                dipendenticig = value;
                OnPropertyChanged("DipendentiCig");
            }
        }

        public Autorizzazionicig AutorizzazioneCIGCorrente
        {
            get { return autorizzazionecigcorrente; }
            set
            {
                autorizzazionecigcorrente = value;
                OnPropertyChanged("AutorizzazioneCIGCorrente");
            }
        }

        public ObservableCollection<Autorizzazionicig> LAutorizzazioniCIG
        {
            get { return lautorizzazionicig; }
            set
            {
                lautorizzazionicig = value;
                OnPropertyChanged("LAutorizzazioniCIG");
            }
        }

        /// <summary>
        /// Event rows shown for "A" and "T" requests. AggiornaDettaglio turns them into detail
        /// rows, and the select, deselect and confirm commands read them.
        /// </summary>
        public ObservableCollection<AppoggioEventi> LAppoggioEventi
        {
            get { return lappoggioeventi; }
            set
            {
                lappoggioeventi = value;
                OnPropertyChanged("LAppoggioEventi");
            }
        }
        public AppoggioEventi AppoggioEventiCorrente
        {
            get { return appoggioeventicorrente; }
            set
            {
                appoggioeventicorrente = value;
                OnPropertyChanged("AppoggioEventiCorrente");
            }
        }
        public bool swModificaTipo
        {
            get { return swmodificatipo; }
            set
            {
                swmodificatipo = value;
                OnPropertyChanged("swModificaTipo");
            }
        }

        /// <summary>
        /// New event being edited; CreaEvento creates and seeds it, and AggiornaNuovoEvento
        /// validates and saves it.
        /// </summary>
        public AutorizzazionicigNuovoEvento AutorizzazioneCIGNuovoEventoCorrente
        {
            get { return autorizzazionecignuovoeventocorrente; }
            set
            {
                autorizzazionecignuovoeventocorrente = value;
                OnPropertyChanged("AutorizzazioneCIGNuovoEventoCorrente");
            }
        }
        public ObservableCollection<Tabelle> ListaTipiContributo
        {
            get { return listatipicontributo; }
            set
            {
                listatipicontributo = value; OnPropertyChanged("ListaTipiContributo");
            }
        }
        public ObservableCollection<Tabelle> ListaTipiFondo
        {
            get { return listatipifondo; }
            set
            {
                listatipifondo = value; OnPropertyChanged("ListaTipiFondo");
            }
        }
        public DateTime DataInizio
        {
            get { return datainizio; }
            set { datainizio = value; OnPropertyChanged("DataInizio"); }
        }
        public DateTime DataFine
        {
            get { return datafine; }
            set { datafine = value; OnPropertyChanged("DataFine"); }
        }
        public Tabelle TipoControllo
        {
            get { return tipocontrollo; }
            set
            {
                tipocontrollo = value;
                OnPropertyChanged("TipoControllo");
            }
        }

        public ObservableCollection<Tabelle> ListaTipiControllo
        {
            get { return listatipicontrollo; }
            set
            {
                listatipicontrollo = value; OnPropertyChanged("ListaTipiControllo");
            }
        }
        public Tabelle TipoSgravioCIG
        {
            get { return tiposgraviocig; }
            set
            {
                tiposgraviocig = value;
                OnPropertyChanged("TipoSgravioCIG");
            }
        }

        public ObservableCollection<Tabelle> ListaTipiSgravioCIG
        {
            get { return listatipisgraviocig; }
            set
            {
                listatipisgraviocig = value; OnPropertyChanged("ListaTipiSgravioCIG");
            }
        }
        public ObservableCollection<Tabelle> ListaOrari
        {
            get { return listaorari; }
            set
            {
                listaorari = value; OnPropertyChanged("ListaOrari");
            }
        }

        public ObservableCollection<Tabelle> ListaTipiCovid
        {
            get { return listatipicovid; }
            set
            {
                listatipicovid = value; OnPropertyChanged("ListaTipiCovid");
            }
        }

        #endregion
        #region Costruttore
        /// <summary>
        /// Order matters here: the provider is stored before LAziende is loaded, and the lookup
        /// lists exist before TipoRichiestaCorrente and TipoEventoCorrente select their first
        /// entries. Because ListaUC and AutorizzazioneCIGCorrente are still null at this point, the
        /// TipoRichiestaCorrente setter only sets visibility and does not touch any record or page.
        /// </summary>
        public AutorizzazioniCIGVVM(AutorizzazioniCIGProvider provider)
        {

            this.provider = provider;
            LAziende = this.provider.GetAziende();


            if (ListaTipiRichieste == null)
            {
                ListaTipiRichieste = new ObservableCollection<Tabelle>();
                // Request types used across the class. "T" works on ticked events, "A" on
                // authorised and unauthorised hours per event, and "R" and "E" on an employee
                // list, with "E" also sending CreaFile straight to the COVID workbook. The Ids are
                // only shown; the code compares Codice everywhere.
                ListaTipiRichieste.Add(new Tabelle() { Id = 1, Codice = "T", Descrizione = "Ticket" });
                ListaTipiRichieste.Add(new Tabelle() { Id = 2, Codice = "A", Descrizione = "Autorizzazione" });
                ListaTipiRichieste.Add(new Tabelle() { Id = 3, Codice = "R", Descrizione = "Richiesta" });
                ListaTipiRichieste.Add(new Tabelle() { Id = 4, Codice = "E", Descrizione = "Regione" });
            }
            if (ListaTipiEventi == null)
            {
                ListaTipiEventi = new ObservableCollection<Tabelle>();
                // Event type filter passed to the provider by Visualizza. "T" is the first entry,
                // so the constructor makes it the default selection.
                ListaTipiEventi.Add(new Tabelle() { Id = 1, Codice = "T", Descrizione = "Tutti"});
                ListaTipiEventi.Add(new Tabelle() { Id = 2, Codice = "M", Descrizione = "Meteorologico" });
                ListaTipiEventi.Add(new Tabelle() { Id = 3, Codice = "O", Descrizione = "Ordinario" });
                ListaTipiEventi.Add(new Tabelle() { Id = 4, Codice = "S", Descrizione = "Straordinario" });
                ListaTipiEventi.Add(new Tabelle() { Id = 4, Codice = "C", Descrizione = "Solidarietà" });
                ListaTipiEventi.Add(new Tabelle() { Id = 5, Codice = "D", Descrizione = "Deroga" });

            }

            if (ListaTipiFondo == null)
            {
                ListaTipiFondo = new ObservableCollection<Tabelle>();
                // A blank first entry lets a combo box bound to this list show no fund. The same
                // pattern is used for ListaTipiCovid and for ListaTipiContributo, which Conferma
                // builds.
                ListaTipiFondo.Add(new Tabelle());
                ListaTipiFondo.Add(new Tabelle() { Codice = "A", Descrizione = "FSBA" });
                ListaTipiFondo.Add(new Tabelle() { Codice = "F", Descrizione = "FIS" });
                ListaTipiFondo.Add(new Tabelle() { Codice = "S", Descrizione = "F.S.BIL. " });
            }

            // Built unconditionally on every construction and only exposed for binding; no method
            // in this class reads these codes.
            ListaTipiCovid = new ObservableCollection<Tabelle>();
            ListaTipiCovid.Add(new Tabelle());
            ListaTipiCovid.Add(new Tabelle() { Codice = "A", Descrizione = "ART.19 D.L. 18/2020 (L068/L004)" });
            ListaTipiCovid.Add(new Tabelle() { Codice = "B", Descrizione = "ART.20 D.L. 18/2020 (L069)" });
            ListaTipiCovid.Add(new Tabelle() { Codice = "C", Descrizione = "ART.13 C.1 D.L. 9/2020 (L048/L003)" });
            ListaTipiCovid.Add(new Tabelle() { Codice = "D", Descrizione = "ART.13 C.4 D.L. 9/2020 (L048/L005)" });
            ListaTipiCovid.Add(new Tabelle() { Codice = "E", Descrizione = "ART.14 D.L. 9/2020 (L049)" });
            ListaTipiCovid.Add(new Tabelle() { Codice = "F", Descrizione = "L. 178/2020 (L078/L007)" });
            ListaTipiCovid.Add(new Tabelle() { Codice = "G", Descrizione = "L. 178/2020 ART.1 C.300 (L079)" });
            ListaTipiCovid.Add(new Tabelle() { Codice = "H", Descrizione = "D.L. 41/2021 CIGO (L080)" });
            ListaTipiCovid.Add(new Tabelle() { Codice = "I", Descrizione = "D.L. 41/2021 CIGS (L081)" });
            ListaTipiCovid.Add(new Tabelle() { Codice = "J", Descrizione = "D.L. 41/2021 CIGD (G812)" });
            ListaTipiCovid.Add(new Tabelle() { Codice = "K", Descrizione = "D.L. 41/2021 CIGD TR E BZ (G813)" });
            ListaTipiCovid.Add(new Tabelle() { Codice = "L", Descrizione = "ART. 11 D.L. 146/2021 (L010)" });
            ListaTipiCovid.Add(new Tabelle() { Codice = "M", Descrizione = "D.L. 146/2021 CIGD (G814)" });

            // ControlloCIG dispatches on these codes, each choosing its own provider query and
            // report. "T" is selected by default, so a control dialog opened without a change runs
            // the ticket check.
            ListaTipiControllo = new ObservableCollection<Tabelle>();
            ListaTipiControllo.Add(new Tabelle() { Codice = "T", Descrizione = "TICKET" });
            ListaTipiControllo.Add(new Tabelle() { Codice = "G", Descrizione = "GIORNI" });
            ListaTipiControllo.Add(new Tabelle() { Codice = "A", Descrizione = "TICKET(ANALITICO)" });
            ListaTipiControllo.Add(new Tabelle() { Codice = "D", Descrizione = "DIPENDENTI" });
            TipoControllo = ListaTipiControllo.FirstOrDefault();

            // DL1042020 preselects the entry with Id 4 before opening its dialog and passes the
            // chosen Id to the provider, while Codice only appears in the report heading. The
            // first-entry default set below is therefore replaced whenever that method runs.
            ListaTipiSgravioCIG = new ObservableCollection<Tabelle>();
            ListaTipiSgravioCIG.Add(new Tabelle() { Id = 1, Codice = "DL104/2020", Descrizione = "DL104/2020 - MAG-GIU 2020" });
            ListaTipiSgravioCIG.Add(new Tabelle() { Id = 2, Codice = "DL137/2020", Descrizione = "DL137/2020 - GIU 2020" });
            ListaTipiSgravioCIG.Add(new Tabelle() { Id = 3, Codice = "DL178/2020", Descrizione = "DL178/2020 - MAG-GIU 2020" });
            ListaTipiSgravioCIG.Add(new Tabelle() { Id = 4, Codice = "DL73/2021", Descrizione = "DL73/2021 - GEN-MAR 2021" });

            TipoSgravioCIG = ListaTipiSgravioCIG.FirstOrDefault();
            TipoRichiestaCorrente = ListaTipiRichieste.FirstOrDefault();
            TipoRichiestaCorrente = ListaTipiRichieste[0];
            TipoEventoCorrente = ListaTipiEventi.FirstOrDefault();
            int mese = 0;
            int anno = 0;
            // The current month and year are read once, here, so the authorisation period and the
            // event period start equal. A screen kept open across a month end keeps the old values
            // until the user changes them.
            InfoGlobali.MeseAnnoCorrente(out mese, out anno, true);
            MeseCorrente = mese;
            AnnoCorrente = anno;
            MeseEventiCorrente = mese;
            AnnoEventiCorrente = anno;
            // Commands given "o => true" are always enabled; the others use the Can methods below,
            // which read LAppoggioEventi, DipendentiCig, AutorizzazioneCIGCorrente and the current
            // request type.
            ChiudiCommand = new DelegateCommand(o => ChiudiPage(), o => true);
            EsciCommand = new DelegateCommand(o => Esci(), o => true);
            NuovoCommand = new DelegateCommand(o => Nuovo(), o => true);
            VisualizzaAutorizzazioniCommand = new DelegateCommand(o => CaricaAutorizzazioniCIG(), o => true);
            EvaseAutorizzazioniCommand = new DelegateCommand(o => CaricaEventiCIGEvasi(), o => true);
            InevaseAutorizzazioniCommand = new DelegateCommand(o => CaricaEventiCIGInevasi(), o => true);
            VisualizzaCommand = new DelegateCommand(o => Visualizza(), o => true);
            SelezionaCommand = new DelegateCommand(o => Seleziona(), o => CanSeleziona());
            DeselezionaCommand = new DelegateCommand(o => Deseleziona(), o => CanDeseleziona());
            ConfermaCommand = new DelegateCommand(o => Conferma(), o => CanConferma());
            AggiornaCommand = new DelegateCommand(o => Aggiorna(), o => CanAggiorna());
            CancellaCommand = new DelegateCommand(o => Cancella(), o => CanCancella());
            FileTelematicoCommand = new DelegateCommand(o => CreaFile(), o => CanCreaFile());
            CreaEventoCommand = new DelegateCommand(o => CreaEvento(), o => CanCreaEvento());
            AggiornaNuovoEventoCommand = new DelegateCommand(o => AggiornaNuovoEvento(), o => true);
 
            #region orari

            // List of schedule codes with their descriptions, built only here and exposed for
            // binding; nothing in this class reads it.
            ListaOrari = new ObservableCollection<Tabelle>();
            ListaOrari.Add(new Tabelle() { Codice = "4800500", Descrizione = "9,60 9,60 9,60 9,60 9,60 0,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "4800600", Descrizione = "8,00 8,00 8,00 8,00 8,00 8,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "4700500", Descrizione = "9,40 9,40 9,40 9,40 9,40 0,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "4700600", Descrizione = "7,84 7,84 7,84 7,84 7,84 7,84 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "4500500", Descrizione = "9,00 9,00 9,00 9,00 9,00 0,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "4500600", Descrizione = "7,50 7,50 7,50 7,50 7,50 7,50 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "4400500", Descrizione = "8,80 8,80 8,80 8,80 8,80 0,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "4400600", Descrizione = "7,34 7,34 7,34 7,34 7,34 7,34 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "4000500", Descrizione = "8,00 8,00 8,00 8,00 8,00 0,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "4000502", Descrizione = "0,00 8,00 8,00 8,00 8,00 8,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "4000600", Descrizione = "6,67 6,67 6,66 6,66 6,67 6,67 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "4000601", Descrizione = "5,00 6,50 6,50 6,50 6,50 9,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "4000602", Descrizione = "4,00 4,00 8,00 8,00 8,00 8,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "4000603", Descrizione = "4,00 7,00 7,00 7,00 7,00 8,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "4000604", Descrizione = "7,00 7,00 7,00 4,00 7,00 8,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "4000605", Descrizione = "7,00 7,00 7,00 7,00 7,00 5,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "4000606", Descrizione = "6,00 6,00 6,00 6,00 8,00 8,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "4000607", Descrizione = "7,00 7,00 4,00 7,00 7,00 8,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "4000608", Descrizione = "6,67 6,67 6,67 6,67 6,67 6,65 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3950600", Descrizione = "6,58 6,58 6,58 6,58 6,58 6,58 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3950601", Descrizione = "4,00 6,75 7,00 7,25 7,25 7,25 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3950602", Descrizione = "3,50 7,00 7,00 7,00 7,00 8,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3950603", Descrizione = "4,00 7,00 7,00 7,00 7,00 7,50 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3950604", Descrizione = "7,00 7,00 7,00 4,00 7,00 7,50 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3900500", Descrizione = "7,80 7,80 7,80 7,80 7,80 0,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3900501", Descrizione = "8,00 8,00 8,00 8,00 7,00 0,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3900502", Descrizione = "8,25 8,25 8,25 8,25 6,00 0,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3900503", Descrizione = "8,00 7,50 8,00 7,50 8,00 0,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3900600", Descrizione = "6,50 6,50 6,50 6,50 6,50 6,50 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3900601", Descrizione = "7,00 6,00 7,00 7,00 6,00 6,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3900602", Descrizione = "7,00 7,00 7,00 7,00 7,00 4,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3875501", Descrizione = "8,25 8,25 8,25 8,25 5,75 0,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3850500", Descrizione = "7,70 7,70 7,70 7,70 7,70 0,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3827501", Descrizione = "7,50 7,50 7,50 7,50 8,27 0,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3825500", Descrizione = "7,65 7,65 7,65 7,65 7,65 0,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3800500", Descrizione = "7,60 7,60 7,60 7,60 7,60 0,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3800501", Descrizione = "8,00 7,50 7,50 7,50 7,50 0,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3800502", Descrizione = "8,00 8,00 8,00 7,00 7,00 0,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3800505", Descrizione = "7,75 7,75 7,75 7,75 7,00 0,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3800600", Descrizione = "6,00 6,00 6,00 6,00 6,00 8,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3800601", Descrizione = "6,33 6,33 6,33 6,33 6,33 6,35 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3800602", Descrizione = "5,00 6,00 6,00 6,00 7,00 8,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3800603", Descrizione = "6,00 6,00 6,00 6,00 7,00 7,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3800604", Descrizione = "5,00 6,00 6,00 6,00 7,00 8,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3800605", Descrizione = "6,34 6,34 6,34 6,34 6,34 6,34 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3798600", Descrizione = "6,33 6,33 6,33 6,33 6,33 6,33 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3775500", Descrizione = "7,55 7,55 7,55 7,55 7,55 0,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3775501", Descrizione = "8,00 8,00 8,00 8,00 5,75 0,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3750500", Descrizione = "7,50 7,50 7,50 7,50 7,50 0,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3750600", Descrizione = "6,25 6,25 6,25 6,25 6,25 6,25 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3733500", Descrizione = "7,47 7,47 7,47 7,47 7,47 0,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3700500", Descrizione = "7,40 7,40 7,40 7,40 7,40 0,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3700600", Descrizione = "6,17 6,17 6,17 6,17 6,17 6,17 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3600500", Descrizione = "7,20 7,20 7,20 7,20 7,20 0,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3600501", Descrizione = "7,00 7,00 7,00 8,00 7,00 0,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3600600", Descrizione = "6,00 6,00 6,00 6,00 6,00 6,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3600602", Descrizione = "7,00 7,00 7,00 7,00 7,00 4,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3500500", Descrizione = "7,00 7,00 7,00 7,00 7,00 0,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3500600", Descrizione = "5,85 5,83 5,83 5,83 5,83 5,83 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3400500", Descrizione = "6,80 6,80 6,80 6,80 6,80 0,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3400600", Descrizione = "5,67 5,67 5,67 5,67 5,67 5,67 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3300500", Descrizione = "6,60 6,60 6,60 6,60 6,60 0,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3300600", Descrizione = "5,50 5,50 5,50 5,50 5,50 5,50 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3200500", Descrizione = "6,40 6,40 6,40 6,40 6,40 0,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3200600", Descrizione = "5,34 5,34 5,34 5,34 5,34 5,34 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3100500", Descrizione = "6,20 6,20 6,20 6,20 6,20 0,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3100600", Descrizione = "5,17 5,17 5,17 5,17 5,17 5,17 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3000500", Descrizione = "6,00 6,00 6,00 6,00 6,00 0,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "3000600", Descrizione = "5,00 5,00 5,00 5,00 5,00 5,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "2800500", Descrizione = "5,60 5,60 5,60 5,60 5,60 0,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "2800600", Descrizione = "4,67 4,67 4,67 4,67 4,67 4,67 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "2400500", Descrizione = "4,80 4,80 4,80 4,80 4,80 0,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "2400600", Descrizione = "4,00 4,00 4,00 4,00 4,00 4,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "2200500", Descrizione = "4,40 4,40 4,40 4,40 4,40 0,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "2200600", Descrizione = "3,67 3,67 3,67 3,67 3,67 3,67 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "1800500", Descrizione = "3,60 3,60 3,60 3,60 3,60 0,00 0,00" });
            ListaOrari.Add(new Tabelle() { Codice = "1800600", Descrizione = "3,00 3,00 3,00 3,00 3,00 3,00 0,00" });

            #endregion

        }

        #region Funzioni Generali
        /// <summary>
        /// Funzione che fa cambiare azienda
        /// </summary>
        public void RicercaAziende()
        {
            // The search dialog returns the chosen company, or null when cancelled, in which case
            // nothing changes. Otherwise the global company Id and name are replaced,
            // CambioAziendaProvider.AggiornaUtenti is called, and CaricaAzienda selects the same
            // company in LAziende, which reloads its entity and activities through the
            // AziendaCorrente setter.
            GestioneAnagrafica.WPFRicercaAzienda wfasrc = new GestioneAnagrafica.WPFRicercaAzienda();
            var ok = wfasrc.ShowDialog();
            if (ok == null)
                return;
            // The Id is narrowed to short to match InfoGlobali.IdAziendaCorrente, which
            // CaricaAzienda then reads back through Value.
            InfoGlobali.IdAziendaCorrente = (short)ok.Id;
            InfoGlobali.AziendaCorrente = ok.RagionprineVane;
            CambioAziendaProvider cambioazprovider = new CambioAziendaProvider();
            cambioazprovider.AggiornaUtenti();

            CaricaAzienda(InfoGlobali.IdAziendaCorrente.Value);
        }

        public void CaricaAzienda(short idAzienda)
        {
            // The company is looked up in the list the constructor loaded, not fetched again from
            // the provider. The setter already picks the first entity, and the next lines pick it
            // again from the same collection.
            AziendaCorrente = LAziende.FirstOrDefault(z => z.Id == idAzienda);
            if (AziendaCorrente.AziendeEnti != null)
                AziendaEnteCorrente = AziendaCorrente.AziendeEnti.FirstOrDefault();
        }


        /// <summary>
        /// Funzione che carica le autorizzazioni cig
        /// </summary>
        public void CaricaAutorizzazioniCIG()
        {
            // Authorisations are read for the selected entity and the authorisation month and
            // year, not the event period, and the result replaces LAutorizzazioniCIG as a whole.
            LAutorizzazioniCIG = provider.GetCaricaAutorizzazioniCIG(AziendaEnteCorrente.Id,AnnoCorrente,MeseCorrente);
        }

        /// <summary>
        /// Funzione che carica gli eventi CIG evasi
        /// </summary>
        public void CaricaEventiCIGEvasi()
        {
            // Completed events are read for the whole company Id, not only the selected entity,
            // and handed to the report viewer with a single "Intestazione" parameter. The method
            // returns only when that report dialog closes.
            var lista = provider.GetCaricaEventiCigEvasi(AziendaCorrente.Id);
            List<ParametriReport> lpar = new List<ParametriReport>();
            ParametriReport par = new ParametriReport();
            par.Nome = "Intestazione";
            par.Valore = "CIG evase";
            lpar.Add(par);
            ElsatixRepo wfrep = new ElsatixRepo("AutorizzazioniCIG", lista, "AutorizzazioniCIGEvase.rdlc", lpar);
            wfrep.ShowDialog();
        }

        /// <summary>
        /// Funzione che carica gli eventi CIG inevasi
        /// </summary>
        public void CaricaEventiCIGInevasi()
        {
            // Unlike the completed list, the provider call for open events takes no company or
            // period, so the report shows whatever that call returns; the header text and report
            // file are the only other differences.
            var lista = provider.GetCaricaEventiCigInevasi();
            List<ParametriReport> lpar = new List<ParametriReport>();
            ParametriReport par = new ParametriReport();
            par.Nome = "Intestazione";
            par.Valore = "CIG inevase";
            lpar.Add(par);
            ElsatixRepo wfrep = new ElsatixRepo("AutorizzazioniCIG", lista, "AutorizzazioniCIGInevase.rdlc", lpar);
            wfrep.ShowDialog();
        }
        
        public void Nuovo()
        {
            // A new record exists only in memory until Aggiorna saves it. It starts with the
            // selected entity, the authorisation period, every flag false and an empty detail
            // collection, which AggiornaDettaglio later adds to and removes from, so the
            // collection must not be left null.
            AutorizzazioneCIGCorrente = new Autorizzazionicig();
            AutorizzazioneCIGCorrente.IdAziendeEnti = AziendaEnteCorrente.Id;
            AutorizzazioneCIGCorrente.Anno = (short)AnnoCorrente;
            AutorizzazioneCIGCorrente.Mese = (byte)MeseCorrente;
            AutorizzazioneCIGCorrente.swPagamentoDiretto = false;
            AutorizzazioneCIGCorrente.swContributoAddizionale = false;
            AutorizzazioneCIGCorrente.AutorizzazioneCIGDettaglio = new ObservableCollection<Autorizzazionecigdettaglio>();
            AutorizzazioneCIGCorrente.Tipo = TipoRichiestaCorrente.Codice;
            AutorizzazioneCIGCorrente.swContributoAddizionaleDlgs1482015 = false;
            // VediPage must come before Impostalvw, because Impostalvw takes the top of ListaUC
            // and looks for its grid; called first, it would change the grid of the page below.
            // swModificaTipo true leaves the type selectable for this unsaved record.
            VediPage();
            Impostalvw();
            swModificaTipo = true;
        }
        public void Visualizza()
        {
            // For tickets the event period is forced to the authorisation period, so the events
            // shown and the record refer to the same month.
            if (TipoRichiestaCorrente.Codice == "T")
            {
                AnnoEventiCorrente = AnnoCorrente;
                MeseEventiCorrente = MeseCorrente;
            }

            // Current edits in LAppoggioEventi are copied into the detail collection before the
            // list is replaced; without this step ticks or hours entered since the last load would
            // be lost. Requests "R" and "E" then load the employee list, while the other types
            // reload events for the entity, event period, current record, activity Id (0 when none
            // is chosen) and event type.
            AggiornaDettaglio();
            if (TipoRichiestaCorrente.Codice == "R" || TipoRichiestaCorrente.Codice == "E")
                DipendentiCig = provider.GetDipendentiCig(AziendaEnteCorrente.Id,AziendaAttivitaCorrente, AnnoCorrente, MeseCorrente);
            else
                LAppoggioEventi = provider.GetCaricaEventi(AziendaEnteCorrente.Id,AnnoEventiCorrente, MeseEventiCorrente, AutorizzazioneCIGCorrente, AziendaAttivitaCorrente == null? 0:AziendaAttivitaCorrente.Id,TipoEventoCorrente);
        }

        /// <summary>
        /// Keeps AutorizzazioneCIGCorrente.AutorizzazioneCIGDettaglio in step with the event rows,
        /// matching them on IdCedoliniEventiCalcoli. For type "A" a row counts when it has
        /// authorised hours or non-zero unauthorised hours; for other types when it is ticked.
        /// Counted rows get a detail, created from the row when absent, and their hours copied;
        /// rows that no longer count lose their detail. Details matching no row are left as they
        /// are.
        /// </summary>
        private void AggiornaDettaglio()
        {
            // With no event list loaded nothing is touched, so the totals below also keep their
            // previous values.
            if (LAppoggioEventi == null)
                return;
            foreach (var record in LAppoggioEventi)
            {
                bool swaggiorno = false;
                if (TipoRichiestaCorrente.Codice == "A")
                {
                    if (record.Autorizzate != 0 || !record.NonAutorizzate.IsNullOrZero())
                        swaggiorno = true;
                }
                else
                {
                    if (record.Seleziona)
                        swaggiorno = true;
                }

                if (swaggiorno)
                {
                    Autorizzazionecigdettaglio dettcorrente =
                        AutorizzazioneCIGCorrente.AutorizzazioneCIGDettaglio.FirstOrDefault(
                            z => z.IdCedoliniEventiCalcoli == record.IdCedoliniEventiCalcoli);
                    if (dettcorrente == null)
                    {
                        // A new detail copies identity, dates and period from the event row and
                        // starts with the four yes/no flags false; swDlgs1482015 is taken from the
                        // row's swAnteDlgs1482015.
                        dettcorrente = new Autorizzazionecigdettaglio();
                        dettcorrente.Dipendente = record.Dipendente;
                        dettcorrente.CodiceFiscale = record.CodiceFiscale;
                        dettcorrente.DataInizio = record.DataInizio;
                        dettcorrente.DataFine = record.DataFine;
                        dettcorrente.IdCedoliniEventiCalcoli = record.IdCedoliniEventiCalcoli;
                        dettcorrente.swTrattenutaSindacato = false;
                        dettcorrente.swIBAN = false;
                        dettcorrente.swDetrazioneLavoroDipendente = false;
                        dettcorrente.swDetrazioneCarichiFamiliari = false;
                        dettcorrente.swDlgs1482015 = record.swAnteDlgs1482015;
                        dettcorrente.Anno = record.Anno;
                        dettcorrente.Mese = record.Mese;
                        AutorizzazioneCIGCorrente.AutorizzazioneCIGDettaglio.Add(dettcorrente);
                    }
                    // Existing details are updated too, so hours changed on a row that was already
                    // confirmed reach the record. Type "A" copies authorised and unauthorised
                    // hours, while other types take the row's indemnity hours.
                    if (TipoRichiestaCorrente.Codice == "A")
                    {
                        dettcorrente.Ore = record.Autorizzate;
                        dettcorrente.OreNonAutorizzate = record.NonAutorizzate;
                    }
                    else
                        dettcorrente.Ore = record.OreIndennita.Value;
                }
                else
                {
                    Autorizzazionecigdettaglio dettcorrente =
                        AutorizzazioneCIGCorrente.AutorizzazioneCIGDettaglio.FirstOrDefault(
                            z => z.IdCedoliniEventiCalcoli == record.IdCedoliniEventiCalcoli);
                    if (dettcorrente != null)
                        AutorizzazioneCIGCorrente.AutorizzazioneCIGDettaglio.Remove(dettcorrente);
                }
            }

            // Totals are recomputed only for type "A": employees are counted by distinct tax code
            // and hours summed, then truncated. For example, details of 8 and 4.5 hours for one
            // tax code and 6 hours for another give TotaleDipendenti 2 and TotaleOre (int)18.5,
            // which is 18.
            if (TipoRichiestaCorrente.Codice == "A")
            {
                AutorizzazioneCIGCorrente.TotaleDipendenti =
                    AutorizzazioneCIGCorrente.AutorizzazioneCIGDettaglio.GroupBy(z => z.CodiceFiscale).Count();
                AutorizzazioneCIGCorrente.TotaleOre =
                    (int)AutorizzazioneCIGCorrente.AutorizzazioneCIGDettaglio.Sum(z => z.Ore);
            }

        }

        /// <summary>
        /// Shows UCAutorizzazioniCIG through InfoPage, passing the ListaUC stack and this instance.
        /// </summary>
        public void VediPage()
        {
            InfoPage.VediPage<UCAutorizzazioniCIG>(ListaUC, this);
        }

        #endregion

        #region Comandi UCAutorizzazioniCIG
        /// <summary>
        /// Selecting and deselecting are enabled only when an event list exists and holds at least
        /// one row.
        /// </summary>
        private bool CanSeleziona()
        {
            if (LAppoggioEventi == null)
                return false;
            return LAppoggioEventi.Count != 0;
        }

        public void Seleziona()
        {
            // Selecting all ticks every row for non-"A" types. For type "A" it authorises each
            // row's full available hours instead, which makes every row count in
            // AggiornaDettaglio; unauthorised hours are left as they were.
            foreach (var item in LAppoggioEventi)
            {
                if (TipoRichiestaCorrente.Codice != "A")
                    item.Seleziona = true;
                else
                    item.Autorizzate = item.OreDisponibili;
            }
        }

        private bool CanDeseleziona()
        {
            if (LAppoggioEventi == null)
                return false;
            return LAppoggioEventi.Count != 0;
        }

        public void Deseleziona()
        {
            // Mirror of Seleziona: rows are unticked, or for type "A" their authorised hours set
            // to 0. Unauthorised hours are kept, so a row that still has them continues to count
            // in AggiornaDettaglio.
            foreach (var item in LAppoggioEventi)
            {
                if (TipoRichiestaCorrente.Codice != "A")
                    item.Seleziona = false;
                else
                    item.Autorizzate = 0;
            }
        }


        private bool CanConferma()
        {
            if (LAppoggioEventi == null)
                return false;
            // Enabled when at least one row is ticked, has authorised hours other than 0 or has
            // unauthorised hours other than 0, so one of these three is enough.
            return (LAppoggioEventi.Where(z => z.Seleziona).Count() != 0 || LAppoggioEventi.Where(z => z.Autorizzate != 0).Count() != 0 || LAppoggioEventi.Where(z => z.NonAutorizzate != 0).Count() != 0);
        }

        public void Conferma()
        {
            // Visibility becomes Visible for "A" and Hidden otherwise before the detail page
            // opens.
            TipoAutorizzazione = Visibility.Visible;
            if (tiporichiestacorrente.Codice != "A")
                TipoAutorizzazione = Visibility.Hidden;
            // For type "A" every row is checked before anything is copied, and the first failing
            // row stops the method with a message naming the employee and the event dates. For
            // example, with 10 hours available, 6 authorised and 5 unauthorised, each value alone
            // passes, but their sum of 11 triggers the third message.
            if (TipoRichiestaCorrente.Codice == "A")
            {
                foreach (var item in LAppoggioEventi)
                {
                    if (item.Autorizzate > item.OreDisponibili)
                    {
                        MessageBox.Show("Attenzione le ore autorizzate non possono essere maggiori delle ore disponibili" + Environment.NewLine + item.Dipendente + " " + item.DataInizio.ToString("dd/MM/yyyy") + "-" + item.DataFine.ToString("dd/MM/yyyy"), InfoGlobali.TitoloMessaggio);
                        return;
                    }
                    if (item.NonAutorizzate > item.OreDisponibili)
                    {
                        MessageBox.Show("Attenzione le ore non autorizzate non possono essere maggiori delle ore disponibili" + Environment.NewLine + item.Dipendente + " " + item.DataInizio.ToString("dd/MM/yyyy") + "-" + item.DataFine.ToString("dd/MM/yyyy"), InfoGlobali.TitoloMessaggio);
                        return;
                    }
                    if (item.Autorizzate + item.NonAutorizzate > item.OreDisponibili)
                    {
                        MessageBox.Show("Attenzione la somma delle ore autorizzate e non autorizzate non può essere maggiore delle ore disponibili" + Environment.NewLine + item.Dipendente + " " + item.DataInizio.ToString("dd/MM/yyyy") + "-" + item.DataFine.ToString("dd/MM/yyyy"), InfoGlobali.TitoloMessaggio);
                        return;
                    }
                }
                // Contribution percentages are built once, on the first confirm of an "A" record,
                // with a blank first entry; later confirms reuse the same list.
                if (ListaTipiContributo == null)
                {
                    ListaTipiContributo = new ObservableCollection<Tabelle>();
                    ListaTipiContributo.Add(new Tabelle());
                    ListaTipiContributo.Add(new Tabelle() { Codice = "4", Descrizione = "4%" });
                    ListaTipiContributo.Add(new Tabelle() { Codice = "9", Descrizione = "9%" });
                    ListaTipiContributo.Add(new Tabelle() { Codice = "12", Descrizione = "12%" });
                    ListaTipiContributo.Add(new Tabelle() { Codice = "15", Descrizione = "15%" });
                }
            }
            // Rows are folded into the details only after validation, so a rejected confirm leaves
            // the detail collection unchanged; the detail page is then shown on ListaUC.
            AggiornaDettaglio();
            InfoPage.VediPage<UCAutorizzazioniCIGDettaglio>(ListaUC, this);
        }

        private bool CanAggiorna()
        {
            if (AutorizzazioneCIGCorrente == null)
                return false;
            // Saving needs an authorisation number of exactly 12 characters for type "A" and
            // exactly 16 for every other type; a null or empty number keeps the command disabled.
            // The type read here is the screen selection, not the record's own Tipo.
            if (TipoRichiestaCorrente.Codice == "A")
                return (!string.IsNullOrEmpty(AutorizzazioneCIGCorrente.NumeroAutorizzazione) && AutorizzazioneCIGCorrente.NumeroAutorizzazione.Length == 12);
            return (!string.IsNullOrEmpty(AutorizzazioneCIGCorrente.NumeroAutorizzazione) && AutorizzazioneCIGCorrente.NumeroAutorizzazione.Length == 16);
        }

        public void Aggiorna()
        {
            // The uniemens flag is refused on any record whose own Tipo is not "T", a check the
            // command's enable test does not make.
            if (AutorizzazioneCIGCorrente.swUniemensCig.GetValueOrDefault() && AutorizzazioneCIGCorrente.Tipo != "T")
            {
                MessageBox.Show("Attenzione l'indicatore uniemens cig è valido solo per i ticket.", InfoGlobali.TitoloMessaggio);
                return;

            }
            // After the provider saves the record, Esci is called twice, so the page stack steps
            // back two levels.
            provider.Aggiorna(AutorizzazioneCIGCorrente);
            Esci();
            Esci();
        }

        private bool CanCancella()
        {
            // Deletion is offered only for records already stored, which have an Id other than 0;
            // a record built by Nuovo still has Id 0.
            if (AutorizzazioneCIGCorrente == null)
                return false;
            return AutorizzazioneCIGCorrente.Id != 0;
        }

        public void Cancella()
        {
            // No is the default button, so pressing Enter keeps the record; only Yes reaches the
            // provider, after which one page is left.
            if (MessageBox.Show("Confermi la cancellazione dell'autorizzazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            provider.Cancella(AutorizzazioneCIGCorrente);
            Esci();
        }

        public void CancellaSR41()
        {
            // Deletes by the Id of SR41Corrente, so the caller must have set that row first.
            provider.CancellaSR41(SR41Corrente.Id);
        }
        #endregion

        #region UcAutorizzazioni
        private void Impostalvw()
        {
            // Nothing happens while ListaUC is null, which is the case inside the constructor, or
            // when the top control has no element named "griglialvw" of type Controlli.Grid.
            if (ListaUC == null)
                return;
            UserControl uc = ListaUC.Peek();
            Controlli.Grid grid = uc.FindName("griglialvw") as Controlli.Grid;
            if (grid == null)
                return;
            // The grid is emptied and one control for the current type is added, each built with
            // this instance. Switching to "T" empties LAppoggioEventi and switching to "R" or "E"
            // empties DipendentiCig, so rows loaded for another type do not reappear; "A" keeps
            // the loaded events, and any other code leaves the grid empty.
            grid.Children.Clear();
            switch (tiporichiestacorrente.Codice)
            {
                case "A":
                    UCAutorizzazioniCIGAutorizzazioni wfa = new UCAutorizzazioniCIGAutorizzazioni(this);
                    grid.Children.Add(wfa);
                    break;
                case "T":

                    UCAutorizzazioniCIGTicket wft = new UCAutorizzazioniCIGTicket(this);
                    grid.Children.Add(wft);
                    if (LAppoggioEventi != null)
                        LAppoggioEventi.Clear();
                    break;
                case "R":
                case "E":

                    UCAutorizzazioniCIGRichiesta wfr = new UCAutorizzazioniCIGRichiesta(this);
                    grid.Children.Add(wfr);
                    if (DipendentiCig != null)
                        DipendentiCig.Clear();
                    break;
            }
        }
        #endregion
        /// <summary>
        /// Funzione che prepara al cambiamento
        /// </summary>
        public void Modifica()
        {
            // The backing field is assigned instead of the property, so the setter's side effects
            // are skipped: Tipo is not rewritten, visibility is not reset, and Impostalvw does not
            // run on the page below; it runs here after VediPage instead. First throws when the
            // record's Tipo matches no request type.
            tiporichiestacorrente = ListaTipiRichieste.First(x => x.Codice == AutorizzazioneCIGCorrente.Tipo);
            VediPage();
            Impostalvw();

            // Editing a saved record blocks changing bridator type, while Nuovo allows it.
            swModificaTipo = false;
        }


        /// <summary>
        /// Funzione che visualizza gli eventi di una richiesta
        /// </summary>
        public void VisualizzaEventi()
        {
            // Only saved "A" records are handled. The provider returns year times 100 plus month,
            // so 123405 splits into year 1234 and month 5; a result of 0 means no month was found
            // and nothing is shown.
            if (tiporichiestacorrente.Codice == "A")
            {
                if (AutorizzazioneCIGCorrente.Id != 0)
                {
                    int meseautorizzazione = provider.CercaMeseAutorizzazione(AutorizzazioneCIGCorrente.Id);
                    if (meseautorizzazione != 0)
                    {
                        AnnoEventiCorrente = meseautorizzazione / 100;
                        MeseEventiCorrente = meseautorizzazione % 100;
                        Visualizza();
                    }
                }
            }
            
        }
        
        private void ChiudiPage()
        {
            // Closes the whole page by the name "AutorizzazioniCIG", instead of stepping back one
            // level on ListaUC as Esci does.
            InfoGlobali.ChiudiPagina("AutorizzazioniCIG");
        }

        private void Esci()
        {
            InfoPage.EsciPage(ListaUC);
        }

        private void CreaFile()
        {  
            // Type "E" goes straight to the COVID workbook without asking for a file type. Every
            // other type asks, and "T" first builds DipendentiCig from the ticked events.
            if (TipoRichiestaCorrente.Codice == "E")
                FileExcelCovid();
            else
            {
                if (TipoRichiestaCorrente.Codice == "T")
                {
                    // For tickets the employee list is rebuilt from scratch with one entry per tax
                    // code among the ticked events, each already marked selected so the exports
                    // below include it. Personal data are read from the registry by tax code.
                    DipendentiCig = new ObservableCollection<RichiestaCig>();
                    foreach (var item in LAppoggioEventi.Where(x => x.Seleziona))
                    {
                        RichiestaCig appo = DipendentiCig.FirstOrDefault(x => x.DatiCIGO.CodiceFiscale == item.CodiceFiscale);
                        if (appo == null)
                        {
                            appo = new RichiestaCig() { Selezionato = true };
                            appo.DatiCIGO = new RichiestaCIGO();
                            appo.DatiCIGO.CodiceFiscale = item.CodiceFiscale;
                            int idanagrafica = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.TrovaCodiceFiscale(item.CodiceFiscale);
                            GestioneAnagrafica.Model.Anagrafica anagrafica = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(idanagrafica);
                            appo.DatiCIGO.Cognome = anagrafica.Cognome;
                            appo.DatiCIGO.Nome = anagrafica.Nome;
                            appo.DatiCIGO.Sesso = anagrafica.Sesso;
                            appo.DatiCIGO.DataNascita = anagrafica.DataNascita.Value;
                            // A birth place code starting with "Z", compared in upper case, is
                            // treated as a nation code. Any other code is taken as a municipality,
                            // whose province comes from ListaComuniNascita, and First throws when
                            // the code is not in that list.
                            if (!anagrafica.LuogoNascita.ToUpper().StartsWith("Z"))
                            {
                                appo.DatiCIGO.CodiceComuneNascita = anagrafica.LuogoNascita;
                                GestioneAnagrafica.Model.Comuni comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuniNascita.First(x => x.CodiceCatastale == anagrafica.LuogoNascita);
                                appo.DatiCIGO.CodiceProvinciaNascita = comune.CodiceAuto;
                            }
                            else
                                appo.DatiCIGO.CodiceNazioneNascita = anagrafica.LuogoNascita;
                            appo.DatiCIGO.CodiceNazioneNascita = anagrafica.ComuneLegale;

                            DipendentiCig.Add(appo);
                        }
                    }
                }
                // An empty or blank answer cancels. The letter is compared in upper case; "V",
                // which the prompt does not list, produces the 2015 workbook, and any other letter
                // does nothing.
                Controlli.InputBox wfimp = new InputBox("Tipo file C=CIGO, F=FIS, D=DEROGA, X=XML", TipoTexbox.Standard, 1);
                wfimp.ShowDialog();
                if (string.IsNullOrWhiteSpace(wfimp.ValoreStringa))
                    return;
                switch (wfimp.ValoreStringa.ToUpper())
                {
                    case "C":
                        FileBeneficiariCIGO();
                        break;
                    case "F":
                        FileExcelCIGO();
                        break;
                    case "D":
                        FileBeneficiariCIGD();
                        break;
                    case "X":
                        FileBeneficiariXML();
                        break;
                    case "V":
                        FileExcelCIGO2015();
                        break;
                }
            }
        }

        private bool CanCreaFile()
        {
            bool sw = false;
            // Type "A" never exports from here. "T" needs at least one ticked event, "R" and "E"
            // at least one selected employee, and any other code keeps the command disabled.
            switch (TipoRichiestaCorrente.Codice)
            {
                case "A":
                    sw = false;
                    break;
                case "T":
                    sw = (LAppoggioEventi != null && LAppoggioEventi.Where(x => x.Seleziona).Count() > 0);
                    break;
                case "R":
                case "E":
                    sw = (DipendentiCig != null && DipendentiCig.Where(x => x.Selezionato).Count() > 0);
                    break;
            }
            return sw;
        }

        private bool CanCreaEvento()
        {
            // New events can be created only while the request type is "A".
            if (TipoRichiestaCorrente.Codice != "A")
                return false;
            return true;
        }

        private void CreaEvento()
        {
            // Ordinary and extraordinary types are built once and reused. The employees offered
            // are those of the company in the event period, and the new event starts in that same
            // period with the first type.
            if (ListaTipiCig == null)
            {
                ListaTipiCig = new ObservableCollection<Tabelle>();
                ListaTipiCig.Add(new Tabelle() { Id = 1, Codice = "O", Descrizione = "Ordinaria" });
                ListaTipiCig.Add(new Tabelle() { Id = 2, Codice = "S", Descrizione = "Straordinaria" });
            }
            ListaDipendenti = provider.CaricaDipendenti(AziendaCorrente.Id, MeseEventiCorrente, AnnoEventiCorrente);
            AutorizzazioneCIGNuovoEventoCorrente = new AutorizzazionicigNuovoEvento();
            AutorizzazioneCIGNuovoEventoCorrente.IdAziendeEnti = AziendaEnteCorrente.Id;
            AutorizzazioneCIGNuovoEventoCorrente.Anno = (short)AnnoEventiCorrente;
            AutorizzazioneCIGNuovoEventoCorrente.Mese = (byte)MeseEventiCorrente;
            AutorizzazioneCIGNuovoEventoCorrente.Tipo = ListaTipiCig.FirstOrDefault();
            InfoPage.VediPage<UCAutorizzazioniCIGNuovoEvento>(ListaUC, this);
        }

        private void AggiornaNuovoEvento()
        {
            // Checks run in order and stop at the first failure: an employee must be chosen, both
            // dates set, the end not before the start, and both amounts non-zero; only then is the
            // month check below applied.
            if (AutorizzazioneCIGNuovoEventoCorrente.Dipendente == null)
            {
                MessageBox.Show("Attenzione bisogna selezionare un dipendente.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                return;
            }
            if (AutorizzazioneCIGNuovoEventoCorrente.DataInizio.IsNullOrZero() || AutorizzazioneCIGNuovoEventoCorrente.DataFine.IsNullOrZero())
            {
                MessageBox.Show("Attenzione bisogna inserire una data.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                return;
            }
            if (AutorizzazioneCIGNuovoEventoCorrente.DataFine < AutorizzazioneCIGNuovoEventoCorrente.DataInizio)
            {
                MessageBox.Show("Verificare le date prima di continuare.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                return;
            }

            if (AutorizzazioneCIGNuovoEventoCorrente.ImportoIndennita.IsNullOrZero())
            {
                MessageBox.Show("Attenzione bisogna inserire l'importo indennizzato.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                return;
            }
            if (AutorizzazioneCIGNuovoEventoCorrente.DifferenzeAccredito.IsNullOrZero())
            {
                MessageBox.Show("Attenzione bisogna inserire le differenze di accredito.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                return;
            }
            // The new event must fall inside the event month, from day 1 to bridator last day. For
            // example, for a 30-day month that is day 1 to day 30.
            DateTime datai = new DateTime(AnnoEventiCorrente, MeseEventiCorrente, 1);
            DateTime dataf = datai.AddMonths(1).AddDays(-1);
            if (AutorizzazioneCIGNuovoEventoCorrente.DataInizio < datai || AutorizzazioneCIGNuovoEventoCorrente.DataFine > dataf)
            {
                MessageBox.Show("Le date devono incidere nel periodo.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                return;
            }
            // The provider stores the event and one page is left; the event list is not reloaded
            // here.
            provider.AggiornaNuovoEvento(AutorizzazioneCIGNuovoEventoCorrente);
            Esci();
        }


        internal void GestioneSR41()
        {
            // The SR41 rows are prepared before the page changes, so the new page binds to a
            // filled ListaSR41.
            PreparaDatiSR41();
            InfoPage.CambiaPage<UCAutorizzazioniCIGSR41>(ListaUC, this);
        }

        internal void PreparaDatiSR41()
        {
            // a questo punto prima di fare apparire la schermata bisogna preparare se c'è bisogno una nuova autorizzazione
            // e le ore di tutti gli eventi per ogni dipendente
            if (AutorizzazioneCIGCorrente.Tipo != "A")
            {
                // A non-"A" record is copied into a new authorisation: Id 0 makes the next save
                // create a record, and the number, date and both schedules are cleared for the
                // user to fill. Assigning TipoRichiestaCorrente runs its setter, which writes Tipo
                // "A" on the copy again and swaps the grid control.
                AutorizzazioneCIGCorrente = AutorizzazioneCIGCorrente.Clone() as Autorizzazionicig;
                AutorizzazioneCIGCorrente.Id = 0;
                AutorizzazioneCIGCorrente.Tipo = "A";
                AutorizzazioneCIGCorrente.NumeroAutorizzazione = string.Empty;
                AutorizzazioneCIGCorrente.SR41DataAutorizzazione = DateTime.MinValue; 
                AutorizzazioneCIGCorrente.SR41OrarioOperai = null;
                AutorizzazioneCIGCorrente.SR41OrarioImpiegati = null;
                TipoRichiestaCorrente = ListaTipiRichieste.First(x => x.Codice == "A");
            }

            // Direct payment is forced on each time, and ListaSR41 is rebuilt, so any rows shown
            // before are replaced.
            AutorizzazioneCIGCorrente.swPagamentoDiretto = true; 
            AutorizzazioneCIGCorrente.ListaSR41 = new ObservableCollection<Autorizzazionicigsr41>();


            // Sorting by name and tax code fixes the order in which workers first appear, which in
            // turn gives their progressivo numbers below.
            var templista = new ObservableCollection<Autorizzazionecigdettaglio>(AutorizzazioneCIGCorrente.AutorizzazioneCIGDettaglio.OrderBy(o=>o.Dipendente).ThenBy(o=>o.CodiceFiscale));
            // The INPS office code joins the first two characters of the registration number to
            // bridator last two. For example, "1234567890" gives "12" + "90", which is 1290. The file
            // header and the "90" record later print this value as four digits.
            AutorizzazioneCIGCorrente.SR41SedeINPS =Convert.ToInt32( AziendaEnteCorrente.Matricola.Substring(0, 2) + AziendaEnteCorrente.Matricola.TrimEnd().Substring(AziendaEnteCorrente.Matricola.Length - 2));

            // The overall period runs from the earliest detail start to the latest detail end. Min
            // and Max throw on an empty sequence, so at least one detail is required.
            AutorizzazioneCIGCorrente.SR41DataInizio =
                templista.Select(x => x.DataInizio).Min();
            AutorizzazioneCIGCorrente.SR41DataFine =
                templista.Select(x => x.DataFine).Max();
            string orariop = "0000000";
            string orarioimp = "0000000";
            if (AutorizzazioneCIGCorrente.SR41OrarioOperai != null)
                orariop = AutorizzazioneCIGCorrente.SR41OrarioOperai;
            if (AutorizzazioneCIGCorrente.SR41OrarioImpiegati != null)
                orarioimp = AutorizzazioneCIGCorrente.SR41OrarioImpiegati;

            ObservableCollection<GestioneAnagrafica.Model.Anagrafica> lanagrafica = new ObservableCollection<GestioneAnagrafica.Model.Anagrafica>();
            int progressivo = 0;
            List<DatiSR41> ldatisr41 = new List<DatiSR41>();
            foreach (Autorizzazionecigdettaglio item in templista)
            {
                // Details created without a period take year and month from their start date, so
                // they group with the month they begin in.
                if (item.Anno == 0)
                {
                    item.Anno = item.DataInizio.Year;
                    item.Mese = item.DataInizio.Month;
                }
                // mi carico gli altri dati del dipendente
                Altridati altridati = provider.RecuperaAltriDati(item.IdCedoliniEventiCalcoli);
                // controllo che sia già in lista
                GestioneAnagrafica.Model.Anagrafica anagrafica = lanagrafica.FirstOrDefault(x => x.CodiceFiscale == item.CodiceFiscale);
                // progressivo is the 1-based position of the worker in lanagrafica. For example,
                // rows for workers A, B and A give 1, 2 and then 1 again; a new tax code is looked
                // up once and appended.
                if (anagrafica != null)
                {
                    progressivo = lanagrafica.IndexOf(anagrafica) + 1;

                }
                else
                {
                    progressivo = lanagrafica.Count() + 1;
                    // se non c'è la carico e metto a posto la lista
                    anagrafica = provider.CercaAnagrafica(item.CodiceFiscale);
                    lanagrafica.Add(anagrafica);
                }
                // Rows of the same worker and month share one DatiSR41, whose hours and credits
                // accumulate. The IdCedoliniEventiCalcoli of the first such row is kept and reused
                // in the second pass.
                DatiSR41 datisr41 = ldatisr41.FirstOrDefault(x => x.Progressivo == progressivo && x.Anno == item.Anno && x.Mese == item.Mese);
                if (datisr41 == null)
                {
                    datisr41 = new DatiSR41() { Progressivo = progressivo, IdCedoliniEventiCalcoli = item.IdCedoliniEventiCalcoli, Anno = item.Anno, Mese = item.Mese };
                    ldatisr41.Add(datisr41);
                }
                // The date range is widened to cover every merged row, with MinValue meaning not
                // set yet.
                if (datisr41.DataInizio == DateTime.MinValue || datisr41.DataInizio > item.DataInizio)
                    datisr41.DataInizio = item.DataInizio;
                if (datisr41.DataFine == DateTime.MinValue || datisr41.DataFine < item.DataFine)
                    datisr41.DataFine = item.DataFine;

                // preliminari, array delle settimane arrivo con l'evento 
                string[] Settimana = new string[6];
                // Six buckets hold the hours per week of the month for this detail only; they are
                // added to the shared DatiSR41 afterwards.
                decimal[] Ore = new decimal[6];
                decimal[] OrePartTime = new decimal[6];
                Ore[0] = 0;
                Ore[1] = 0;
                Ore[2] = 0;
                Ore[3] = 0;
                Ore[4] = 0;
                Ore[5] = 0;
                // mi preparo le date di divisione, viene così un array con le date
                // in quel array mi aspetto la data maggiore di quel giorno, per tenere conto
                // della settimana partendo dall'ultima indietro
                List<DateTime> datesettimana = new List<DateTime>();
                DateTime dataiinizio = new DateTime(item.DataInizio.Year, item.DataInizio.Month, 1);
                DateTime datafofine = dataiinizio.AddMonths(1).AddDays(-1);

                int j = 0;
                // Every Saturday of the start month closes a week, and the month's last day closes
                // the final one unless it is itself a Saturday. For example, a 31-day month
                // starting on a Wednesday gives boundaries on days 4, 11, 18, 25 and 31, so five
                // weeks.
                for (DateTime i = dataiinizio; i <= datafofine; i = i.AddDays(1))
                {
                    if (i.DayOfWeek == DayOfWeek.Saturday)
                    {
                        datesettimana.Add(i);
                        j++;
                    }
                }
                if (datesettimana.Last() != datafofine)
                    datesettimana.Add(datafofine);


                decimal oreevento = item.Ore;
                DateTime datainiziodaleggere = item.DataInizio ;

                DateTime datafinedaleggere = item.DataFine;
                // Hours past the end of the start month are not read for this detail, which also
                // keeps the day loop within the boundary list.
                if (datafinedaleggere > datafofine)
                    datafinedaleggere = datafofine;
                // Daily hours are read for the worker's employment relationship over the clamped
                // range; days with no entry add nothing.
                ObservableCollection<OreCig> lorecig = provider.LeggiOreCig(altridati.IdRapportoLavoro, datainiziodaleggere, datafinedaleggere);
                j = 0;
                // The first boundary on or after the detail start picks the starting week. With
                // the boundaries above, a start on day 12 skips days 4 and 11 and begins at index
                // 2.
                while (item.DataInizio > datesettimana[j])
                    j++;
                // ora devo scorrere tutte le date e vedere di aggiornare le ore
                for (DateTime giorno = datainiziodaleggere; giorno <= datafinedaleggere; giorno = giorno.AddDays(1))
                {
                    OreCig orecorrenti = lorecig.FirstOrDefault(x => x.Data == giorno);
                    if (orecorrenti!=null)
                        Ore[j]+=orecorrenti.Ore;
                    // A boundary day's hours are added before the index moves on, so a Saturday
                    // belongs to the week it closes.
                    if (giorno == datesettimana[j])
                    {
                        datesettimana.Add(giorno);
                        j++;
                    }
                }

                j = 0;

                // Weekly hours are stored in hundredths and truncated, so 38.505 hours adds 3850.
                // A total strictly between 4000 and 4005 is brought down to 4000.
                for (; j <= 5; j++)
                {
                    if (Ore[j] != 0)
                    {
                        datisr41.Ore[j] += (int)(Ore[j] * 100);
                        if (datisr41.Ore[j] > 4000 && datisr41.Ore[j] < 4005)
                            datisr41.Ore[j] = 4000;
                        // mi segno l'accredito della settimana
                        // se l'orario settimanale è uguale alle ore part time o se part time 40 ore lo setto corretto
                        if (Libreria.FunzioniNumeriche.ToDecimal(altridati.Rapporto.OrePartTime) != 0)
                        {
                            // For part-time staff a week is credited only when bridator hours exactly
                            // equal the part-time hours. For example, 2000 hundredths equals 20.00
                            // part-time hours.
                            if ((decimal)datisr41.Ore[j] / 100 == Libreria.FunzioniNumeriche.ToDecimal(altridati.Rapporto.OrePartTime))
                                datisr41.Accredito[j] = 1;
                        }
                        else
                        {
                            // For full-time staff a week is credited when its hours, back in
                            // units, equal the weekly hours exactly; for example, 4000 hundredths
                            // equals 40. A credit once set is never cleared by a later row of the
                            // same month.
                            if ((decimal)datisr41.Ore[j] / 100 == Libreria.FunzioniNumeriche.ToDecimal(altridati.Rapporto.OreSettimanali))
                                datisr41.Accredito[j] = 1;
                        }
                        // in caso di primo giorno di settimana il settimo non si vede il controllo delle ore ma viene cmq accreditato
                        if (j == 0)
                            datisr41.Accredito[j] = 1;
                    }
                }
            }
            // The second pass builds one SR41 row per worker and month, in worker order and then
            // in the order the months were first met. Worker data come from the registry entry,
            // job data are fetched again from the kept IdCedoliniEventiCalcoli, and hundredths are
            // turned back into hours.
            progressivo = 1;
            for (; progressivo <= lanagrafica.Count(); progressivo++)
            {
                GestioneAnagrafica.Model.Anagrafica anag = lanagrafica[progressivo - 1];
                foreach (DatiSR41 item in ldatisr41.Where(x => x.Progressivo == progressivo))
                {
                    Altridati altridati = provider.RecuperaAltriDati(item.IdCedoliniEventiCalcoli);
                    Autorizzazionicigsr41 sr41 = new Autorizzazionicigsr41();
                    sr41.CodiceFiscale = anag.CodiceFiscale;
                    sr41.Qualifica = altridati.QualificaAssicurativa;
                    sr41.Dipendente = anag.RagionprineVane;
                    sr41.DataInizio = item.DataInizio;
                    sr41.DataFine = item.DataFine;
                    // The row total is the sum of the six weekly buckets; for example, 3850 and
                    // 1200 hundredths give 50.50 hours.
                    sr41.Ore = ((decimal)item.Ore.Sum()) / 100;
                    sr41.DataAssunzione = altridati.DataAssunzione;
                    sr41.DataLicenziamento =  altridati.DataLicenziamento;
                    sr41.IBAN=altridati.ContoCorrente;
                    sr41.RetribuzioneOraria = altridati.RetribuzioneOraria;
                    sr41.RetribuzioneMensile = altridati.RetribuzioneMensile;
                    sr41.ImportoANF = altridati.ImportoAnf;
                    sr41.Anno = item.Anno;
                    sr41.Mese = item.Mese;
                    // Credit flags are only ever set to true here; a week without credit leaves
                    // its property at its default.
                    if (item.Accredito[0] == 1)
                        sr41.AccreditoSettimana1 = true;
                    if (item.Accredito[1] == 1)
                        sr41.AccreditoSettimana2 = true;
                    if (item.Accredito[2] == 1)
                        sr41.AccreditoSettimana3 = true;
                    if (item.Accredito[3] == 1)
                        sr41.AccreditoSettimana4 = true;
                    if (item.Accredito[4] == 1)
                        sr41.AccreditoSettimana5 = true;
                    if (item.Accredito[5] == 1)
                        sr41.AccreditoSettimana6 = true;
                    sr41.OreSettimana1 = ((decimal)item.Ore[0])/100;
                    sr41.OreSettimana2 = ((decimal)item.Ore[1])/100;
                    sr41.OreSettimana3 = ((decimal)item.Ore[2])/100;
                    sr41.OreSettimana4 = ((decimal)item.Ore[3])/100;
                    sr41.OreSettimana5 = ((decimal)item.Ore[4])/100;
                    sr41.OreSettimana6 = ((decimal)item.Ore[5])/100;
                    AutorizzazioneCIGCorrente.ListaSR41.Add(sr41);

                }
            }
            // nel caso di dati precedentemente creati e salvati caricare la lista dalla gestione
            if (AutorizzazioneCIGCorrente.Id != 0)
            {
                // For a stored authorisation the provider adds data to ListaSR41. Rows whose Tipo
                // is neither null nor 0 get the registry name and a period covering their whole
                // month, so a 28-day month runs from day 1 to day 28; First throws when the tax
                // code is not in lanagrafica.
                provider.CaricaDatiAnf(AutorizzazioneCIGCorrente);
                foreach (Autorizzazionicigsr41 item in AutorizzazioneCIGCorrente.ListaSR41)
                {
                    if (item.Tipo != null && item.Tipo != 0)
                    {
                        GestioneAnagrafica.Model.Anagrafica anagrafica = lanagrafica.First(x => x.CodiceFiscale == item.CodiceFiscale);
                        if (anagrafica != null)
                            item.Dipendente = anagrafica.RagionprineVane;
                        item.DataInizio = new DateTime(item.Anno.Value, item.Mese.Value, 1);
                        item.DataFine = item.DataInizio.AddMonths(1).AddDays(-1);
                    }
                }
            }
        }

        internal void VariaSR41()
        {
            // Opens the SR41 editing dialog on this instance; its result is not read.
            WPFAutorizzazioniCIGtxt wfc = new WPFAutorizzazioniCIGtxt(this);
            wfc.ShowDialog();
        }

        internal void FileExcelSR41()
        {
            // The export needs the authorisation date, and the record is saved before any file is
            // written, so edits are stored even if the export stops later.
            if (AutorizzazioneCIGCorrente.SR41DataAutorizzazione.IsNullOrZero())
            {
                MessageBox.Show("Impostare la data dell'autorizzazione!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            provider.Aggiorna(AutorizzazioneCIGCorrente);
            
            ObservableCollection<Autorizzazionecigdettaglio> templista =new ObservableCollection<Autorizzazionecigdettaglio>(AutorizzazioneCIGCorrente.AutorizzazioneCIGDettaglio.OrderBy(o=>o.Dipendente).ThenBy(o=>o.CodiceFiscale));

            ObservableCollection<GestioneAnagrafica.Model.Anagrafica> lanagrafica = new ObservableCollection<GestioneAnagrafica.Model.Anagrafica>();

            //Declaring Assembly
            System.Reflection.Assembly localAssembly = this.GetType().Assembly;

            // The template is an embedded resource; its bytes are copied into the temporary folder
            // and only that copy is filled, so the resource itself never changes.
            string ExcelName = "AutorizzazioniCIG.sm_cig.xls";

            Stream ExcelStream =
                localAssembly.GetManifestResourceStream(ExcelName);
            string NomeFile = string.Empty;

            // Both the target folder for saved SR41 files and the temporary folder sit on the
            // shared server path from InfoGlobali and are created when absent.
            NomeFile = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\Telematici\\SR41\\";
            if (!Directory.Exists(NomeFile))
                Directory.CreateDirectory(NomeFile);
            string dir = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\DNRCOPIETEMP\\";
            if (!Directory.Exists(dir))
                Directory.CreateDirectory(dir);

            // The temporary file name uses the event period and the company code, so each company
            // and month has bridator own file.
            string valorefile = "cig" + AnnoEventiCorrente.ToString("0000") + MeseEventiCorrente.ToString("00") + "_" + AziendaCorrente.Codice.ToString();
            string nomefile = dir + valorefile + ".xls";

            byte[] ba = new byte[ExcelStream.Length];
            ExcelStream.Read(ba, 0, ba.Length);
            FileStream fs = new FileStream(nomefile, FileMode.Create);
            fs.Write(ba, 0, ba.Length);
            fs.Flush();
            fs.Close();

            FunzioniExcel excel = new FunzioniExcel(nomefile);
            // Rows are ordered like the grouping in PreparaDatiSR41, so all months of a worker are
            // consecutive. A new tax code writes one worker row on sheet 1, at row 3 for
            // progressivo 1; every SR41 row then writes one month row on sheet 3, also starting at
            // row 3.
            int progressivo = 0;
            int progressiverighe = 2;
            string riga = string.Empty;
            string codicefiscale = string.Empty;
            foreach (Autorizzazionicigsr41 item in AutorizzazioneCIGCorrente.ListaSR41.OrderBy(x => x.Dipendente).ThenBy(x => x.CodiceFiscale).ThenBy(x=>x.Anno).ThenBy(x=>x.Mese))
            {
                decimal totaleore;

                if (item.CodiceFiscale != codicefiscale)
                {
                    progressivo++;


                    // devo scrivere tutte le informazioni del dipendente, che trovo nell'altro database
                    GestioneAnagrafica.Model.Anagrafica anagrafica = provider.CercaAnagrafica(item.CodiceFiscale);
                    // Sheet 1 holds worker rows and sheet 3 month rows, and the code switches
                    // between them on each pass, so writes always land on the intended sheet.
                    excel.CambiaFoglio(1);
                    riga = (progressivo + 2).ToString();
                    excel.ScriviCella("A" + riga, progressivo.ToString());
                    excel.ScriviCella("B" + riga, anagrafica.Cognome);
                    excel.ScriviCella("C" + riga, anagrafica.Nome);
                    excel.ScriviCella("D" + riga, anagrafica.DataNascita);
                    GestioneAnagrafica.Model.Comuni comune =
                        GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuniNascita.FirstOrDefault(
                            x => x.CodiceCatastale == anagrafica.LuogoNascita);
                    excel.ScriviCella("E" + riga, comune.Descrizione);
                    // A municipality without a province code writes "EE" in column F.
                    if (!string.IsNullOrEmpty(comune.CodiceAuto))
                        excel.ScriviCella("F" + riga, comune.CodiceAuto);
                    else
                        excel.ScriviCella("F" + riga, "EE");
                    excel.ScriviCella("G" + riga, anagrafica.Sesso);
                    excel.ScriviCella("H" + riga, anagrafica.IndirizzoLegaleCompleto);
                    excel.ScriviCella("I" + riga, anagrafica.CapLegale);
                    comune =
                        GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(
                            x => x.CodiceCatastale == anagrafica.ComuneLegale);
                    excel.ScriviCella("J" + riga, comune.Descrizione);
                    excel.ScriviCella("K" + riga, comune.CodiceAuto);
                    excel.ScriviCella("M" + riga, anagrafica.CodiceFiscale);
                    excel.ScriviCella("N" + riga, item.Qualifica);
                    excel.ScriviCella("Q" + riga, item.DataAssunzione);
                    excel.ScriviCella("R" + riga, item.DataLicenziamento);
                    string statocivile = string.Empty;
                    // Civil status letters map to digits: C to 2, V to 3, S to 4, D to 5, and
                    // anything else, null included, to 1. FileTxtSR41 uses the same table.
                    switch (anagrafica.StatoCivile)
                    {
                        case "C":
                            statocivile = "2";
                            break;
                        case "V":
                            statocivile = "3";
                            break;
                        case "S":
                            statocivile = "4";
                            break;
                        case "D":
                            statocivile = "5";
                            break;
                        default:
                            statocivile = "1";
                            break;
                    }
                    excel.ScriviCella("V" + riga, statocivile);
                    excel.ScriviCella("W" + riga, item.TitolarePensione.GetValueOrDefault() ? "S" : "N");
                    string titolostudio = string.Empty;



                    // Study level: null, empty or "00" give 1, "10" gives 2, "20" gives 3, "30" to
                    // "60" give 4, and any other value 5; FileTxtSR41 repeats this mapping.
                    switch (anagrafica.TitoloStudio)
                    {
                        case null:
                        case "":
                        case "00":
                            titolostudio = "1";
                            break;
                        case "10":
                            titolostudio = "2";
                            break;
                        case "20":
                            titolostudio = "3";
                            break;
                        case "30":
                        case "40":
                        case "50":
                        case "60":
                            titolostudio = "4";
                            break;
                        default:
                            titolostudio = "5";
                            break;
                    }

                    excel.ScriviCella("X" + riga, titolostudio);
                    // No IBAN writes payment mode "L". Otherwise "C" is written and the IBAN split
                    // into fixed slices: one character from index 4, five from 5, five from 10,
                    // twelve from 15, then the first two and the next two. A 27-character IBAN is
                    // fully covered; a shorter one makes Substring throw.
                    if (string.IsNullOrEmpty(item.IBAN))
                    { 
                        excel.ScriviCella("AC" + riga, "L");
                    }
                    else
                    {
                        excel.ScriviCella("AC" + riga, "C");
                        excel.ScriviCella("Y" + riga, item.IBAN.Substring(4, 1));
                        excel.ScriviCella("Z" + riga, item.IBAN.Substring(5, 5));
                        excel.ScriviCella("AA" + riga, item.IBAN.Substring(10, 5));
                        excel.ScriviCella("AB" + riga, item.IBAN.Substring(15, 12));
                        excel.ScriviCella("AE" + riga, item.IBAN.Substring(0, 2));
                        excel.ScriviCella("AF" + riga, item.IBAN.Substring(2, 2));
                    }
                    codicefiscale = item.CodiceFiscale;
                }
                excel.CambiaFoglio(3);
                progressiverighe++;
                riga = progressiverighe.ToString();
                excel.ScriviCella("A" + riga, progressivo.ToString());
                excel.ScriviCella("E" + riga, item.Anno.ToString());
                excel.ScriviCella("F" + riga, item.Mese.ToString());
                totaleore = Libreria.FunzioniNumeriche.ToDecimal(item.OreSettimana1) + Libreria.FunzioniNumeriche.ToDecimal(item.OreSettimana2) +
                                   Libreria.FunzioniNumeriche.ToDecimal(item.OreSettimana3) + Libreria.FunzioniNumeriche.ToDecimal(item.OreSettimana4) +
                                   Libreria.FunzioniNumeriche.ToDecimal(item.OreSettimana5) + Libreria.FunzioniNumeriche.ToDecimal(item.OreSettimana6);
                // Type "4" is written when there is an ANF amount but no hours in any week, "0"
                // otherwise.
                if (!item.ImportoANF.IsNullOrZero() && totaleore == 0)
                    excel.ScriviCella("G" + riga, "4");
                else
                    excel.ScriviCella("G" + riga, "0");
                // A week's credit flag and hours are written only when it has hours. Decimal
                // commas are replaced with points, so a value printed as 7,5 under a comma culture
                // becomes 7.5.
                if (!item.OreSettimana1.IsNullOrZero())
                {
                    excel.ScriviCella("H" + riga, item.AccreditoSettimana1.GetValueOrDefault() ? 1 : 0);
                    excel.ScriviCella("I" + riga, item.OreSettimana1.ToString().Replace(",", "."));
                }
                if (!item.OreSettimana2.IsNullOrZero())
                {
                    excel.ScriviCella("J" + riga, item.AccreditoSettimana2.GetValueOrDefault() ? 1 : 0);
                    excel.ScriviCella("K" + riga, item.OreSettimana2.ToString().Replace(",", "."));
                }
                if (!item.OreSettimana3.IsNullOrZero())
                {
                    excel.ScriviCella("L" + riga, item.AccreditoSettimana3.GetValueOrDefault() ? 1 : 0);
                    excel.ScriviCella("M" + riga, item.OreSettimana3.ToString().Replace(",", "."));
                }
                if (!item.OreSettimana4.IsNullOrZero())
                {
                    excel.ScriviCella("N" + riga, item.AccreditoSettimana4.GetValueOrDefault() ? 1 : 0);
                    excel.ScriviCella("O" + riga, item.OreSettimana4.ToString().Replace(",", "."));
                }
                if (!item.OreSettimana5.IsNullOrZero())
                {
                    excel.ScriviCella("P" + riga, item.AccreditoSettimana5.GetValueOrDefault() ? 1 : 0);
                    excel.ScriviCella("Q" + riga, item.OreSettimana5.ToString().Replace(",", "."));
                }
                if (!item.OreSettimana6.IsNullOrZero())
                {
                    excel.ScriviCella("R" + riga, item.AccreditoSettimana6.GetValueOrDefault() ? 1 : 0);
                    excel.ScriviCella("S" + riga, item.OreSettimana6.ToString().Replace(",", "."));
                }
                excel.ScriviCella("T" + riga, item.RetribuzioneOraria.ToString().Replace(",", "."));
                if (item.ImportoANF.HasValue)
                    excel.ScriviCella("Y" + riga, item.ImportoANF.ToString().Replace(",", "."));
                if (item.TrattenutaPensionati.HasValue)
                    excel.ScriviCella("Y" + riga, item.TrattenutaPensionati.ToString().Replace(",", "."));
                // The schedule code is split by position: the first four characters with a point
                // between the pairs, the fifth alone, and the sixth and seventh. For example
                // "1234567" gives "12.34", "5" and "67", so the code needs at least seven
                // characters.
                if (!string.IsNullOrEmpty(item.CodiceOrario))
                {
                    excel.ScriviCella("AD" + riga, item.CodiceOrario.Substring(0, 2) + "." + item.CodiceOrario.Substring(2, 2));
                    excel.ScriviCella("AE" + riga, item.CodiceOrario.Substring(4, 1));
                    excel.ScriviCella("BC" + riga, item.CodiceOrario.Substring(5, 2));
                }
                // LSU writes "S" only when set; otherwise the cell is left as the template has it.
                if (item.LSU.GetValueOrDefault())
                    excel.ScriviCella("AG" + riga, "S");
                excel.ScriviCella("AF" + riga, item.RetribuzioneMensile.ToString().Replace(",", "."));
                // Column AM receives the month row's start date, which for stored rows reloaded by
                // PreparaDatiSR41 is the first day of their month.
                excel.ScriviCella("AM" + riga, item.DataInizio);
                excel.ScriviCella("AN" + riga, item.DetrazioniFiscali.GetValueOrDefault() ? "S" : "N");
                if (item.DetrazioniFiscali.GetValueOrDefault() && item.GiorniDetrazioni.HasValue)
                    excel.ScriviCella("AJ" + riga, item.GiorniDetrazioni.ToString());
            }
            // SalvaFile yields the chosen path or null. The filled copy is saved only when a path
            // comes back, and the temporary copy is deleted in both cases.
            string nomefiledisalvataggio = Libreria.Varie.SalvaFile(NomeFile, valorefile, "xls");
            if (nomefiledisalvataggio != null)
                excel.SaveAs(nomefiledisalvataggio);
            excel.Close();
            FileInfo fileinfo = new FileInfo(nomefile);
            fileinfo.Delete();
        }

        /// <summary>
        /// Builds a fixed-width text file from the same ListaSR41 rows: a "00" record for the
        /// studio, a "10" record for the company, a "20" record per worker, a "40" record per
        /// worker and month, then an "80" totals record and a "90" trailer. zt multiplies pay
        /// amounts into hundredths.
        /// </summary>
        internal void FileTxtSR41()
        {
            int zt = 100;
            if (AutorizzazioneCIGCorrente.SR41DataAutorizzazione.IsNullOrZero())
            {
                MessageBox.Show("Impostare la data dell'autorizzazione!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // The record is saved before writing, as in FileExcelSR41. SR41SedeINPS,
            // SR41DataInizio and SR41DataFine are read through Value, so PreparaDatiSR41 must have
            // filled them.
            provider.Aggiorna(AutorizzazioneCIGCorrente);

            // Unset schedules become seven zeros, because the company record later takes
            // characters 0 to 4 and 5 to 6 of each.
            string orariop = "0000000";
            string orarioimp = "0000000";
            if (AutorizzazioneCIGCorrente.SR41OrarioOperai != null)
                orariop = AutorizzazioneCIGCorrente.SR41OrarioOperai;
            if (AutorizzazioneCIGCorrente.SR41OrarioImpiegati != null)
                orarioimp = AutorizzazioneCIGCorrente.SR41OrarioImpiegati;

            string NomeFile = string.Empty;

            NomeFile = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\Telematici\\SR41\\";
            if (!Directory.Exists(NomeFile))
                Directory.CreateDirectory(NomeFile);
            string dir = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\DNRCOPIETEMP\\";
            if (!Directory.Exists(dir))
                Directory.CreateDirectory(dir);

            string valorefile = "SR41" + AnnoEventiCorrente.ToString("0000") + MeseEventiCorrente.ToString("00") + "_" + AziendaCorrente.Codice.ToString();
            string nomefile = dir + valorefile + ".txt";

            StreamWriter sw = new StreamWriter(nomefile);

            string riga = string.Empty;
            // studio
            GestioneAnagrafica.Model.Anagrafica anagraficastudio;
            anagraficastudio = provider.GetAnagraficaStudio(AziendaCorrente.IdStudio);
            // The studio record starts with "00" and pads each field to a fixed width with the
            // FunzioniStringhe helpers, so every field keeps its position.
            riga = "00" + FunzioniStringhe.PadRight(anagraficastudio.RagionprineVane, 32);
            string indirizzo = GestioneAnagrafica.Varie.IndirizzoComuneCompleto(anagraficastudio.TipologiaIndirizzoLegale,anagraficastudio.IndirizzoLegale,string.Empty);
            
            riga += FunzioniStringhe.PadRight(indirizzo, 32);
            riga += FunzioniStringhe.PadRight(anagraficastudio.NumeroCivicoLegale, 5);
            GestioneAnagrafica.Model.Comuni comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == anagraficastudio.ComuneLegale);
            riga += FunzioniStringhe.PadRight(comune.Descrizione, 23);
            riga += FunzioniStringhe.PadRight(comune.CodiceAuto, 2);
            riga += FunzioniStringhe.PadRight(anagraficastudio.CapLegale, 5);
            riga += FunzioniStringhe.PadRight(AutorizzazioneCIGCorrente.SR41SedeINPS.Value.ToString("0000"), 4);
            riga += FunzioniStringhe.PadRight(anagraficastudio.NumeroTelefono1, 14);
            riga += FunzioniStringhe.PadRight(anagraficastudio.CodiceFiscale, 16);
            // Today's date is written into the studio record as yyyyMMdd.
            riga += FunzioniStringhe.PadRight(10, '0') + "D" + FunzioniStringhe.PadRight("SM_CIG", 12) + DateTime.Today.ToString("yyyyMMdd") + FunzioniStringhe.PadRight(21, '0') + "E";
            riga += FunzioniStringhe.PadRight(anagraficastudio.IndirizzoEmail, 50) + "00";
            sw.WriteLine(riga);

            // azienda
            GestioneAnagrafica.Model.Anagrafica anagraficaazienda;
            
            anagraficaazienda = provider.GetAnagraficaAzienda(AziendaCorrente.Id);
            riga = "10" + FunzioniStringhe.PadRight(AziendaEnteCorrente.Matricola, 10) + FunzioniStringhe.PadRight(anagraficaazienda.RagionprineVane, 32);
            indirizzo = GestioneAnagrafica.Varie.IndirizzoComuneCompleto(anagraficaazienda.TipologiaIndirizzoLegale, anagraficaazienda.IndirizzoLegale,string.Empty);
            riga += FunzioniStringhe.PadRight(indirizzo, 32);
            riga += FunzioniStringhe.PadRight(anagraficaazienda.NumeroCivicoLegale, 5);
            comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == anagraficaazienda.ComuneLegale);
            riga += FunzioniStringhe.PadRight(comune.Descrizione, 23);
            riga += FunzioniStringhe.PadRight(comune.CodiceAuto, 2);
            riga += FunzioniStringhe.PadRight(anagraficaazienda.CapLegale, 5);
            riga += FunzioniStringhe.PadRight(anagraficaazienda.CodiceFiscale, 16);
            riga += AutorizzazioneCIGCorrente.SR41DataInizio.Value.ToString("yyyyMMdd")
                    + AutorizzazioneCIGCorrente.SR41DataFine.Value.ToString("yyyyMMdd")
                    + FunzioniStringhe.PadRight(14, '0');
            // The authorisation number is left-padded with zeros to 12 characters; for example
            // "12345" becomes "000000012345".
            riga += FunzioniStringhe.PadLeft(AutorizzazioneCIGCorrente.NumeroAutorizzazione, 12, '0')
                    + AutorizzazioneCIGCorrente.SR41DataAutorizzazione.Value.ToString("yyyyMMdd")
                    + FunzioniStringhe.PadRight(6, '0');
            // The company record ends with the first five characters of each schedule, a fixed
            // block, and then characters 5 and 6 of each schedule.
            riga += orariop.Substring(0,5)+orarioimp.Substring(0,5)+"000000001"+FunzioniStringhe.PadRight(9,'0')+
                    "E00" + orariop.Substring(5,2) +orarioimp.Substring(5,2) + FunzioniStringhe.PadRight(22, '0') ;
            sw.WriteLine(riga);
            // progressivoditta and progressivolavoratore both grow by one per worker, so they stay
            // equal. progressiverighe counts only "40" records, and totaleore is kept in
            // hundredths.
            int progressivoditta = 0;
            int progressivolavoratore = 0;
            decimal totaletrattenuta = 0;
            decimal totaleimportoANF = 0;
            int totaleore = 0;
            int progressiverighe = 0;
            string codicefiscale = string.Empty;
            int progressivoaccreditosettimana = 0;
            foreach (Autorizzazionicigsr41 item in AutorizzazioneCIGCorrente.ListaSR41.OrderBy(x => x.Dipendente).ThenBy(x => x.CodiceFiscale).ThenBy(x => x.Anno).ThenBy(x => x.Mese))
            {
                // A new tax code writes the worker's "20" record and restarts the per-worker month
                // counter, so each worker's "40" records are numbered 01, 02 and so on.
                if (item.CodiceFiscale != codicefiscale)
                {
                    progressivoaccreditosettimana = 0;
                    progressivolavoratore++;
                    progressivoditta++;

                    // devo scrivere tutte le informazioni del dipendente, che trovo nell'altro database
                    GestioneAnagrafica.Model.Anagrafica anagrafica = provider.CercaAnagrafica(item.CodiceFiscale);
                    // The six-digit worker number follows "20", so worker 3 gives "20000003"; the
                    // name follows as surname, "/" and first name, padded to 32 characters.
                    riga = "20" + progressivolavoratore.ToString("000000") + FunzioniStringhe.PadRight(anagrafica.Cognome.Trim() + "/" + anagrafica.Nome, 32);
                    riga += anagrafica.DataNascita.Value.ToString("yyyyMMdd");
                    comune =
                        GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuniNascita.FirstOrDefault(
                            x => x.CodiceCatastale == anagrafica.LuogoNascita);
                    // A birth place or residence code absent from the municipality lists stops the
                    // export with a message naming the tax code.
                    if (comune == null)
                    {
                        MessageBox.Show("Controllare il comune di nascita di "+anagrafica.CodiceFiscale);
                        return;
                    }
                    riga += FunzioniStringhe.PadRight(comune.Descrizione, 23);
                    if (!string.IsNullOrEmpty(comune.CodiceAuto))
                        riga += FunzioniStringhe.PadRight(comune.CodiceAuto, 2);
                    else
                        riga += "EE";
                    riga += FunzioniStringhe.PadRight(anagrafica.Sesso, 1);
                    riga += FunzioniStringhe.PadRight(anagrafica.IndirizzoLegaleCompleto, 32);
                    riga += FunzioniStringhe.PadRight(anagrafica.CapLegale, 5);
                    comune =
                        GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(
                            x => x.CodiceCatastale == anagrafica.ComuneLegale);
                    if (comune == null)
                    {
                        MessageBox.Show("Controllare il comune di residenza di " + anagrafica.CodiceFiscale);
                        return;
                    }
                    riga += FunzioniStringhe.PadRight(comune.Descrizione, 23);
                    riga += FunzioniStringhe.PadRight(comune.CodiceAuto, 3);
                    riga += FunzioniStringhe.PadRight(9);
                    riga += FunzioniStringhe.PadRight(anagrafica.CodiceFiscale, 16);
                    riga += FunzioniStringhe.PadRight(item.Qualifica, 4);
                    riga += item.DataAssunzione.Value.ToString("yyyyMMdd");
                    // The dismissal date is printed only when it falls on or before the SR41 end;
                    // an absent or later date prints eight zeros.
                    if (item.DataLicenziamento==null || item.DataLicenziamento > AutorizzazioneCIGCorrente.SR41DataFine )
                        riga += "00000000";
                    else
                        riga += item.DataLicenziamento.Value.ToString("yyyyMMdd");
                    riga += FunzioniStringhe.PadRight(18, '0');
                    string statocivile = string.Empty;
                    switch (anagrafica.StatoCivile)
                    {
                        case "C": statocivile = "2";break;
                        case "V":statocivile="3"; break;
                        case "S":statocivile="4"; break;
                        case "D":statocivile="5"; break;
                        default: statocivile = "1";break;
                    }
                    // Civil status digit, then the pension flag as "S" or "N".
                    riga += FunzioniStringhe.PadRight(statocivile, 1)+(item.TitolarePensione.GetValueOrDefault()?"S" : "N");
                    string titolostudio = string.Empty;



                    switch (anagrafica.TitoloStudio)
                    {
                        case null:
                        case "":
                        case "00":titolostudio="1";break;
                        case "10": titolostudio="2";break;
                        case "20":titolostudio="3";break;
                        case "30":
                        case "40":
                        case "50":
                        case "60": titolostudio="4";break;
                        default: titolostudio="5"; break;
                    }
                    riga += FunzioniStringhe.PadRight(titolostudio, 1);
                    // Without an IBAN the field holds "L" padded to 24 by
                    // FunzioniStringhe.PadLeft, then a fixed suffix. An IBAN must be exactly 27
                    // characters, otherwise the export stops; it is written from index 4 padded to
                    // 23, then "C" and its first four characters.
                    if (string.IsNullOrEmpty(item.IBAN))
                        riga += FunzioniStringhe.PadLeft("L", 24)+"   IT  ";
                    else
                    {
                        if (item.IBAN.Length != 27)
                        {
                            MessageBox.Show("Controllare il conto corrente di " + anagrafica.CodiceFiscale);
                            return;
                        }
                        riga += FunzioniStringhe.PadRight(item.IBAN.Substring(4), 23) + "C   " + FunzioniStringhe.PadRight(item.IBAN.Substring(0, 4), 4);
                    }
                    riga += FunzioniStringhe.PadRight(6);
                    sw.WriteLine(riga);
                    codicefiscale = item.CodiceFiscale;
                }
                // Each "40" record carries the worker number, the month counter, year and month,
                // Tipo as one digit, then for each of six weeks a credit digit and the hours in
                // hundredths on four digits, for example 7.5 hours as "0750". The same hundredths
                // are added to totaleore.
                progressivoaccreditosettimana++;
                progressiverighe++;
                riga = "40" + progressivolavoratore.ToString("000000");
                riga += progressivoaccreditosettimana.ToString("00");
                riga += item.Anno.Value.ToString("0000") +
                        item.Mese.Value.ToString("00");
                riga += Libreria.FunzioniNumeriche.ToInt(item.Tipo).ToString("0");
                riga += (item.AccreditoSettimana1.GetValueOrDefault()) ? "1" : "0";
                riga += ((Libreria.FunzioniNumeriche.ToDecimal(item.OreSettimana1)) * 100).ToString("0000");
                totaleore += (int)(Libreria.FunzioniNumeriche.ToDecimal(item.OreSettimana1) * 100);
                riga += (item.AccreditoSettimana2.GetValueOrDefault()) ? "1" : "0";
                riga += ((Libreria.FunzioniNumeriche.ToDecimal(item.OreSettimana2)) * 100).ToString("0000");
                totaleore += (int)(Libreria.FunzioniNumeriche.ToDecimal(item.OreSettimana2) * 100);
                riga += (item.AccreditoSettimana3.GetValueOrDefault()) ? "1" : "0";
                riga += ((Libreria.FunzioniNumeriche.ToDecimal(item.OreSettimana3)) * 100).ToString("0000");
                totaleore += (int)(Libreria.FunzioniNumeriche.ToDecimal(item.OreSettimana3) * 100);
                riga += (item.AccreditoSettimana4.GetValueOrDefault()) ? "1" : "0";
                riga += ((Libreria.FunzioniNumeriche.ToDecimal(item.OreSettimana4)) * 100).ToString("0000");
                totaleore += (int)(Libreria.FunzioniNumeriche.ToDecimal(item.OreSettimana4) * 100);
                riga += (item.AccreditoSettimana5.GetValueOrDefault()) ? "1" : "0";
                riga += ((Libreria.FunzioniNumeriche.ToDecimal(item.OreSettimana5)) * 100).ToString("0000");
                totaleore += (int)(Libreria.FunzioniNumeriche.ToDecimal(item.OreSettimana5) * 100);
                riga += (item.AccreditoSettimana6.GetValueOrDefault()) ? "1" : "0";
                riga += ((Libreria.FunzioniNumeriche.ToDecimal(item.OreSettimana6)) * 100).ToString("0000");
                totaleore += (int)(Libreria.FunzioniNumeriche.ToDecimal(item.OreSettimana6) * 100);
                string[] appo = new string[5];
                appo[0] = riga;
                // Hourly pay is truncated to hundredths on five digits, so 8.456 becomes 845 and
                // "00845"; ANF is written in hundredths on seven digits.
                appo[1] = ((int)(item.RetribuzioneOraria * zt)).ToString("00000");
                appo[2] = "00000000";
                appo[3] = ((int)(Libreria.FunzioniNumeriche.ToDecimal(item.ImportoANF) * 100)).ToString("0000000");
                appo[4] = "0000000000000000";
                riga = string.Concat(appo);
                // The pensioner deduction is written in hundredths and added to the running total
                // printed in the "80" record.
                riga += (Libreria.FunzioniNumeriche.ToDecimal(item.TrattenutaPensionati) * 100).ToString("0000000") + "000000";
                totaletrattenuta += Libreria.FunzioniNumeriche.ToDecimal(item.TrattenutaPensionati) * 100;
                // The schedule code contributes its first five characters here and its last two
                // near the end of the record; an empty code gives zeros in both places.
                if (!string.IsNullOrEmpty(item.CodiceOrario))
                    riga += item.CodiceOrario.Substring(0, 5);
                else
                    riga += "00000";
                if (!item.ImportoANF.IsNullOrZero())
                    totaleimportoANF += item.ImportoANF.Value * 100;
                // Monthly pay in hundredths on eight digits, then the LSU flag and, when tax
                // deductions apply and a day count exists, that count on two digits.
                riga += ((int)(item.RetribuzioneMensile * zt)).ToString("00000000");
                riga += ((item.LSU.GetValueOrDefault()) ? "S" : "N") + "00000";
                if (item.DetrazioniFiscali.GetValueOrDefault() && item.GiorniDetrazioni.HasValue)
                    riga += item.GiorniDetrazioni.Value.ToString("00");
                else
                    riga += "00";
                riga += "0000000000000000";
                // The printed start date moves to 1 January of the next year when the SR41 start
                // year is at least 2020 and today falls in the year after it; otherwise the SR41
                // start is printed unchanged.
                DateTime datainizio = AutorizzazioneCIGCorrente.SR41DataInizio.Value;
                if (datainizio.Year >= 2020 && DateTime.Today.Year == (datainizio.Year + 1))
                        datainizio = new DateTime(datainizio.Year + 1, 1, 1);
                riga += (datainizio).ToString("yyyyMMdd") +
                        ((item.DetrazioniFiscali.GetValueOrDefault()) ? "S" : "N") + "NN000000000000000000000000";
                if (!string.IsNullOrEmpty(item.CodiceOrario))
                    riga += item.CodiceOrario.Substring(5, 2);
                else
                    riga += "00";
                riga += FunzioniStringhe.PadRight(70);
                sw.WriteLine(riga);
            }

            // The "80" record carries the worker count, the hour total and the ANF and deduction
            // totals, all in hundredths and zero-padded.
            riga = "80";
            riga += progressivoditta.ToString("000000");
            riga += totaleore.ToString("00000000");
            riga += totaleimportoANF.ToString("0000000000");
            riga += FunzioniStringhe.PadRight(30, '0');
            riga += totaletrattenuta.ToString("0000000000");
            riga += FunzioniStringhe.PadRight(58, '0');
            riga += FunzioniStringhe.PadRight(116);
            sw.WriteLine(riga);
            // The "90" trailer repeats the office code on four digits, the worker count and the
            // number of "40" records.
            riga = "90";
            riga += AutorizzazioneCIGCorrente.SR41SedeINPS.Value.ToString("0000");
            riga += "0000001";
            riga += progressivoditta.ToString("0000000");
            riga += "0000000";
            riga += progressiverighe.ToString("0000000");
            riga += "0000000000000000000000000001";
            riga += FunzioniStringhe.PadRight(178);
            sw.WriteLine(riga);
            sw.Flush(); 
            sw.Close();
            // With no chosen path the temporary file is deleted; with a different path any file
            // there is replaced by moving the temporary file; the same path leaves the file where
            // it is.
            string nomefiledisalvataggio = Libreria.Varie.SalvaFile(NomeFile, valorefile, "txt");
            FileInfo fileinfo = new FileInfo(nomefile);

            if (nomefiledisalvataggio == null)
            {
                fileinfo.Delete();
            }
            else
            {
                if (nomefiledisalvataggio.ToLower() != nomefile.ToLower())
                {
                    if (File.Exists(nomefiledisalvataggio))
                        File.Delete(nomefiledisalvataggio);
                    File.Move(nomefile, nomefiledisalvataggio);
                }
            }
        }

        internal void FileExcelCIGO()
        {
            // The CSV lists the semester's employees from the provider plus any selected employee
            // not already among them by Id, so it covers more than the selection alone.
            ObservableCollection<RichiestaCig> ldipendenticig = provider.GetDipendentiCigSemestre(AziendaEnteCorrente.Id, AziendaAttivitaCorrente, AnnoEventiCorrente, MeseEventiCorrente);
            foreach (RichiestaCig item in DipendentiCig.Where(z => z.Selezionato))
            {
                if (ldipendenticig.FirstOrDefault(x => x.Id == item.Id)==null)
                    ldipendenticig.Add(item);

            }
            string NomeFile = string.Empty;

            // Unlike the SR41 exports, this file is written straight into the target folder, named
            // with the company code and today's short date, with "/" replaced by "-" so the name
            // stays a valid file name.
            NomeFile = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\Telematici\\CIGO\\";
            if (!Directory.Exists(NomeFile))
                Directory.CreateDirectory(NomeFile);

            string riga = "Codice Fiscale Addetto  (*);Codice Catastale Comune Domicilio (**);CAP Domicilio (**);Indirizzo Domicilio  (**);Email (**);Telefono (**);Mansione / Reparto;Qualifica (I/O/A/X) (*);Interessato CIG (*);Giorni di ferie da fruire dell?anno precedente (*);E' stata programmata riduzione di orario superiore a 50%  nei 12 mesi precedenti. (Art. 8, c. 1)  (*);Orario medio contrattuale effettuato sulla UP riferito al semestre precedente.(1) (*) ;Percentuale media part-time (2) (*) ;Mesi di presenza sulla UP nel semestre precedente (3) (*)";

            string valorefile = "CIGO_" + AziendaCorrente.Codice.ToString() + "_" + DateTime.Now.ToShortDateString().Replace("/", "-");
            string nomefile = NomeFile + valorefile + ".csv";

            StreamWriter sw = new StreamWriter(nomefile);
            sw.WriteLine(riga);
            foreach (RichiestaCig item in ldipendenticig)
            {
                string appo = string.Empty;
                appo += ScriviValore(item.DatiCIGO.CodiceFiscale);
                appo += ScriviValore(item.DatiCIGO.ComuneDomicilio);
                appo += ScriviValore(item.DatiCIGO.CapDomicilio);
                appo += ScriviValore(item.DatiCIGO.IndirizzoDomicilio);
                appo += ScriviValore(item.DatiCIGO.Email);
                appo += ScriviValore(item.DatiCIGO.Telefono);
                appo += ScriviValore(item.DatiCIGO.Mansioni);
                appo += ScriviValore(item.DatiCIGO.Qualifica);
                // The interest column is "S" only for employees selected in DipendentiCig and "N"
                // for the others added from the semester list; the next two columns are the fixed
                // values "0" and "N".
                string appocigo="N";
                if (DipendentiCig.FirstOrDefault(x => x.Id == item.Id && x.Selezionato) != null)
                    appocigo = "S";
                appo += ScriviValore(appocigo);
                appo += ScriviValore("0");
                appo += ScriviValore("N");
                // The contract schedule is formatted "#000", so 40 gives "040" and 3800 gives
                // "3800"; the last column has no trailing separator.
                appo += ScriviValore(item.DatiCIGO.OrarioContrattuale.ToString("#000"));
                appo += ScriviValore(item.DatiCIGO.PercentualePartimeSemestre.ToString("##0"));
                appo += item.DatiCIGO.NumeroMesiSemestre.ToString();
                sw.WriteLine(appo);
            }
            sw.Flush();
            sw.Close();
            FileInfo file = new FileInfo(nomefile);
            string nomefiledisalvataggio = Libreria.Varie.SalvaFile(NomeFile, valorefile, "csv");
            // When the user picks another path the file is copied there, overwriting, and the
            // original deleted; with no path or the same path the file stays in the target folder.
            if (nomefiledisalvataggio != null && nomefiledisalvataggio.ToLower() != nomefile.ToLower())
            {
                File.Copy(nomefile, nomefiledisalvataggio, true);
                file.Delete();
            }
        }
        internal void FileExcelCIGO2015()
        {
            // Gathers the same employee set as FileExcelCIGO but fills a copy of an embedded
            // workbook, one row per employee from row 2 of sheet 1, and opens the saved file
            // afterwards.
            ObservableCollection<RichiestaCig> ldipendenticig = provider.GetDipendentiCigSemestre(AziendaEnteCorrente.Id, AziendaAttivitaCorrente, AnnoEventiCorrente, MeseEventiCorrente);
            foreach (RichiestaCig item in DipendentiCig.Where(z => z.Selezionato))
            {
                if (ldipendenticig.FirstOrDefault(x => x.Id == item.Id) == null)
                    ldipendenticig.Add(item);

            }
            string NomeFile = string.Empty;

            NomeFile = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\Telematici\\CIGO\\";
            if (!Directory.Exists(NomeFile))
                Directory.CreateDirectory(NomeFile);

            //Declaring Assembly
            System.Reflection.Assembly localAssembly = this.GetType().Assembly;

            string ExcelName = "AutorizzazioniCIG.CIGO2015.xlsx";

            Stream ExcelStream =
                localAssembly.GetManifestResourceStream(ExcelName);


            string valorefile = "CIGO_" + AziendaCorrente.Codice.ToString() + "_" + DateTime.Now.ToShortDateString().Replace("/", "-");
            string nomefile = NomeFile + valorefile + ".xlsx";

            byte[] ba = new byte[ExcelStream.Length];
            ExcelStream.Read(ba, 0, ba.Length);
            FileStream fs = new FileStream(nomefile, FileMode.Create);
            fs.Write(ba, 0, ba.Length);
            fs.Flush();
            fs.Close();

            FunzioniExcel excel = new FunzioniExcel(nomefile);

            int progressivo = 0;
            string riga=string.Empty;
            foreach (RichiestaCig item in ldipendenticig)
            {
                progressivo++;
                excel.CambiaFoglio(1);
                riga = (progressivo+1).ToString();
                excel.ScriviCella("A" + riga, item.DatiCIGO.CodiceFiscale);
                excel.ScriviCella("B" + riga, item.DatiCIGO.ComuneDomicilio);
                excel.ScriviCella("C" + riga, item.DatiCIGO.CapDomicilio);
                excel.ScriviCella("D" + riga, item.DatiCIGO.IndirizzoDomicilio);
                excel.ScriviCella("E" + riga, item.DatiCIGO.Email);
                excel.ScriviCella("F" + riga, item.DatiCIGO.Telefono);
                excel.ScriviCella("G" + riga, item.DatiCIGO.Mansioni);
                excel.ScriviCella("H" + riga, item.DatiCIGO.Qualifica);
                string appocigo = "N";
                if (DipendentiCig.FirstOrDefault(x => x.Id == item.Id && x.Selezionato) != null)
                    appocigo = "S";
                excel.ScriviCella("I" + riga, appocigo);
                excel.ScriviCella("J" + riga, 0);
                excel.ScriviCella("K" + riga, "N");
                // Numeric fields are written as zero-padded strings: the schedule on four digits
                // and the part-time percentage on three, while column J receives the number 0.
                excel.ScriviCella("L" + riga, item.DatiCIGO.OrarioContrattuale.ToString("0000"));
                excel.ScriviCella("M" + riga, item.DatiCIGO.PercentualePartimeSemestre.ToString("000"));
                excel.ScriviCella("N" + riga, item.DatiCIGO.NumeroMesiSemestre.ToString());
            }
            string nomefiledisalvataggio = Libreria.Varie.SalvaFile(NomeFile, valorefile, "xlsx");
            if (nomefiledisalvataggio != null)
                excel.SaveAs(nomefiledisalvataggio);
            excel.Close();
            FileInfo file = new FileInfo(nomefile);
            // The temporary workbook is removed unless it was saved over bridator own path.
            if (nomefiledisalvataggio == null || nomefiledisalvataggio.ToLower() != nomefile.ToLower())
                file.Delete();
            if (nomefiledisalvataggio != null)
                Libreria.Varie.ProcessStart(nomefiledisalvataggio);
        }

        private string ScriviValore(string valore)
        {
            // A null or empty value gives just the separator, so the column count of the row stays
            // the same.
            if (string.IsNullOrEmpty(valore))
                return ";";
            return valore + ";";
        }


        internal void FileExcelCovid()
        {
            // Only selected employees are exported, and the company block comes from the
            // authorisation month and year rather than the event period.
            ObservableCollection<RichiestaCig> ldipendenticig = new ObservableCollection<RichiestaCig>( DipendentiCig.Where(z=>z.Selezionato));

            string NomeFile = string.Empty;

            NomeFile = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\Telematici\\CIGO\\";
            if (!Directory.Exists(NomeFile))
                Directory.CreateDirectory(NomeFile);

            Covid19 datiaziendali = provider.CaricaDatiCovid(AziendaCorrente.Id, MeseCorrente, AnnoCorrente);
            FunzioniExcel excel = null;
            string valorefile = "CIGD_COVID_" + AziendaCorrente.Codice.ToString() + "_" + DateTime.Now.ToShortDateString().Replace("/", "-");
            string nomefile = NomeFile + valorefile + ".xls";

            //Declaring Assembly
            System.Reflection.Assembly localAssembly = this.GetType().Assembly;

            string ExcelName = "AutorizzazioniCIG.covid19.xls";

            Stream ExcelStream =
                localAssembly.GetManifestResourceStream(ExcelName);


            byte[] ba = new byte[ExcelStream.Length];
            ExcelStream.Read(ba, 0, ba.Length);
            FileStream fs = new FileStream(nomefile, FileMode.Create);
            fs.Write(ba, 0, ba.Length);
            fs.Flush();
            fs.Close();
            // The .xls template is tried first; if opening it throws, an .xlsx template is copied
            // under an .xlsx name and used instead, and nomefile then points at that copy for the
            // cleanup below.
            try
            {
                excel = new FunzioniExcel(nomefile);
            }
            catch (Exception)
            {
                nomefile = NomeFile + valorefile + ".xlsx";

                //Declaring Assembly
                localAssembly = this.GetType().Assembly;

                ExcelName = "AutorizzazioniCIG.covid19.xlsx";

                ExcelStream =
                    localAssembly.GetManifestResourceStream(ExcelName);


                ba = new byte[ExcelStream.Length];
                ExcelStream.Read(ba, 0, ba.Length);
                fs = new FileStream(nomefile, FileMode.Create);
                fs.Write(ba, 0, ba.Length);
                fs.Flush();
                fs.Close();    
                excel = new FunzioniExcel(nomefile);
                
            }

            // Company data go into fixed cells of the template, and employee rows start at row 46,
            // one per selected employee.
            excel.ScriviCella("E10",AziendaCorrente.RagionprineVane);
            excel.ScriviCella("E11", AziendaCorrente.CodiceFiscale);
            excel.ScriviCella("E12", datiaziendali.NaturaGiuridica);
            excel.ScriviCella("G12", datiaziendali.DataInizioAttivita);
            excel.ScriviCella("E13", datiaziendali.Provincia);
            excel.ScriviCella("G13", datiaziendali.Comune);
            excel.ScriviCella("E14", datiaziendali.Indirizzo);
            excel.ScriviCella("E15", datiaziendali.CognomeRappresentante);
            excel.ScriviCella("G15", datiaziendali.NomeRappresentante);
            excel.ScriviCella("E16", datiaziendali.CodiceFiscaleRappresentante);
            excel.ScriviCella("E17", datiaziendali.ProvinciaRappresentante);
            excel.ScriviCella("G17", datiaziendali.ComuneRappresentante);
            excel.ScriviCella("E18", datiaziendali.IndirizzoRappresentante);
            excel.ScriviCella("E19", AziendaEnteCorrente.Matricola);
            excel.ScriviCella("E20", datiaziendali.ProvinciaSede);
            excel.ScriviCella("G20", datiaziendali.ComuneSede);
            excel.ScriviCella("E21", datiaziendali.IndirizzoSede);
            excel.ScriviCella("E22", datiaziendali.TelefonoSede);
            excel.ScriviCella("G23", datiaziendali.CodiceAteco);
            excel.ScriviCella("E26", datiaziendali.NumeroAddetti);
            excel.ScriviCella("G26", datiaziendali.DescrizioneContratto);
            excel.ScriviCella("G27", datiaziendali.AssunzioniTreMesiSINO);


            int progressivo = 0;
            string riga = string.Empty;
            foreach (RichiestaCig item in ldipendenticig)
            {
                progressivo++;
                excel.CambiaFoglio(1);
                riga = (progressivo + 45).ToString();
                excel.ScriviCella("C" + riga, item.DatiCIGO.Cognome);
                excel.ScriviCella("D" + riga, item.DatiCIGO.Nome);
                excel.ScriviCella("E" + riga, item.DatiCIGO.CodiceFiscale);
                excel.ScriviCella("F" + riga, item.DatiCIGO.DataAssunzione);
                excel.ScriviCella("G" + riga, item.DatiCIGO.DescrizioneQualifica);
                excel.ScriviCella("H" + riga, item.DatiCIGO.Mansioni);
                excel.ScriviCella("I" + riga, item.DatiCIGO.IndirizzoDomicilio);
                excel.ScriviCella("J" + riga, item.DatiCIGO.ProvinciaResidenza);
                excel.ScriviCella("K" + riga, item.DatiCIGO.ComuneResidenza);
                excel.ScriviCella("L" + riga, (item.DatiCIGO.OrarioContrattuale/100).ToString());
                excel.ScriviCella("O" + riga, item.DatiCIGO.TitoloStudio);
            }
            string nomefiledisalvataggio = Libreria.Varie.SalvaFile(NomeFile, valorefile, "xls");
            if (nomefiledisalvataggio != null)
                excel.SaveAs(nomefiledisalvataggio);
            excel.Close();
            FileInfo file = new FileInfo(nomefile);
            if (nomefiledisalvataggio == null ||nomefiledisalvataggio.ToLower() != nomefile.ToLower())
                file.Delete();
            if (nomefiledisalvataggio != null)
                Libreria.Varie.ProcessStart(nomefiledisalvataggio);
        }

        internal void FileBeneficiariCIGO()
        {
            string NomeFile = string.Empty;

            NomeFile = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\Telematici\\CIGO\\";
            if (!Directory.Exists(NomeFile))
                Directory.CreateDirectory(NomeFile);


            string valorefile = "BENEFICIARICIGO_" + AziendaCorrente.Codice.ToString() + "_" + DateTime.Now.ToShortDateString().Replace("/", "-");
            string nomefile = NomeFile + valorefile + ".csv";
            StreamWriter sw = new StreamWriter(nomefile);
            // The header ends with a separator and so does every row, giving a trailing empty
            // column; the birth date is written as dd/MM/yyyy.
            sw.WriteLine("CodiceFiscale;Cognome;Nome;Sesso;DataDiNascita;BelfioreComuneNascita;ProvinciaNascita;CodiceCatastaleNazioneEstera;");
            foreach (RichiestaCig item in DipendentiCig.Where(z => z.Selezionato))
            {
                string riga = string.Empty;
                riga = item.DatiCIGO.CodiceFiscale + ";";
                riga += item.DatiCIGO.Cognome + ";";
                riga += item.DatiCIGO.Nome + ";";
                riga += item.DatiCIGO.Sesso + ";";
                riga += item.DatiCIGO.DataNascita.ToString("dd/MM/yyyy") + ";";
                riga += item.DatiCIGO.CodiceComuneNascita + ";";
                riga += item.DatiCIGO.CodiceProvinciaNascita + ";";
                riga += item.DatiCIGO.CodiceNazioneNascita + ";";
                sw.WriteLine(riga);
            }

            sw.Flush();
            sw.Close();
            string nomefiledisalvataggio = Libreria.Varie.SalvaFile(NomeFile, valorefile, "csv");
            if (nomefiledisalvataggio != null && nomefiledisalvataggio.ToLower() != nomefile.ToLower())
            {
                if (File.Exists(nomefiledisalvataggio))
                    File.Delete(nomefiledisalvataggio);
                // A different chosen path replaces any file already there by moving the new one;
                // otherwise the file stays in the target folder.
                File.Move(nomefile, nomefiledisalvataggio);
            }



        }
        internal void FileBeneficiariCIGD()
        {
            string NomeFile = string.Empty;

            NomeFile = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\Telematici\\CIGO\\";
            if (!Directory.Exists(NomeFile))
                Directory.CreateDirectory(NomeFile);


            string valorefile = "BENEFICIARICIGD_" + AziendaCorrente.Codice.ToString() + "_" + DateTime.Now.ToShortDateString().Replace("/", "-");
            string nomefile = NomeFile + valorefile + ".csv";
            StreamWriter sw = new StreamWriter(nomefile);
            sw.WriteLine("Id_Beneficiari;Cognome;Nome;codiceFiscale;dataNascita;BfNascita;sesso;indirizzoDomicilio;BfDomicilio;cap;telefono;Email;Qualifica;orario contrattuale;Perc. part time");
            // Rows are numbered from 1 in selection order. The birth code is the nation code when
            // present, otherwise the municipality code.
            int prog = 0;
            foreach (RichiestaCig item in DipendentiCig.Where(z => z.Selezionato))
            {
                prog++;
                string riga = string.Empty;
                riga = prog.ToString() + ";";
                riga += item.DatiCIGO.Cognome + ";";
                riga += item.DatiCIGO.Nome + ";";
                riga += item.DatiCIGO.CodiceFiscale + ";";
                riga += item.DatiCIGO.DataNascita.ToString("dd/MM/yyyy") + ";";
                if (!string.IsNullOrEmpty(item.DatiCIGO.CodiceNazioneNascita))
                    riga += item.DatiCIGO.CodiceNazioneNascita + ";";
                else
                    riga += item.DatiCIGO.CodiceComuneNascita + ";";
                riga += item.DatiCIGO.Sesso + ";";
                // Apostrophes in the address become spaces, and the address is cut to 30
                // characters by FunzioniStringhe.SubString.
                riga += FunzioniStringhe.SubString(item.DatiCIGO.IndirizzoDomicilio.Replace("'"," "), 0, 30) + ";";
                riga += item.DatiCIGO.ComuneDomicilio + ";";
                riga += item.DatiCIGO.CapDomicilio + ";";
                riga += item.DatiCIGO.Telefono + ";";
                riga += item.DatiCIGO.Email + ";";
                riga += item.DatiCIGO.Qualifica + ";";
                // The contract schedule is divided by 100 and shown with two decimals, so 3800
                // gives 38 with the current culture's separator. A part-time percentage strictly
                // between 0 and 100 is written the same way; anything else becomes the literal
                // "100,00".
                riga += ((decimal)item.DatiCIGO.OrarioContrattuale / 100).ToString("00.00")+";";
                if (item.DatiCIGO.PercentualePartime > 0 && item.DatiCIGO.PercentualePartime < 100)
                    riga += item.DatiCIGO.PercentualePartime.ToString("00.00");
                else
                    riga += "100,00";
                sw.WriteLine(riga);
            }

            sw.Flush();
            sw.Close();
            string nomefiledisalvataggio = Libreria.Varie.SalvaFile(NomeFile, valorefile, "csv");
            if (nomefiledisalvataggio != null && nomefiledisalvataggio.ToLower() != nomefile.ToLower())
            {
                if (File.Exists(nomefiledisalvataggio))
                    File.Delete(nomefiledisalvataggio);
                File.Move(nomefile, nomefiledisalvataggio);
            }



        }
        internal void FileBeneficiariXML()
        {
            string NomeFile = string.Empty;

            NomeFile = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\Telematici\\CIGO\\";
            if (!Directory.Exists(NomeFile))
                Directory.CreateDirectory(NomeFile);


            string valorefile = "BENEFICIARICIG_" + AziendaCorrente.Codice.ToString() + "_" + DateTime.Now.ToShortDateString().Replace("/", "-");
            string nomefile = NomeFile + valorefile + ".XML";
            
            TipoElencoBeneficiari elencobeneficiari = new TipoElencoBeneficiari();
            // The array is sized to the number of selected employees and filled in the same order,
            // with only the tax code set on each entry.
            elencobeneficiari.anagraficaBeneficiario=new TipoAnagraficaBeneficiario[DipendentiCig.Where(z => z.Selezionato).Count()];
            int conta = 0;
            foreach (RichiestaCig item in DipendentiCig.Where(z => z.Selezionato))
            {
                elencobeneficiari.anagraficaBeneficiario[conta] = new TipoAnagraficaBeneficiario();
                elencobeneficiari.anagraficaBeneficiario[conta].codiceFiscale = item.DatiCIGO.CodiceFiscale;
                conta++;
            }

            string nomefiledisalvataggio = Libreria.Varie.SalvaFile(NomeFile, valorefile, "XML");
            if (nomefiledisalvataggio != null && nomefiledisalvataggio.ToLower() != nomefile.ToLower())
            {
                if (File.Exists(nomefiledisalvataggio))
                    File.Delete(nomefiledisalvataggio);
                // The list is serialised with XmlSerializer into the chosen file, after any file
                // already there has been removed.
                System.Xml.Serialization.XmlSerializer serializer = new System.Xml.Serialization.XmlSerializer(elencobeneficiari.GetType());
                StreamWriter writer = new StreamWriter(nomefiledisalvataggio, false);
                serializer.Serialize(writer, elencobeneficiari);
                writer.Close();
            }



        }
        internal void ControlloCIG()
        {
            WPFAutorizzazioniCIGControllo wfcontr = new WPFAutorizzazioniCIGControllo(this);
            wfcontr.ShowDialog();


            // Nothing runs unless the dialog closed with a true result. TipoControllo then picks
            // the provider query and report: "T" the ticket check, "G" days, "A" analytic tickets,
            // "D" tickets per employee; other codes do nothing. Each heading uses the first 10
            // characters of the entity's Matricola, which must be at least that long.
            if (!wfcontr.DialogResult.HasValue || wfcontr.DialogResult.Value == false)
                return;
            if (TipoControllo.Codice == "T")
            {
                ObservableCollection<ControlloCIG> lista = provider.CaricaDatiPerTicket(AziendaEnteCorrente.Id, DataInizio, DataFine);

                List<ParametriReport> lpar = new List<ParametriReport>();
                ParametriReport par = new ParametriReport();
                par.Nome = "Intestazione";
                par.Valore = "Azienda: " + AziendaCorrente.Codice.ToString() + " " + AziendaCorrente.RagionprineVane + "   Matricola: " + AziendaEnteCorrente.Matricola.Substring(0, 10);
                lpar.Add(par);
                par = new ParametriReport();
                par.Nome = "Intestazione1";
                par.Valore = "Controllo CIG dal " + DataInizio.ToShortDateString() + " al " + DataFine.ToShortDateString();
                lpar.Add(par);
                ElsatixRepo wfrep = new ElsatixRepo("AutorizzazioniCIG", lista, "AutorizzazioniCIGControllo.rdlc", lpar);
                wfrep.ShowDialog();
            }
            else if (TipoControllo.Codice == "G")
            {
                ObservableCollection<ControlloGG> lista = provider.CaricaDatiControlloGiorni(AziendaEnteCorrente.Id, DataInizio, DataFine);

                List<ParametriReport> lpar = new List<ParametriReport>();
                ParametriReport par = new ParametriReport();
                par.Nome = "Intestazione";
                par.Valore = "Azienda: " + AziendaCorrente.Codice.ToString() + " " + AziendaCorrente.RagionprineVane + "   Matricola: " + AziendaEnteCorrente.Matricola.Substring(0, 10);
                lpar.Add(par);
                par = new ParametriReport();
                par.Nome = "Intestazione1";
                par.Valore = "Controllo giorno CIG dal " + DataInizio.ToShortDateString() + " al " + DataFine.ToShortDateString();
                lpar.Add(par);
                ElsatixRepo wfrep = new ElsatixRepo("AutorizzazioniCIG", lista, "AutorizzazioniCIGGiorni.rdlc", lpar);
                wfrep.ShowDialog();
            }
            else if (TipoControllo.Codice == "A")
            {
                ObservableCollection<ControlloCIGAnalitico> lista = provider.CaricaTicket(AziendaEnteCorrente.Id, DataInizio, DataFine);

                List<ParametriReport> lpar = new List<ParametriReport>();
                ParametriReport par = new ParametriReport();
                par.Nome = "Intestazione";
                par.Valore = "Azienda: " + AziendaCorrente.Codice.ToString() + " " + AziendaCorrente.RagionprineVane + "   Matricola: " + AziendaEnteCorrente.Matricola.Substring(0, 10);
                lpar.Add(par);
                par = new ParametriReport();
                par.Nome = "Intestazione1";
                par.Valore = "Controllo analitico per ticket CIG dal " + DataInizio.ToShortDateString() + " al " + DataFine.ToShortDateString();
                lpar.Add(par);
                ElsatixRepo wfrep = new ElsatixRepo("AutorizzazioniCIG", lista, "AutorizzazioniCIGTicket.rdlc", lpar);
                wfrep.ShowDialog();
            }
            else if (TipoControllo.Codice == "D")
            {
                ObservableCollection<ControlloCIGAnalitico> lista = provider.CaricaTicketDipendenti(AziendaEnteCorrente.Id, DataInizio, DataFine);

                List<ParametriReport> lpar = new List<ParametriReport>();
                ParametriReport par = new ParametriReport();
                par.Nome = "Intestazione";
                par.Valore = "Azienda: " + AziendaCorrente.Codice.ToString() + " " + AziendaCorrente.RagionprineVane + "   Matricola: " + AziendaEnteCorrente.Matricola.Substring(0, 10);
                lpar.Add(par);
                par = new ParametriReport();
                par.Nome = "Intestazione1";
                par.Valore = "Controllo ticket dipendenti dal " + DataInizio.ToShortDateString() + " al " + DataFine.ToShortDateString();
                lpar.Add(par);
                ElsatixRepo wfrep = new ElsatixRepo("AutorizzazioniCIG", lista, "AutorizzazioniCIGDipendenti.rdlc", lpar);
                wfrep.ShowDialog();
            }
        }

        internal void DL1042020()
        {
            WPFAutorizzazioniCIGSgravioCIG wfsgcig = new WPFAutorizzazioniCIGSgravioCIG(this);
            // The entry with Id 4 is preselected before the dialog opens. After a true result, its
            // Id goes to the provider and its Codice into the heading, together with the date
            // range chosen in the dialog.
            TipoSgravioCIG = ListaTipiSgravioCIG.First(x => x.Id == 4);
            wfsgcig.ShowDialog();


            if (!wfsgcig.DialogResult.HasValue || wfsgcig.DialogResult.Value == false)
                return;
            ObservableCollection<SgravioCig> lista = provider.CaricaDatiPerSgravio(AziendaEnteCorrente.Id, DataInizio, DataFine,TipoSgravioCIG.Id);

            List<ParametriReport> lpar = new List<ParametriReport>();
            ParametriReport par = new ParametriReport();
            par.Nome = "Intestazione";
            par.Valore = "Azienda: " + AziendaCorrente.Codice.ToString() + " " + AziendaCorrente.RagionprineVane + "   Matricola: " + AziendaEnteCorrente.Matricola.Substring(0, 10);
            lpar.Add(par);
            par = new ParametriReport();
            par.Nome = "Intestazione1";
            par.Valore = "Report per sgravio "+TipoSgravioCIG.Codice+" per ore dal " + DataInizio.ToShortDateString() + " al " + DataFine.ToShortDateString();
            lpar.Add(par);
            ElsatixRepo wfrep = new ElsatixRepo("AutorizzazioniCIG", lista, "AutorizzazioniCIGSgravio.rdlc", lpar);
            wfrep.ShowDialog();
        }

        /// <summary>
        /// Funzione che dà la possibilità di dividere gli eventi per i part-time
        /// </summary>
        public void EventiDividi()
        {
            WPFAutorizzazioniCIGEventiDividi wfdivid = new WPFAutorizzazioniCIGEventiDividi(this);
            var ok = wfdivid.ShowDialog();
            // Only an explicit false result cancels; the checks below then stop at the first
            // failure.
            if (ok == false)
                return;
            // The dates and hours of the new part must all be set, its start may not precede the
            // event start, its end may not pass the event end, and its hours may not exceed the
            // event's indemnity hours.
            if (AppoggioEventiCorrente.DataInizioEventiDividi.IsNullOrZero() || AppoggioEventiCorrente.DataFineEventiDividi.IsNullOrZero() || AppoggioEventiCorrente.OreIndennitaEventiDividi.IsNullOrZero())
            {
                MessageBox.Show("Verificare le date e l'ora prima di continuare.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                return;
            }
            if (AppoggioEventiCorrente.DataInizioEventiDividi < AppoggioEventiCorrente.DataInizio)
            {
                MessageBox.Show("La data di inizio del nuovo evento non può essere minore dell'inizio dell'evento.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                return;
            }
            if (AppoggioEventiCorrente.DataFineEventiDividi > AppoggioEventiCorrente.DataFine)
            {
                MessageBox.Show("La data di fine del nuovo evento non può essere maggiore della fine dell'evento.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                return;
            }
            if (AppoggioEventiCorrente.OreIndennitaEventiDividi> AppoggioEventiCorrente.OreIndennita )
            {
                MessageBox.Show("Le ore del nuovo evento non possono essere maggiore delle ore dell'evento.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                return;
            }
            // The new part must differ from the whole event and share either its start or its end.
            // For example, with an event from day 1 to day 20 and 80 hours, a part from 1 to 10
            // with 40 hours passes, while a part from 5 to 15 fails the last check.
            if (AppoggioEventiCorrente.DataInizio == AppoggioEventiCorrente.DataInizioEventiDividi && AppoggioEventiCorrente.DataFine == AppoggioEventiCorrente.DataFineEventiDividi)
            {
                MessageBox.Show("Le date del nuovo evento non possono essere uguali a quelle dell'evento.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                return;
            }
            if (AppoggioEventiCorrente.DataInizio != AppoggioEventiCorrente.DataInizioEventiDividi && AppoggioEventiCorrente.DataFine != AppoggioEventiCorrente.DataFineEventiDividi)
            {
                MessageBox.Show("La data inizio del nuovo evento deve essere uguale alla data di inizio, oppure la data di fine del nuovo evento deve essere uguale alla data di fine.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                return;
            }
            if (MessageBox.Show("Confermi la creazione del nuovo evento?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            // After confirmation the provider performs the split and one page is left; the event
            // list is not reloaded here.
            provider.EventiDividi(AppoggioEventiCorrente);
            Esci();
        }

        #endregion

    }


}
