/*
 * Prints the accounting journal for the current company from a WPF view-model. The constructor
 * loads the lookup lists, then picks the fiscal year, the activity and the date range. Setting a
 * non-zero StampaEsercizio also rewrites the start and end dates through CalcoloPeriodo. Stampa
 * moves the work onto a BackgroundWorker: CalcoloStampaPrimaNota reads the entries, filters them
 * and flattens them into ListaStampa rows, then FineCalcoloStampaPrimaNota adds the company and
 * period header parameters and shows the report. swStampa is cleared while a print runs and set
 * again when it ends successfully. Alpha builds a second report synchronously from provider data.
 */
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using LibreriaContabilita;
using LibreriaContabilita.DataAccess;
using LibreriaContabilita.Model;
using LibreriaContabilita.PianoConti;
using Libreria;
using Libreria.GestioneTabelle;
using Main;
using StampaPrimaNota.DataAccess;
using StampaPrimaNota.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Text.RegularExpressions;
using System.Windows;
using System.Windows.Controls;

namespace StampaPrimaNota.VVModel
{
    /// <summary>
    /// Each bound property raises PropertyChanged through OnPropertyChanged so the WPF bindings
    /// refresh. The user controls held in UCSPN, UCSPNCF and UCSPNSO are also reached directly to
    /// swap child elements and move focus.
    /// </summary>
    public class StampaPrimaNotaVVM : INotifyPropertyChanged
    {
        public Stack<UserControl> ListaUC;
        StampaPrimaNotaProvider provider;
        /// <summary>
        /// UCSPN may be null. SceltaAttivita checks it before focusing, but CtrTipoConto
        /// dereferences it directly, so it must be assigned before CtrTipoConto is called.
        /// </summary>
        public UCStampaPrimaNota UCSPN;
        /// <summary>
        /// CtrTipoConto creates a new UCSPNCF or UCSPNSO on every account-type change, after
        /// clearing grdContropartita. The field then refers to the latest instance only.
        /// </summary>
        public UCStampaPrimaNotaClifor UCSPNCF;
        public UCStampaPrimaNotaSottoconto UCSPNSO;

        public event PropertyChangedEventHandler PropertyChanged;

        int stampaesercizio;
        /// <summary>
        /// A non-zero year overwrites StampaDataInizio and StampaDataFine with that year's period,
        /// so dates typed by the user are replaced whenever the year changes. Zero leaves the dates
        /// as they are. The year's own notification is raised before the dates are recomputed.
        /// </summary>
        public int StampaEsercizio
        {
            get { return stampaesercizio; }
            set
            {
                stampaesercizio = value;
                OnPropertyChanged("StampaEsercizio");
                if (value != 0)
                    CalcoloPeriodo();
            }
        }

        DateTime stampadatainizio;
        public DateTime StampaDataInizio
        {
            get { return stampadatainizio; }
            set
            {
                stampadatainizio = value;
                OnPropertyChanged("StampaDataInizio");
            }
        }

        DateTime stampadatafine;
        public DateTime StampaDataFine
        {
            get { return stampadatafine; }
            set
            {
                stampadatafine = value;
                OnPropertyChanged("StampaDataFine");
            }
        }

        /// <summary>
        /// Defaults to 1 in the constructor. Together with StampaNumeroFinale it is passed
        /// unchanged to GetListaSPN as the range of registration numbers.
        /// </summary>
        int stampanumeroiniziale;
        public int StampaNumeroIniziale
        {
            get { return stampanumeroiniziale; }
            set
            {
                stampanumeroiniziale = value;
                OnPropertyChanged("StampaNumeroIniziale");
            }
        }

        /// <summary>
        /// Defaults to 999999, so the default range 1 to 999999 covers every number in that span.
        /// </summary>
        int stampanumerofinale;
        public int StampaNumeroFinale
        {
            get { return stampanumerofinale; }
            set
            {
                stampanumerofinale = value;
                OnPropertyChanged("StampaNumeroFinale");
            }
        }

