/*
 * Builds sales invoices for recurring license and maintenance fees, and exposes the inputs and
 * totals to a WPF view through property change notification. The constructor loads lookup lists
 * and picks a default activity, document type, deposit, date and client mode. LeggiClientiInterno
 * or LeggiClientiInternoFe then fill ListaClientiInterno and a preview total. CreaFatture or
 * CreaFattureFe keep only the ticked clients and build one invoice per client in mode D, or one
 * per agent in mode A, through CreaTestataFattura, InserimentoArticolo, InserimentoCommento and
 * CalcoloPiedeFattura. FatturaCliente, RigoMovimento and PeriodoStampa are shared between these
 * steps, so a header must exist before any row is added.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using Fatturazione.DataAccess;
using Fatturazione.Model;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaMagazzino;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using Articoli = LibreriaMagazzino.Model.Articoli;

namespace Fatturazione.VVModel
{
    /// <summary>
    /// View model state for one billing run. Properties with a backing field raise PropertyChanged
    /// so bound controls refresh; the auto-properties, including the lists and IsElectronicInvoice,
    /// raise nothing when replaced.
    /// </summary>
    public class FatturazioneVVM : INotifyPropertyChanged
    {
        public event PropertyChangedEventHandler PropertyChanged;
        public UCFatturazione BillingControl;
        public Stack<System.Windows.Controls.UserControl> ListaUC;

        /// <summary>
        /// Loaded once in the constructor; its Id is cast to Int16 and written on every invoice
        /// header.
        /// </summary>
        public Aziende AziendaCorrente { get; set; }
        private Aziendeattivita attivitacorrente;
        public Aziendeattivita AttivitaCorrente
        {
            get { return this.attivitacorrente; }
            set
            {
                this.attivitacorrente = value;
                OnPropertyChanged("AttivitaCorrente");
            }
        }
        /// <summary>
        /// Filled by the provider in the constructor; the first entry becomes AttivitaCorrente.
        /// </summary>
        private ObservableCollection<Aziendeattivita> listaattivita;
        public ObservableCollection<Aziendeattivita> ListaAttivita
        {
            get { return this.listaattivita; }
            set
            {
                this.listaattivita = value;
                OnPropertyChanged("ListaAttivita");
            }
        }
        /// <summary>
        /// Holds the clients read for the chosen period. CreaFatture and CreaFattureFe replace it
        /// with only the ticked clients, so after a run the view shows just those.
        /// </summary>
        private ObservableCollection<Clientiinterno> listaclientiinterno;
        public ObservableCollection<Clientiinterno> ListaClientiInterno
        {
            get { return this.listaclientiinterno; }
            set
            {
                this.listaclientiinterno = value;
                OnPropertyChanged("ListaClientiInterno");
            }
        }
        /// <summary>
        /// CreaTestataFattura looks up the billed party here by id to copy price list, payment
        /// terms, IBAN, VAT exemption and grouping flags; a missing id makes First throw there.
        /// </summary>
        public ObservableCollection<ClientiFornitori> ListaClientiFornitori { get; set; }
        /// <summary>
        /// Holds exactly the two codes D and A built in the constructor; TipoClienti stores the
        /// chosen code and the invoice methods switch on it.
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipiClienti { get; set; }
        public ObservableCollection<Tabelle> ListaTipiFatturazione { get; set; }

        public ObservableCollection<Documentimagazzino> ListaDocumentiMagazzino { get; set; }
        private Documentimagazzino documentomagazzino;
        public Documentimagazzino DocumentoMagazzino
        {
            get { return this.documentomagazzino; }
            set
            {
                this.documentomagazzino = value;
                OnPropertyChanged("DocumentoMagazzino");
            }
        }
        public ObservableCollection<Deposito> ListaDepositi { get; set; }
        private Deposito deposito;
        public Deposito Deposito
        {
            get { return this.deposito; }
            set
            {
                this.deposito = value;
                OnPropertyChanged("Deposito");
            }
        }
        /// <summary>
        /// Used to map a product article to its fee article; CreaFatture calls First on it, so a
        /// product whose article id is not in this list throws.
        /// </summary>
        public ObservableCollection<Articoli> ListaArticoli { get; set; }
        public ObservableCollection<Lineavenditeacquisti> ListaLineaVenditaAcquisti { get; set; }
        /// <summary>
        /// Month number 1 to 12. Besides the YYYYMM period string, it picks the printed period in
        /// clcPeriodo and decides whether the yearly price index notice is added.
        /// </summary>
        private Int32 mesefatturazione;
        public Int32 MeseFatturazione
        {
            get { return this.mesefatturazione; }
            set
            {
                this.mesefatturazione = value;
                OnPropertyChanged("MeseFatturazione");
            }
        }
        private Int32 annofatturazione;
        public Int32 AnnoFatturazione
        {
            get { return this.annofatturazione; }
            set
            {
                this.annofatturazione = value;
                OnPropertyChanged("AnnoFatturazione");
            }
        }
        private DateTime datafatturazione;
        public DateTime DataFatturazione
        {
            get { return datafatturazione; }
            set
            {
                this.datafatturazione = value;
                OnPropertyChanged("DataFatturazione");
            }
        }
        /// <summary>
        /// Either D, for one invoice per client, or A, for one invoice per agent that groups that
        /// agent's clients.
        /// </summary>
        private String tipoclienti;
        public String TipoClienti
        {
            get { return this.tipoclienti; }
            set
            {
                this.tipoclienti = value;
                OnPropertyChanged("TipoClienti");
            }
        }
        /// <summary>
        /// Set to false by CreaFatture and true by CreaFattureFe before any header is built;
        /// CreaFatture(item) and CreaTestataFattura read it to choose rows and payment code.
        /// </summary>
        public bool IsElectronicInvoice { get; set; }
        public Dgmagazzino WarehouseSettings {  get; set; }
        /// <summary>
        /// Four-digit year followed by two-digit month, so month 3 gives a string ending in 03; a
        /// fixed prefix is added before it is stored on each header.
        /// </summary>
        private String periodofatturazione;

        public String PeriodoFatturazione
        {
            get { return this.periodofatturazione; }
            set
            {
                this.periodofatturazione = value;
                OnPropertyChanged("PeriodoFatturazione");
            }
        }
        /// <summary>
        /// Text of the printed period comment, rebuilt by clcPeriodo for each header and written as
        /// a row by CreaFatture.
        /// </summary>
        private String periodostampa;

        public String PeriodoStampa
        {
            get { return this.periodostampa; }
            set
            {
                this.periodostampa = value;
                OnPropertyChanged("PeriodoStampa");
            }
        }

        /// <summary>
        /// The invoice currently being built. CreaTestataFattura replaces it, and
        /// InserimentoArticolo, InserimentoCommento and CalcoloPiedeFattura all work on whatever it
        /// holds at that moment.
        /// </summary>
        private Movimentimagazzino fatturacliente;

        public Movimentimagazzino FatturaCliente
        {
            get { return this.fatturacliente; }
            set
            {
                this.fatturacliente = value;
                OnPropertyChanged("FatturaCliente");
            }
        }
        /// <summary>
        /// Number of the last row given out on the current invoice; reset to 0 per header and
        /// raised by one for each new row, with extra jumps that leave gaps between row groups.
        /// </summary>
        private Int32 rigomovimento;

        public Int32 RigoMovimento
        {
            get { return this.rigomovimento; }
            set
            {
                this.rigomovimento = value;
                OnPropertyChanged("RigoMovimento");
            }
        }
        /// <summary>
        /// Agent id of the invoice open in mode A; 0 means no agent invoice has been opened yet in
        /// this run.
        /// </summary>
        private Int32 agenteprecedente;

        public Int32 AgentePrecedente
        {
            get { return this.agenteprecedente; }
            set
            {
                this.agenteprecedente = value;
                OnPropertyChanged("AgentePrecedente");
            }
        }
        /// <summary>
        /// Preview total from LeggiClientiInterno; LeggiClientiInternoFe sets it to 0.
        /// </summary>
        private Decimal totalefatturazione;

        public Decimal TotaleFatturazione
        {
            get { return this.totalefatturazione; }
            set
            {
                this.totalefatturazione = value;
                OnPropertyChanged("TotaleFatturazione");
            }
        }
        /// <summary>
        /// Preview total from LeggiClientiInternoFe; LeggiClientiInterno sets it to 0.
        /// </summary>
        private Decimal totalefatturazionefe;

        public Decimal TotaleFatturazioneFE
        {
            get { return this.totalefatturazionefe; }
            set
            {
                this.totalefatturazionefe = value;
                OnPropertyChanged("TotaleFatturazioneFE");
            }
        }

        FatturazioneProvider provider;
        /// <summary>
        /// Loads all lookup lists before picking defaults, since the default selections are read
        /// from those lists. The run starts in mode D, dated today, for the current month and year.
        /// </summary>
        public FatturazioneVVM(FatturazioneProvider provider)
        {
            this.provider = provider;

            // Value throws if no current company id is set.
            this.AziendaCorrente = RicercaAziendaProvider.GetAzienda(InfoGlobali.IdAziendaCorrente.Value);

            this.WarehouseSettings = ArchiviProvider.GetDgMagazzino();
            // Loads the billing type table by its numeric code.
            this.ListaTipiFatturazione = GestoreTabelle.GetTabelle(20);
            this.ListaTipiClienti = new ObservableCollection<Tabelle>();
            this.ListaTipiClienti.Add(new Tabelle() { Codice = "D", Descrizione = "ZENRELOR" });
            this.ListaTipiClienti.Add(new Tabelle() { Codice = "A", Descrizione = "Agenti" });

            this.ListaAttivita = this.provider.CaricaAttivita();
            this.ListaClientiFornitori = provider.GetClientiFornitori();
            this.ListaDocumentiMagazzino = ArchiviProvider.GetDocumentiMagazzino();
            this.ListaDepositi = ArchiviProvider.GetDepositi();
            this.ListaArticoli = provider.GetArticoli();
            this.ListaLineaVenditaAcquisti = ArchiviProvider.GetLinee();

            // First throws if the provider returns no activities.
            this.AttivitaCorrente = (from a in this.ListaAttivita select a).First();
            this.MeseFatturazione = DateTime.Today.Month;
            this.AnnoFatturazione = DateTime.Today.Year;
            this.DataFatturazione = DateTime.Today;
            this.TipoClienti = "D";
            // First throws when no document type with this code exists, and the deposit lookup
            // below does the same for its code; both values are copied to every header.
            this.DocumentoMagazzino = (from a in this.ListaDocumentiMagazzino where a.Codice == "FVC" select a).First();
            this.Deposito = (from a in this.ListaDepositi where a.Codice == "3" select a).First();
        }

        /// <summary>
        /// Reads the clients due for the current mode, date, month and year, sorts them by name and
        /// sums what would be billed into TotaleFatturazione. Call it again after changing any of
        /// those inputs, since the invoice methods work only on the list it leaves.
        /// </summary>
        internal void LeggiClientiInterno()
        {
            this.ListaClientiInterno = provider.GetClientiZENRELOR(this.TipoClienti, this.DataFatturazione, this.MeseFatturazione, this.AnnoFatturazione);
            foreach (Clientiinterno itemc in this.ListaClientiInterno)
            {
                // One article lookup per product; the description is read later by the electronic
                // branch of CreaFatture(item).
                foreach (Prodottiinterno item in itemc.ListaProdotti)
                {
                    // Each product gets bridator article description, which is used later as a comment
                    // line on electronic invoices.
                    item.DescrizioneArticolo = ArchiviProvider.GetArticolo(item.IdArticoli).Descrizione;
                }
            }
            // Sorting builds a new collection, so the property setter fires and the view rebinds.
            this.ListaClientiInterno = new ObservableCollection<Clientiinterno>(from r in this.ListaClientiInterno orderby r.RagionprineVane select r);
            this.TotaleFatturazione = 0;
            this.TotaleFatturazioneFE = 0;
            foreach (Clientiinterno item in this.ListaClientiInterno)
            {
                foreach (var p in item.ListaProdotti)
                {
                    // A license counts only when it has an amount and a billing date, the date is
                    // on or before DataFatturazione, and it is not already marked billed; these
                    // match the license rows CreaFatture(item) adds.
                    if (!p.ImportoLicenza.IsNullOrZero() && !p.DataFatturazioneLicenza.IsNullOrZero() && p.DataFatturazioneLicenza <= this.DataFatturazione && !(p.swFatturato == true)) this.TotaleFatturazione = this.TotaleFatturazione + p.ImportoLicenza.Value;
                    foreach (var c in p.ListaCanoni)
                    {
                        // Fees in state S or N are skipped, and the discount is subtracted from
                        // each remaining fee. For example, a fee of 100 with discount 10 plus a
                        // license of 50 adds 140 to the total. Importo.Value throws if a counted
                        // fee has no amount.
                        if (c.StatoFatturazione != "S" && c.StatoFatturazione != "N")
                        {
                            this.TotaleFatturazione = this.TotaleFatturazione + c.Importo.Value;
                            if (!c.Sconto.IsNullOrZero()) this.TotaleFatturazione = this.TotaleFatturazione - c.Sconto.Value;
                        }
                    }
                }
            }
        }
        /// <summary>
        /// Same as LeggiClientiInterno but reads the electronic invoice set from the provider and
        /// sums into TotaleFatturazioneFE. No article description lookup is done here, so the
        /// products keep the descriptions the provider returns.
        /// </summary>
        internal void LeggiClientiInternoFe()
        {
            this.ListaClientiInterno = provider.GetClientiDNRFE(this.TipoClienti, this.DataFatturazione, this.MeseFatturazione, this.AnnoFatturazione);
            this.ListaClientiInterno = new ObservableCollection<Clientiinterno>(from r in this.ListaClientiInterno orderby r.RagionprineVane select r);
            this.TotaleFatturazione = 0;
            this.TotaleFatturazioneFE = 0;
            foreach (Clientiinterno item in this.ListaClientiInterno)
            {
                foreach (var p in item.ListaProdotti)
                {
                    // Same license and fee rules as the paper total. CreaFatture(item) adds no
                    // license rows and skips no fee states when IsElectronicInvoice is true, so
                    // this preview does not count the same rows as that branch.
                    if (!p.ImportoLicenza.IsNullOrZero() && !p.DataFatturazioneLicenza.IsNullOrZero() && p.DataFatturazioneLicenza <= this.DataFatturazione && !(p.swFatturato == true)) this.TotaleFatturazioneFE = this.TotaleFatturazioneFE + p.ImportoLicenza.Value;
                    foreach (var c in p.ListaCanoni)
                    {
                        if (c.StatoFatturazione != "S" && c.StatoFatturazione != "N")
                        {
                            this.TotaleFatturazioneFE = this.TotaleFatturazioneFE + c.Importo.Value;
                            if (!c.Sconto.IsNullOrZero()) this.TotaleFatturazioneFE = this.TotaleFatturazioneFE - c.Sconto.Value;
                        }
                    }
                }
            }

        }

        /// <summary>
        /// Ticks or unticks every loaded client; only ticked clients survive the filter in
        /// CreaFatture and CreaFattureFe.
        /// </summary>
        internal void SelezionaClienti(bool scelta)
        {
            foreach (Clientiinterno item in this.ListaClientiInterno)
            {
                item.Scelta = scelta;
            }
        }

        /// <summary>
        /// Asks for confirmation, with No as the default answer, then builds paper invoices for the
        /// ticked clients. The period string and IsElectronicInvoice must be set before the loops,
        /// because CreaTestataFattura and CreaFatture(item) read them.
        /// </summary>
        internal void CreaFatture()
        {
            if (MessageBox.Show("Confermi la creazione delle fatture?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            this.IsElectronicInvoice = false;
            this.PeriodoFatturazione = this.AnnoFatturazione.ToString("0000") + this.MeseFatturazione.ToString("00");
            this.ListaClientiInterno = new ObservableCollection<Clientiinterno>(from x in this.ListaClientiInterno where x.Scelta select x);
            switch (this.TipoClienti)
            {
                // One header per client; CreaFatture(item) builds it and closes it itself.
                case "D":
                    foreach (var item in this.ListaClientiInterno)
                    {
                        CreaFatture(item);
                    }
                    break;
                // Sorting by agent id puts each agent's clients next to each other, so a new
                // header is opened only when the agent id changes. For example, agents 5, 5, 8
                // give two invoices: one for the first two clients and one for the third.
                // LicenzaUsoRivenditore.Value throws for a client with no agent.
                case "A":
                    this.ListaClientiInterno = new ObservableCollection<Clientiinterno>(from x in this.ListaClientiInterno orderby x.LicenzaUsoRivenditore select x);
                    this.AgentePrecedente = 0;
                    foreach (var item in this.ListaClientiInterno)
                    {
                        if (this.AgentePrecedente == 0 || this.AgentePrecedente != item.LicenzaUsoRivenditore)
                        {
                            // Closes the previous agent's invoice before CreaTestataFattura
                            // replaces FatturaCliente.
                            if (this.AgentePrecedente != 0) CalcoloPiedeFattura();
                            this.AgentePrecedente = item.LicenzaUsoRivenditore.Value;
                            Clientiinterno clifor = provider.GetAgente(item.LicenzaUsoRivenditore);
                            // The header is built from the agent's record, so payment terms and
                            // the printed period come from the agent and not from the clients.
                            CreaTestataFattura(clifor, clifor.IdClifor);
                        }
                        // CreaFatture(item) also recalculates and saves the footer after each
                        // client, so an agent's invoice is saved several times, and once more when
                        // the agent changes or the loop ends.
                        CreaFatture(item);
                    }
                    // Closes the last agent's invoice, which no agent change in the loop would
                    // reach.
                    if (this.AgentePrecedente != 0) CalcoloPiedeFattura();

                    break;
            }
            MessageBox.Show("Fine generazione fatture", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }
        /// <summary>
        /// Same flow as CreaFatture but with IsElectronicInvoice set to true, which changes which
        /// rows CreaFatture(item) writes and which payment code CreaTestataFattura uses.
        /// </summary>
        internal void CreaFattureFe()
        {
            if (MessageBox.Show("Confermi la creazione delle fatture?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            this.IsElectronicInvoice = true;
            this.PeriodoFatturazione = this.AnnoFatturazione.ToString("0000") + this.MeseFatturazione.ToString("00");
            this.ListaClientiInterno = new ObservableCollection<Clientiinterno>(from x in this.ListaClientiInterno where x.Scelta select x);
            switch (this.TipoClienti)
            {
                case "D":
                    foreach (var item in this.ListaClientiInterno)
                    {
                        CreaFatture(item);
                    }
                    break;
                case "A":
                    this.ListaClientiInterno = new ObservableCollection<Clientiinterno>(from x in this.ListaClientiInterno orderby x.LicenzaUsoRivenditore select x);
                    this.AgentePrecedente = 0;
                    foreach (var item in this.ListaClientiInterno)
                    {
                        if (this.AgentePrecedente == 0 || this.AgentePrecedente != item.LicenzaUsoRivenditore)
                        {
                            if (this.AgentePrecedente != 0) CalcoloPiedeFattura();
                            this.AgentePrecedente = item.LicenzaUsoRivenditore.Value;
                            Clientiinterno clifor = provider.GetAgente(item.LicenzaUsoRivenditore);
                            CreaTestataFattura(clifor, clifor.IdClifor);
                        }
                        CreaFatture(item);
                    }
                    if (this.AgentePrecedente != 0) CalcoloPiedeFattura();

                    break;
            }
            MessageBox.Show("Fine generazione fatture", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }
        /// <summary>
        /// Sets PeriodoStampa from the billing type of the header's record and the chosen month.
        /// Each type has fixed start months: S uses 1 and 7, Q uses 1, 5 and 9, T uses 1, 4, 7 and
        /// 10, and B uses the odd months. Any other month, or an unknown type, leaves just the word
        /// Periodo. Dates follow the current culture's short date format.
        /// </summary>
        private void clcPeriodo(Clientiinterno item)
        {
            this.PeriodoStampa = "Periodo ";
            switch (item.TipoFatturazione)
            {
                case "A":
                    this.PeriodoStampa = this.PeriodoStampa + new DateTime(this.AnnoFatturazione, 1, 1).ToShortDateString() + " - " + new DateTime(this.AnnoFatturazione, 12, 31).ToShortDateString();
                    break;
                case "S":
                    switch (this.MeseFatturazione)
                    {
                        case 1:
                            this.PeriodoStampa = this.PeriodoStampa + new DateTime(this.AnnoFatturazione, 1, 1).ToShortDateString() + " - " + new DateTime(this.AnnoFatturazione, 6, 30).ToShortDateString();
                            break;
                        case 7:
                            this.PeriodoStampa = this.PeriodoStampa + new DateTime(this.AnnoFatturazione, 7, 1).ToShortDateString() + " - " + new DateTime(this.AnnoFatturazione, 12, 31).ToShortDateString();
                            break;
                    }
                    break;
                case "Q":
                    switch (this.MeseFatturazione)
                    {
                        case 1:
                            this.PeriodoStampa = this.PeriodoStampa + new DateTime(this.AnnoFatturazione, 1, 1).ToShortDateString() + " - " + new DateTime(this.AnnoFatturazione, 4, 30).ToShortDateString();
                            break;
                        case 5:
                            this.PeriodoStampa = this.PeriodoStampa + new DateTime(this.AnnoFatturazione, 5, 1).ToShortDateString() + " - " + new DateTime(this.AnnoFatturazione, 8, 31).ToShortDateString();
                            break;
                        case 9:
                            this.PeriodoStampa = this.PeriodoStampa + new DateTime(this.AnnoFatturazione, 9, 1).ToShortDateString() + " - " + new DateTime(this.AnnoFatturazione, 12, 31).ToShortDateString();
                            break;
                    }
                    break;
                case "T":
                    switch (this.MeseFatturazione)
                    {
                        case 1:
                            this.PeriodoStampa = this.PeriodoStampa + new DateTime(this.AnnoFatturazione, 1, 1).ToShortDateString() + " - " + new DateTime(this.AnnoFatturazione, 3, 31).ToShortDateString();
                            break;
                        case 4:
                            this.PeriodoStampa = this.PeriodoStampa + new DateTime(this.AnnoFatturazione, 4, 1).ToShortDateString() + " - " + new DateTime(this.AnnoFatturazione, 6, 30).ToShortDateString();
                            break;
                        case 7:
                            this.PeriodoStampa = this.PeriodoStampa + new DateTime(this.AnnoFatturazione, 7, 1).ToShortDateString() + " - " + new DateTime(this.AnnoFatturazione, 9, 30).ToShortDateString();
                            break;
                        case 10:
                            this.PeriodoStampa = this.PeriodoStampa + new DateTime(this.AnnoFatturazione, 10, 1).ToShortDateString() + " - " + new DateTime(this.AnnoFatturazione, 12, 31).ToShortDateString();
                            break;
                    }
                    break;
                case "B":
                    switch (this.MeseFatturazione)
                    {
                        case 1:
                            // Taking the day before 1 March gives 28 or 29 February, so leap years
                            // need no special case.
                            this.PeriodoStampa = this.PeriodoStampa + new DateTime(this.AnnoFatturazione, 1, 1).ToShortDateString() + " - " + new DateTime(this.AnnoFatturazione, 3, 1).AddDays(-1).ToShortDateString();
                            break;
                        case 3:
                            this.PeriodoStampa = this.PeriodoStampa + new DateTime(this.AnnoFatturazione, 3, 1).ToShortDateString() + " - " + new DateTime(this.AnnoFatturazione, 4, 30).ToShortDateString();
                            break;
                        case 5:
                            this.PeriodoStampa = this.PeriodoStampa + new DateTime(this.AnnoFatturazione, 5, 1).ToShortDateString() + " - " + new DateTime(this.AnnoFatturazione, 6, 30).ToShortDateString();
                            break;
                        case 7:
                            this.PeriodoStampa = this.PeriodoStampa + new DateTime(this.AnnoFatturazione, 7, 1).ToShortDateString() + " - " + new DateTime(this.AnnoFatturazione, 8, 31).ToShortDateString();
                            break;
                        case 9:
                            this.PeriodoStampa = this.PeriodoStampa + new DateTime(this.AnnoFatturazione, 9, 1).ToShortDateString() + " - " + new DateTime(this.AnnoFatturazione, 10, 31).ToShortDateString();
                            break;
                        case 11:
                            this.PeriodoStampa = this.PeriodoStampa + new DateTime(this.AnnoFatturazione, 11, 1).ToShortDateString() + " - " + new DateTime(this.AnnoFatturazione, 12, 31).ToShortDateString();
                            break;
                    }
                    break;
                case "M":
                    // Monthly billing covers the chosen month to bridator last day. For example,
                    // February 2023 gives 01/02/2023 - 28/02/2023.
                    this.PeriodoStampa = this.PeriodoStampa + new DateTime(this.AnnoFatturazione, this.MeseFatturazione, 1).ToShortDateString() + " - " + new DateTime(this.AnnoFatturazione, this.MeseFatturazione, 1).AddMonths(1).AddDays(-1).ToShortDateString();
                    break;
                // P reads the client's own billing months. With no second month the whole year is
                // printed; with two months the year splits in halves, and with three in thirds.
                // The chosen month is matched against months 01, 02 and 03 in turn, so with months
                // 2 and 8, choosing 8 prints 1 July to 31 December.
                case "P":
                    if (item.MeseFatturazione02.IsNullOrZero())
                    {
                        this.PeriodoStampa = this.PeriodoStampa + new DateTime(this.AnnoFatturazione, 1, 1).ToShortDateString() + " - " + new DateTime(this.AnnoFatturazione, 12, 31).ToShortDateString();
                    }
                    else
                    {
                        if (item.MeseFatturazione03.IsNullOrZero())
                        {
                            if (this.MeseFatturazione == item.MeseFatturazione01)
                                this.PeriodoStampa = this.PeriodoStampa + new DateTime(this.AnnoFatturazione, 1, 1).ToShortDateString() + " - " + new DateTime(this.AnnoFatturazione, 6, 30).ToShortDateString();
                            if (this.MeseFatturazione == item.MeseFatturazione02) this.PeriodoStampa = this.PeriodoStampa + new DateTime(this.AnnoFatturazione, 7, 1).ToShortDateString() + " - " + new DateTime(this.AnnoFatturazione, 12, 31).ToShortDateString();
                        }
                        else
                        {
                            if (this.MeseFatturazione == item.MeseFatturazione01)
                                this.PeriodoStampa = this.PeriodoStampa + new DateTime(this.AnnoFatturazione, 1, 1).ToShortDateString() + " - " + new DateTime(this.AnnoFatturazione, 4, 30).ToShortDateString();
                            if (this.MeseFatturazione == item.MeseFatturazione02) this.PeriodoStampa = this.PeriodoStampa + new DateTime(this.AnnoFatturazione, 5, 1).ToShortDateString() + " - " + new DateTime(this.AnnoFatturazione, 8, 31).ToShortDateString();
                            if (this.MeseFatturazione == item.MeseFatturazione03) this.PeriodoStampa = this.PeriodoStampa + new DateTime(this.AnnoFatturazione, 9, 1).ToShortDateString() + " - " + new DateTime(this.AnnoFatturazione, 12, 31).ToShortDateString();
                        }
                    }
                    break;
            }
        }

        /// <summary>
        /// Adds the rows for one client to FatturaCliente and closes the invoice. In mode D it
        /// first builds the client's own header; in mode A it writes into the agent header opened
        /// by the caller. A client with no linked registry id is reported and skipped, with no rows
        /// added.
        /// </summary>
        private void CreaFatture(Clientiinterno item)
        {
            if (item.IdClifor.IsNullOrZero())
            {
                MessageBox.Show("Cliente non collegato ad anagafrica cliente" + item.RagionprineVane, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            Boolean swinsagente = false;
            int idarticolo;
            if (this.TipoClienti == "D") CreaTestataFattura(item, item.IdClifor);
            // Returns when no header has been built in this run.
            if (this.FatturaCliente == null) return;
            idarticolo = 0;
            // Paper invoices list licenses first, using the same due rules as the preview total.
            if (this.IsElectronicInvoice == false)
            {
                foreach (var p in item.ListaProdotti)
                {
                    if (!p.ImportoLicenza.IsNullOrZero() && !p.DataFatturazioneLicenza.IsNullOrZero() && p.DataFatturazioneLicenza <= this.DataFatturazione && !(p.swFatturato == true))
                    {
                        idarticolo = p.IdArticoli;
                        // A separate billing article on the product replaces the product's own
                        // article for the row.
                        if (!p.IdArticoliFatturazione.IsNullOrZero()) idarticolo = p.IdArticoliFatturazione.Value;
                        // In agent mode the client's name is written once, as a comment before bridator
                        // first row, so each client can be told apart on the agent's invoice.
                        if (swinsagente == false && this.TipoClienti == "A")
                        {
                            InserimentoCommento(item.RagionprineVane);
                            swinsagente = true;
                        }
                        InserimentoArticolo(idarticolo, p.ImportoLicenza, null);
                        // A fixed comment follows rows for this specific article id when the
                        // client has a yearly count set.
                        if (idarticolo == 1095 && !item.NumeroCedoliniAnno.IsNullOrZero()) InserimentoCommento("COME DA CONTRATTO SOTTOSCRITTO");
                    }
                }
            }
            // Leaves one unused row number between the license rows and the fee rows. For example,
            // after two license rows the counter moves from 2 to 3, so the first fee comment gets
            // row 4. The null-conditional check also counts as true when the list is null.
            if (this.FatturaCliente.ListaMovimentiArticoli?.Count() != 0) this.RigoMovimento = this.RigoMovimento + 1;
            // Local to this call, so in mode A every client on an agent invoice gets its own
            // period and heading comments.
            Boolean swcontratto = false;
            if (this.IsElectronicInvoice == false)
            {
                foreach (var p in item.ListaProdotti)
                {
                    foreach (var c in p.ListaCanoni)
                    {
                        if (c.StatoFatturazione != "S" && c.StatoFatturazione != "N")
                        {
                            if (swinsagente == false && this.TipoClienti == "A")
                            {
                                InserimentoCommento(item.RagionprineVane);
                                swinsagente = true;
                            }
                            // The period and heading comments are written once, just before the
                            // first counted fee, so a client with only skipped fees gets neither.
                            if (swcontratto == false)
                            {
                                InserimentoCommento(this.PeriodoStampa);
                                InserimentoCommento("Contratto di manutenzione per i prodotti:");
                                swcontratto = true;
                            }

                            idarticolo = p.IdArticoli;
                            if (!p.IdArticoliFatturazione.IsNullOrZero()) idarticolo = p.IdArticoliFatturazione.Value;
                            // The row article is resolved in two steps: product article, or its
                            // billing override, then the fee article linked to it in ListaArticoli
                            // if there is one. Fees that resolve to the same article merge into
                            // one row in InserimentoArticolo.
                            Articoli a = (from x in this.ListaArticoli where x.Id == idarticolo select x).First();
                            if (!a.IdArticoloCanone.IsNullOrZero()) idarticolo = a.IdArticoloCanone.Value;
                            InserimentoArticolo(idarticolo, c.Importo, c.Sconto);
                        }
                    }
                }
                // The index notice is considered only when the invoice already has rows. In mode A
                // this counts rows from earlier clients too.
                if (this.FatturaCliente.ListaMovimentiArticoli.Count() != 0)
                {
                    // The notice belongs to the first billing of the year: month 1 for all types,
                    // or the client's first billing month for type P.
                    if ((this.MeseFatturazione == 1 || (item.TipoFatturazione == "P" && item.MeseFatturazione01 == this.MeseFatturazione)))
                    {
                        Decimal aumento = 0;
                        // The percentage comes from a fixed table keyed by year; years not listed
                        // leave it at 0, and then no index comment is written.
                        switch (this.AnnoFatturazione)
                        {
                            case 2014:
                                aumento = new Decimal(1.2);
                                break;
                            case 2015:
                                aumento = 0;
                                break;
                            case 2018:
                                aumento = new Decimal(0.8);
                                break;
                            case 2019:
                                aumento = new Decimal(1);
                                break;
                            case 2023:
                                aumento = new Decimal(8.6);
                                break;
                            default:
                                break;
                        }
                        // Leaves a gap of five row numbers before the index comments.
                        this.RigoMovimento = this.RigoMovimento + 5;
                        if (aumento != 0)
                        {
                            InserimentoCommento("Ove contrattualmente previsto di importi");
                            // The percentage is printed with two decimals; for example, 1.2 is
                            // printed as 1.20.
                            InserimentoCommento("sono aggiornati all'indice ISTAT del " + aumento.ToString("0.00"));
                        }
                        // For this one year a fixed set of comment lines is written instead of a
                        // percentage.
                        if (this.AnnoFatturazione == 2022)
                        {
                            InserimentoCommento("A causa del perdurare della situazione pandemica,");
                            InserimentoCommento("la ZENRELOR Informatica al momento si astiene");
                            InserimentoCommento("dall'applicazione del coefficiente ISTAT (2.25)");
                            InserimentoCommento("come previsto da contratto.");
                            InserimentoCommento("Con la riserva di applicarlo in futuro.");
                        }
                    }
                }
            }
            else
            {
                // Electronic invoices add no license rows. In mode A the client's name is written
                // once as a comment before that client's rows.
                if (this.TipoClienti == "A") InserimentoCommento(item.RagionprineVane);
                foreach (var p in item.ListaProdotti)
                {
                    // The product description is written as a comment unless it equals the
                    // client's name.
                    if (p.DescrizioneArticolo != item.RagionprineVane) InserimentoCommento(p.DescrizioneArticolo);
                    foreach (var c in p.ListaCanoni)
                    {
                        // Unlike the paper branch, the billing article override is not applied,
                        // and every fee is written whatever its state. Each fee is followed by a
                        // comment with the year and its Quantita.
                        idarticolo = p.IdArticoli;
                        Articoli a = (from x in this.ListaArticoli where x.Id == idarticolo select x).First();
                        if (!a.IdArticoloCanone.IsNullOrZero()) idarticolo = a.IdArticoloCanone.Value;
                        InserimentoArticolo(idarticolo, c.Importo, c.Sconto);
                        InserimentoCommento("Anno " + this.AnnoFatturazione + " - Numero documenti " + c.Quantita);
                    }
                }
            }

            // Recalculates and saves the footer, or deletes the header when it still has no rows.
            this.CalcoloPiedeFattura();
        }
        /// <summary>
        /// Runs after rows are added. With zero rows it deletes the header that CreaTestataFattura
        /// already saved, so no empty invoice is kept. Otherwise it runs the document totals, net
        /// amount to pay and totals in that order, then saves the movement.
        /// </summary>
        private void CalcoloPiedeFattura()
        {
            switch (this.FatturaCliente.ListaMovimentiArticoli.Count())
            {
                case 0:
                    this.provider.CancellaMovimento(this.FatturaCliente);
                    break;
                default:
                    LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaleDocumento(this.DocumentoMagazzino, this.FatturaCliente, true, this.WarehouseSettings);
                    LibreriaMagazzino.MovimentiMagazzino.CalcoloNettoPagare(this.FatturaCliente);
                    LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaliDocumento(this.FatturaCliente);
                    LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(this.FatturaCliente, false);
                    break;
            }
        }
        /// <summary>
        /// Starts a new invoice for the registry id given and saves the header at once. The rows
        /// created later copy FatturaCliente.Id as it stands after that save. It also resets the
        /// row counter and rebuilds PeriodoStampa from the record passed in.
        /// </summary>
        private void CreaTestataFattura(Clientiinterno item, int? idclifor)
        {
            this.FatturaCliente = new Movimentimagazzino();
            // First throws if the id is not in ListaClientiFornitori.
            ClientiFornitori clicf = (from x in this.ListaClientiFornitori where x.Id == idclifor select x).First();
            this.FatturaCliente.IdAzienda = (Int16)this.AziendaCorrente.Id;
            this.FatturaCliente.IdDocumentiMagazzino = this.DocumentoMagazzino.Id;
            this.FatturaCliente.DataDocumento = this.DataFatturazione;
            this.FatturaCliente.IdClifor = idclifor;
            this.FatturaCliente.IdDeposito = this.Deposito.Id;
            this.FatturaCliente.IdListinoVendita = clicf.IdListinoVendita;
            // Payment code precedence: the registry value, then the value on the passed record if
            // not empty, then the electronic invoice value when IsElectronicInvoice is true and
            // that value is set. If all are empty an error is shown, but the header is still
            // created.
            this.FatturaCliente.CodicePagamento = clicf.CondizionePagamento;
            if (!string.IsNullOrEmpty(item.CondizionePagamento)) FatturaCliente.CodicePagamento = item.CondizionePagamento;
            if (this.IsElectronicInvoice == true && !string.IsNullOrEmpty(item.PagamentoFe)) FatturaCliente.CodicePagamento = item.PagamentoFe;
            if (string.IsNullOrEmpty(FatturaCliente.CodicePagamento)) MessageBox.Show("Cliente senza condizione pagamento" + clicf.RagionprineVane, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            this.FatturaCliente.Iban = clicf.Iban;
            this.FatturaCliente.EsenzioneIva = clicf.EsenzioneIva;
            this.FatturaCliente.IdAgente = provider.CercaAgente(clicf.Id);
            this.FatturaCliente.swCalcoloSpeseFattura = clicf.swCalcoloSpeseFattura;
            this.FatturaCliente.swRaggruppamentoDDT = clicf.swRaggruppamentoDDT;
            this.FatturaCliente.swRaggruppamentoOrdini = clicf.swRaggruppamentoOrdini;
            this.FatturaCliente.swRaggruppamentoDestinazioni = clicf.swRaggruppamentoDestinazioni;
            this.FatturaCliente.NumeroCopieFatture = clicf.NumeroCopieFatture;
            // The alternate numerator is used when the document type has one; otherwise the
            // document type's own id numbers the invoice.
            if (DocumentoMagazzino.NumeratoreAlternativo != null)
            {
                this.FatturaCliente.IdNumeratoreDocumenti = DocumentoMagazzino.NumeratoreAlternativo.Value;
            }
            else
            {
                this.FatturaCliente.IdNumeratoreDocumenti = DocumentoMagazzino.Id;
            }
            this.FatturaCliente.IdCausaleTrasporto = DocumentoMagazzino.IdCausaleTrasporto;
            this.FatturaCliente.AspettoBeni = DocumentoMagazzino.AspettoBeni;
            // Every header is saved flagged as suspended.
            this.FatturaCliente.swSospeso = true;
            this.FatturaCliente.PeriodoFatturazione = "ZENRELOR" + this.PeriodoFatturazione;
            MovimentiMagazzino.AggiornaMovimento(this.FatturaCliente, true);
            // The empty row list is set after the save, so every invoice starts with no rows
            // whatever the save left on the object.
            this.FatturaCliente.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>();
            // The printed period is computed from the record passed as the header owner. In agent
            // mode that is the agent's record, so bridator TipoFatturazione decides the period for all
            // clients on the invoice.
            clcPeriodo(item);
            this.RigoMovimento = 0;
        }
        /// <summary>
        /// Adds one article row at quantity 1, or adds the amount and discount onto a row already
        /// carrying that article on the current invoice. New rows go through the article, quantity
        /// and excise library steps before being appended. Both cases then recompute the row
        /// amounts and update the row.
        /// </summary>
        private void InserimentoArticolo(int idarticolo, decimal? importo, decimal? sconto)
        {
            int qtamov = 1;
            // The article is read even when an existing row is reused, so its VAT code can be
            // refreshed on that row.
            LibreriaMagazzino.Model.Articoli articolo = ArchiviProvider.GetArticolo(idarticolo);
            // An article already on the invoice is not added twice. Bridator price and discount are
            // accumulated while the quantity stays 1. For example, fees of 100 and 50 on the same
            // article give one row priced 150.
            Movimentimagazzinoarticoli mov = (from x in this.FatturaCliente.ListaMovimentiArticoli where x.IdArticolo == idarticolo select x).FirstOrDefault();
            if (mov == null)
            {
                // Only new rows take a row number; merging leaves the counter unchanged.
                this.RigoMovimento = this.RigoMovimento + 1;
                mov = new Movimentimagazzinoarticoli();
                mov.IdMovimentoMagazzino = this.FatturaCliente.Id;
                mov.IdDocumentoMagazzino = this.FatturaCliente.IdDocumentiMagazzino;
                mov.Rigo = this.RigoMovimento;
                mov.TipoRigo = null;
                mov.IdArticolo = idarticolo;
                mov.IdUnitaMisura = articolo.IdUnitaMisura;
                mov.CoefficienteCaricoScarico = null;
                mov.IdDeposito = this.FatturaCliente.IdDeposito;
                mov.QuantitaImputata = qtamov;
                mov.PrezzoUnitarioImputato = importo;
                mov.ScontoImporto = sconto;
                mov.CodiceIva = articolo.CodiceIva;
                mov.DescrizioneRigo = articolo.Descrizione;
                mov.PrezzoUnitario = importo;
                LibreriaMagazzino.MovimentiMagazzino.LeggiArticolo(this.FatturaCliente, mov, articolo, this.DocumentoMagazzino, false, false, null);
                LibreriaMagazzino.MovimentiMagazzino.CalcoloQuantita(mov.QuantitaImputata, mov, this.WarehouseSettings);
                LibreriaMagazzino.DataAccess.Accise.ValoriAccise(this.FatturaCliente.DataDocumento, this.FatturaCliente.utifRegistro, mov, articolo, this.DocumentoMagazzino, this.WarehouseSettings);
                this.FatturaCliente.ListaMovimentiArticoli.Add(mov);
            }
            else
            {
                mov.PrezzoUnitarioImputato = Libreria.FunzioniNumeriche.AggiungiValore(mov.PrezzoUnitarioImputato, importo);
                mov.ScontoImporto = Libreria.FunzioniNumeriche.AggiungiValore(mov.ScontoImporto, sconto);
                mov.CodiceIva = articolo.CodiceIva;
                mov.PrezzoUnitario = Libreria.FunzioniNumeriche.AggiungiValore(mov.PrezzoUnitario, importo);
            }
            // Runs for new and merged rows alike, so a merged row's amounts reflect the summed
            // price and discount.
            LibreriaMagazzino.MovimentiMagazzino.CalcoloImportiArticolo(mov, articolo, "C", this.WarehouseSettings);
            LibreriaMagazzino.MovimentiMagazzino.AggiornaArticolo(false, mov, this.FatturaCliente, this.DocumentoMagazzino, false, false, true, this.WarehouseSettings);
        }
        /// <summary>
        /// Appends a text-only row of type C with just a description and the next row number; no
        /// article, price or quantity is set.
        /// </summary>
        private void InserimentoCommento(string commento)
        {
            this.RigoMovimento = this.RigoMovimento + 1;
            Movimentimagazzinoarticoli mov = new Movimentimagazzinoarticoli();
            mov.IdMovimentoMagazzino = this.FatturaCliente.Id;
            mov.IdDocumentoMagazzino = this.FatturaCliente.IdDocumentiMagazzino;
            mov.Rigo = this.RigoMovimento;
            mov.TipoRigo = "C";
            mov.DescrizioneRigo = commento;
            this.FatturaCliente.ListaMovimentiArticoli.Add(mov);
            LibreriaMagazzino.MovimentiMagazzino.AggiornaArticolo(false, mov, this.FatturaCliente, this.DocumentoMagazzino, false, false, true, this.WarehouseSettings);
        }

        /// <summary>
        /// Raises PropertyChanged with the given name when a handler is attached; the name must
        /// match the property exactly for bindings to refresh.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (this.PropertyChanged != null)
            {
                this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }
    }
}
