/*
 * Drives the bills pages: it loads bills for the current activity by date, type and customer
 * filters, numbers them, edits a bill and links it to a due date, and prints a filtered list. The
 * constructor loads the company, the combo lists and the default filters, and the two commands
 * call LeggiEffetti and NumerazioneEffetti. Page changes go through InfoPage with the ListaUC
 * stack. Printing runs RicercaEffetti on a BackgroundWorker to build ListaStampa, then
 * FineRicercaEffetti adds the report parameters and shows the report.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Runtime.CompilerServices;

using Controlli.Command;
using Libreria;
using Libreria.GestioneTabelle;
using Main;
using LibreriaMagazzino.Model;
using GestioneEffetti.DataAccess;
using GestioneEffetti.Model;
using ClientiFornitori = GestioneEffetti.Model.ClientiFornitori;
using GestioneAnagrafica;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.DataAccess;

namespace GestioneEffetti.VVModel
{
    public class GestioneEffettiVVM : INotifyPropertyChanged
    {

        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// Data source for the distinte, activities, company accounts, customers and the bill check
        /// run by ControllEffetti.
        /// </summary>
        private GestioneEffettiProvider provider;

        /// <summary>
        /// Stack of pages handed to InfoPage on every page change; it is public and is not assigned
        /// anywhere in this class.
        /// </summary>
        public Stack<UserControl> ListaUC;

        /// <summary>
        /// Loaded once in the constructor; its EsercizioCorrente sets the default view dates, its
        /// Codice goes into the numbering key, and its name and IdAnagrafica go into the print
        /// header.
        /// </summary>
        public Aziende AziendaCorrente { get; set; }

        //ATTIVITA
        private Aziendeattivita attivitacorrente = null;
        /// <summary>
        /// Defaults to the first activity; its Id scopes every bill read, its Codice goes into the
        /// numbering key and its Descrizione into the report's Sede line.
        /// </summary>
        public Aziendeattivita AttivitaCorrente
        {
            get
            {
                return attivitacorrente;
            }
            set
            {
                attivitacorrente = value;
                OnPropertyChanged("AttivitaCorrente");
            }
        }

        private ObservableCollection<Aziendeattivita> listaattivita = null;
        /// <summary>
        /// Activities from the provider; the first one becomes the default activity.
        /// </summary>
        public ObservableCollection<Aziendeattivita> ListaAttivita
        {
            get
            {
                return listaattivita;
            }
            set
            {
                listaattivita = value;
                OnPropertyChanged("ListaAttivita");
            }
        }

        private ClientiFornitori cliforcorrente = null;
        public ClientiFornitori CliforCorrente
        {
            get
            {
                return cliforcorrente;
            }
            set
            {
                cliforcorrente = value;
                OnPropertyChanged("CliforCorrente");
            }
        }
        /// <summary>
        /// Loaded once; ModificaEffetto and RicercaEffetti look customers up in it with First,
        /// which throws InvalidOperationException when an id is not in the list.
        /// </summary>
        public ObservableCollection<ClientiFornitori> ListaClientiFornitori { get; set; }

        //LISTE COMBO
        public ObservableCollection<Tabelle> ListaTipiEffetti { get; set; }
        public ObservableCollection<Tabelle> ListaTipiEffettiStampa { get; set; }
        public ObservableCollection<Tabelle> ListaTipoStampaStampa { get; set; }
        public ObservableCollection<Tabelle> ListaTipoSaldo { get; set; }
        /// <summary>
        /// Bank accounts of the company's own registry entry, loaded in the constructor.
        /// </summary>
        public ObservableCollection<Conticorrenti> ListaIban { get; set; }
        public ObservableCollection<Tabelle> ListaTipologiaRid { get; set; }

        //FILTRI CONTROLLO
        private DateTime? dalladataFiltro = null;
        /// <summary>
        /// Start of the view range; the constructor sets it to January 1 of the company's current
        /// year.
        /// </summary>
        public DateTime? DallaDataFiltro
        {
            get
            {
                return dalladataFiltro;
            }
            set
            {
                dalladataFiltro = value;
                OnPropertyChanged("DallaDataFiltro");
            }
        }

        private DateTime? alladataFiltro = null;
        /// <summary>
        /// End of the view range, December 31 of the same year by default.
        /// </summary>
        public DateTime? AllaDataFiltro
        {
            get
            {
                return alladataFiltro;
            }
            set
            {
                alladataFiltro = value;
                OnPropertyChanged("AllaDataFiltro");
            }
        }

        private string tipoeffettofiltro = null;
        public string TipoEffettoFiltro
        {
            get
            {
                return tipoeffettofiltro;
            }
            set
            {
                tipoeffettofiltro = value;
                OnPropertyChanged("TipoEffettoFiltro");
            }
        }

        private bool swstampatofiltro = false;
        /// <summary>
        /// Printed-state flag passed to the bill read; NumerazioneEffetti turns it on after
        /// numbering.
        /// </summary>
        public bool swStampatoFiltro
        {
            get
            {
                return swstampatofiltro;
            }
            set
            {
                swstampatofiltro = value;
                OnPropertyChanged("swStampatoFiltro");
            }
        }

        private bool swdistintafiltro = false;
        public bool swDistintaFiltro
        {
            get
            {
                return swdistintafiltro;
            }
            set
            {
                swdistintafiltro = value;
                OnPropertyChanged("swDistintaFiltro");
            }
        }


        private int? idcliforFiltro = null;
        /// <summary>
        /// Customer for the view; while it is null or zero VisualizzaCommand is disabled, and
        /// ModificaEffetto uses it to pick CliforCorrente.
        /// </summary>
        public int? IdCliforFiltro
        {
            get
            {
                return idcliforFiltro;
            }
            set
            {
                idcliforFiltro = value;
                OnPropertyChanged("IdCliforFiltro");
            }
        }

        private ObservableCollection<Effetti> listaeffetti = null;
        /// <summary>
        /// Bill grid; each read replaces the whole collection, which raises PropertyChanged, rather
        /// than editing it in place.
        /// </summary>
        public ObservableCollection<Effetti> ListaEffetti
        {
            get
            {
                return listaeffetti;
            }
            set
            {
                listaeffetti = value;
                OnPropertyChanged("ListaEffetti");
            }
        }

        //VARIE
        private Effetti effettocorrente = null;
        /// <summary>
        /// Bill open on the edit page; AggiornaEffetto saves it and AssociaScadenza links it to a
        /// due date.
        /// </summary>
        public Effetti EffettoCorrente
        {
            get
            {
                return effettocorrente;
            }
            set
            {
                effettocorrente = value;
                OnPropertyChanged("EffettoCorrente");
            }
        }

        private ObservableCollection<Scadenze> listascadenzeeffetto = null;
        public ObservableCollection<Scadenze> ListaScadenzeEffetto
        {
            get
            {
                return listascadenzeeffetto;
            }
            set
            {
                listascadenzeeffetto = value;
                OnPropertyChanged("ListaScadenzeEffetto");
            }
        }

        /// <summary>
        /// Read once in the constructor; RicercaEffetti looks up each bill's distinta here to check
        /// the presenting bank.
        /// </summary>
        private ObservableCollection<Distintaeffetti> listadistinte = null;
        public ObservableCollection<Distintaeffetti> ListaDistinte
        {
            get
            {
                return listadistinte;
            }
            set
            {
                listadistinte = value;
                OnPropertyChanged("ListaDistinte");
            }
        }

        //STAMPA
        private DateTime? dalladatastampa;
        /// <summary>
        /// Print range start; RichiamoStampa clears it so the print has no lower date bound.
        /// </summary>
        public DateTime? DallaDataStampa
        {
            get
            {
                return dalladatastampa;
            }
            set
            {
                dalladatastampa = value;
                OnPropertyChanged("DallaDataStampa");
            }
        }

        private DateTime? alladatastampa;
        public DateTime? AllaDataStampa
        {
            get
            {
                return alladatastampa;
            }
            set
            {
                alladatastampa = value;
                OnPropertyChanged("AllaDataStampa");
            }
        }

        private string tipoeffettostampa = null;
        public string TipoEffettoStampa
        {
            get
            {
                return tipoeffettostampa;
            }
            set
            {
                tipoeffettostampa = value;
                OnPropertyChanged("TipoEffettoStampa");
            }
        }

        private string tipostampastampa = null;
        /// <summary>
        /// S, N or null, matching the codes in ListaTipoStampaStampa.
        /// </summary>
        public string TipoStampaStampa
        {
            get
            {
                return tipostampastampa;
            }
            set
            {
                tipostampastampa = value;
                OnPropertyChanged("TipoStampaStampa");
            }
        }

        private int? idcliforStampa = null;
        /// <summary>
        /// One customer for the print; null or zero opens the customer filter dialog instead.
        /// </summary>
        public int? IdCliforStampa
        {
            get
            {
                return idcliforStampa;
            }
            set
            {
                idcliforStampa = value;
                OnPropertyChanged("IdCliforStampa");
            }
        }

        private int? bancapresentazionestampa = null;
        /// <summary>
        /// When set, bills that belong to a distinta presented by another bank are dropped from the
        /// print; bills with no distinta are kept.
        /// </summary>
        public int? BancaPresentazioneStampa
        {
            get
            {
                return bancapresentazionestampa;
            }
            set
            {
                bancapresentazionestampa = value;
                OnPropertyChanged("BancaPresentazioneStampa");
            }
        }

        private FiltroClientiFornitori filtriclifor;
        /// <summary>
        /// Customer filters for printing, replaced by Stampa at each run; it stays an empty filter
        /// when a single customer is chosen.
        /// </summary>
        public FiltroClientiFornitori FiltriClifor
        {
            get
            {
                return filtriclifor;
            }
            set
            {
                filtriclifor = value;
                OnPropertyChanged("FiltriClifor");
            }
        }

        private string ricercasospesimessaggi;
        /// <summary>
        /// Progress text built up by RicercaEffetti; it is set from the worker thread.
        /// </summary>
        public string RicercaSospesiMessaggi
        {
            get
            {
                return ricercasospesimessaggi;
            }
            set
            {
                ricercasospesimessaggi = value;
                OnPropertyChanged("RicercaSospesiMessaggi");
            }
        }

        private ToolTip tooltip = new ToolTip();

        private ObservableCollection<Stampa> listastampa;
        /// <summary>
        /// Rows handed to the report, rebuilt on each print run.
        /// </summary>
        public ObservableCollection<Stampa> ListaStampa
        {
            get
            {
                return listastampa;
            }
            set
            {
                listastampa = value;
                OnPropertyChanged("ListaStampa");
            }
        }


        /// <summary>
        /// Reads bills with the view filters; enabled by AbilitaVisualizzaCommand.
        /// </summary>
        public DelegateCommand VisualizzaCommand { get; private set; }

        /// <summary>
        /// Numbers the bills in the view date range; always enabled.
        /// </summary>
        public DelegateCommand NumerazioneCommand { get; private set; }


        /// <summary>
        /// Order matters: the company is loaded before ListaIban and the default dates read it, and
        /// ListaAttivita is loaded before First picks the default activity, which throws if the
        /// list is empty.
        /// </summary>
        public GestioneEffettiVVM(GestioneEffettiProvider provider)
        {
            this.provider = provider;
            //----------------------------------------------
            AziendaCorrente = GestioneAnagrafica.DataAccess.RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente);

            //tabelle
            ListaTipoSaldo = new ObservableCollection<Tabelle>();
            ListaTipoSaldo.Add(new Tabelle { Codice = "C", Descrizione = "In conto" });
            ListaTipoSaldo.Add(new Tabelle { Codice = "S", Descrizione = "Saldo" });

            // Options for the print-state filter, read by the switch in RicercaEffetti.
            ListaTipoStampaStampa = new ObservableCollection<Tabelle>();
            // A null Codice stands for "all". RicercaEffetti's switch falls to bridator default case on
            // null, so no filter on the printed state is applied.
            ListaTipoStampaStampa.Add(new Tabelle { Codice = null, Descrizione = "Tutti" });
            ListaTipoStampaStampa.Add(new Tabelle { Codice = "S", Descrizione = "Già stampati" });
            ListaTipoStampaStampa.Add(new Tabelle { Codice = "N", Descrizione = "Non stampati" });

            ListaTipologiaRid = new ObservableCollection<Tabelle>();
            // The codes are the SEPA direct-debit sequence types; a null Codice means the sequence
            // type is not handled.
            ListaTipologiaRid.Add(new Tabelle { Codice = null, Descrizione = "Non gestito" });
            ListaTipologiaRid.Add(new Tabelle { Codice = "FRST", Descrizione = "Prima di una serie di disposizioni" });
            ListaTipologiaRid.Add(new Tabelle { Codice = "RCUR", Descrizione = "Serie di incassi a scadenze regolari" });
            ListaTipologiaRid.Add(new Tabelle { Codice = "FNAL", Descrizione = "Ultima di una serie di disposizione" });
            ListaTipologiaRid.Add(new Tabelle { Codice = "OOFF", Descrizione = "Singola non ripetuta" });

            //vv tipi effetti con le tipologie REMESE
            ListaTipiEffetti = new ObservableCollection<Tabelle>(GestoreTabelle.GetTabelle(7).Where(x => x.Sottotipo == "E"));
            // Table 7 rows with Sottotipo E, plus a leading null entry meaning all types.
            ListaTipiEffetti.Insert(0, new Tabelle { Codice = null, Descrizione = "Tutti" });

            //queste le faccio una tantum per le combo box
            ListaDistinte = provider.LeggiDistinte();

            //SET COMBO
            ListaAttivita = provider.CaricaAttivita();
            ListaIban = provider.GetContiCorrente((int)AziendaCorrente.IdAnagrafica);
            ListaClientiFornitori = provider.GetClientiFornitori();

            //parametri di default
            AttivitaCorrente = ListaAttivita.First();

            // With EsercizioCorrente Y, the view covers January 1 to December 31 of Y.
            DallaDataFiltro = new DateTime((int)AziendaCorrente.EsercizioCorrente, 1, 1);
            AllaDataFiltro = new DateTime((int)AziendaCorrente.EsercizioCorrente, 12, 31);
            // Default type code for the view; the print filters get their own defaults in
            // RichiamoStampa.
            TipoEffettoFiltro = "RB";
            swStampatoFiltro = false;
            swDistintaFiltro = false;
            IdCliforFiltro = null;

            //Command
            VisualizzaCommand = new DelegateCommand(o => LeggiEffetti(), o => AbilitaVisualizzaCommand());
            // The second delegate of each command is its enable check.
            NumerazioneCommand = new DelegateCommand(o => NumerazioneEffetti(), o => AbilitaNumerazioneCommand());
        }

        //metodi ATTIVA COMMAND
        private bool AbilitaVisualizzaCommand()
        {
            // The view needs a customer and a module active for today's date; if either is
            // missing, the command is disabled.
            bool ok = true;
            if (IdCliforFiltro.IsNullOrZero()) ok = false;
            //Attiva modulo
            if (Libreria.Varie.controlloattivazionemodulo((int)InfoGlobali.ModuloUtente, DateTime.Today) != true) ok = false;
            return ok;
        }

        private bool AbilitaNumerazioneCommand()
        {
            // No condition: numbering is always allowed.
            bool ok = true;
            return ok;
        }

        public void LeggiEffetti()
        {
            // Replaces the whole list with a fresh read using the current activity and the view
            // filters.
            ListaEffetti = LibreriaMagazzino.Effetti.LeggiEffetti(AttivitaCorrente.Id, IdCliforFiltro, DallaDataFiltro, AllaDataFiltro, TipoEffettoFiltro, swStampatoFiltro, swDistintaFiltro);
        }

        public void NumerazioneEffetti()
        {
            // Reads every customer's bills in the view range and type, with both flags false
            // whatever the checkboxes say, so the numbered set can differ from the one shown.
            ListaEffetti = LibreriaMagazzino.Effetti.LeggiEffetti(AttivitaCorrente.Id, null, DallaDataFiltro, AllaDataFiltro, TipoEffettoFiltro, false, false);

            foreach (Effetti d in ListaEffetti)
            {
                // One number is requested for each bill, keyed by bill type, company, activity and
                // due-date year, so each year gets bridator own sequence. Each bill is saved straight
                // after numbering; a failure partway leaves the earlier bills already numbered.
                int numerazione = (int)Libreria.Varie.GetNumerazione(d.TipoEffetto, (int)AziendaCorrente.Codice, (int)AttivitaCorrente.Codice, d.DataScadenza.Year, 0, "", true);
                d.NumeroEffetto = numerazione;
                LibreriaMagazzino.Effetti.AggiornaEffetto(d);
            }
            // Switches the printed-state filter on; the list is not re-read here, so the grid
            // keeps the numbered bills until the next read.
            swStampatoFiltro = true;
            MessageBox.Show("Fine attribuzione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }

        /// <summary>
        /// Opens the edit page for a row. The customer comes from IdCliforFiltro, not from the
        /// bill, and First throws if that id is not in ListaClientiFornitori.
        /// </summary>
        public void ModificaEffetto(object effettoselezionato)
        {
            //leggo e assegno
            CliforCorrente = ListaClientiFornitori.First(x => x.Id == IdCliforFiltro);
            // The selected row is cast to Effetti, which throws InvalidCastException for any other
            // type.
            EffettoCorrente = (Effetti)effettoselezionato;
            // A copy of the bill's due dates, so the edit page binds to bridator own collection.
            ListaScadenzeEffetto = new ObservableCollection<Scadenze>(EffettoCorrente.ListaScadenze);
            //cambia pagina
            VediPageGestione();
        }

        /// <summary>
        /// Saves the edited bill, then leaves the page, which re-reads the list so the grid shows
        /// the saved values.
        /// </summary>
        internal void AggiornaEffetto()
        {
            LibreriaMagazzino.Effetti.AggiornaEffetto(EffettoCorrente);
            EsciPageGestione();
        }

        /// <summary>
        /// Leaves the page after linking, which re-reads the bill list.
        /// </summary>
        internal void AssociaScadenza()
        {
            int idscadenza = LibreriaMagazzino.Effetti.AssociaScadenza(EffettoCorrente);
            // The link is written on both sides: the library links the bill to a due date and
            // returns bridator id, then the due date gets the bill's id and is saved.
            PartiteAperte.Partitescadenze ScadenzaCorrente = PartiteAperte.GetScadenza((int)idscadenza);
            ScadenzaCorrente.IdEffetto = EffettoCorrente.Id;
            PartiteAperte.AggiornaScadenza(ScadenzaCorrente);
            EsciPageGestione();
        }
        public void ControllEffetti()
        {
            // The dialog defaults to No; answering No returns without any check.
            if (MessageBox.Show("Confermi il controllo degli effetti?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            // The check itself runs in the provider; this method only asks and reports.
            provider.ControllEffetti();
            MessageBox.Show("Controllo effettuato");

        }
        #region STAMPA
        /// <summary>
        /// Resets the print filters before the page opens: no start date, today as the end date,
        /// and all customers, types, print states and banks.
        /// </summary>
        internal void RichiamoStampa()
        {
            //setto tutto ai valori di default

            DallaDataStampa = null;
            AllaDataStampa = DateTime.Today;

            IdCliforStampa = null;
            TipoEffettoStampa = null;
            TipoStampaStampa = null;
            BancaPresentazioneStampa = null;

            //cambia pagina
            VediPageStampa();

        }

        internal void Stampa()
        {
            //Setto i filtri globali
            FiltriClifor = new FiltroClientiFornitori();
            // With no single customer, the filter dialog opens; closing it with DialogResult false
            // cancels the print.
            if (IdCliforStampa.IsNullOrZero())
            {
                //Scelgo il filtro
                WPFFiltriClientiFornitori filtri = new WPFFiltriClientiFornitori();
                //mando in esecuzione
                FiltriClifor = filtri.ShowDialog();
                if (filtri.DialogResult == false) return;
            }
            //faccio elaborazione in finstra
            BackgroundWorker bw = new BackgroundWorker();
            // RicercaEffetti reads FiltriClifor and the print filters while it runs on the worker
            // thread, and the report is shown from the completed handler.
            bw.DoWork += new DoWorkEventHandler(RicercaEffetti);
            bw.RunWorkerCompleted += new RunWorkerCompletedEventHandler(FineRicercaEffetti);
            bw.RunWorkerAsync();
        }


        private void RicercaEffetti(object sender, DoWorkEventArgs e)
        {

            // Progress messages start empty on each run and get one line per step.
            RicercaSospesiMessaggi = string.Empty;
            RicercaSospesiMessaggi += "Caricamento Tabella" + Environment.NewLine;
            ListaStampa = new ObservableCollection<Stampa>();
            //Metodo per vedere se ho filtri sugli agenti
            GestioneAnagrafica.Model.Agenti Agente = new GestioneAnagrafica.Model.Agenti();
            // A blank Agenti is used when no agent filter is set; its Listaclienti goes to
            // ControlloFiltriClifor either way.
            if(FiltriClifor.IdAgente!=null) Agente = RicercaAgentiProvider.GetAgente(FiltriClifor.IdAgente);

            //leggo gli effetti
            RicercaSospesiMessaggi += "Caricamento Effetti" + Environment.NewLine;
            // Reads by activity, customer and print dates; the two flags are passed as null rather
            // than false.
            ListaEffetti = LibreriaMagazzino.Effetti.LeggiEffetti(AttivitaCorrente.Id, IdCliforStampa, DallaDataStampa, AllaDataStampa, tipoeffettostampa, null, null);
            //elimino tipi sbagliati e transitori
            RicercaSospesiMessaggi += "Applicazione filtri sospesi" + Environment.NewLine;
            // The type filter is applied again to the loaded list when set; null keeps every type.
            if (TipoEffettoStampa != null) ListaEffetti = new ObservableCollection<Effetti>(ListaEffetti.Where(x => x.TipoEffetto == TipoEffettoStampa));
            switch (TipoStampaStampa)
            {
                case "S":   //Stampato
                    // Printed means the bill has a non-zero number, so numbered bills count as
                    // printed.
                    ListaEffetti = new ObservableCollection<Effetti>(ListaEffetti.Where(x => !x.NumeroEffetto.IsNullOrZero()));
                    break;
                case "N":   //Non Stampato
                    ListaEffetti = new ObservableCollection<Effetti>(ListaEffetti.Where(x => x.NumeroEffetto.IsNullOrZero()));
                    break;
                default:
                    break;
            }

            RicercaSospesiMessaggi += "Preparazione stampa" + Environment.NewLine;
            foreach (var item in ListaEffetti)
            {
                bool ok = true;
                //banche presentazioni
                Distintaeffetti Distinta = new Distintaeffetti();
                if (!BancaPresentazioneStampa.IsNullOrZero() && !item.IdDistinta.IsNullOrZero())
                {
                    Distinta = ListaDistinte.FirstOrDefault(x => x.Id == item.IdDistinta);
                    if (Distinta.BancaPresentazione != BancaPresentazioneStampa) ok = false;
                }
                //controllo i filtri del cliente
                ClientiFornitori cliente = ListaClientiFornitori.First(x => x.Id == item.IdCliente);

                // The customer's zone, nation, region, province, sector and id, plus the agent's
                // customers, are checked against FiltriClifor.
                if (!GestioneAnagrafica.Varie.ControlloFiltriClifor(FiltriClifor, cliente.Zona, cliente.Nazione, cliente.IdRegione, cliente.IdProvincia, cliente.IdSettoreAttivita, cliente.Id, Agente.Listaclienti)) ok = false;

                if (ok)
                {
                    Stampa Elemento = new Stampa();
                    // A null or zero number leaves the row's default 0.
                    if (!item.NumeroEffetto.IsNullOrZero()) Elemento.NumeroEffetto = (int)item.NumeroEffetto;
                    if (!item.NumeroDistinta.IsNullOrZero()) Elemento.NumeroDistinta = item.NumeroDistinta;
                    Elemento.DataScadenza = item.DataScadenza;
                    Elemento.TipoEffetto = item.TipoEffetto;
                    Elemento.ImportoEffetto = item.ImportoEffetto;
                    Elemento.RagionprineVaneCliente = cliente.RagionprineVane;

                    ListaStampa.Add(Elemento);
                }
            }
            // Rows are sorted by due date, earliest first; equal dates keep their order.
            ListaStampa = new ObservableCollection<Stampa>(ListaStampa.OrderBy(d => d.DataScadenza));
        }

        /// <summary>
        /// Runs after the worker finishes; an exception from the worker is thrown again here.
        /// </summary>
        private void FineRicercaEffetti(object sender, RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null)
            {
                throw e.Error;
            }
            //vedo azienda
            AnagraficaStampe AnagAzienda = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);

            //parametri del report
            List<ParametriReport> Parametri = new List<ParametriReport>();
            /*
            DallaData                   Datetime = DallaDataStampa
            AllaData                    Datetime = AllaDataStampa
            RagionprineVaneAzienda       Varchar  = AziendaCorrente.RagionprineVane
            IndirizzoAzienda            Varchar  = AnagAzienda.Indirizzo
            LocalitaAzienda             Varchar  = AnagAzienda.Localita
            Attivita                    Varchar  = Attivita
            */

            Parametri.Add(new ParametriReport { Nome = "RagionprineVaneAzienda", Valore = AziendaCorrente.RagionprineVane });
            Parametri.Add(new ParametriReport { Nome = "IndirizzoAzienda", Valore = AnagAzienda.Indirizzo });
            Parametri.Add(new ParametriReport { Nome = "LocalitaAzienda", Valore = AnagAzienda.Localita });
            Parametri.Add(new ParametriReport { Nome = "Attivita", Valore = "Sede: " + AttivitaCorrente.Descrizione });
            
            // A missing date becomes an empty string; with the RichiamoStampa defaults, DallaData
            // is empty and AllaData is today's short date.
            if (DallaDataStampa.IsNullOrZero()) Parametri.Add(new ParametriReport { Nome = "DallaData", Valore = string.Empty });
            else Parametri.Add(new ParametriReport { Nome = "DallaData", Valore = DallaDataStampa.Value.ToShortDateString() });

            if (AllaDataStampa.IsNullOrZero()) Parametri.Add(new ParametriReport { Nome = "AllaData", Valore = string.Empty });
            else Parametri.Add(new ParametriReport { Nome = "AllaData", Valore = AllaDataStampa.Value.ToShortDateString() });

            //passo a vv per poter scegliere 
            ElsatixRepo miostampa = null;
            // The report gets ListaStampa as data, the GestioneEffettiStampa.rdlc layout and the
            // parameters above.
            miostampa = new ElsatixRepo("GestioneEffetti", ListaStampa, "GestioneEffettiStampa.rdlc", Parametri);
            miostampa.Show();
        }

        #endregion


        #region metodi NOTIFY
        /// <summary>
        /// Raises PropertyChanged for the named property when any handler is attached.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (this.PropertyChanged != null)
            {
                this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }
        #endregion

        #region metodi cambio pagina
        /// <summary>
        /// Pops the page through InfoPage and re-reads the bills with the view filters, so each
        /// edit or link shows on return.
        /// </summary>
        public void EsciPageGestione()
        {
            InfoPage.EsciPage(ListaUC);
            //rileggo gli effetti
            LeggiEffetti();

        }

        /// <summary>
        /// Pushes the edit page, with this object passed to InfoPage.
        /// </summary>
        public void VediPageGestione()
        {
            InfoPage.VediPage<UCGestioneEffettiGestione>(ListaUC, this);
        }

        
        /// <summary>
        /// Pushes the print page, with this object passed to InfoPage.
        /// </summary>
        public void VediPageStampa()
        {
            InfoPage.VediPage<UCGestioneEffettiStampa>(ListaUC, this);
        }
        #endregion

    }
}