        /// <summary>
        /// CtrTipoConto reads this value: "C", "F" and "S" choose the customer/supplier filter, "G"
        /// chooses the sub-account filter, and any other value clears both. It is also passed to
        /// GetListaSPN.
        /// </summary>
        string stampatipoconto;
        public string StampaTipoConto
        {
            get { return stampatipoconto; }
            set
            {
                stampatipoconto = value;
                OnPropertyChanged("StampaTipoConto");
            }
        }

        /// <summary>
        /// Cleared by CtrTipoConto whenever the customer/supplier control is shown, so at most one
        /// of this and IdCliforFiltro is left set after a type change.
        /// </summary>
        int? idcontofiltro;
        public int? IdContoFiltro
        {
            get { return idcontofiltro; }
            set
            {
                idcontofiltro = value;
                OnPropertyChanged("IdContoFiltro");
            }
        }

        /// <summary>
        /// Cleared by CtrTipoConto when the sub-account control is shown or when the type is not
        /// one of the known codes.
        /// </summary>
        int? idcliforfiltro;
        public int? IdCliforFiltro
        {
            get { return idcliforfiltro; }
            set
            {
                idcliforfiltro = value;
                OnPropertyChanged("IdCliforFiltro");
            }
        }

        /// <summary>
        /// When true, an entry is kept only if its causal's swStampaBollato is exactly true. A null
        /// flag counts as false.
        /// </summary>
        bool stampaswgiornalebollato;
        public bool StampaswGiornaleBollato
        {
            get { return stampaswgiornalebollato; }
            set
            {
                stampaswgiornalebollato = value;
                OnPropertyChanged("StampaswGiornaleBollato");
            }
        }

        /// <summary>
        /// When true, the blacklist test in CalcoloStampaPrimaNota decides which entries are kept,
        /// as described there.
        /// </summary>
        bool stampaswblacklista;
        public bool StampaswBlackLista
        {
            get { return stampaswblacklista; }
            set
            {
                stampaswblacklista = value;
                OnPropertyChanged("StampaswBlackLista");
            }
        }

        /// <summary>
        /// This filter and the contract and site filters below count as unset when they are null or
        /// zero (IsNullOrZero).
        /// </summary>
        int? stampaidcentrocosto;
        public int? StampaIdCentroCosto
        {
            get { return stampaidcentrocosto; }
            set
            {
                stampaidcentrocosto = value;
                OnPropertyChanged("StampaIdCentroCosto");
            }
        }

        int? stampaidappaltocommessa;
        public int? StampaIdAppaltoCommessa
        {
            get { return stampaidappaltocommessa; }
            set
            {
                stampaidappaltocommessa = value;
                OnPropertyChanged("StampaIdAppaltoCommessa");
            }
        }

        int? stampaidcantiere;
        public int? StampaIdCantiere
        {
            get { return stampaidcantiere; }
            set
            {
                stampaidcantiere = value;
                OnPropertyChanged("StampaIdCantiere");
            }
        }


        /// <summary>
        /// Cleared by Stampa and Alpha at the start of a print. Stampa sets it back to true only in
        /// the success branch of FineCalcoloStampaPrimaNota; when the worker reports an error it
        /// stays false.
        /// </summary>
        bool swstampa;
        public bool swStampa
        {
            get { return swstampa; }
            set
            {
                swstampa = value;
                OnPropertyChanged("swStampa");
            }
        }

        Aziende aziendacorrente;
        public Aziende AziendaCorrente
        {
            get { return aziendacorrente; }
            set
            {
                aziendacorrente = value;
                OnPropertyChanged("AziendaCorrente");
            }
        }

        ObservableCollection<Aziendeattivita> listaattivita;
        public ObservableCollection<Aziendeattivita> ListaAttivita
        {
            get { return listaattivita; }
            set
            {
                listaattivita = value;
                OnPropertyChanged("ListaAttivita");
            }
        }

