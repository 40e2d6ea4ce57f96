/*
 * A WPF view-model behind an agent list page and an agent detail page, bound through
 * INotifyPropertyChanged and DelegateCommand. The constructor loads every lookup list from
 * AgentiProvider and builds fixed code tables. The list page shows ElencoAgenti through
 * ListaAgentiView, filtered by the FiltroAgenti text. Aggiungi and Modifica set ItemCorrente and
 * open the detail control on the ListaUC stack, and EsciPageGestione reloads the list and goes
 * back. On the detail page three child lists of the current agent (clients, sub-agents and
 * commissions) each have a current row, Abilita predicates that gate their save and delete
 * commands, and a Leggi method that reloads the list from the provider after every change.
 */
using Controlli;
using Controlli.Command;
using Libreria;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria.GestioneTabelle;
using Main;
using Agenti.DataAccess;
using Agenti.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;


namespace Agenti.VVModel
{
    /// <summary>
    /// Holds all state for both pages in one instance, so the list page and the detail page see the
    /// same ElencoAgenti, ItemCorrente and lookup lists; ListaUC must be assigned by the caller
    /// before any navigation, because nothing here creates it.
    /// </summary>
    public class AgentiVVM : INotifyPropertyChanged
    {
        #region PageFunction
        /// <summary>
        /// Navigation stack passed to InfoPage.VediPage and InfoPage.EsciPage; Aggiorna reads the
        /// control on top of it with Peek and casts it to UCAgentiGestione.
        /// </summary>
        public Stack<UserControl> ListaUC;

        #endregion PageFunction

        #region Proprietà

        /// <summary>
        /// Loaded once in the constructor for the company id in InfoGlobali; its RagionprineVane is
        /// the first parameter of both reports.
        /// </summary>
        public Aziende AziendaCorrente { get; set; }      
        #region ListaAgenti
        /// <summary>
        /// Starts as null, so until the user types, ListaAgentiViewFiltro lets every agent through.
        /// </summary>
        string filtroagenti = null;
        /// <summary>
        /// Default view of ElencoAgenti; it is assigned again in the FiltroAgenti setter and in
        /// EsciPageGestione, and the constructor sets it without a filter, so the first list shows
        /// every agent.
        /// </summary>
        public ICollectionView ListaAgentiView;
        /// <summary>
        /// The eight commands come in save/delete pairs for the agent, its clients, its sub-agents
        /// and its commissions; each pair is built in the constructor with an Abilita method as its
        /// can-execute predicate.
        /// </summary>
        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }
        public DelegateCommand AggiornaCliforCommand { get; private set; }
        public DelegateCommand CancellaCliforCommand { get; private set; }
        public DelegateCommand AggiornaSubAgenteCommand { get; private set; }
        public DelegateCommand CancellaSubAgenteCommand { get; private set; }
        public DelegateCommand AggiornaProvvigioniCommand { get; private set; }
        public DelegateCommand CancellaProvvigioniCommand { get; private set; }

