/*
 * Builds the printable situation of open customer commitments or supplier orders, with the data
 * for each line and how much of it can be shipped. The constructor loads every lookup list and
 * sets default filters. It must finish before Stampa runs, because the worker looks articles,
 * deposits, units and documents up in those lists with First. Stampa checks that a warehouse
 * document is chosen and may ask for article filters. It then runs RicercaMovimenti on a
 * BackgroundWorker, which fills ListaStampa from the movements and the computed stock.
 * FineRicercaMovimenti then passes ListaStampa and the header parameters to the report viewer.
 */
using Controlli;
using GestioneAnagrafica;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaMagazzino;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using Main;
using Situazioneordini.Model;
using ListaArticoli = Situazioneordini.Model.ListaArticoli;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace Situazioneordini.VVModel
{
    /// <summary>
    /// View model bound to the print screen. Every property with a backing field raises
    /// PropertyChanged when set, so bound controls refresh. The plain auto-properties do not
    /// notify.
    /// </summary>
    public class SituazioneordiniVVM : INotifyPropertyChanged
    {
        public Stack<UserControl> ListaUC;
        /// <summary>
        /// Data source for the lookup lists and the movements. It is set once in the constructor.
        /// </summary>
        private Situazioneordini.DataAccess.SituazioneordiniProvider provider;

        public event PropertyChangedEventHandler PropertyChanged;

        
        /// <summary>
        /// First date of the range passed to GetMovimenti. The constructor defaults it to 1 January
        /// of the year after the last warehouse closing.
        /// </summary>
        private DateTime stampadatainizio;
        public DateTime StampaDataInizio
        {
            get { return stampadatainizio; }
            set
            {
                stampadatainizio = value;
                OnPropertyChanged(nameof(StampaDataInizio));
            }
        }

        /// <summary>
        /// Last date of the range. Besides bounding the movements, its value and its year are the
        /// reference for the stock calculation in RicercaMovimenti.
        /// </summary>
        private DateTime stampadatafine;
        public DateTime StampaDataFine
        {
            get { return stampadatafine; }
            set
            {
                stampadatafine = value;
                OnPropertyChanged(nameof(StampaDataFine));
            }
        }

        /// <summary>
        /// Passed unchanged to GetMovimenti. The constructor leaves it null.
        /// </summary>
        private int? stampaiddeposito;
        public int? StampaIdDeposito
        {
            get { return stampaiddeposito; }
            set
            {
                stampaiddeposito = value;
                OnPropertyChanged(nameof(StampaIdDeposito));
            }
        }

        /// <summary>
        /// When null, Stampa opens the article filter dialog before searching. When an article is
        /// chosen, the dialog is skipped and the filters stay empty.
        /// </summary>
        private int? stampaidarticolo;
        public int? StampaIdArticolo
        {
            get { return stampaidarticolo; }
            set
            {
                stampaidarticolo = value;
                OnPropertyChanged(nameof(StampaIdArticolo));
            }
        }

        /// <summary>
        /// Selected agent, passed as a whole object to GetMovimenti.
        /// </summary>
        private ListaAgenti agentecorrente;
        public ListaAgenti AgenteCorrente
        {
            get { return agentecorrente; }
            set
            {
                agentecorrente = value;
                OnPropertyChanged(nameof(AgenteCorrente));
            }
        }

        /// <summary>
        /// Takes the Codice values of ListaTipoStampa: null, "E" or "N". RicercaMovimenti only
        /// tests for "N", so "E" and null both print every line found.
        /// </summary>
        private string stampatipostampa;
        public string StampaTipoStampa
        {
            get { return stampatipostampa; }
            set
            {
                stampatipostampa = value;
                OnPropertyChanged(nameof(StampaTipoStampa));
            }
        }

        /// <summary>
        /// Recreated on each Stampa call. It is either empty or whatever the filter dialog
        /// returned, and it is used both by GetMovimenti and by the per-article check in
        /// RicercaMovimenti.
        /// </summary>
        private FiltriArticoli filtriarticoli;
        public FiltriArticoli FiltriArticoli
        {
            get { return filtriarticoli; }
            set
            {
                filtriarticoli = value;
                OnPropertyChanged(nameof(FiltriArticoli));
            }
        }

        private int? idcliforstampa;
        public int? IdCliforStampa
        {
            get { return idcliforstampa; }
            set
            {
                idcliforstampa = value;
                OnPropertyChanged(nameof(IdCliforStampa));
            }
        }

        /// <summary>
        /// Required by Stampa. Its TipoDocumento decides the report title, and with "ORD" it zeroes
        /// the shippable quantity.
        /// </summary>
        private int? iddocumentomagazzinostampa;
        public int? IdDocumentoMagazzinoStampa
        {
            get { return iddocumentomagazzinostampa; }
            set
            {
                iddocumentomagazzinostampa = value;
                OnPropertyChanged(nameof(IdDocumentoMagazzinoStampa));
            }
        }

        /// <summary>
        /// Sezionale used for the search and the stock calculation. It defaults to 1 and is only
        /// shown to the user when swSezionale is Visible.
        /// </summary>
        private short stampasezionale;
        public short StampaSezionale
        {
            get { return stampasezionale; }
            set
            {
                stampasezionale = value;
                OnPropertyChanged(nameof(StampaSezionale));
            }
        }

        /// <summary>
        /// Progress text that the worker builds up: one line per stage, then the elapsed time. It
        /// is reset to empty at the start of each search.
        /// </summary>
        private string ricercamovimentipassaggi;
        public string RicercaMovimentiPassaggi
        {
            get { return ricercamovimentipassaggi; }
            set
            {
                ricercamovimentipassaggi = value;
                OnPropertyChanged(nameof(RicercaMovimentiPassaggi));
            }
        }

        /// <summary>
        /// Commessa, cantiere and cost-centre filters are passed as they are to GetMovimenti.
        /// ctrCantiere checks that the first two belong together.
        /// </summary>
        private int? idappaltocommessafiltro;
        public int? IdAppaltoCommessaFiltro
        {
            get { return idappaltocommessafiltro; }
            set
            {
                idappaltocommessafiltro = value;
                OnPropertyChanged(nameof(IdAppaltoCommessaFiltro));
            }
        }

        private int? idcantierefiltro;
        public int? IdCantiereFiltro
        {
            get { return idcantierefiltro; }
            set
            {
                idcantierefiltro = value;
                OnPropertyChanged(nameof(IdCantiereFiltro));
            }
        }

        private int? idcentrocostofiltro;
        public int? IdCentroCostoFiltro
        {
            get { return idcentrocostofiltro; }
            set
            {
                idcentrocostofiltro = value;
                OnPropertyChanged(nameof(IdCentroCostoFiltro));
            }
        }

        /// <summary>
        /// Company loaded from the global current company id. Its name and anagrafica feed the
        /// report header.
        /// </summary>
        public Aziende AziendaCorrente { get; set; }

        /// <summary>
        /// Warehouse settings. Their last closing year, quantity and price decimals and sezionali
        /// flag are used here, so it must be loaded before anything else in the constructor.
        /// </summary>
        private Dgmagazzino dgmagazzino;
        public Dgmagazzino DGMagazzino 
        {
            get { return dgmagazzino; }
            set
            {
                dgmagazzino = value;
                OnPropertyChanged(nameof(DGMagazzino));
            }
        }

        public ObservableCollection<Tabelle> ListaTipoDocumenti { get; set; }
        public ObservableCollection<Tabelle> ListaTipoStampa { get; set; }

        public ObservableCollection<Deposito> ListaDepositi { get; set; }

        private ObservableCollection<ListaArticoli> elencoArticoli;
        public ObservableCollection<ListaArticoli> ElencoArticoli
        {
            get { return elencoArticoli; }
            set
            {
                elencoArticoli = value;
                OnPropertyChanged(nameof(ElencoArticoli));
            }
        }

        public ObservableCollection<ClientiFornitori> ListaClientiFornitori { get; set; }

        public ObservableCollection<Documentimagazzino> ListaDocumentiMagazzino { get; set; }

        public ObservableCollection<ListaAgenti> ListaAgenti { get; set; }

        public ObservableCollection<Aziendeappaltocommessa> ListaCommesse { get; set; }

        public ObservableCollection<Aziendecantieri> ListaCantieri { get; set; }

        public ObservableCollection<Centricosto> ListaCentriCosto { get; set; }

        private ObservableCollection<ListaStampa> listastampa;
        public ObservableCollection<ListaStampa> ListaStampa
        {
            get { return listastampa; }
            set
            {
                listastampa = value;
                OnPropertyChanged(nameof(ListaStampa));
            }
        }
        public ObservableCollection<Articoliunitamisure> ListaUnitaMisure { get; set; }

        private decimal? quantitacarico;
        public decimal? QuantitaCarico
        {
            get { return quantitacarico; }
            set
            {
                quantitacarico = value;
                OnPropertyChanged(nameof(QuantitaCarico));
            }
        }

        private decimal? quantitascarico;
        public decimal? QuantitaScarico
        {
            get { return quantitascarico; }
            set
            {
                quantitascarico = value;
                OnPropertyChanged(nameof(QuantitaScarico));
            }
        }

        private decimal? quantitasaldo;
        public decimal? QuantitaSaldo
        {
            get { return quantitasaldo; }
            set
            {
                quantitasaldo = value;
                OnPropertyChanged(nameof(QuantitaSaldo));
            }
        }

        private decimal? valorecarico;
        public decimal? ValoreCarico
        {
            get { return valorecarico; }
            set
            {
                valorecarico = value;
                OnPropertyChanged(nameof(ValoreCarico));
            }
        }

        private decimal? valorescarico;
        public decimal? ValoreScarico
        {
            get { return valorescarico; }
            set
            {
                valorescarico = value;
                OnPropertyChanged(nameof(ValoreScarico));
            }
        }

        private decimal? valoresaldo;
        public decimal? ValoreSaldo
        {
            get { return valoresaldo; }
            set
            {
                valoresaldo = value;
                OnPropertyChanged(nameof(ValoreSaldo));
            }
        }

        /// <summary>
        /// Visibility of the sezionale field. Hidden rather than Collapsed keeps the field's layout
        /// space when it is not shown.
        /// </summary>
        private Visibility swsezionale;
        public Visibility swSezionale
        {
            get { return swsezionale; }
            set
            {
                swsezionale = value;
                OnPropertyChanged(nameof(swSezionale));
            }
        }

        /// <summary>
        /// Loads all lists synchronously on the calling thread, then sets the defaults. Nothing is
        /// loaded later, so the lists reflect the data as it was when the view model was built.
        /// </summary>
        public SituazioneordiniVVM(Situazioneordini.DataAccess.SituazioneordiniProvider provider)
        {
            this.provider = provider;

            DGMagazzino = ArchiviProvider.GetDgMagazzino();

            ListaTipoDocumenti = GestoreTabelle.GetTabelle(74);

            ListaUnitaMisure = provider.GetUnitaMisure();

            AziendaCorrente = RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente);

            ListaDepositi = provider.GetDepositi();

            ElencoArticoli = this.provider.GetListaArticoli();

            ListaClientiFornitori = RicercaClientiFornitoriProvider.GetClientiFornitori();

            ListaDocumentiMagazzino = provider.GetDocumentiMagazzino();

            ListaAgenti = provider.GetAgenti();

            ListaCommesse = provider.CaricaCommesse();

            ListaCantieri = provider.CaricaCantieri();

            ListaCentriCosto = provider.CaricaCentriCosto();

            // The print-type choices. The null code means all lines and matches the test for "N"
            // in RicercaMovimenti.
            ListaTipoStampa = new ObservableCollection<Tabelle>();
            ListaTipoStampa.Add(new Tabelle { Codice = null, Descrizione = "Tutti" });
            ListaTipoStampa.Add(new Tabelle { Codice = "E", Descrizione = "Evasi" });
            ListaTipoStampa.Add(new Tabelle { Codice = "N", Descrizione = "Non evasi" });

            // If the last closing year is N, the default range runs from 1 January to 31 December
            // of N+1. The cast throws if AnnoUltimaChiusura is null.
            StampaDataInizio = new DateTime((int)DGMagazzino.AnnoUltimaChiusura + 1, 1, 1);
            StampaDataFine = new DateTime((int)DGMagazzino.AnnoUltimaChiusura + 1, 12, 31);
            StampaIdDeposito = null;
            StampaIdArticolo = null;
            AgenteCorrente = null;
            StampaTipoStampa = "N";
            StampaSezionale = 1;
            IdDocumentoMagazzinoStampa = null;
            // Preselects the first commitment (IMP) or order (ORD) document. If none exists, the
            // id stays null and Stampa refuses to run until the user picks one.
            if (ListaDocumentiMagazzino.FirstOrDefault(x => x.TipoDocumento == "IMP" || x.TipoDocumento == "ORD") != null) IdDocumentoMagazzinoStampa = ListaDocumentiMagazzino.First(x => x.TipoDocumento == "IMP" || x.TipoDocumento == "ORD").Id;
            // Comparing with == true treats a null UtilizzoSezionali as false. Both conditions
            // must hold for the field to appear.
            if (DGMagazzino.UtilizzoSezionali == true && InfoGlobali.LivelloVisibilita == 9) swSezionale = Visibility.Visible;
            else swSezionale = Visibility.Hidden;
        }

        /// <summary>
        /// Returns true unless both ids are non-null and non-zero and the cantiere differs from the
        /// Cantiere of that commessa, in which case it shows an error and returns false. First
        /// throws if ListaCommesse has no commessa with that id. tipoerrore is not read.
        /// </summary>
        internal bool ctrCantiere(int? idappaltocommessa, int? idcantiere, string tipoerrore)
        {
            Aziendeappaltocommessa cantieri = new Aziendeappaltocommessa();
            if (!FunzioniNumeriche.IsNullOrZero(idappaltocommessa) && !FunzioniNumeriche.IsNullOrZero(idcantiere))
            {
                cantieri = ListaCommesse.First(x => x.Id == idappaltocommessa);
                if (idcantiere != cantieri.Cantiere)
                {
                    MessageBox.Show("Cantiere non appartenente all'appalto", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return false;
                }
            }
            return true;
        }
        /// <summary>
        /// Raises PropertyChanged for the named property. It does nothing when no handler is
        /// attached.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            PropertyChanged?.Invoke(this, new PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// Entry point for the print. It validates the document, may collect article filters, and
        /// starts the search asynchronously, so it returns before any data is ready.
        /// </summary>
        internal void Stampa()
        {
            if (FunzioniNumeriche.IsNullOrZero(IdDocumentoMagazzinoStampa))
            {
                MessageBox.Show("Scegliere un documento di magazzino", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            }
            else
            {

                // Resets the filters so a previous run's choices do not carry over when an article
                // is selected directly.
                FiltriArticoli = new FiltriArticoli();
                if (StampaIdArticolo == null)
                {
                    WPFFiltriArticoli ofiltro = new WPFFiltriArticoli();
                    FiltriArticoli = ofiltro.ShowDialog();
                    // Only an explicit false result cancels the print. A null DialogResult goes on
                    // with whatever ShowDialog returned.
                    if (ofiltro.DialogResult != null && ofiltro.DialogResult == false) return;
                }
                // A new worker is created for each print. DoWork runs RicercaMovimenti on a pool
                // thread, and RunWorkerCompleted calls FineRicercaMovimenti on the thread that
                // started it, here the UI thread.
                BackgroundWorker _worker;
                _worker = new BackgroundWorker();
                _worker.DoWork += RicercaMovimenti;
                _worker.RunWorkerCompleted += FineRicercaMovimenti;
                _worker.RunWorkerAsync();
            }
    }

        /// <summary>
        /// Turns the movements into print rows. For each movement line that passes the article
        /// filters it reloads the anagrafica and pending quantities when the movement changes, and
        /// collects distinct articles and deposits. It keeps or drops the line according to
        /// StampaTipoStampa and computes the unit and discounted price, the quantities and the
        /// totals. It then adds the shippable quantity from the stock and sorts the result.
        /// </summary>
        private void RicercaMovimenti(object sender, DoWorkEventArgs e)
        {
            // divisore1 is the capacity that means no unit conversion is needed. divisore2 turns
            // percentage discounts into fractions.
            Int32 divisore1 = 1;
            Int32 divisore2 = 100;

            System.Diagnostics.Stopwatch time = new System.Diagnostics.Stopwatch();
            time.Start();

            ListaStampa = new ObservableCollection<ListaStampa>();
            RicercaMovimentiPassaggi = string.Empty;

            RicercaMovimentiPassaggi = RicercaMovimentiPassaggi + "Caricamento movimenti" + Environment.NewLine;
            ObservableCollection<ListaMovimenti> itemsmodel = new ObservableCollection<ListaMovimenti>();
            // The per-movement cache below only reloads when IdMovimentoMagazzino changes. Lines
            // of one movement that arrive one after another share a single anagrafica and
            // pending-list lookup.
            itemsmodel = provider.GetMovimenti(StampaDataInizio, StampaDataFine, StampaIdDeposito, StampaIdArticolo, IdCliforStampa, IdDocumentoMagazzinoStampa, FiltriArticoli, StampaSezionale, AgenteCorrente, IdAppaltoCommessaFiltro, IdCantiereFiltro, IdCentroCostoFiltro);
            
            RicercaMovimentiPassaggi = RicercaMovimentiPassaggi + "Preparazione stampa" + Environment.NewLine;
            // Distinct articles and deposits seen in the printed lines. Only these are sent to
            // CalcoloGiacenze.
            ObservableCollection<ArticoliGiacenze> listaarticolant = new ObservableCollection<ArticoliGiacenze>();
            ObservableCollection<DepositiGiacenze> listadepositiant = new ObservableCollection<DepositiGiacenze>();
            // Id of the movement whose data is cached. It starts at 0 so the first line always
            // triggers a load.
            int IdMovimentoMagazzino = 0;
            int CodiceClifor = 0;
            ObservableCollection<GruppiMerceologici> gruppimerceologici = ArchiviProvider.GetGruppiMerceologici();
            AnagraficaStampe a = new AnagraficaStampe();
            ObservableCollection<ArticoliEvadere> itemspreventivordini = new ObservableCollection<ArticoliEvadere>();
            foreach (ListaMovimenti itema in itemsmodel)
            {
                bool filtroarticolo = true;
                ListaArticoli articolotrovato = new ListaArticoli();
                // First throws if the movement's article is missing from ElencoArticoli.
                articolotrovato = ElencoArticoli.First(x => x.Id == itema.IdArticolo);
                // Applies FiltriArticoli to the article's attributes. A false result skips the
                // line entirely, so it adds no article or deposit to the stock lists either.
                filtroarticolo = LibreriaMagazzino.VarieMagazzino.CercaArticoliFiltro(FiltriArticoli, gruppimerceologici, articolotrovato.IdProduttore, articolotrovato.IdCategoriaScontoAcquisti, articolotrovato.IdCategoriaScontoVendita, articolotrovato.IdGruppoMerce, articolotrovato.IdFornitoreAbituale, articolotrovato.AreaGeografica, articolotrovato.AnnoProduzione, articolotrovato.DataFineUtilizzo, articolotrovato.TipoArticolo, articolotrovato.htlTipoServizio);
                if (filtroarticolo)
                {
                    ListaStampa itemc = new ListaStampa();

                    if (IdMovimentoMagazzino != itema.IdMovimentoMagazzino)
                    {
                        a = new AnagraficaStampe();
                        CodiceClifor = 0;
                        // A movement without anagrafica keeps an empty AnagraficaStampe and client
                        // code 0. Such lines sort first in the final ordering.
                        if(itema.IdAnagrafica!=0)
                        {
                            a = GestioneAnagrafica.Varie.GetAnagrafica(itema.IdAnagrafica);
                            CodiceClifor = ListaClientiFornitori.First(x => x.Id == itema.IdClifor).Codice;
                        }
                        IdMovimentoMagazzino = itema.IdMovimentoMagazzino;
                        // Pending quantities for every line of this movement, matched later by
                        // line Id.
                        itemspreventivordini = PreventiviOrdini.GetArticoliPrevenditiOrdini(itema.IdMovimentoMagazzino);
                    }

                    // Each article is added once, copying only the non-null capacity and prices
                    // into the stock-calculation item.
                    if (listaarticolant.FirstOrDefault(x => x.Id == itema.IdArticolo) == null)
                    {
                        Situazioneordini.Model.ListaArticoli x = ElencoArticoli.First(x => x.Id == itema.IdArticolo);
                        LibreriaMagazzino.Model.ArticoliGiacenze item = new LibreriaMagazzino.Model.ArticoliGiacenze();
                        item.Id = (int)x.Id;
                        if (x.Capacita != null) item.Capacita = x.Capacita;
                        if (x.PrezzoVendita != null) item.PrezzoVendita = (decimal)x.PrezzoVendita;
                        if (x.PrezzoAcquisto != null) item.PrezzoAcquisto = (decimal)x.PrezzoAcquisto;
                        listaarticolant.Add(item);
                    }

                    // Each deposit is added once, with only its Id. First throws if the deposit is
                    // not in ListaDepositi.
                    if (listadepositiant.FirstOrDefault(x => x.Id == itema.IdDeposito) == null)
                    {
                        Deposito x = ListaDepositi.First(x => x.Id == itema.IdDeposito);
                        LibreriaMagazzino.Model.DepositiGiacenze item = new LibreriaMagazzino.Model.DepositiGiacenze();
                        item.Id = (int)x.Id;
                        listadepositiant.Add(item);
                    }

                    // Pending data for this exact movement line. It is null when the line has
                    // nothing left to ship.
                    ArticoliEvadere d = itemspreventivordini.FirstOrDefault(x => x.Id == itema.Id);
                    bool aggiungirigo = true;
                    // With "N" (not shipped), lines missing from the pending list and lines with
                    // negative pending are dropped. With any other choice they are printed. A
                    // missing entry is replaced by an empty ArticoliEvadere, so bridator pending
                    // quantity counts as none.
                    if (d == null && StampaTipoStampa == "N") aggiungirigo = false;

                    if ((d != null && d.QuantitaEvadere < 0) && StampaTipoStampa == "N") aggiungirigo = false;

                    if (aggiungirigo)
                    {
                        if (d == null) d = new ArticoliEvadere();
                        itemc.IdClifor = itema.IdClifor.ToInt();
                        itemc.IdMovimentoMagazzino = itema.IdMovimentoMagazzino;
                        itemc.Id = itema.Id;
                        itemc.IdArticolo = (int)itema.IdArticolo;
                        itemc.IdUnitaMisura = itema.IdUnitaMisura;
                        itemc.IdDeposito = itema.IdDeposito;
                        itemc.Codice = CodiceClifor;
                        itemc.RagionprineVane = a.RagionprineVane;
                        itemc.Indirizzo = a.Indirizzo;
                        itemc.Localita = a.Localita;
                        itemc.DataDocumento = itema.DataDocumento;
                        itemc.NumeroDocumento = itema.NumeroDocumento;
                        itemc.Sezionale = itema.Sezionale;
                        itemc.Rigo = itema.Rigo;
                        itemc.CodiceArticolo = articolotrovato.Codice;
                        itemc.Produttore = articolotrovato.Produttore;
                        itemc.Descrizione = articolotrovato.Descrizione;
                        // The unit code is filled only when the line has a non-zero unit, and
                        // First throws if that unit is not in ListaUnitaMisure.
                        if (!itema.IdUnitaMisura.IsNullOrZero()) itemc.UnitaMisura = ListaUnitaMisure.First(x => x.Id == itema.IdUnitaMisura).Codice;
                        itemc.CodiceDeposito = ListaDepositi.First(x => x.Id == itema.IdDeposito).Codice;

                        decimal? quantita = itema.Quantita;
                        decimal? prezzo = itema.PrezzoUnitario;

                        // No conversion happens when the line's unit equals the article's unit, or
                        // when the capacity is 1 or null. Otherwise the quantity is divided by the
                        // capacity and the price multiplied by it. For example, 12 at 1.50 with
                        // capacity 6 becomes 2 at 9.00.
                        if (itema.IdUnitaMisura == articolotrovato.IdUnitaMisura || articolotrovato.Capacita == divisore1 || articolotrovato.Capacita == null)
                        { }
                        else
                        {
                            quantita = itema.Quantita / articolotrovato.Capacita;
                            prezzo = itema.PrezzoUnitario * articolotrovato.Capacita;
                        }
                        // The quantity is rounded to the warehouse quantity decimals. The price
                        // block below only runs when a price exists.
                        itemc.Quantita = Libreria.FunzioniNumeriche.Arrotonda((decimal)quantita, (int)DGMagazzino.CifreDecimaliQuantita);
                        if (prezzo != null)
                        {
                            // A fixed amount discount comes first. Then up to three percentage
                            // discounts cascade, each computed on the already reduced price and
                            // rounded to price decimals. For example, 100 with 10% and 5% gives
                            // 100−10=90, then 90−4.5=85.5.
                            if (itema.ScontoImporto != null) prezzo = prezzo - itema.ScontoImporto;
                            if (itema.Sconto01 != null)
                            {
                                Decimal sconto1 = (decimal)prezzo * (decimal)itema.Sconto01 / divisore2;
                                decimal arrotondato1 = Libreria.FunzioniNumeriche.Arrotonda(sconto1, (int)DGMagazzino.CifreDecimaliPrezzo);
                                prezzo = prezzo - arrotondato1;
                            }
                            if (itema.Sconto02 != null)
                            {
                                Decimal sconto2 = (decimal)prezzo * (decimal)itema.Sconto02 / divisore2;
                                decimal arrotondato2 = Libreria.FunzioniNumeriche.Arrotonda(sconto2, (int)DGMagazzino.CifreDecimaliPrezzo);
                                prezzo = prezzo - arrotondato2;
                            }
                            if (itema.Sconto03 != null)
                            {
                                Decimal sconto3 = (decimal)prezzo * (decimal)itema.Sconto03 / divisore2;
                                decimal arrotondato3 = Libreria.FunzioniNumeriche.Arrotonda(sconto3, (int)DGMagazzino.CifreDecimaliPrezzo);
                                prezzo = prezzo - arrotondato3;
                            }
                            itemc.PrezzoUnitario = (decimal?)Libreria.FunzioniNumeriche.Arrotonda((decimal)prezzo, (int)DGMagazzino.CifreDecimaliPrezzo);
                            // Totale comes from the stored TotaleImponibile rounded to 2 decimals,
                            // not from the net price computed above. A null or zero imponibile
                            // leaves it unset.
                            if (!itema.TotaleImponibile.IsNullOrZero()) itemc.Totale = Libreria.FunzioniNumeriche.Arrotonda((decimal)itema.TotaleImponibile, 2);
                        }
                        // The pending quantity is set only when non-zero. For a line kept without
                        // pending data it stays at its default.
                        if (!d.QuantitaEvadere.IsNullOrZero()) itemc.QuantitaDaEvadere = Libreria.FunzioniNumeriche.Arrotonda((decimal)d.QuantitaEvadere, (int)DGMagazzino.CifreDecimaliQuantita);
                        // The shipped quantity is the line quantity minus the pending one. For
                        // example, 10 ordered with 4 pending gives 6, and it is set only when the
                        // difference is non-zero.
                        if (!FunzioniNumeriche.SottraiValore(itemc.Quantita, itemc.QuantitaDaEvadere).IsNullOrZero()) itemc.QuantitaEvasa = Libreria.FunzioniNumeriche.Arrotonda((decimal)FunzioniNumeriche.SottraiValore(itemc.Quantita, itemc.QuantitaDaEvadere), (int)DGMagazzino.CifreDecimaliQuantita);
                        // Guarantees a non-null price so the totals below can multiply by it.
                        if (itemc.PrezzoUnitario.IsNullOrZero()) itemc.PrezzoUnitario = 0;
                        // The pending value is the pending quantity times the net price, for
                        // example 4 × 85.5 = 342, rounded to CifreDecimaliQuantita digits.
                        if (!itemc.QuantitaDaEvadere.IsNullOrZero()) itemc.TotaleDaEvadere = Libreria.FunzioniNumeriche.Arrotonda((decimal)(itemc.QuantitaDaEvadere * itemc.PrezzoUnitario), (int)DGMagazzino.CifreDecimaliQuantita);
                        ListaStampa.Add(itemc);
                    }
                }
            }
            RicercaMovimentiPassaggi = RicercaMovimentiPassaggi + "Calcolo giacenze" + Environment.NewLine;
            // Stock is computed for the collected articles and deposits as of StampaDataFine, in
            // its year and the chosen sezionale.
            ObservableCollection<GiacenzeCalcolo> calcologiacenze = LibreriaMagazzino.Giacenze.CalcoloGiacenze(listaarticolant, listadepositiant, StampaDataFine.Year, StampaSezionale, StampaDataFine, StampaDataFine, DGMagazzino);
            foreach (ListaStampa itema in ListaStampa)
            {
                // Stock rows match a print row on article, deposit and sezionale together.
                GiacenzeCalcolo _GiacenzeCalcolo = calcologiacenze.FirstOrDefault(x => x.IdArticolo == itema.IdArticolo && x.IdDeposito == itema.IdDeposito && x.Sezionale == itema.Sezionale);
                // Only positive stock sets a shippable quantity. With no stock row, or stock of
                // zero or less, QuantitaEvadibile and TotaleEvadibile stay unset.
                if (_GiacenzeCalcolo != null && _GiacenzeCalcolo.Esistenza > 0)
                {
                    // The shippable quantity is the smaller of stock and pending. With 3 in stock
                    // and 5 pending it is 3, and with 8 in stock it is 5.
                    if (_GiacenzeCalcolo.Esistenza > itema.QuantitaDaEvadere) itema.QuantitaEvadibile = Libreria.FunzioniNumeriche.Arrotonda((decimal)itema.QuantitaDaEvadere, (int)DGMagazzino.CifreDecimaliQuantita);
                    else itema.QuantitaEvadibile = Libreria.FunzioniNumeriche.Arrotonda((decimal)_GiacenzeCalcolo.Esistenza, (int)DGMagazzino.CifreDecimaliQuantita);
                    // For ORD documents the shippable quantity is forced to 0, so TotaleEvadibile
                    // also becomes 0.
                    if (ListaDocumentiMagazzino.First(x => x.Id == IdDocumentoMagazzinoStampa).TipoDocumento == "ORD") itema.QuantitaEvadibile = 0;
                    itema.TotaleEvadibile = Libreria.FunzioniNumeriche.Arrotonda((decimal)(itema.QuantitaEvadibile * itema.PrezzoUnitario), (int)DGMagazzino.CifreDecimaliQuantita);
                }
            }

            // Replaces the list with a copy ordered by client code, document date, document number
            // and line. Raising PropertyChanged is what hands the sorted list to bound views.
            ListaStampa = new ObservableCollection<ListaStampa>(ListaStampa.OrderBy(c => c.Codice).ThenBy(d => d.DataDocumento).ThenBy(n => n.NumeroDocumento).ThenBy(r => r.Rigo));

            time.Stop();
            RicercaMovimentiPassaggi = RicercaMovimentiPassaggi + time.Elapsed.ToString() + Environment.NewLine;
        }

        /// <summary>
        /// Runs after the worker. It rethrows any worker exception, otherwise it builds the report
        /// header parameters and opens the report on ListaStampa.
        /// </summary>
        private void FineRicercaMovimenti(object sender, RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null)
            {
                throw e.Error;
            }

            // The address and locality come from the company's anagrafica, while the name comes
            // from AziendaCorrente itself.
            AnagraficaStampe azienda = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);

            List<ParametriReport> parr = new List<ParametriReport>();
            ParametriReport parr1 = new ParametriReport();
            parr1.Nome = "RagionprineVane";
            parr1.Valore = AziendaCorrente.RagionprineVane;
            parr.Add(parr1);
            ParametriReport parr2 = new ParametriReport();
            parr2.Nome = "Indirizzo";
            parr2.Valore = azienda.Indirizzo;
            parr.Add(parr2);
            ParametriReport parr3 = new ParametriReport();
            parr3.Nome = "Localita";
            parr3.Valore = azienda.Localita;
            parr.Add(parr3);
            ParametriReport parr4 = new ParametriReport();
            // Dates are formatted with the current culture's short date pattern.
            parr4.Nome = "DallaData";
            parr4.Valore = StampaDataInizio.ToShortDateString();
            parr.Add(parr4);
            ParametriReport parr5 = new ParametriReport();
            parr5.Nome = "AllaData";
            parr5.Valore = StampaDataFine.ToShortDateString();
            parr.Add(parr5);
            ParametriReport parr6 = new ParametriReport();
            parr6.Nome = "TitoloStampa";
            // An IMP document gets the customer commitments title. Any other type, including ORD,
            // gets the supplier orders title.
            if (ListaDocumentiMagazzino.First(x => x.Id == IdDocumentoMagazzinoStampa).TipoDocumento == "IMP") parr6.Valore = "SITUAZIONE IMPEGNI CLIENTI";
            else parr6.Valore = "SITUAZIONE ORDINI FORNITORI";
            parr.Add(parr6);

            // The report is built from its name, the sorted rows, the rdlc layout file and the
            // parameters, then shown.
            ElsatixRepo diastarepo = new ElsatixRepo("Situazioneordini", ListaStampa, "Situazioneordini.rdlc", parr);
            diastarepo.Show();
        }

    }
}