        Aziendeattivita attivitacorrente;
        public Aziendeattivita AttivitaCorrente
        {
            get { return attivitacorrente; }
            set
            {
                attivitacorrente = value;
                OnPropertyChanged("AttivitaCorrente");
            }
        }
        Aziendeattivitadatiannuali datiannuali;
        public Aziendeattivitadatiannuali DatiAnnuali
        {
            get { return datiannuali; }
            set
            {
                datiannuali = value;
                OnPropertyChanged("DatiAnnuali");
            }
        }

        ObservableCollection<Aziende> listaaziende;
        public ObservableCollection<Aziende> ListaAziende
        {
            get { return listaaziende; }
            set
            {
                listaaziende = value;
                OnPropertyChanged("ListaAziende");
            }
        }

        /// <summary>
        /// Master list of causals. Each entry's causal code and its swStampaBollato flag are looked
        /// up here by Id, so every IdCausaleContabile read must be present in it.
        /// </summary>
        public ObservableCollection<Causalicontabili> ListaCausali { get; set; }

        ObservableCausaliiList listacausalicombo;
        /// <summary>
        /// Holds the results of Clone on each causal. GetListaSPN receives this list, not
        /// ListaCausali.
        /// </summary>
        public ObservableCausaliiList ListaCausaliCombo
        {
            get { return listacausalicombo; }
            set
            {
                listacausalicombo = value;
                OnPropertyChanged("ListaCausaliCombo");
            }
        }

        public ObservableCollection<Tabelle> ListaTipoConto { get; set; }
        public ObservableCollection<ClientiFornitori> ListaClientiFornitori { get; set; }

        public ObservableCollection<Pianoconti> ListaSottoconti { get; set; }

        public ObservableCollection<Aziendeappaltocommessa> ListaCommesse { get; set; }
        public ObservableCollection<Aziendecantieri> ListaCantieri { get; set; }
        public ObservableCollection<Centricosto> ListaCentriCosto { get; set; }

        /// <summary>
        /// Replaced with a fresh collection at the start of every CalcoloStampaPrimaNota run, then
        /// filled with one row per printed line. It is the data source handed to the report.
        /// </summary>
        ObservableCollection<ListaStampa> listastampa;
        public ObservableCollection<ListaStampa> ListaStampa
        {
            get { return listastampa; }
            set
            {
                listastampa = value;
                OnPropertyChanged("ListaStampa");
            }
        }

        /// <summary>
        /// Progress text. It is reset and then extended with one line per phase while the worker
        /// runs.
        /// </summary>
        string calcolostampa;
        public string CalcoloStampa
        {
            get { return calcolostampa; }
            set
            {
                calcolostampa = value;
                OnPropertyChanged("CalcoloStampa");
            }
        }

        /// <summary>
        /// The order matters: AziendaCorrente must be loaded before the customer/supplier, contract
        /// and site lists and before ImpostaAzienda, because these read its Id and
        /// StrutturaBilancio.
        /// </summary>
        public StampaPrimaNotaVVM(StampaPrimaNotaProvider provider)
        {
            this.provider = provider;

            ListaCausali = ArchiviProvider.GetCausali(true);
            ListaCausaliCombo = new ObservableCausaliiList();
            foreach (Causalicontabili item in ListaCausali)
                ListaCausaliCombo.Add((Causalicontabili)item.Clone());

            ListaTipoConto = GestoreTabelle.GetTabelle(97);
            ListaAziende = RicercaAziendaProvider.GetAziende();
            // InfoGlobali.IdAziendaCorrente is cast to int, so it must hold a value when the
            // view-model is built.
            AziendaCorrente = RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente);
            ListaClientiFornitori = ArchiviProvider.GetClientiFornitori(FunzioniNumeriche.ToInt(AziendaCorrente.StrutturaBilancio));
            ListaSottoconti = GestorePianoConti.GetSottocontiPco(null, null, "S");
            ListaCommesse = provider.CaricaCommesse(AziendaCorrente.Id);
            ListaCantieri = provider.CaricaCantieri(AziendaCorrente.Id);
            ListaCentriCosto = provider.CaricaCentriCosto();

