/*
 * A WPF view model that proposes purchase orders for warehouse articles and then writes them as
 * warehouse documents. The constructor loads lookup lists and sets default options.
 * CaricaDatiCommand opens an article filter dialog, computes stock for one deposit, merges
 * commitment and order totals, picks a supplier for each article and works out the quantity to
 * order, leaving the result in ListaArticoli. CreaOrdiniCommand sorts those rows by supplier and
 * writes one document per supplier as a header, then rows, then totals. The write helpers share
 * ItemCorrente, DocumentoMagazzinoCorrente, DepositoCorrente and Rigo, and properties backed by a
 * private field raise PropertyChanged with their own name.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using CreazioneOrdini.DataAccess;
using Controlli.Command;
using LibreriaMagazzino.Model;
using Libreria;
using CreazioneOrdini.Model;
using LibreriaMagazzino;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.DataAccess;
using ListaArticoli = CreazioneOrdini.Model.ListaArticoli;
using Articoli = LibreriaMagazzino.Model.Articoli;


namespace CreazioneOrdini.VVModel
{
    public class CreazioneOrdiniVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Supplier-selection modes built in the constructor; each Codice (S, A, M) matches a case
        /// of the switch on TipoFornitore in CaricaDati. This auto-property raises no change
        /// notification.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoFornitore { get; set; }

        public Stack<System.Windows.Controls.UserControl> ListaUC;

        /// <summary>
        /// Data access passed to the constructor and used for contracts, sites, cost centres,
        /// commitments, supplier search and minimum lots.
        /// </summary>
        private CreazioneOrdiniProvider provider;
        private int? iddeposito;
        /// <summary>
        /// Kept as Int16 for binding and cast to byte when copied onto the document header and
        /// rows.
        /// </summary>
        private Int16 sezionale;
        private FiltriArticoli filtriarticoli;
        private int? iddocumento;
        private int? idappaltocommessafiltro;
        private int? idcantierefiltro;
        private int? idcentrocostofiltro;
        private bool swabilitaordini;
        private bool swordiniclienti;
        private bool swescludimarginescorta;
        private bool swtrovafornitoremigliore;
        private bool swsololistino;
        private bool swescludigiacenze;
        private int? iddocumentoimpegno;
        private int? idimpegno;
        private string tipofornitore;
        private int? idfornitore;
        private DateTime? dataconsegnadal;
        private DateTime? dataconsegnaal;
        private DateTime dataordine;
        private DateTime? dataimpegnidal;
        private DateTime? dataimpegnial;
        private bool swesci;
        private bool selezionatutto;
        private Dgmagazzino dgmagazzino;
        private ObservableCollection<ArticoliRicerca> elencoArticoli;
        private Visibility swsezionale;
        private ObservableCollection<Documentimagazzino> listadocumenti;
        private ObservableCollection<Documentimagazzino> listadocumentiimpegni;
        private ObservableCollection<ListaImpegni> listaimpegni;
        private ObservableCollection<ListaArticoli> listaarticoli;
        private ListaArticoli articolocorrente;
        private Documentimagazzino documentomagazzinocorrente;
        private Deposito depositocorrente;
        private Movimentimagazzino itemcorrente;
        /// <summary>
        /// Row counter of the document being written; reset to 0 for each new supplier and
        /// incremented before each row, so the first row of every document is 1.
        /// </summary>
        private int rigo;

        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// Runs CaricaDati and can execute only when IdDeposito is neither null nor zero.
        /// </summary>
        public DelegateCommand CaricaDatiCommand { get; private set; }

        /// <summary>
        /// Runs CreaOrdini and can execute only when a document type is chosen and ListaArticoli
        /// has at least one row.
        /// </summary>
        public DelegateCommand CreaOrdiniCommand { get; private set; }

        public int? IdDeposito
        {
            get { return iddeposito; }
            set { iddeposito = value; OnPropertyChanged("IdDeposito"); }
        }

        public Int16 Sezionale
        {
            get { return sezionale; }
            set { sezionale = value; OnPropertyChanged("Sezionale"); }
        }

        public FiltriArticoli FiltriArticoli
        {
            get { return filtriarticoli; }
            set { filtriarticoli = value; OnPropertyChanged("FiltriArticoli"); }
        }

        public int? IdDocumento
        {
            get { return iddocumento; }
            set { iddocumento = value; OnPropertyChanged("IdDocumento"); }
        }

        public int? IdAppaltoCommessaFiltro
        {
            get { return idappaltocommessafiltro; }
            set { idappaltocommessafiltro = value; OnPropertyChanged("IdAppaltoCommessaFiltro"); }
        }

        public int? IdCantiereFiltro
        {
            get { return idcantierefiltro; }
            set { idcantierefiltro = value; OnPropertyChanged("IdCantiereFiltro"); }
        }

        public int? IdCentroCostoFiltro
        {
            get { return idcentrocostofiltro; }
            set { idcentrocostofiltro = value; OnPropertyChanged("IdCentroCostoFiltro"); }
        }

        public bool swAbilitaOrdini
        {
            get { return swabilitaordini; }
            set { swabilitaordini = value; OnPropertyChanged("swAbilitaOrdini"); }
        }

        public bool swOrdiniClienti
        {
            get { return swordiniclienti; }
            set { swordiniclienti = value; OnPropertyChanged("swOrdiniClienti"); }
        }

        public bool swEscludiMargineScorta
        {
            get { return swescludimarginescorta; }
            set { swescludimarginescorta = value; OnPropertyChanged("swEscludiMargineScorta"); }
        }

        public bool swTrovaFornitoreMigliore
        {
            get { return swtrovafornitoremigliore; }
            set { swtrovafornitoremigliore = value; OnPropertyChanged("swTrovaFornitoreMigliore"); }
        }

        public bool swSoloListino
        {
            get { return swsololistino; }
            set { swsololistino = value; OnPropertyChanged("swSoloListino"); }
        }

        public bool swEscludiGiacenze
        {
            get { return swescludigiacenze; }
            set { swescludigiacenze = value; OnPropertyChanged("swEscludiGiacenze"); }
        }

        public int? IdDocumentoImpegno
        {
            get { return iddocumentoimpegno; }
            set { iddocumentoimpegno = value; OnPropertyChanged("IdDocumentoImpegno"); }
        }

        public int? IdImpegno
        {
            get { return idimpegno; }
            set { idimpegno = value; OnPropertyChanged("IdImpegno"); }
        }

        public string TipoFornitore
        {
            get { return tipofornitore; }
            set { tipofornitore = value; OnPropertyChanged("TipoFornitore"); }
        }

        public int? IdFornitore
        {
            get { return idfornitore; }
            set { idfornitore = value; OnPropertyChanged("IdFornitore"); }
        }

        public DateTime? DataConsegnaDal
        {
            get { return dataconsegnadal; }
            set { dataconsegnadal = value; OnPropertyChanged("DataConsegnaDal"); }
        }

        public DateTime? DataConsegnaAl
        {
            get { return dataconsegnaal; }
            set { dataconsegnaal = value; OnPropertyChanged("DataConsegnaAl"); }
        }

        /// <summary>
        /// Used as document date, delivery date and row date; its year also picks the numbering
        /// sequence in AggiornaNumeroDocumento.
        /// </summary>
        public DateTime DataOrdine
        {
            get { return dataordine; }
            set { dataordine = value; OnPropertyChanged("DataOrdine"); }
        }

        public DateTime? DataImpegniDal
        {
            get { return dataimpegnidal; }
            set { dataimpegnidal = value; OnPropertyChanged("DataImpegniDal"); }
        }

        public DateTime? DataImpegniAl
        {
            get { return dataimpegnial; }
            set { dataimpegnial = value; OnPropertyChanged("DataImpegniAl"); }
        }

        /// <summary>
        /// Cleared when CaricaDati or CreaOrdini starts and set again at each of their return
        /// points, so it is false while either one runs.
        /// </summary>
        public bool swEsci
        {
            get { return swesci; }
            set
            {
                swesci = value;
                OnPropertyChanged("swEsci");
            }
        }

        /// <summary>
        /// Reset to false on every load; SelezionaArticoli is what applies a selection value to the
        /// rows.
        /// </summary>
        public bool SelezionaTutto
        {
            get { return selezionatutto; }
            set
            {
                selezionatutto = value;
                OnPropertyChanged("SelezionaTutto");
            }
        }

        /// <summary>
        /// AZIENDA CORRENTE
        /// </summary>
        public Aziende AziendaCorrente { get; set; }




        public Dgmagazzino DGMagazzino { get { return dgmagazzino; } set { dgmagazzino = value; OnPropertyChanged("DGMagazzino"); } }

        public ObservableCollection<Deposito> ListaDepositi { get; set; }

        /// <summary>
        /// Article catalogue sorted by code. CaricaDati may narrow it to articles moved on the
        /// filtered contract, site or cost centre, then reloads it in full at the end, so the
        /// lookup in CreaOrdini can find any article.
        /// </summary>
        public ObservableCollection<ArticoliRicerca> ElencoArticoli
        {
            get { return elencoArticoli; }
            set { elencoArticoli = value; OnPropertyChanged("ElencoArticoli"); }
        }

        public Visibility swSezionale
        {
            get { return swsezionale; }
            set { swsezionale = value; OnPropertyChanged("swSezionale"); }
        }

        public ObservableCollection<Documentimagazzino> ListaDocumenti
        {
            get { return listadocumenti; }
            set { listadocumenti = value; OnPropertyChanged("ListaDocumenti"); }
        }

        public ObservableCollection<Documentimagazzino> ListaDocumentiImpegni
        {
            get { return listadocumentiimpegni; }
            set { listadocumentiimpegni = value; OnPropertyChanged("ListaDocumentiImpegni"); }
        }

        public ObservableCollection<ListaImpegni> ListaImpegni
        {
            get { return listaimpegni; }
            set { listaimpegni = value; OnPropertyChanged("ListaImpegni"); }
        }

        public ObservableCollection<Lineavenditeacquisti> ListaLineaVenditaAcquisti { get; set; }

        public ObservableCollection<Aziendeappaltocommessa> ListaCommesse { get; set; }

        public ObservableCollection<Aziendecantieri> ListaCantieri { get; set; }

        public ObservableCollection<Centricosto> ListaCentriCosto { get; set; }

        /// <summary>
        /// Order proposal rows built by CaricaDati; CreaOrdini writes only rows whose Selezione is
        /// true.
        /// </summary>
        public ObservableCollection<ListaArticoli> ListaArticoli
        {
            get { return listaarticoli; }
            set { listaarticoli = value; OnPropertyChanged("ListaArticoli"); }
        }

        public ObservableCollection<ClientiFornitori> ListaClientiFornitori { get; set; }


        public ListaArticoli ArticoloCorrente
        {
            get { return articolocorrente; }
            set { articolocorrente = value; OnPropertyChanged("ArticoloCorrente"); }
        }

        public Documentimagazzino DocumentoMagazzinoCorrente
        {
            get { return documentomagazzinocorrente; }
            set
            {
                documentomagazzinocorrente = value;
                OnPropertyChanged("DocumentoMagazzinoCorrente");
            }
        }

        public Deposito DepositoCorrente
        {
            get { return depositocorrente; }
            set { depositocorrente = value; OnPropertyChanged("DepositoCorrente"); }
        }

        public Movimentimagazzino ItemCorrente
        {
            get { return itemcorrente; }
            set { itemcorrente = value; OnPropertyChanged("ItemCorrente"); }
        }

        public int Rigo
        {
            get { return rigo; }
            set { rigo = value; OnPropertyChanged("Rigo"); }
        }

        /// <summary>
        /// Loads lookups from the static archive providers and the injected provider, then sets
        /// defaults. DGMagazzino must be loaded before the sezionale visibility check, and
        /// ListaDepositi and ListaDocumenti before the preselections.
        /// </summary>
        public CreazioneOrdiniVVM(CreazioneOrdiniProvider provider)
        {
            this.provider = provider;

            ListaTipoFornitore = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipoFornitore.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "S", Descrizione = "Fornitore manuale" });
            ListaTipoFornitore.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "A", Descrizione = "Fornitore abituale" });
            ListaTipoFornitore.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "M", Descrizione = "Fornitore migliore" });

            DGMagazzino = LibreriaMagazzino.DataAccess.ArchiviProvider.GetDgMagazzino();
            AziendaCorrente = RicercaAziendaProvider.GetAzienda((Int32)InfoGlobali.IdAziendaCorrente);
            ListaClientiFornitori = RicercaClientiFornitoriProvider.GetClientiFornitori();

            ListaDepositi = LibreriaMagazzino.DataAccess.ArchiviProvider.GetDepositi();
            // The same document list is read twice: documents with TipoDocumento "ORD" are the
            // ones orders are written with, and those with "IMP" feed the commitment filter.
            ListaDocumenti = new ObservableCollection<Documentimagazzino>(LibreriaMagazzino.DataAccess.ArchiviProvider.GetDocumentiMagazzino().Where(x => x.TipoDocumento == "ORD"));
            ListaDocumentiImpegni = new ObservableCollection<Documentimagazzino>(LibreriaMagazzino.DataAccess.ArchiviProvider.GetDocumentiMagazzino().Where(x => x.TipoDocumento == "IMP"));

            ListaLineaVenditaAcquisti = LibreriaMagazzino.DataAccess.ArchiviProvider.GetLinee();
            ListaCommesse = provider.CaricaCommesse();
            ListaCantieri = provider.CaricaCantieri();
            ListaCentriCosto = provider.CaricaCentriCosto();

            // By default the habitual supplier is used (TipoFornitore "A"). When an article has
            // none, swTrovaFornitoreMigliore set to true lets CaricaDati fall back to the
            // best-supplier search.
            IdDeposito = default(int?);
            Sezionale = 1;

            swOrdiniClienti = false;
            swEscludiMargineScorta = false;
            swTrovaFornitoreMigliore = true;
            swSoloListino = false;
            swEscludiGiacenze = false;
            IdDocumentoImpegno = default(int?);
            IdImpegno = default(int?);
            TipoFornitore = "A";
            IdFornitore = default(int?);
            DataConsegnaDal = default(DateTime?);
            DataConsegnaAl = default(DateTime?);
            DataImpegniDal = default(DateTime?);
            DataImpegniAl = default(DateTime?);
            DataOrdine = DateTime.Today;

            swAbilitaOrdini = false;

            ListaImpegni = new ObservableCollection<ListaImpegni>();

            // The sezionale selector is shown only when DGMagazzino enables sezionali and the
            // visibility level is 9. Otherwise it is hidden, and Sezionale stays at 1.
            if (DGMagazzino.UtilizzoSezionali == true && InfoGlobali.LivelloVisibilita == 9)
                swSezionale = Visibility.Visible;
            else
                swSezionale = Visibility.Hidden;

            // Preselects the first deposit flagged as principal. If there is none, IdDeposito
            // stays null and loading stays disabled until the user picks one.
            if (ListaDepositi.Where(x => x.swDepositoPrincipale == true).Count() != 0)
                IdDeposito = ListaDepositi.Where(x => x.swDepositoPrincipale == true).First().Id;

            // The order document is preselected only when exactly one ORD document exists; with
            // more than one, the user must choose.
            if (ListaDocumenti.Count() == 1)
                IdDocumento = ListaDocumenti.First().Id;

            swEsci = true;

            // For these license codes the defaults change: commitments are ordered instead of the
            // stock margin, there is no best-supplier fallback, and prices come only from price
            // lists.
            if (InfoGlobali.LicenzaUso == "156" || InfoGlobali.LicenzaUso == "289" || InfoGlobali.LicenzaUso == "157" || InfoGlobali.LicenzaUso == "451")
            {
                swEscludiMargineScorta = true;
                swTrovaFornitoreMigliore = false;
                swSoloListino = true;
            }

            CaricaDatiCommand = new DelegateCommand(o => CaricaDati(), o => AbilitaCaricaDati());
            CreaOrdiniCommand = new DelegateCommand(o => CreaOrdini(), o => AbilitaCreaOrdini());
        }

        #region FUNZIONI

        /// <summary>
        /// Returns false after showing an error when both ids are set and the site differs from the
        /// Cantiere of the contract. If either id is null or zero, it returns true. The contract id
        /// must exist in ListaCommesse, because First is used to find it.
        /// </summary>
        internal bool ctrCantiere(int? idappaltocommessa, int? idcantiere, string tipoerrore)
        {
            var recnull = new Aziendeappaltocommessa();
            if (!FunzioniNumeriche.IsNullOrZero(idappaltocommessa) && !FunzioniNumeriche.IsNullOrZero(idcantiere))
            {
                recnull = ListaCommesse.Where(x => x.Id == idappaltocommessa).First();
                if (idcantiere != recnull.Cantiere)
                {
                    MessageBox.Show("Cantiere non appartenente all'appalto", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return false;
                }
            }
            return true;
        }

        /// <summary>
        /// Reloads ListaImpegni from the provider, filtered by commitment document and commitment
        /// date range.
        /// </summary>
        internal void CaricaOrdini()
        {
            ListaImpegni = provider.LeggiImpegni(IdDocumentoImpegno, DataImpegniDal, DataImpegniAl);
        }

        internal void VisualizzaArticolo(ListaArticoli articoloselezionato)
        {
            ArticoloCorrente = articoloselezionato;
        }
        #endregion

        #region CARICA DATI

        private bool AbilitaCaricaDati()
        {
            var swok = true;
            if (FunzioniNumeriche.IsNullOrZero(IdDeposito)) swok = false;
            return swok;
        }

        private bool AbilitaCreaOrdini()
        {
            var swok = true;
            if (FunzioniNumeriche.IsNullOrZero(IdDocumento)) swok = false;
            if (ListaArticoli == null || ListaArticoli.Count() == 0) swok = false;
            return swok;
        }

        /// <summary>
        /// Builds the proposal step by step: filter dialog, optional contract filter, optional
        /// single-commitment restriction, stock calculation, row creation, overwrite with
        /// commitment and order totals, supplier choice, quantity rules, and finally removal of
        /// rows with nothing to order.
        /// </summary>
        internal void CaricaDati()
        {
            swEsci = false;

            FiltriArticoli = new FiltriArticoli();
            var finestra = new LibreriaMagazzino.WPFFiltriArticoli();

            // The library dialog returns the chosen filters. Loading stops only when DialogResult
            // is explicitly false; a null result goes on with whatever filters were returned.
            FiltriArticoli = finestra.ShowDialog();
            if (finestra.DialogResult.HasValue && !finestra.DialogResult.Value)
            {
                swEsci = true;
                return;
            }

            // Without stock figures there is no margin to test, so excluding stock also forces the
            // margin to be excluded.
            if (swEscludiGiacenze)
                swEscludiMargineScorta = true;

            SelezionaTutto = false;
            ElencoArticoli = new ObservableCollection<ArticoliRicerca>(LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticoli().OrderBy(o => o.Codice));

            var ListaArticoli1 = new ObservableCollection<ArticoliRicerca>();
            var ElencoSelezione = new ObservableCollection<ArticoliGiacenze>();

            // Any one nonzero filter among contract, site and cost centre narrows the catalogue
            // through the provider's movement query.
            if (!FunzioniNumeriche.IsNullOrZero(IdAppaltoCommessaFiltro) || !FunzioniNumeriche.IsNullOrZero(IdCantiereFiltro) || !FunzioniNumeriche.IsNullOrZero(IdCentroCostoFiltro))
                ElencoArticoli = provider.LeggiMovimentiCommesse(ElencoArticoli, IdAppaltoCommessaFiltro, IdCantiereFiltro, IdCentroCostoFiltro);

            // With a commitment chosen, ListaArticoli1 holds its articles, and later steps keep
            // only those ids.
            if (!FunzioniNumeriche.IsNullOrZero(IdImpegno))
            {
                ListaArticoli1 = provider.LeggiArticoliImpegno(IdImpegno, DGMagazzino);
            }

            var listagruppi = LibreriaMagazzino.DataAccess.ArchiviProvider.GetGruppiMerceologici();

            // Each catalogue article that passes the filter dialog criteria goes into
            // ElencoSelezione, which carries only the Id needed by the stock calculation.
            foreach (var itema in ElencoArticoli)
            {
                bool swok;

                swok = true;
                swok = VarieMagazzino.CercaArticoliFiltro(FiltriArticoli, listagruppi, itema.IdProduttore, itema.IdCategoriaScontoAcquisti, itema.IdCategoriaScontoVendita, itema.IdGruppoMerce, itema.IdFornitoreAbituale, itema.AreaGeografica, itema.AnnoProduzione, itema.DataFineUtilizzo, itema.TipoArticolo, itema.htlTipoServizio);
                if (swok)
                {
                    var itemsel = new ArticoliGiacenze();
                    itemsel.Id = itema.Id;
                    ElencoSelezione.Add(itemsel);
                }
            }

            // Stock is computed for the single chosen deposit. The cast is safe to reach because
            // the load command needs a nonzero IdDeposito.
            var ListaDeposito = new ObservableCollection<DepositiGiacenze>();
            var itemdep = new DepositiGiacenze();
            itemdep.Id = (int)IdDeposito;
            ListaDeposito.Add(itemdep);

            var ListaCalcolo = new ObservableCollection<GiacenzeCalcolo>();

            // Stock for the current year, up to 31 December of that year. With stock excluded,
            // ListaCalcolo stays empty, so every article takes the plain-row branch below.
            if (!swEscludiGiacenze)
                ListaCalcolo = Giacenze.CalcoloGiacenze(ElencoSelezione, ListaDeposito, DateTime.Today.Year, Sezionale, new DateTime(DateTime.Today.Year, 12, 31), new DateTime(DateTime.Today.Year, 12, 31), DGMagazzino);

            ListaArticoli = new ObservableCollection<ListaArticoli>();
            foreach (var itema in ElencoSelezione)
            {
                // With no commitment chosen, every filtered article qualifies; otherwise only
                // articles found in ListaArticoli1 do.
                if (FunzioniNumeriche.IsNullOrZero(idimpegno) || ListaArticoli1.Where(x => x.Id == itema.Id).Count() != 0)
                {
                    var elencoart = new ArticoliRicerca();
                    elencoart = ElencoArticoli.Where(x => x.Id == itema.Id).First();

                    // With the margin excluded, an item with no stock calculation row, which is
                    // always the case when stock is excluded, is still listed with only bridator base
                    // data, and bridator quantity comes from the commitments.
                    if (swEscludiMargineScorta && ListaCalcolo.Where(x => x.IdArticolo == itema.Id).Count() == 0)
                    {
                        var ordineart = new ListaArticoli();
                        ordineart.IdArticolo = elencoart.Id;
                        ordineart.Codice = elencoart.Codice;
                        ordineart.Descrizione = elencoart.Descrizione;
                        ordineart.Produttore = elencoart.Produttore;
                        ordineart.UnitaMisura = elencoart.UnitaMisura;
                        ListaArticoli.Add(ordineart);
                    }
                    else
                    {
                        // A row is kept only on a shortage (negative margin) unless the margin is
                        // excluded. With swOrdiniClienti set, the article must also have nonzero
                        // customer commitments.
                        foreach (var itemg in ListaCalcolo.Where(x => x.IdArticolo == itema.Id))
                        {
                            if (itemg.MargineScorta < 0 || swEscludiMargineScorta)
                            {
                                if (!swOrdiniClienti || (swOrdiniClienti && itemg.ImpegniClienteQuantita != 0))
                                {
                                    var orditem = new ListaArticoli();
                                    orditem.IdArticolo = elencoart.Id;
                                    orditem.Codice = elencoart.Codice;
                                    orditem.Descrizione = elencoart.Descrizione;
                                    orditem.Produttore = elencoart.Produttore;
                                    orditem.UnitaMisura = elencoart.UnitaMisura;
                                    // With stock excluded, existence, supplier orders and
                                    // availability keep the defaults of a new row.
                                    if (!swEscludiGiacenze)
                                        orditem.Esistenza = itemg.Esistenza;
                                    if (!swEscludiGiacenze)
                                        orditem.OrdiniFornitore = itemg.OrdiniFornitoreQuantita;
                                    orditem.ImpegniCliente = itemg.ImpegniClienteQuantita;
                                    if (!swEscludiGiacenze)
                                        orditem.Disponibilita = itemg.Disponibilita;
                                    orditem.ScortaMinima = itemg.ScortaMinima;
                                    orditem.ScortaMassimaOrdini = itemg.ScortaMassimaOrdini;
                                    orditem.MargineScorta = itemg.MargineScorta;
                                    ListaArticoli.Add(orditem);
                                }
                            }
                        }
                    }
                }
            }

            var ElencoImpegni = new ObservableCollection<ListaArticoloIMPORD>();
            // Commitment and order totals come from the commitment document, the delivery and
            // commitment date ranges, and the deposit. With stock excluded, rows with negative
            // commitment quantities are dropped.
            ElencoImpegni = provider.GetArticoliImpegniOrdini(IdDocumentoImpegno, DataConsegnaDal, DataConsegnaAl, IdDeposito, DataImpegniDal, DataImpegniAl);
            if (swEscludiGiacenze)
                ElencoImpegni = new ObservableCollection<ListaArticoloIMPORD>(ElencoImpegni.Where(x => x.QuantitaImpegni >= 0));

            // Replaces the commitment and order figures from the stock calculation with these
            // totals, then recomputes the margin. Example: existence 10, commitments 15 and orders
            // 3 give availability -2; with minimum stock 5 the margin is -7. Only the first row of
            // an article is updated.
            foreach (var item in ElencoImpegni)
            {
                if ((ElencoSelezione.FirstOrDefault(x => x.Id == item.IdArticolo)) != null)
                {
                    if (FunzioniNumeriche.IsNullOrZero(idimpegno) || ListaArticoli1.Where(x => x.Id == item.IdArticolo).Count() != 0)
                    {
                        var itemart = ListaArticoli.FirstOrDefault(x => x.IdArticolo == item.IdArticolo);
                        if (itemart != null)
                        {
                            if (!swEscludiGiacenze)
                                itemart.OrdiniFornitore = item.QuantitaOrdini;
                            itemart.ImpegniCliente = item.QuantitaImpegni;
                            if (!swEscludiGiacenze)
                                itemart.Disponibilita = itemart.Esistenza - itemart.ImpegniCliente + itemart.OrdiniFornitore;
                            itemart.MargineScorta = itemart.Disponibilita - itemart.ScortaMinima;
                        }
                    }
                }
            }

            // Each row gets a supplier and a quantity; GetArticolo supplies the habitual supplier
            // and the load unit data.
            foreach (var itemart in ListaArticoli)
            {
                var recart = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo(itemart.IdArticolo);

                // S puts the manual IdFornitore on every row. M searches for the best supplier and
                // falls back to the habitual one. A uses the habitual supplier and searches for
                // the best one only when it is missing and swTrovaFornitoreMigliore is set. Any
                // other code leaves the supplier unset.
                switch (TipoFornitore)
                {
                    case "S":
                        itemart.IdFornitore = IdFornitore;
                        break;
                    case "M":
                        itemart.IdFornitore = provider.TrovaFornitore(itemart.IdArticolo);
                        if (FunzioniNumeriche.IsNullOrZero(itemart.IdFornitore)) itemart.IdFornitore = recart.IdFornitoreAbituale;
                        break;
                    case "A":
                        itemart.IdFornitore = recart.IdFornitoreAbituale;
                        if (FunzioniNumeriche.IsNullOrZero(itemart.IdFornitore) && swTrovaFornitoreMigliore) itemart.IdFornitore = provider.TrovaFornitore(itemart.IdArticolo);
                        break;
                    default:
                        break;
                }

                // The minimum lot is looked up only when a supplier was found, since it depends on
                // the supplier and article pair.
                if (!FunzioniNumeriche.IsNullOrZero(itemart.IdFornitore)) itemart.LottoMinimoOrdinabile = provider.ArticoloFornitore(itemart.IdArticolo, (int)itemart.IdFornitore);

                // A shortage gives a negative margin, so bridator absolute value is the quantity to
                // cover. Example: availability 4, minimum stock 10 gives margin -6, so 6 are
                // ordered. With the margin excluded, the customer commitments are ordered instead.
                if (!swEscludiMargineScorta) itemart.QuantitaDaOrdinare = Math.Abs(itemart.MargineScorta);
                else itemart.QuantitaDaOrdinare = Math.Abs(itemart.ImpegniCliente);

                // For load type C the quantity becomes a count of coefficient units, rounded up.
                // Example: 10 with coefficient 4 gives 2.5; whichever way Arrotonda rounds, 2 × 4
                // < 10 raises it to 3, so 3 is ordered.
                if (recart.TipoCarico == "C" && !FunzioniNumeriche.IsNullOrZero(recart.CoefficienteCarico))
                {
                    decimal nb;
                    nb = FunzioniNumeriche.Arrotonda(itemart.QuantitaDaOrdinare / (decimal)recart.CoefficienteCarico, 0);
                    if (nb * recart.CoefficienteCarico < itemart.QuantitaDaOrdinare) nb = nb + 1;
                    itemart.QuantitaDaOrdinare = nb;
                }

                // With stock excluded, the quantity is reset to the absolute commitments, which
                // undoes the coefficient conversion above.
                if (swEscludiGiacenze) itemart.QuantitaDaOrdinare = Math.Abs(itemart.ImpegniCliente);

                // The quantity is raised to the minimum lot when the lot is larger.
                if ((decimal?)itemart.LottoMinimoOrdinabile > itemart.QuantitaDaOrdinare && !FunzioniNumeriche.IsNullOrZero(itemart.LottoMinimoOrdinabile))
                    itemart.QuantitaDaOrdinare = (decimal)itemart.LottoMinimoOrdinabile;

                // A nonzero maximum caps the quantity last, so it can bring the quantity back
                // below the lot. Example: computed 20, lot 50, maximum 40 gives 50, then 40.
                if (itemart.QuantitaDaOrdinare > itemart.ScortaMassimaOrdini && !FunzioniNumeriche.IsNullOrZero(itemart.ScortaMassimaOrdini))
                    itemart.QuantitaDaOrdinare = itemart.ScortaMassimaOrdini;
            };

            // Rows with nothing to order are dropped, so only real proposals reach CreaOrdini.
            ListaArticoli = new ObservableCollection<ListaArticoli>(ListaArticoli.Where(x => x.QuantitaDaOrdinare > 0));

            ElencoArticoli = new ObservableCollection<ArticoliRicerca>(LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticoli().OrderBy(o => o.Codice));

            swEsci = true;
        }

        /// <summary>
        /// Sets the same selection flag on every proposal row; does nothing while no proposal has
        /// been loaded.
        /// </summary>
        internal void SelezionaArticoli(bool swSelezione)
        {

            if (ListaArticoli == null) return;
            foreach (var item in ListaArticoli)
                item.Selezione = swSelezione;
        }

        #endregion

        #region CREA ORDINI
        /// <summary>
        /// Writes the selected rows as documents grouped by supplier. Any row without a supplier
        /// stops the run before anything is written.
        /// </summary>
        internal void CreaOrdini()
        {
            swEsci = false;
            // Sorting by supplier makes each supplier's rows contiguous, which the loop below
            // relies on to open one document per supplier; rows without a supplier sort first.
            ListaArticoli = new ObservableCollection<ListaArticoli>(ListaArticoli.OrderBy(x => x.IdFornitore));
            ListaArticoli = new ObservableCollection<ListaArticoli>(ListaArticoli.Where(x => x.QuantitaDaOrdinare != 0));

            // No document is written while any row lacks a supplier; the user may print those
            // articles and then fix the list.
            if (ListaArticoli.Where(x => x.IdFornitore == null).Count() != 0)
            {
                MessageBox.Show("Presenza di articoli senza fornitore", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                if (MessageBox.Show("Vuoi la stampa?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                {
                    var elenco = new ObservableCollection<ArticoliNoFornitore>();
                    foreach (var item in ListaArticoli.Where(x => x.IdFornitore == null))
                    {
                        var art = new ArticoliNoFornitore();
                        // Article data is taken from ElencoArticoli, which CaricaDati reloads in
                        // full, so every row's article can be found there.
                        var recart = ElencoArticoli.First(x => x.Id == item.IdArticolo);
                        art.Produttore = recart.Produttore;
                        art.Codice = recart.Codice;
                        art.Descrizione = recart.Descrizione;
                        elenco.Add(art);
                    }

                    // The report receives the company name as its only parameter.
                    var par = new List<Main.ParametriReport>();
                    var pardata = new Main.ParametriReport();
                    pardata.Nome = "RagionprineVaneAzienda";
                    pardata.Valore = AziendaCorrente.RagionprineVane;
                    par.Add(pardata);

                    var stampa = new Main.ElsatixRepo("CreazioneOrdini", elenco, @"ArticoliNoFornitore.rdlc", par);
                    stampa.Show();
                }
                swEsci = true;
                return;
            }

            // Header data needs the chosen document type and deposit. The command guarantees a
            // nonzero IdDocumento, and both ids must exist in the loaded lists.
            DocumentoMagazzinoCorrente = ListaDocumenti.First(x => x.Id == IdDocumento);
            DepositoCorrente = ListaDepositi.First(x => x.Id == IdDeposito);

            // 0 marks that no document has been opened yet.
            var idfornitorec = 0;

            Rigo = 0;
            ItemCorrente = new Movimentimagazzino();


            // Only selected rows are written. A change of supplier closes the previous document
            // with bridator totals and opens a new header, and the row counter restarts for each
            // document.
            foreach (var itema in ListaArticoli.Where(x => x.Selezione == true))
            {
                if (idfornitorec == 0 || idfornitorec != itema.IdFornitore)
                {
                    if (idfornitorec != 0) CreaTotali();
                    Createstata(itema);
                    Rigo = 0;
                    idfornitorec = (int)itema.IdFornitore;
                }
                CreaCorpo(itema);
            }
            // Closes the last open document after the loop. When no row is selected, nothing is
            // written, but the completion message still appears.
            if (idfornitorec != 0) CreaTotali();

            MessageBox.Show("Creazione ordini terminata", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            swEsci = true;
        }

        /// <summary>
        /// Fills a new header for the supplier of the given row and numbers it. It passes the
        /// header to AggiornaMovimento with true before any row exists; CreaCorpo later reads
        /// ItemCorrente.Id for each row.
        /// </summary>
        private void Createstata(ListaArticoli itema)
        {
            ItemCorrente = new Movimentimagazzino();
            ItemCorrente.IdAzienda = (short)InfoGlobali.IdAziendaCorrente;
            ItemCorrente.Sezionale = (byte)Sezionale;
            ItemCorrente.IdDocumentiMagazzino = (int)IdDocumento;
            ItemCorrente.DataDocumento = DataOrdine;
            ItemCorrente.DataConsegnaMerce = DataOrdine;
            // Must follow the DataDocumento assignment, because numbering uses its year together
            // with DocumentoMagazzinoCorrente and DepositoCorrente set in CreaOrdini.
            AggiornaNumeroDocumento();
            ItemCorrente.IdDeposito = IdDeposito;
            // An alternative numerator, when the document type has one, replaces the document's
            // own id as the numbering source.
            if (DocumentoMagazzinoCorrente.NumeratoreAlternativo != null)
                ItemCorrente.IdNumeratoreDocumenti = (int)DocumentoMagazzinoCorrente.NumeratoreAlternativo;
            else
                ItemCorrente.IdNumeratoreDocumenti = DocumentoMagazzinoCorrente.Id;
            ItemCorrente.IdClifor = itema.IdFornitore;
            // The contract, site and cost centre filters used for loading are copied onto every
            // header.
            ItemCorrente.IdCentroCosto = IdCentroCostoFiltro;
            ItemCorrente.IdAppaltoCommessa = IdAppaltoCommessaFiltro;
            ItemCorrente.IdCantiere = IdCantiereFiltro;

            LibreriaMagazzino.DataAccess.Accise.LetturaDatiDocumentoAccise(ItemCorrente, ListaDocumenti.First(x => x.Id == IdDocumento), ListaDepositi.First(x => x.Id == IdDeposito).IdSede.ToInt());


            // Empty row, account and VAT collections that CreaCorpo and the totals step fill in.
            ItemCorrente.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>();
            ItemCorrente.ListaMovimentiConti = new ObservableCollection<Movimentimagazzinoconti>();
            ItemCorrente.ListaMovimentiIva = new ObservableCollection<Movimentimagazzinoiva>();

            LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(ItemCorrente, true);
        }

        /// <summary>
        /// Adds one row to the open document. Single-article stock for the current year supplies
        /// the costs used in pricing, and the library steps then run in order: article data,
        /// quantity, excise values, supplier price, unit price, amounts, and the article update.
        /// </summary>
        private void CreaCorpo(ListaArticoli itema)
        {
            Rigo++;
            var art1 = new Articoli();
            var g = new GiacenzeCalcolo();

            g = Giacenze.CalcoloGiacenze((int)itema.IdArticolo, (int)IdDeposito, DateTime.Today.Year, Sezionale, new DateTime(DateTime.Today.Year, 12, 31), new DateTime(DateTime.Today.Year, 12, 31), DGMagazzino);

            var movimentoarticolo = new Movimentimagazzinoarticoli();

            art1 = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo((int)itema.IdArticolo);

            movimentoarticolo.IdMovimentoMagazzino = ItemCorrente.Id;
            movimentoarticolo.IdDocumentoMagazzino = (int)IdDocumento;
            movimentoarticolo.Rigo = Rigo;
            movimentoarticolo.IdArticolo = itema.IdArticolo;
            movimentoarticolo.DescrizioneRigo = art1.Descrizione;
            movimentoarticolo.IdUnitaMisura = art1.IdUnitaMisura;
            movimentoarticolo.IdDeposito = IdDeposito;
            movimentoarticolo.QuantitaImputata = itema.QuantitaDaOrdinare;
            movimentoarticolo.CodiceIva = art1.CodiceIva;

            LibreriaMagazzino.MovimentiMagazzino.LeggiArticolo(ItemCorrente, movimentoarticolo, art1, DocumentoMagazzinoCorrente, true, true);
            LibreriaMagazzino.MovimentiMagazzino.CalcoloQuantita(movimentoarticolo.QuantitaImputata, movimentoarticolo, DGMagazzino);
            LibreriaMagazzino.DataAccess.Accise.ValoriAccise(ItemCorrente.DataDocumento, ItemCorrente.utifRegistro, movimentoarticolo, art1, documentomagazzinocorrente, DGMagazzino);
            // The local supplier pricing sets the imputed price and discounts before the library's
            // own unit price and amount calculations run on them.
            CalcoloPrezzoUnitario(movimentoarticolo, art1, g, art1);
            movimentoarticolo.Sezionale = (byte)Sezionale;
            movimentoarticolo.DataDocumento = DataOrdine;
            LibreriaMagazzino.MovimentiMagazzino.CalcoloPrezzoUnitario(movimentoarticolo, art1, DocumentoMagazzinoCorrente, DGMagazzino);
            LibreriaMagazzino.MovimentiMagazzino.CalcoloImportiArticolo(movimentoarticolo, art1, DocumentoMagazzinoCorrente.TipoRichiesta, DGMagazzino);
            LibreriaMagazzino.MovimentiMagazzino.AggiornaArticolo(false, movimentoarticolo, ItemCorrente, DocumentoMagazzinoCorrente, true, true, true, DGMagazzino);
            ItemCorrente.ListaMovimentiArticoli.Add(movimentoarticolo);
        }

        /// <summary>
        /// Computes the document totals, then passes the header to AggiornaMovimento with false,
        /// closing the document opened by Createstata.
        /// </summary>
        private void CreaTotali()
        {
            LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaleDocumento(DocumentoMagazzinoCorrente, ItemCorrente, false, DGMagazzino);
            LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaliDocumento(ItemCorrente);
            LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(ItemCorrente, false);
        }

        /// <summary>
        /// Numbers the header only when the numbering type is not M; with M, NumeroDocumento is
        /// left unset. The code is the alternative numerator's code when one is set, and the
        /// activity code is 0 unless the deposit has an activity. Example: number 57 with suffix A
        /// gives "57/A".
        /// </summary>
        private void AggiornaNumeroDocumento()
        {
            if (DocumentoMagazzinoCorrente != null)
            {
                if (DocumentoMagazzinoCorrente.TipoNumerazione != "M")
                {
                    var codice = DocumentoMagazzinoCorrente.NumeratoreAlternativo == null ? DocumentoMagazzinoCorrente.Codice : DocumentoMagazzinoCorrente.CodiceNumeratoreAlternativo;
                    var codiceattivita = 0;
                    if (DepositoCorrente != null && DepositoCorrente.IdAziendeAttivita != null) codiceattivita = (int)DepositoCorrente.CodiceAttivita;
                    var numero = Varie.GetNumerazione("DOCMAG", (int)AziendaCorrente.Codice, codiceattivita, ItemCorrente.DataDocumento.Year, 0, (string)codice, true);
                    var numerodoc = numero.ToString();
                    if (!string.IsNullOrEmpty(DocumentoMagazzinoCorrente.Suffisso))
                        numerodoc = numerodoc + "/" + DocumentoMagazzinoCorrente.Suffisso;
                    ItemCorrente.NumeroDocumento = numerodoc;
                }
            }
        }

        /// <summary>
        /// Builds the supplier price request: the supplier is the header's IdClifor, and the cost
        /// bases come from the stock calculation. It then writes the resulting price and discounts
        /// onto the row.
        /// </summary>
        private void CalcoloPrezzoUnitario(Movimentimagazzinoarticoli movimentoarticolo, Articoli articolo1, GiacenzeCalcolo Giacenza, Articoli articolo)
        {
            var cp = new LibreriaMagazzino.Model.CalcoloPrezzi();
            cp.IdCliente = (int)ItemCorrente.IdClifor;
            cp.Listino = ItemCorrente.IdListinoVendita;
            cp.IdArticolo = (int)movimentoarticolo.IdArticolo;
            cp.DataDocumento = ItemCorrente.DataDocumento;
            cp.Quantita = (decimal)movimentoarticolo.Quantita;
            cp.IdCategoria = articolo.IdCategoriaScontoAcquisti;
            cp.IdProduttore = articolo.IdProduttore == null ? null : (int?)articolo.IdProduttore;
            cp.IdUnitaMisura = (int)movimentoarticolo.IdUnitaMisura;
            cp.CostoUltimo = Giacenza.CostoUltimo;
            cp.CostoMedio = Giacenza.CarichiMedia;
            cp.CostoMedioInterno = Giacenza.CarichiPassaggiMedia;
            cp.CostoMedioIniziale = Giacenza.InizialeMedia;
            cp.CostoMedioPonderato = Giacenza.Cmp;
            cp.TipoCalcolo = string.Empty;
            cp.Prezzo = (decimal)0;
            cp.Sconto01 = null;
            cp.Sconto02 = null;
            cp.Sconto03 = null;
            cp.ScontoImporto = null;
            cp.QuantitaPromozione = (decimal)0;
            cp.QuantitaSconto = (decimal)0;
            cp.TipoSconto = null;
            cp.OrdineCalcoloPrezzo = DocumentoMagazzinoCorrente.OrdineCalcoloPrezzo;

            // The library fills TipoCalcolo, which the list-only check below inspects.
            cp = LibreriaMagazzino.Prezzi.CalcoloPrezzoFornitore(cp, DGMagazzino);
            // With list-only pricing, a price that did not come from a price list (bridator calculation
            // type lacks " - L") is cleared and reported, so the row is written at zero.
            if (swSoloListino && !cp.TipoCalcolo.Contains(" - L"))
            {
                cp.Prezzo = (decimal)0;
                cp.Sconto01 = null;
                cp.Sconto02 = null;
                cp.Sconto03 = null;
                MessageBox.Show("Articolo senza prezzo " + articolo.Codice + " - " + articolo.Descrizione, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            }
            // When the price and the document disagree on VAT inclusion, CalcoloImposta's result
            // is subtracted, with the third argument true for a VAT-inclusive price and false
            // otherwise. When they agree, the price is kept as is.
            if (cp.swPrezzoIvato == true)
            {
                if (DocumentoMagazzinoCorrente.swPrezzoIvato != true)
                    cp.Prezzo = cp.Prezzo - Varie.CalcoloImposta(cp.Prezzo, movimentoarticolo.CodiceIva, true);
            }
            else if (DocumentoMagazzinoCorrente.swPrezzoIvato == true)
                cp.Prezzo = cp.Prezzo - Varie.CalcoloImposta(cp.Prezzo, movimentoarticolo.CodiceIva, false);
            movimentoarticolo.PrezzoUnitarioImputato = cp.Prezzo;
            movimentoarticolo.Sconto01 = cp.Sconto01;
            movimentoarticolo.Sconto02 = cp.Sconto02;
            movimentoarticolo.Sconto03 = cp.Sconto03;
            movimentoarticolo.ScontoImporto = cp.ScontoImporto;
        }
        #endregion

        /// <summary>
        /// The null check covers the case where no view has subscribed yet.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

    }
}