        private Model.Agenti itemcorrente;
        public Model.Agenti ItemCorrente
        {
            get { return itemcorrente; }
            set
            {
                itemcorrente = value;
                OnPropertyChanged("ItemCorrente");
            }
        }
        private Model.Agenticlifor agentecliforcorrente;
        public Model.Agenticlifor AgenteCliforCorrente
        {
            get { return agentecliforcorrente; }
            set
            {
                agentecliforcorrente = value;
                OnPropertyChanged("AgenteCliforCorrente");
            }
        }
        private Model.Agentisubagenti agentesubagentecorrente;
        public Model.Agentisubagenti AgenteSubAgenteCorrente
        {
            get { return agentesubagentecorrente; }
            set
            {
                agentesubagentecorrente = value;
                OnPropertyChanged("AgenteSubAgenteCorrente");
            }
        }
        private ObservableCollection<Model.Clifordestinazioni> listaclifordestinazioni;
        public ObservableCollection<Model.Clifordestinazioni> ListaCliforDestinazioni
        {
            get { return listaclifordestinazioni; }
            set
            {
                listaclifordestinazioni = value;
                OnPropertyChanged("ListaCliforDestinazioni");
            }
        }
        private Model.Agentiprovvigioni agenteprovvigionecorrente;
        public Model.Agentiprovvigioni AgenteProvvigioneCorrente
        {
            get { return agenteprovvigionecorrente; }
            set
            {
                agenteprovvigionecorrente = value;
                OnPropertyChanged("AgenteProvvigioneCorrente");
            }
        }
        /// <summary>
        /// In the code shown, these sw flags are only ever set to false: LeggiListaClienti clears
        /// swAgenteclifor, AggiornaSubAgente clears swSubagente, and AggiornaProvvigioni clears
        /// swProvvigioni together with the four per-kind flags below it.
        /// </summary>
        private bool swagenteclifor;
        public bool swAgenteclifor
        {
            get { return swagenteclifor; }
            set
            {
                swagenteclifor = value;
                OnPropertyChanged("swAgenteclifor");
            }
        }
        private bool swsubagente;
        public bool swSubagente
        {
            get { return swsubagente; }
            set
            {
                swsubagente = value;
                OnPropertyChanged("swSubagente");
            }
        }
        private bool swprovvigioni;
        public bool swProvvigioni
        {
            get { return swprovvigioni; }
            set
            {
                swprovvigioni = value;
                OnPropertyChanged("swProvvigioni");
            }
        }
        private bool swprovvigionicliente;
        public bool swProvvigionicliente
        {
            get { return swprovvigionicliente; }
            set
            {
                swprovvigionicliente = value;
                OnPropertyChanged("swProvvigionicliente");
            }
        }
        private bool swprovvigionilistino;
        public bool swProvvigionilistino
        {
            get { return swprovvigionilistino; }
            set
            {
                swprovvigionilistino = value;
                OnPropertyChanged("swProvvigionilistino");
            }
        }
        private bool swprovvigioniarticolo;
        public bool swProvvigioniarticolo
        {
            get { return swprovvigioniarticolo; }
            set
            {
                swprovvigioniarticolo = value;
                OnPropertyChanged("swProvvigioniarticolo");
            }
        }
        private bool swprovvigionicategoria;
        public bool swProvvigionicategoria
        {
            get { return swprovvigionicategoria; }
            set
            {
                swprovvigionicategoria = value;
                OnPropertyChanged("swProvvigionicategoria");
            }
        }

        /// <summary>
        /// Set to 1 by the constructor and raised to the binding like the other properties.
        /// </summary>
        private int numerotabcontrol;
        public int NumeroTabControl
        {
            get { return numerotabcontrol; }
            set
            {
                numerotabcontrol = value;
                OnPropertyChanged("NumeroTabControl");
            }
        }