            // ImpostaAzienda runs before the number defaults below. Setting the year inside it
            // already fills the date range.
            ImpostaAzienda();

            StampaNumeroIniziale = 1;
            StampaNumeroFinale = 999999;

            // Starts with printing enabled.
            swStampa = true;
        }

        /// <summary>
        /// LeggiAttivita must come first, because SceltaAttivita checks AttivitaCorrente. Assigning
        /// the year in between triggers CalcoloPeriodo, so the dates match the chosen year before
        /// the activity's yearly data is checked.
        /// </summary>
        public void ImpostaAzienda()
        {
            LeggiAttivita();
            StampaEsercizio = CalcoloEsercizio();
            SceltaAttivita();
        }

        /// <summary>
        /// Falls back to the calendar year of the system clock when the company's current fiscal
        /// year is null or zero. Example: a company with EsercizioCorrente 0 yields
        /// DateTime.Now.Year.
        /// </summary>
        int CalcoloEsercizio()
        {
            if (AziendaCorrente.EsercizioCorrente.IsNullOrZero())
                return DateTime.Now.Year;
            else
                return (int)AziendaCorrente.EsercizioCorrente;
        }

        /// <summary>
        /// Chooses the first activity whose Id is non-zero. If there is none, AttivitaCorrente
        /// becomes null, and SceltaAttivita then uses an empty DatiAnnuali.
        /// </summary>
        internal void LeggiAttivita()
        {
            ListaAttivita = provider.CaricaAttivita(AziendaCorrente.Id);

            AttivitaCorrente = ListaAttivita.FirstOrDefault(x => x.Id != 0);
        }

        /// <summary>
        /// With a real activity, it looks for that activity's yearly data for StampaEsercizio.
        /// Example: the year is set to 2023 but the activity only has 2024 data, so the error is
        /// shown and the year reverts to CalcoloEsercizio's value. Without an activity, DatiAnnuali
        /// becomes an empty object and the year is recomputed. Either way focus returns to the year
        /// box when UCSPN exists.
        /// </summary>
        internal void SceltaAttivita()
        {
            if (AttivitaCorrente != null && AttivitaCorrente.Id != 0)
            {
                if (AttivitaCorrente.ListaEsercizi.Where(x => x.Anno == StampaEsercizio).ToList().Count == 0)
                {
                    MessageBox.Show("Mancano dati esercizio contabile", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    StampaEsercizio = CalcoloEsercizio();

                    if (UCSPN != null)
                        UCSPN.txtEsercizio.Focus();
                }
                else
                {
                    DatiAnnuali = AttivitaCorrente.ListaEsercizi.FirstOrDefault(x => x.Anno == StampaEsercizio);
                }
            }
            else
            {
                DatiAnnuali = new Aziendeattivitadatiannuali();
                StampaEsercizio = CalcoloEsercizio();
            }
            if (UCSPN != null)
                UCSPN.txtEsercizio.Focus();
        }

        /// <summary>
        /// The period bounds come back through the two ref arguments of CalcoloPeriodoSolare and
        /// are then assigned through the properties so the bindings refresh.
        /// </summary>
        void CalcoloPeriodo()
        {
            DateTime datainizio = new DateTime();
            DateTime datafine = new DateTime();
            LibreriaContabilita.Varie.CalcoloPeriodoSolare(StampaEsercizio, ref datainizio, ref datafine);
            StampaDataInizio = datainizio;
            StampaDataFine = datafine;
        }

        /// <summary>
        /// Empties the counterpart area, then adds the control that matches the new account type.
        /// The control is added before its label is set, and the label text comes from
        /// DescrizioneTipoConto for the chosen code. Note that "S" shares the customer/supplier
        /// control.
        /// </summary>
        internal void CtrTipoConto()
        {
            if (UCSPN.grdContropartita != null)
                UCSPN.grdContropartita.Children.Clear();

            switch (StampaTipoConto)
            {
                case "C":
                case "F":
                case "S":
                    IdContoFiltro = null;
                    UCSPNCF = new UCStampaPrimaNotaClifor(this);
                    UCSPN.grdContropartita.Children.Add(UCSPNCF);
                    UCSPNCF.lblTipoCF.Content = MovimentiContabili.DescrizioneTipoConto(StampaTipoConto);
                    break;
                case "G":
                    IdCliforFiltro = null;
                    UCSPNSO = new UCStampaPrimaNotaSottoconto(this);
                    UCSPN.grdContropartita.Children.Add(UCSPNSO);
                    break;
                default:
                    IdContoFiltro = null;
                    IdCliforFiltro = null;
                    break;
            }
        }

        /// <summary>
        /// Returns true unless both a contract and a site are given and the site is not the
        /// contract's Cantiere. Example: contract 3 with Cantiere 7 and site 8 shows the error and
        /// returns false, while site 0 returns true. A non-zero contract id must exist in
        /// ListaCommesse.
        /// </summary>
        internal bool ctrCantiere(int? idappaltocommessa, int? idcantiere)
        {
            Aziendeappaltocommessa Commessa = new Aziendeappaltocommessa();
            if (!idappaltocommessa.IsNullOrZero() && !idcantiere.IsNullOrZero())
            {
                Commessa = ListaCommesse.First(x => x.Id == idappaltocommessa);
                if (idcantiere != Commessa.Cantiere)
                {
                    MessageBox.Show("Cantiere non appartenente all'appalto", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return false;
                }
            }

            return true;
        }

        // Create the OnPropertyChanged method to raise the event  
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// A new worker is created on each call. DoWork runs on a pool thread; when Stampa is
        /// called from the UI thread, RunWorkerCompleted is raised back on that thread, where the
        /// report is shown.
        /// </summary>
        internal void Stampa()
        {
            swStampa = false;

            BackgroundWorker ElaborazioneBackGround = new BackgroundWorker();
            ElaborazioneBackGround.DoWork += new DoWorkEventHandler(CalcoloStampaPrimaNota);
            ElaborazioneBackGround.RunWorkerCompleted += new RunWorkerCompletedEventHandler(FineCalcoloStampaPrimaNota);
            ElaborazioneBackGround.RunWorkerAsync();
        }

        #region BackGround
        /// <summary>
        /// Works in three phases, each announced in CalcoloStampa: read the entries for the period
        /// and filters, keep those that pass the register, blacklist and cost filters, then flatten
        /// them into print rows ordered by date and number.
        /// </summary>
        void CalcoloStampaPrimaNota(object sender, DoWorkEventArgs e)
        {
            CalcoloStampa = string.Empty;

            CalcoloStampa += "Lettura movimenti contabili" + Environment.NewLine;
            ListaStampa = new ObservableCollection<ListaStampa>();

            ObservableCollection<Primanota> ListaPrimaNota = new ObservableCollection<Primanota>();
            // Zero stands for no activity when AttivitaCorrente is null.
            int attitid = 0;
            if (AttivitaCorrente != null)
                attitid = AttivitaCorrente.Id;

            ListaPrimaNota = MovimentiContabili.GetListaSPN(StampaEsercizio, attitid, StampaDataInizio, StampaDataFine, ListaCausaliCombo,
                StampaTipoConto, IdContoFiltro, IdCliforFiltro, StampaNumeroIniziale, StampaNumeroFinale);

            // The year's cost movements are read once. They are then searched per account row by
            // IdPrimaNotaConti for the cost-centre, contract and site filters.
            ObservableCollection<Movimenticosti> cesercizio = MovimentiContabili.LeggiCostiEsercizio(StampaEsercizio);
            CalcoloStampa += "Applicazione filtri" + Environment.NewLine;

            ObservableCollection<Primanota> ListaPrimaNotaCtl = new ObservableCollection<Primanota>();
            foreach (Primanota item in ListaPrimaNota)
            {
                // Each entry starts as printable. Every active filter can only clear the flag,
                // except the blacklist filter, which resets it and can set it again.
                bool swscrivi = true;

                if (StampaswGiornaleBollato == true)
                {
                    // The causal must exist in ListaCausali, since First is used for the lookup.
                    bool? Bollato = ListaCausali.First(x => x.Id == item.IdCausaleContabile).swStampaBollato;
                    if (Bollato != true)
                        swscrivi = false;
                }
                if (StampaswBlackLista == true)
                {
                    // With the blacklist filter on, every entry starts excluded and is readmitted
                    // only if bridator counterpart is a customer, supplier or "S" account whose party
                    // has a non-empty blacklist type; entries with no counterpart or a
                    // general-ledger counterpart are always dropped.
                    swscrivi = false;
                    if (!string.IsNullOrEmpty(item.TipoContropartita) && Regex.IsMatch(item.TipoContropartita, "[CFS]") && !item.Contropartita.IsNullOrZero())
                    {
                        // The counterpart must be in ListaClientiFornitori, which was loaded with
                        // the company's StrutturaBilancio.
                        if (!string.IsNullOrEmpty(ListaClientiFornitori.First(x => x.Id == item.Contropartita).TipoBlackList))
                            swscrivi = true;
                    }
                }
                if (swscrivi == true)
                {
                    bool findc = false;
                    // The cost-centre, contract and site filters are combined with OR: an entry
                    // passes if any one of bridator account rows has a cost movement matching any one
                    // of the filters that are set. Example: centre 5 and site 9 both set, one row
                    // on centre 5 and no row on site 9, and the entry is still kept.
                    if (!StampaIdCentroCosto.IsNullOrZero() || !StampaIdAppaltoCommessa.IsNullOrZero() || !StampaIdCantiere.IsNullOrZero())
                    {
                        foreach (Primanotaconti itemc in item.ListaConti)
                        {
                            // Rows with no cost movements in the year are skipped before the three
                            // specific filter checks.
                            if (cesercizio.Where(x => x.IdPrimaNotaConti == itemc.Id).Count() != 0)
                            {
                                if (!StampaIdCentroCosto.IsNullOrZero() && cesercizio.Where(x => x.IdPrimaNotaConti == itemc.Id && x.IdCentroCosto == StampaIdCentroCosto).Count() != 0)
                                    findc = true;

                                if (!StampaIdAppaltoCommessa.IsNullOrZero() && cesercizio.Where(x => x.IdPrimaNotaConti == itemc.Id && x.IdAppaltoCommessa == StampaIdAppaltoCommessa).Count() != 0)
                                    findc = true;

                                if (!StampaIdCantiere.IsNullOrZero() && cesercizio.Where(x => x.IdPrimaNotaConti == itemc.Id && x.IdCantiere == StampaIdCantiere).Count() != 0)
                                    findc = true;
                            }
                        }
                        // Reached only when at least one cost filter is set. If no row matched any
                        // of them, the entry is dropped.
                        if (findc == false)
                            swscrivi = false;
                    }
                }

                if (swscrivi == true)
                    ListaPrimaNotaCtl.Add(item);
            }
            CalcoloStampa += "Preparazione stampa" + Environment.NewLine;
            // Counts the surviving entries in print order, so all rows of one entry share the same
            // Ordinamento. Example: two entries on one date numbered 10 and 12 get 1 and 2.
            int progressivo = 0;
            foreach (Primanota item in ListaPrimaNotaCtl.OrderBy(o => o.DataRegistrazione).ThenBy(n => n.NumeroRegistrazione))
            {
                progressivo += 1;
                // Account rows are re-sorted by Rigo and the sorted collection replaces ListaConti
                // on the entry itself.
                item.ListaConti = new ObservableCollection<Primanotaconti>(item.ListaConti.OrderBy(o => o.Rigo));
                // Pairs VAT lines with account rows by position: the nth row takes the nth VAT
                // line. Example: three rows and two VAT lines give VAT data on rows 1 and 2, and
                // none on row 3.
                int rigoiva = 0;
                if (item.ListaConti.Count() != 0)
                {
                    foreach (Primanotaconti itemconto in item.ListaConti)
                    {
                        rigoiva += 1;
                        ListaStampa temp = new Model.ListaStampa();
                        temp.Ordinamento = progressivo;
                        temp.DataRegistrazione = item.DataRegistrazione;
                        temp.NumeroRegistrazione = item.NumeroRegistrazione;
                        temp.Rigo = itemconto.Rigo;
                        temp.DescrizionePrimaNota = item.DescrizioneRegistrazione;
                        temp.ProtocolloIva = item.Protocollo;
                        temp.CodiceCausale = ListaCausali.First(x => x.Id == item.IdCausaleContabile).Codice;
                        temp.DescrizioneCausale = item.DescrizioneCausale;
                        temp.TipoConto = itemconto.TipoConto;
                        temp.Sottoconto = itemconto.Scheda;
                        temp.DescrizioneSottoconto = itemconto.DescrizioneScheda;
                        temp.DescrizioneRegistrazione = itemconto.DescrizioneRigo;
                        temp.Dare = itemconto.ImportoDare;
                        temp.Avere = itemconto.ImportoAvere;

                        // Stops indexing once the row number passes the number of VAT lines.
                        // rigoiva starts at 1 here, hence the minus one in the index.
                        if (item.ListaIva.Count() != 0 && rigoiva <= item.ListaIva.Count())
                        {
                            Primanotaiva itemiva = item.ListaIva[rigoiva - 1];
                            if (itemiva != null)
                            {
                                temp.Imponibile = itemiva.Imponibile;
                                temp.CodiceIva = itemiva.CodiceIva;
                                temp.Imposta = itemiva.Imposta;
                                temp.PercentualeIndetraibilitaIva = itemiva.IndetraibilitaIva;
                                temp.IndetraibilitaCosti = itemiva.IndetraibilitaCosti;
                            }
                        }
                        ListaStampa.Add(temp);
                    }
                }
                else
                {
                    // An entry with no account rows is printed as bridator VAT lines alone, numbered 1,
                    // 2, 3 in Rigo; an entry with neither produces no print line at all.
                    if (item.ListaIva.Count() != 0)
                    {
                        foreach (Primanotaiva itemiva in item.ListaIva)
                        {
                            rigoiva += 1;
                            ListaStampa temp = new Model.ListaStampa();
                            temp.Ordinamento = progressivo;
                            temp.DataRegistrazione = item.DataRegistrazione;
                            temp.NumeroRegistrazione = item.NumeroRegistrazione;
                            // Here Rigo is the VAT line's position, not a stored row number.
                            temp.Rigo = rigoiva;
                            temp.DescrizionePrimaNota = item.DescrizioneRegistrazione;
                            temp.ProtocolloIva = item.Protocollo;
                            temp.CodiceCausale = ListaCausali.First(x => x.Id == item.IdCausaleContabile).Codice;
                            temp.DescrizioneCausale = item.DescrizioneCausale;

                            temp.Imponibile = itemiva.Imponibile;
                            temp.CodiceIva = itemiva.CodiceIva;
                            temp.Imposta = itemiva.Imposta;
                            temp.PercentualeIndetraibilitaIva = itemiva.IndetraibilitaIva;
                            temp.IndetraibilitaCosti = itemiva.IndetraibilitaCosti;

                            ListaStampa.Add(temp);
                        }
                    }
                }
            }
        }

        #endregion

        /// <summary>
        /// Runs after the worker ends. A worker exception is rethrown here. Otherwise the report
        /// receives six named parameters: the company's name, address and town from its registry
        /// entry, the activity description, and the start and end dates.
        /// </summary>
        private void FineCalcoloStampaPrimaNota(object sender, RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null)
            {
                throw e.Error;
            }
            else
            {
                // The company's registry record is read through AziendaCorrente.IdAnagrafica, so
                // the company must be linked to a registry record.
                AnagraficaStampe anagraficaaz = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);

                List<ParametriReport> Parametri = new List<ParametriReport>();
                ParametriReport item = new ParametriReport();
                item.Nome = "RagionprineVane";
                item.Valore = anagraficaaz.RagionprineVane;
                Parametri.Add(item);

                item = new ParametriReport();
                item.Nome = "Indirizzo";
                item.Valore = anagraficaaz.Indirizzo;
                Parametri.Add(item);
                item = new ParametriReport();
                item.Nome = "Localita";
                item.Valore = anagraficaaz.Localita;
                Parametri.Add(item);


                item = new ParametriReport();
                item.Nome = "Attivita";
                // An empty description is sent when no activity is selected.
                if (AttivitaCorrente == null)
                    item.Valore = string.Empty;
                else
                    item.Valore = AttivitaCorrente.Descrizione;
                Parametri.Add(item);
                item = new ParametriReport();
                item.Nome = "DallaData";
                // ToShortDateString formats the date with the current culture.
                item.Valore = StampaDataInizio.ToShortDateString();
                Parametri.Add(item);
                item = new ParametriReport();
                item.Nome = "AllaData";
                item.Valore = StampaDataFine.ToShortDateString();
                Parametri.Add(item);

                // The report is built from ListaStampa with the "StampaPrimaNota.rdlc" definition
                // and the parameter list, then shown.
                ElsatixRepo report = new ElsatixRepo("StampaPrimaNota", ListaStampa, "StampaPrimaNota.rdlc", Parametri);
                report.Show();

                // Printing is enabled again only after the report has been opened.
                swStampa = true;
            }

        }