        /// <summary>
        /// Every read and write of agents, clients, sub-agents and commissions goes through this
        /// provider; it is assigned first in the constructor because all the loads after it depend
        /// on it.
        /// </summary>
        private AgentiProvider provider;
        /// <summary>
        /// Summary rows for the list page, replaced whole by EsciPageGestione; it is also the
        /// source for AgenteDuplicato, for the code lookup in ImportaClienti and for the sub-agent
        /// candidates in LeggiSubAgenti, so those checks see the list as of the last reload.
        /// </summary>
        private ObservableCollection<Model.ListaAgenti> elencoagenti;
        public ObservableCollection<Model.ListaAgenti> ElencoAgenti
        {
            get { return elencoagenti; }
            set
            {
                elencoagenti = value;
                OnPropertyChanged("ElencoAgenti");
            }
        }
        private ObservableCollection<Model.Agenti> listaagenti;
        public ObservableCollection<Model.Agenti> ListaAgenti
        {
            get { return listaagenti; }
            set
            {
                listaagenti = value;
                OnPropertyChanged("ListaAgenti");
            }
        }
        public ObservableCollection<Model.Listinovendita> ListaListini { get; set; }
        public ObservableCollection<Model.Articoli> ListaArticoli { get; set; }
        public ObservableCollection<Model.Categoriaprovvigioni> ListaCategorie { get; set; }
        public ObservableCollection<Model.Produttori> ListaProduttori { get; set; }
        /// <summary>
        /// Rebuilt by LeggiSubAgenti each time it runs; the setter raises the change, so a bound
        /// combo box picks up the new collection.
        /// </summary>
        private ObservableCollection<ListaAgenti> listaSubagenti;
        public ObservableCollection<ListaAgenti> ListaSubagenti
        {
            get { return listaSubagenti; }
            set
            {
                listaSubagenti = value;
                OnPropertyChanged("ListaSubagenti");
            }
        }
        /// <summary>
        /// Fixed code tables built in the constructor; the same letters stand for different things
        /// in different tables, for example "A" is agent invoicing in ListaTipiAgenti but advance
        /// payment in ListaCalcoloProvvigioni.
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipiAgenti { get; set; }
        public ObservableCollection<Tabelle> ListaCalcoloProvvigioni { get; set; }
        public ObservableCollection<Tabelle> ListaTipoCalcolo { get; set; }
        public ObservableCollection<Tabelle> ListaTipoProvvigioni { get; set; }
        /// <summary>
        /// Besides feeding the client pickers, this list is where both report methods look up the
        /// agent's name by ItemCorrente.IdClifor.
        /// </summary>
        public ObservableCollection<Model.ClientiFornitori> ListaClientiFornitori { get; set; }
        private Model.ClientiFornitori clientecorrente;
        public Model.ClientiFornitori ClienteCorrente
        {
            get { return clientecorrente; }
            set
            {
                clientecorrente = value;
                OnPropertyChanged("ClienteCorrente");
            }
        }
        private Model.Listinovendita listinocorrente;
        public Model.Listinovendita ListinoCorrente
        {
            get { return listinocorrente; }
            set
            {
                listinocorrente = value;
                OnPropertyChanged("ListinoCorrente");
            }
        }
        private Model.Articoli articolocorrente;
        public Model.Articoli ArticoloCorrente
        {
            get { return articolocorrente; }
            set
            {
                articolocorrente = value;
                OnPropertyChanged("ArticoloCorrente");
            }
        }
        private Model.Produttori produttorecorrente;
        public Model.Produttori ProduttoreCorrente
        {
            get { return produttorecorrente; }
            set
            {
                produttorecorrente = value;
                OnPropertyChanged("ProduttoreCorrente");
            }
        }
        private Model.Categoriaprovvigioni categoriacorrente;
        public Model.Categoriaprovvigioni CategoriaCorrente
        {
            get { return categoriacorrente; }
            set
            {
                categoriacorrente = value;
                OnPropertyChanged("CategoriaCorrente");
            }
        }
        private ObservableCollection<Model.Raggruppamentoarticoli> listaraggruppamenti;
        public ObservableCollection<Model.Raggruppamentoarticoli> ListaRaggruppamenti
        {
            get { return listaraggruppamenti; }
            set
            {
                listaraggruppamenti = value;
                OnPropertyChanged("ListaRaggruppamenti");
            }
        }

        /// <summary>
        /// The view is fetched again on every change because ElencoAgenti is replaced after each
        /// exit from the detail page, and a new collection has bridator own default view.
        /// </summary>
        public string FiltroAgenti
        {
            get { return filtroagenti; }
            set
            {
                filtroagenti=value;
                // Assigning Filter makes the view re-run the predicate, which is what applies the
                // new text; the value is stored before this so the predicate reads the new text.
                ListaAgentiView = CollectionViewSource.GetDefaultView(ElencoAgenti);
                ListaAgentiView.Filter = ListaAgentiViewFiltro;
                OnPropertyChanged("FiltroAgenti");
            }
        }
        /// <summary>
        /// The match is a case-insensitive substring of RagionprineVane. An empty filter shows every
        /// agent, and items of any other type are hidden.
        /// </summary>
        bool ListaAgentiViewFiltro(object item)
        {
           ListaAgenti m = item as ListaAgenti;
            if (m == null)
                return false;
            // Both sides are upper-cased, so a filter of "ros" keeps both "ROSSI SRL" and
            // "Carosello" because each contains "ROS".
            if (!String.IsNullOrEmpty(FiltroAgenti))
                if (!m.RagionprineVane.ToUpper().Contains(FiltroAgenti.ToUpper()))
                    return false;
            return true;
        }
        #endregion

        #endregion

        #region Costruttori