        /// <summary>
        /// Runs entirely on the calling thread. It uses only the year, activity and date range; the
        /// causal, account, register, blacklist and cost filters do not apply. The header
        /// parameters are the same as for Stampa, but the report definition is
        /// "StampaPrimaNota121.rdlc".
        /// </summary>
        internal void Alpha()
        {
            swStampa = false;
            int attitid = 0;
            if (AttivitaCorrente != null)
                attitid = AttivitaCorrente.Id;

            // Zero is passed as the activity when none is selected, the same as in the worker.
            ObservableCollection<ListaAlpha> listaalpha = provider.LeggiAlpha(StampaEsercizio, attitid, StampaDataInizio, StampaDataFine);
            AnagraficaStampe anagraficaaz = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);

            List<ParametriReport> Parametri = new List<ParametriReport>();
            ParametriReport item = new ParametriReport();
            item.Nome = "RagionprineVane";
            item.Valore = anagraficaaz.RagionprineVane;
            Parametri.Add(item);

            item = new ParametriReport();
            item.Nome = "Indirizzo";
            item.Valore = anagraficaaz.Indirizzo;
            Parametri.Add(item);
            item = new ParametriReport();
            item.Nome = "Localita";
            item.Valore = anagraficaaz.Localita;
            Parametri.Add(item);


            item = new ParametriReport();
            item.Nome = "Attivita";
            if (AttivitaCorrente == null)
                item.Valore = string.Empty;
            else
                item.Valore = AttivitaCorrente.Descrizione;
            Parametri.Add(item);
            item = new ParametriReport();
            item.Nome = "DallaData";
            item.Valore = StampaDataInizio.ToShortDateString();
            Parametri.Add(item);
            item = new ParametriReport();
            item.Nome = "AllaData";
            item.Valore = StampaDataFine.ToShortDateString();
            Parametri.Add(item);

            ElsatixRepo report = new ElsatixRepo("StampaPrimaNota", listaalpha, "StampaPrimaNota121.rdlc", Parametri);
            report.Show();

            // swStampa is set back to true as soon as the report has been shown.
            swStampa = true;
        }
    }
}