        /// <summary>
        /// The lookup lists are loaded before the commands are created, and
        /// InfoGlobali.IdAziendaCorrente must have a value here because its Value is read both in
        /// the constructor and in Aggiungi.
        /// </summary>
        public AgentiVVM(AgentiProvider provider)
        {           
            this.provider = provider;
          
            // carico tutte le liste a disposizione
            ElencoAgenti = this.provider.GetAgenti();
            ListaClientiFornitori = provider.GetClientiFornitori();           
            ListaListini = provider.GetListini();
            ListaArticoli = provider.GetArticoli();
            ListaCategorie = provider.GetCategorie();
            ListaProduttori = this.provider.GetProduttori();
            ListaRaggruppamenti = provider.Getraggruppamenti();
            // creo le tipologie di agenti
            ListaTipiAgenti = new ObservableCollection<Tabelle>();
            ListaTipiAgenti.Add(new Tabelle { Codice = "A", Descrizione = "Fatturazione agente" });
            ListaTipiAgenti.Add(new Tabelle { Codice = "D", Descrizione = "Fatturazione diretta" });
            // creo le tipologie di applicazione scaglioni
            ListaCalcoloProvvigioni = new ObservableCollection<Tabelle>();
            ListaCalcoloProvvigioni.Add(new Tabelle { Codice = "S", Descrizione = "Saldo" });
            ListaCalcoloProvvigioni.Add(new Tabelle { Codice = "A", Descrizione = "Acconto" });
            ListaCalcoloProvvigioni.Add(new Tabelle { Codice = "E", Descrizione = "Emissione fattura" });
            // creo tipologia di calcolo
            ListaTipoCalcolo = new ObservableCollection<Tabelle>();
            ListaTipoCalcolo.Add(new Tabelle { Codice = "I", Descrizione = "Imponibile" });
            ListaTipoCalcolo.Add(new Tabelle { Codice = "P", Descrizione = "Provvigione" });
            // creo la tipologia delle provvigioni
            ListaTipoProvvigioni = new ObservableCollection<Tabelle>();
            ListaTipoProvvigioni.Add(new Tabelle { Codice = "P", Descrizione = "Percentuale" });
            ListaTipoProvvigioni.Add(new Tabelle { Codice = "I", Descrizione = "Importo fisso" });
            ListaTipoProvvigioni.Add(new Tabelle { Codice = "S", Descrizione = "Importo da sottrarre dal totale provvigionabile" });

            // Each can-execute lambda ignores its parameter and reads the current row properties
            // at the time the command system asks.
            AggiornaCommand = new DelegateCommand(o => Aggiorna(), o => AbilitaAggiornaCommand());
            CancellaCommand = new DelegateCommand(o => Cancella(), o => AbilitaCancellaCommand());            
            AggiornaCliforCommand = new DelegateCommand(o => AggiornaClifor(), o => AbilitaAggiornaCliforCommand());            
            CancellaCliforCommand = new DelegateCommand(o => CancellaClifor(), o => AbilitaCancellaCliforCommand());
            AggiornaSubAgenteCommand = new DelegateCommand(o => AggiornaSubAgente(), o => AbilitaAggiornaSubAgenteCommand());
            CancellaSubAgenteCommand = new DelegateCommand(o => CancellaSubAgente(), o => AbilitaCancellaSubAgenteCommand());
            AggiornaProvvigioniCommand = new DelegateCommand(o => AggiornaProvvigioni(), o => AbilitaAggiornaProvvigioniCommand());
            CancellaProvvigioniCommand = new DelegateCommand(o => CancellaProvvigioni(), o => AbilitaCancellaProvvigioniCommand());
            AziendaCorrente = RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente.Value);
            NumeroTabControl = 1;
            ListaAgentiView = CollectionViewSource.GetDefaultView(ElencoAgenti);
        }

        #endregion
        #region AbilitaCommand
        /// <summary>
        /// Enabled only when the agent is valid, is not a duplicate and has a client linked.
        /// AgenteDuplicato runs on every evaluation and, on a hit, shows a message and sets
        /// IdClifor to 0, so the IdClifor check then fails as well. Example: ElencoAgenti holds
        /// agent Id 3 with Idclifor 12; editing agent Id 5 and choosing client 12 shows the
        /// message, clears IdClifor and returns false.
        /// </summary>
        private bool AbilitaAggiornaCommand()
        {
            bool swok = ItemCorrente.IsValid;
            if (AgenteDuplicato())
                swok = false;
            if (ItemCorrente.IdClifor == 0)
                swok = false;
            return swok;
        }
        /// <summary>
        /// Deletion is offered only for an agent already stored, that is with a non-zero Id.
        /// </summary>
        private bool AbilitaCancellaCommand()
        {
            if (ItemCorrente.Id != 0)
                return true;
            else return false;
        }

        #endregion

        #region Methods

        //Aggiungi
        public void Aggiungi()
        {
            // The new agent is tied to the current company before the detail page opens, so the
            // save carries IdAziende.
            ItemCorrente = new Model.Agenti();
            ItemCorrente.IdAziende = InfoGlobali.IdAziendaCorrente.Value;
            VediPageGestione();
        }
        // aggiorna
        public void Aggiorna()
        {
            // When the provider reports failure nothing else happens; on success the page stays
            // open and only the height of the detail control on top of ListaUC is changed.
            if (!provider.Aggiorna(ItemCorrente))
                return;
            UCAgentiGestione uc = ListaUC.Peek() as UCAgentiGestione;
            uc.Height = 635;
        }

        //Cancella
        public void Cancella()
        {
            // No is the default button, so pressing Enter keeps the agent; after a successful
            // delete the page is closed, which also reloads the list.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            if (!provider.Cancella(ItemCorrente))
                return;
            EsciPageGestione();
        }
        public void Modifica(ListaAgenti item)
        {
            // The list row carries only summary fields, so the full agent is read again from the
            // provider by its Id before the detail page opens.
            ItemCorrente = provider.LeggiAgente(item.Id);
            VediPageGestione();
        }
       public void EsciPageGestione()
        {
            // The list is reloaded before leaving the page so that adds, edits and deletes show
            // up; the filter is attached again so the current FiltroAgenti text still applies to
            // the new collection.
            ElencoAgenti = provider.GetAgenti();
            InfoPage.EsciPage(ListaUC);
            ListaAgentiView = CollectionViewSource.GetDefaultView(ElencoAgenti);
            ListaAgentiView.Filter = ListaAgentiViewFiltro;
        }
        public void VediPageGestione()
        {
            InfoPage.VediPage<UCAgentiGestione>(ListaUC, this);
        }

        // funzioni di controllo ___________________________________
        public bool AgenteDuplicato()
        {
            // An agent without a client (IdClifor 0) is never a duplicate. The agent's own row is
            // skipped by Id, so saving an existing agent does not clash with itself.
            if (ItemCorrente.IdClifor!=0)
            {
                if (ElencoAgenti.Where(x => x.Idclifor == ItemCorrente.IdClifor && x.Id!=ItemCorrente.Id).Count() > 0)
                {
                    MessageBox.Show("Agente già inserito", InfoGlobali.TipoRicercaAnagrafica, MessageBoxButton.OK, MessageBoxImage.Information);
                    ItemCorrente.IdClifor = 0;
                    return true;
                }
            }
            return false;
        }
       
        #endregion

        #region Clienti_______________________________________________________________________________________
        // controllo cliente duplicato
        public bool ClienteDuplicato()
        {
            // With no destination, or destination 0, the row clashes only with another row of the
            // same client whose IdDestinazione has no value; otherwise it clashes with a row of
            // the same client and the same destination. Example: stored rows (client 5, no
            // destination) and (client 5, destination 3); a new row for client 5 with destination
            // 0 is a duplicate, with destination 4 it is not. A null ListaAgenticlifor means no
            // duplicates.
            bool swret = false;
            if (ItemCorrente.ListaAgenticlifor!=null)
            {
                if (FunzioniNumeriche.IsNullOrZero(AgenteCliforCorrente.IdDestinazione))
                {
                    if (ItemCorrente.ListaAgenticlifor.Where(x => x.IdClifor == AgenteCliforCorrente.IdClifor && !x.IdDestinazione.HasValue && x.Id!=AgenteCliforCorrente.Id).Count() > 0)
                        swret = true;
                }
                else
                {
                    if (ItemCorrente.ListaAgenticlifor.Where(x => x.IdClifor == AgenteCliforCorrente.IdClifor && x.IdDestinazione == AgenteCliforCorrente.IdDestinazione && x.Id!=AgenteCliforCorrente.Id).Count() > 0)
                        swret = true;
                }
            }
            return swret;
        }
        // Clienti Command        
        private bool AbilitaAggiornaCliforCommand()
        {
            // When IdClifor is non-zero the result is set from the duplicate check alone; with
            // IdClifor 0 it is the row's IsValid value, and without a current row the save is
            // disabled.
            bool swok = false;
            if (AgenteCliforCorrente != null)
            {
                swok = AgenteCliforCorrente.IsValid;
                if (AgenteCliforCorrente.IdClifor != 0)
                    swok = !ClienteDuplicato();
            }
                return swok;
        }
        private bool AbilitaCancellaCliforCommand()
        {
            // Only a stored client row, with a non-zero Id, can be deleted; with no current row
            // the command stays disabled.
            bool swok = false;
            if (AgenteCliforCorrente != null)
            {
                if (AgenteCliforCorrente.Id != 0)
                    swok = true;
                else swok = false;
            }
            return swok;
        }
        private void AggiornaClifor()
        {
            // After saving, the whole client list is read again, which also clears swAgenteclifor.
            provider.AggiornaAgenticliente(AgenteCliforCorrente);
            LeggiListaClienti();
        }
        private void CancellaClifor() 
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            // The row is deleted by Id and the list reloaded, so the current row no longer appears
            // in it.
            provider.CancellaCliente(AgenteCliforCorrente.Id);
            LeggiListaClienti();
        }
        public void LeggiListaClienti()
        {
            // The list on ItemCorrente is replaced with a fresh copy from the provider, keyed by
            // the agent's Id.
            ItemCorrente.ListaAgenticlifor = provider.GetAgentiCliente(ItemCorrente.Id);
            swAgenteclifor = false;
        }

        internal void LeggiDestinazione()
        {
            // Loads the destinations of the client picked on the current client row, so
            // AgenteCliforCorrente must be set before this runs.
            ListaCliforDestinazioni=provider.GetDestinazioni(AgenteCliforCorrente.IdClifor);
        }
        public void StampaClienti()
        {
            // The report gets two parameters, the company name and the agent name; First throws if
            // ItemCorrente.IdClifor is not in ListaClientiFornitori, so the agent must have a
            // client linked.
            List<ParametriReport> listaparam = new();
            ParametriReport pr = new ParametriReport();
            pr.Nome = "RagionprineVaneAzienda";
            pr.Valore = AziendaCorrente.RagionprineVane;
            listaparam.Add(pr);
            ParametriReport prd = new ParametriReport();
            prd.Nome = "Agente";
            prd.Valore = ListaClientiFornitori.First(x => x.Id == ItemCorrente.IdClifor).RagionprineVane;
            listaparam.Add(prd);
            // The report data source is the agent's client list as currently held on ItemCorrente,
            // not a fresh read.
            ElsatixRepo Report = new ElsatixRepo("Agenti", ItemCorrente.ListaAgenticlifor, "AgentiClienti.rdlc", listaparam);
            Report.ShowDialog();
        }

        /// <summary>
        /// The clients of another agent, chosen by bridator numeric code, are moved onto the current
        /// agent. A client whose IdClifor is already linked here is not copied again. Bridator row on
        /// the source agent is deleted all the same.
        /// </summary>
        public void ImportaClienti()
        {
            InputBox ib = new InputBox("Codice agente", TipoTexbox.IntegerPositivo,6);
             ib.ShowDialog();
            // An empty entry ends the import without doing anything.
            if (!String.IsNullOrEmpty(ib.Valore.ToString()))
            {
                int cod = ib.ValoreIntero;
               // An agent code not present in ElencoAgenti also ends the import silently.
               if( ElencoAgenti.FirstOrDefault(x=>x.Codice==cod)==null)
                    return;
                // The source agent is read in full from the provider to get its client rows.
                Agenti.Model.Agenti ag = provider.LeggiAgente(ElencoAgenti.FirstOrDefault(x => x.Codice == cod).Id);
                int nr = 0;
                foreach (Model.Agenticlifor cli in ag.ListaAgenticlifor)
                {
                   // Only IdClifor is compared, so if the source agent has client 5 with two
                   // destinations, only the first one reached is copied when client 5 is not yet
                   // linked, and neither is copied when it already is.
                   if( ItemCorrente.ListaAgenticlifor.FirstOrDefault(x=>x.IdClifor==cli.IdClifor)==null)
                    {
                        Agenti.Model.Agenticlifor ac = new();
                        ac.IdAgenti = ItemCorrente.Id;
                        ac.IdClifor = cli.IdClifor;
                        ac.RagionprineVane = cli.RagionprineVane;
                        ac.IdDestinazione = cli.IdDestinazione;
                        ac.Destinazione = cli.Destinazione;
                        provider.AggiornaAgenticliente(ac);
                        // nr counts copied rows only, not rows deleted from the source agent.
                        nr++;
                    }
                    // This runs whether or not the client was copied, so the source agent always
                    // loses every one of bridator client rows.
                    provider.CancellaCliente(cli.Id);
                }
                // The current agent is read again so its client list shows the copied rows; this
                // replaces the ItemCorrente object, then the count is shown.
                ItemCorrente = provider.LeggiAgente(ItemCorrente.Id);
                MessageBox.Show("Fine importazione di nr. " + nr.ToString() + " clienti", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);               
            }
        }
        
        #endregion
        #region Subagenti _______________________________________________________________________________
        #region Subagenti Command
        /// <summary>
        /// Same pattern as the client rows: with a non-zero IdSubAgente the duplicate check alone
        /// decides, otherwise IsValid does.
        /// </summary>
        private bool AbilitaAggiornaSubAgenteCommand()
        {
            bool swok = false;
            if (AgenteSubAgenteCorrente != null)
            {
                swok = AgenteSubAgenteCorrente.IsValid;
                if (AgenteSubAgenteCorrente.IdSubAgente != 0)
                    swok = !SubAgenteDuplicato();
            }
            return swok;
        }
        /// <summary>
        /// Only a stored sub-agent row, with a non-zero Id, can be deleted.
        /// </summary>
        private bool AbilitaCancellaSubAgenteCommand()
        {
            bool swok = false;
            if (AgenteSubAgenteCorrente != null)
            {
                if (AgenteSubAgenteCorrente.Id != 0)
                    swok = true;
                else swok = false;
            }
            return swok;
        }
        private void AggiornaSubAgente()
        {
            // After saving, edit mode is closed and the list is rebuilt, so the saved row and bridator
            // Id appear.
            provider.AggiornaAgentisubagente(AgenteSubAgenteCorrente);
            swSubagente = false;
            LeggiSubAgenti();
        }
        private void CancellaSubAgente()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            // The link row is deleted by Id and the lists are rebuilt through LeggiSubAgenti.
            provider.CancellaSubAgente(AgenteSubAgenteCorrente.Id);
            LeggiSubAgenti();
        }
        #endregion
        internal void LeggiSubAgenti()
        {
            // An agent is never offered as bridator own sub-agent, so the candidate list is rebuilt
            // from ElencoAgenti without the current agent each time this runs.
            ListaSubagenti = new ObservableCollection<Model.ListaAgenti>(ElencoAgenti.Where(a => a.Id != ItemCorrente.Id));
            // An agent not yet saved (Id 0) has nothing stored, so the provider is not asked and
            // ListaSubAgente is left as it is.
            if (ItemCorrente.Id != 0)
                ItemCorrente.ListaSubAgente = provider.GetSubAgenti(ItemCorrente.Id);
            
        }
        // controllo subagente duplicato
        public bool SubAgenteDuplicato()
        {
            bool swret = false;
            // ListaSubAgente must be loaded before this runs, since it is queried without a null
            // check. Example: rows for sub-agents 4 and 9; choosing 9 on a new row is a duplicate,
            // while re-saving the stored row with 9 is not, because its own Id is skipped.
            if (ItemCorrente.ListaSubAgente.Where(x => x.IdSubAgente == AgenteSubAgenteCorrente.IdSubAgente && x.Id!=AgenteSubAgenteCorrente.Id).Count() > 0)
                swret = true;
            return swret;
        }
        #endregion

        #region Provvigioni__________________________________________________________________
        #region Command Provvigioni
        /// <summary>
        /// Unlike the client and sub-agent rows, both conditions must hold here: the duplicate
        /// check runs only when the row is valid, and its result then decides.
        /// </summary>
        private bool AbilitaAggiornaProvvigioniCommand()
        {
            bool swok = false;
            if (AgenteProvvigioneCorrente != null)
            {                
                swok = agenteprovvigionecorrente.IsValid;
                if(swok)
                  swok=!ProvvigioniDuplicato();
            }
            return swok;
        }
        /// <summary>
        /// Only a stored commission row, with a non-zero Id, can be deleted.
        /// </summary>
        private bool AbilitaCancellaProvvigioniCommand()
        {
            bool swok = false;
            if (AgenteProvvigioneCorrente != null)
            {
                if (AgenteProvvigioneCorrente.Id != 0)
                    swok = true;
                else swok = false;
            }
            return swok;
        }
        private void AggiornaProvvigioni()
        {
            // After saving, every commission flag is cleared and the list is read again.
            provider.AggiornaAgentiprovvigione(AgenteProvvigioneCorrente);
            swProvvigioni = false;
            swProvvigioniarticolo = false;
            swProvvigionicategoria = false;
            swProvvigionicliente = false;
            swProvvigionilistino = false;
            LeggiProvvigioni();
        }
        private void CancellaProvvigioni()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            // The delete goes through the public overload, then the list is reloaded here.
            CancellaProvvigioni(AgenteProvvigioneCorrente);                
            LeggiProvvigioni();
        }
        #endregion
        /// <summary>
        /// Deletes by Id with no confirmation and no reload; a caller using this directly has to
        /// call LeggiProvvigioni itself.
        /// </summary>
        public void CancellaProvvigioni(Model.Agentiprovvigioni provvigione)
        {
            provider.CancellaProvvigioni(provvigione.Id);
        }
        
        internal void LeggiProvvigioni()
        {
            // Replaces the commission list on ItemCorrente with a fresh read for the agent's Id.
            ItemCorrente.ListaProvvigioni = provider.GetProvvigioni(ItemCorrente.Id);
        }
         // controllo provvigioni duplicato
        public bool ProvvigioniDuplicato()
        {
            // The key is five fields: client, sales price list, article, commission category and
            // producer. A new row (Id 0) is compared with every stored row, a stored row with
            // every other row. Example: a stored row for client 7 with the other four fields
            // empty, and a new row for client 7 with the same empty fields, is a duplicate. Both
            // producer sides are cast to int?, so two empty values compare equal.
            bool swret = false;
            if (ItemCorrente.ListaProvvigioni!=null)
            {
                if (AgenteProvvigioneCorrente.Id == 0)
                {
                    if (ItemCorrente.ListaProvvigioni.Where(o => o.IdClifor == AgenteProvvigioneCorrente.IdClifor && o.IdListinoVendita == AgenteProvvigioneCorrente.IdListinoVendita
                    && o.IdArticoli == AgenteProvvigioneCorrente.IdArticoli && o.IdCategoriaProvvigioni == AgenteProvvigioneCorrente.IdCategoriaProvvigioni
                     && (int?)o.IdProduttore == (int?)AgenteProvvigioneCorrente.IdProduttore).Count() != 0)
                        swret = true;
                }
                else
                {
                    if (ItemCorrente.ListaProvvigioni.Where(o => o.Id != AgenteProvvigioneCorrente.Id && o.IdClifor == AgenteProvvigioneCorrente.IdClifor && o.IdListinoVendita == AgenteProvvigioneCorrente.IdListinoVendita
                    && o.IdArticoli == AgenteProvvigioneCorrente.IdArticoli && o.IdCategoriaProvvigioni == AgenteProvvigioneCorrente.IdCategoriaProvvigioni
                    && (int?)o.IdProduttore == (int?)AgenteProvvigioneCorrente.IdProduttore).Count() != 0)
                        swret = true;
                }
            }
            return swret;
        }
      
        public void StampaProvvigioni()
        {
            // Built like StampaClienti, including the need for the agent's client to be in
            // ListaClientiFornitori, but the data source is the commission list.
            List<ParametriReport> listaparam = new();
            ParametriReport pr = new ParametriReport();
            pr.Nome = "RagionprineVaneAzienda";
            pr.Valore = AziendaCorrente.RagionprineVane;
            listaparam.Add(pr);
            ParametriReport prd = new ParametriReport();
            prd.Nome = "Agente";
            prd.Valore = ListaClientiFornitori.First(x => x.Id == ItemCorrente.IdClifor).RagionprineVane;
            listaparam.Add(prd);
            ElsatixRepo Report = new ElsatixRepo("Agenti", ItemCorrente.ListaProvvigioni, "AgentiProvvigioni.rdlc", listaparam);
            Report.ShowDialog();
        }

        #endregion
               #region PropertyChanged        
        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// The name passed must match the property name exactly, casing included, for bindings such
        /// as swAgenteclifor to update.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        #endregion
    }
}
