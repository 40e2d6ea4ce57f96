/*
 * Serves the WPF pages that report on warehouse stock by expiry date, lot and serial number, and
 * turns those reports into warehouse documents. The constructor loads the lookup lists
 * (warehouses, activities, articles, parties, document types), and the pages bind to the filter
 * properties, which every report reads. Most reports follow one path: a filter dialog runs on the
 * UI thread, an Inizio method fills a shared list (ListaStampa, ListaEsistenze or ListaInventario)
 * inside a BackgroundWorker, and the matching Fine method builds the header parameters and shows
 * the report. The Dx and Excel variants run the same Inizio step on the calling thread. Inventory
 * differences can be posted as adjustment documents, and HACCP department quantities can be posted
 * as an unload document; both write a header first, then rows and lot entries, then totals.
 */
#pragma warning disable CS8602

using Controlli.Command;
using Libreria;
using SituazioneScadenzeLottiMatricole.DataAccess;
using SituazioneScadenzeLottiMatricole.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.IO;
using System.Linq;
using System.Windows;

namespace SituazioneScadenzeLottiMatricole.VVModel
{
    /// <summary>
    /// Implements INotifyPropertyChanged so bound pages refresh. Only properties with a backing
    /// field raise PropertyChanged; the auto-properties (ListaDepositi, ListaAttivita,
    /// ListaClientiFornitori and the other plain lists) raise nothing, so replacing one after
    /// binding is not seen by the page.
    /// </summary>
    public class SituazioneScadenzeLottiMatricoleVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Stack of page controls that is only read here. It is passed to InfoPage.VediPage when a
        /// page opens and to InfoPage.EsciPage when it closes, so it must be assigned before any
        /// VediPage method runs.
        /// </summary>
        public Stack<System.Windows.Controls.UserControl> ListaUC;
        /// <summary>
        /// Set once in the constructor. Every read that belongs to this screen goes through it:
        /// movements, lots, HACCP records, the controls and the party representative.
        /// </summary>
        private SituazioneScadenzeLottiMatricoleProvider provider;

        /// <summary>
        /// Proprieta' della form
        /// </summary>
        #region Proprieta' form

        /// <summary>
        /// Definizione Command
        /// </summary>
        public DelegateCommand VisualizzaCommand { get; private set; }
        public DelegateCommand StampaDirettaCommand { get; set; }

        #endregion


        /// <summary>
        /// Proprieta' generali
        /// </summary>
        #region Proprieta' generali

        public event PropertyChangedEventHandler PropertyChanged;

        #endregion

        /// <summary>
        /// Loaded in the constructor from InfoGlobali.IdAziendaCorrente. Its IdAnagrafica and
        /// RagionprineVane feed the header of every report built here.
        /// </summary>
        public GestioneAnagrafica.Model.Aziende AziendaCorrente { get; set; }
        private ClientiFornitori cliforcorrente;
        /// <summary>
        /// Set only by ModificaScarico, which matches the supplier name on the unload row against
        /// RagionprineVane. It is null when no party has that exact name.
        /// </summary>
        public ClientiFornitori CliforCorrente
        {
            get { return cliforcorrente; }
            set
            {
                cliforcorrente = value;
                OnPropertyChanged("CliforCorrente");
            }
        }
        /// <summary>
        /// Loaded once in the constructor. Warehouses are later resolved by Id with First, which
        /// throws when a movement, balance or filter refers to an Id missing from this list.
        /// </summary>
        public ObservableCollection<Deposito> ListaDepositi { get; set; }
        /// <summary>
        /// Read only by LeggiAttivita, which maps a warehouse to its activity description for
        /// report headers.
        /// </summary>
        public ObservableCollection<Aziendeattivita> ListaAttivita { get; set; }
        private ObservableCollection<ListaArticoli> elencoArticoli;
        /// <summary>
        /// Catalogue of articles, used for every lookup by Id or by code. Loops call First on it,
        /// so each article that appears in a movement or balance must be present here.
        /// </summary>
        public ObservableCollection<ListaArticoli> ElencoArticoli
        {
            get { return elencoArticoli; }
            set
            {
                elencoArticoli = value;
                OnPropertyChanged("ElencoArticoli");
            }
        }
        private ObservableCollection<ListaMovimenti> listamovimenti;
        /// <summary>
        /// Filled by LeggiMovimenti and again by InizioStampaMovimenti. StampaRitiro narrows it to
        /// "C" rows, and VisualizzaCertificato searches it by lot.
        /// </summary>
        public ObservableCollection<ListaMovimenti> ListaMovimenti
        {
            get { return listamovimenti; }
            set
            {
                listamovimenti = value;
                OnPropertyChanged("ListaMovimenti");
            }
        }
        private ObservableCollection<ListaMovimentiStampa> listastampa;
        /// <summary>
        /// Rows of the movement report and of its Excel export. InizioStampaMovimenti rebuilds it
        /// on each run, and FineStampaMovimenti trims the lot texts before printing.
        /// </summary>
        public ObservableCollection<ListaMovimentiStampa> ListaStampa
        {
            get { return listastampa; }
            set
            {
                listastampa = value;
                OnPropertyChanged("ListaStampa");
            }
        }
        private ObservableCollection<ListaMovimentiEsistenze> listaesistenze;
        /// <summary>
        /// Balance rows produced by InizioStampaEsistenze. The balance report and its export print
        /// them, and CaricaScarico turns them into unload rows.
        /// </summary>
        public ObservableCollection<ListaMovimentiEsistenze> ListaEsistenze
        {
            get { return listaesistenze; }
            set
            {
                listaesistenze = value;
                OnPropertyChanged("ListaEsistenze");
            }
        }
        private ObservableCollection<StampaRitiro> listaritiro;
        /// <summary>
        /// One row per "C" movement of the recalled article, built by StampaRitiro, grouped by
        /// party.
        /// </summary>
        public ObservableCollection<StampaRitiro> ListaRitiro
        {
            get { return listaritiro; }
            set
            {
                listaritiro = value;
                OnPropertyChanged("ListaRitiro");
            }
        }
        public ObservableCollection<ClientiFornitori> ListaClientiFornitori { get; set; }
        public ObservableCollection<LibreriaMagazzino.Model.Documentimagazzino> ListaDocumentiMagazzino { get; set; }
        /// <summary>
        /// The four sign choices built in the constructor. The entry with a null Codice means no
        /// sign filter, because the switch on StampaTipoGiacenza has no case for null.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoGiacenza { get; set; }
        private ObservableCollection<Movimentihaccp> listamovimentihaccp;
        /// <summary>
        /// HACCP records of the filtered warehouse, read through LeggiHaccp. Records are matched to
        /// balance rows on article, lot, serial and expiry together.
        /// </summary>
        public ObservableCollection<Movimentihaccp> ListaMovimentiHaccp
        {
            get { return listamovimentihaccp; }
            set
            {
                listamovimentihaccp = value;
                OnPropertyChanged("ListaMovimentiHaccp");
            }
        }
        private ObservableCollection<ListaScarico> listascarico;
        /// <summary>
        /// Rows the user edits on the HACCP unload page. They are built by CaricaScarico, and
        /// InizioStampaEsistenze empties the list in department mode.
        /// </summary>
        public ObservableCollection<ListaScarico> ListaScarico
        {
            get { return listascarico; }
            set
            {
                listascarico = value;
                OnPropertyChanged("ListaScarico");
            }
        }
        private ObservableCollection<String> listalotti;
        /// <summary>
        /// Lots returned by provider.LeggiLotti for the typed lot text, shown in the search window
        /// opened by RicercaLotto.
        /// </summary>
        public ObservableCollection<String> ListaLotti
        {
            get { return listalotti; }
            set
            {
                listalotti = value;
                OnPropertyChanged("ListaLotti");
            }
        }
        /// <summary>
        /// General warehouse settings. They are passed to every quantity, price and balance
        /// routine, and AnnoUltimaChiusura gives the default year for the inventory and the lot
        /// checks.
        /// </summary>
        public LibreriaMagazzino.Model.Dgmagazzino DGMagazzino { get; set; }

        /// <summary>
        /// The filter properties from here on are shared by all pages. Null or empty means no
        /// filter, and each VediPage method resets the ones its page does not show.
        /// </summary>
        private DateTime? dalladataFiltro;
        public DateTime? DallaDataFiltro
        {
            get { return dalladataFiltro; }
            set
            {
                dalladataFiltro = value;
                OnPropertyChanged("DallaDataFiltro");
            }
        }
        private DateTime? alladataFiltro;
        public DateTime? AllaDataFiltro
        {
            get { return alladataFiltro; }
            set
            {
                alladataFiltro = value;
                OnPropertyChanged("AllaDataFiltro");
            }
        }
        private int? iddepositofiltro;
        /// <summary>
        /// Null selects every loaded warehouse except Id 0. Department mode requires a value,
        /// because FineStampaEsistenze and the unload steps look the warehouse up.
        /// </summary>
        public int? IdDepositoFiltro
        {
            get { return iddepositofiltro; }
            set
            {
                iddepositofiltro = value;
                OnPropertyChanged("IdDepositoFiltro");
            }
        }
        private int? idarticolofiltro;
        /// <summary>
        /// When null, the article filter dialog opens and the articles it selects are used. When
        /// set, only that article passes, and the dialog is skipped.
        /// </summary>
        public int? IdArticoloFiltro
        {
            get { return idarticolofiltro; }
            set
            {
                idarticolofiltro = value;
                OnPropertyChanged("IdArticoloFiltro");
            }
        }
        private int? idcliforfiltro;
        /// <summary>
        /// When null or zero, the party filter dialog opens and movement parties are checked
        /// against it. When set, the value is handed to provider.GetMovimenti.
        /// </summary>
        public int? IdCliforFiltro
        {
            get { return idcliforfiltro; }
            set
            {
                idcliforfiltro = value;
                OnPropertyChanged("IdCliforFiltro");
            }
        }
        private int? iddocumentomagazzinofiltro;
        public int? IdDocumentoMagazzinoFiltro
        {
            get { return iddocumentomagazzinofiltro; }
            set
            {
                iddocumentomagazzinofiltro = value;
                OnPropertyChanged("IdDocumentoMagazzinoFiltro");
            }
        }
        private DateTime? datascadenzafiltro;
        /// <summary>
        /// An exact match on expiry. In the balance report, a date that IsNullOrZero reports as
        /// empty disables the check.
        /// </summary>
        public DateTime? DataScadenzaFiltro
        {
            get { return datascadenzafiltro; }
            set
            {
                datascadenzafiltro = value;
                OnPropertyChanged("DataScadenzaFiltro");
            }
        }
        private String lottofiltro;
        /// <summary>
        /// Matched exactly in the balance report and by VisualizzaCertificato. RicercaLotto uses it
        /// as the search text; empty means no lot filter.
        /// </summary>
        public String LottoFiltro
        {
            get { return lottofiltro; }
            set
            {
                lottofiltro = value;
                OnPropertyChanged("LottoFiltro");
            }
        }
        private String matricolafiltro;
        public String MatricolaFiltro
        {
            get { return matricolafiltro; }
            set
            {
                matricolafiltro = value;
                OnPropertyChanged("MatricolaFiltro");
            }
        }
        private bool swarticolipresenti;
        /// <summary>
        /// When true, a movement is printed only if its lot still has a balance. This adds one
        /// balance read per surviving movement.
        /// </summary>
        public bool swArticoliPresenti
        {
            get { return swarticolipresenti; }
            set
            {
                swarticolipresenti = value;
                OnPropertyChanged("swArticoliPresenti");
            }
        }
        private bool swstampaindirizzo;
        /// <summary>
        /// When true, each printed movement with a nonzero IdReferente also loads that party's
        /// legal address and city.
        /// </summary>
        public bool swStampaIndirizzo
        {
            get { return swstampaindirizzo; }
            set
            {
                swstampaindirizzo = value;
                OnPropertyChanged("swStampaIndirizzo");
            }
        }
        private bool swstampaordinedata;
        /// <summary>
        /// Chooses the report layout. When true, the file name gains "data" before ".rdlc".
        /// </summary>
        public bool swStampaOrdineData
        {
            get { return swstampaordinedata; }
            set
            {
                swstampaordinedata = value;
                OnPropertyChanged("swStampaOrdineData");
            }
        }
        private string stampatipogiacenza;
        /// <summary>
        /// Holds "N", "P", "Z" or null. In the balance report it keeps rows whose balance is
        /// negative, positive or zero. In the inventory, "P" keeps negative differences and "N"
        /// keeps positive ones.
        /// </summary>
        public string StampaTipoGiacenza
        {
            get { return stampatipogiacenza; }
            set
            {
                stampatipogiacenza = value;
                OnPropertyChanged("StampaTipoGiacenza");
            }
        }
        private int giorniscadenzafiltro;
        public int GiorniScadenzaFiltro
        {
            get { return giorniscadenzafiltro; }
            set
            {
                giorniscadenzafiltro = value;
                OnPropertyChanged("GiorniScadenzaFiltro");
            }
        }
        private int eserciziofiltro;
        /// <summary>
        /// Inventory year. CalcoloInventario builds DataFineInventario as 31 December of it, so a
        /// value of 0 makes the DateTime constructor throw.
        /// </summary>
        public int EsercizioFiltro
        {
            get { return eserciziofiltro; }
            set
            {
                eserciziofiltro = value;
                OnPropertyChanged("EsercizioFiltro");
            }
        }
        private string messaggistampa;
        /// <summary>
        /// Progress text for the page. Each calculation clears it and then appends one line per
        /// stage, so the user sees which step is running.
        /// </summary>
        public string MessaggiStampa
        {
            get { return messaggistampa; }
            set
            {
                messaggistampa = value;
                OnPropertyChanged("MessaggiStampa");
            }
        }
        private GestioneAnagrafica.Model.FiltroClientiFornitori filtriclifor;
        /// <summary>
        /// Result of the party filter dialog. When a single party is chosen it is a new, empty
        /// filter object.
        /// </summary>
        public GestioneAnagrafica.Model.FiltroClientiFornitori FiltriClifor
        {
            get { return filtriclifor; }
            set
            {
                filtriclifor = value;
                OnPropertyChanged("FiltriClifor");
            }
        }
        private LibreriaMagazzino.Model.FiltriArticoli filtriarticoli;
        /// <summary>
        /// Result of the article filter dialog, passed to CercaArticoliFiltro for every article. It
        /// is a new, empty object when a single article is chosen.
        /// </summary>
        public LibreriaMagazzino.Model.FiltriArticoli FiltriArticoli
        {
            get { return filtriarticoli; }
            set
            {
                filtriarticoli = value;
                OnPropertyChanged("FiltriArticoli");
            }
        }
        private bool swesistenzareparto;
        /// <summary>
        /// Department mode. It forces the sign filter to "P", needs a warehouse, copies HACCP
        /// quantities into the balance rows, numbers them, and selects the Reparto report layout.
        /// </summary>
        public bool swEsistenzaReparto
        {
            get { return swesistenzareparto; }
            set
            {
                swesistenzareparto = value;
                OnPropertyChanged("swEsistenzaReparto");
            }
        }
        private int? idrettiticapositiva;
        /// <summary>
        /// Document type for positive inventory adjustments. When it is null or zero, RettificaCrea
        /// creates no positive document.
        /// </summary>
        public int? IdRettiticaPositiva
        {
            get { return idrettiticapositiva; }
            set
            {
                idrettiticapositiva = value;
                OnPropertyChanged("IdRettiticaPositiva");
            }
        }
        private int? idrettiticanegativa;
        /// <summary>
        /// Document type for negative adjustments. CreaScarico also uses it as the document type of
        /// the HACCP unload.
        /// </summary>
        public int? IdRettiticaNegativa
        {
            get { return idrettiticanegativa; }
            set
            {
                idrettiticanegativa = value;
                OnPropertyChanged("IdRettiticaNegativa");
            }
        }
        private DateTime datainventario;
        /// <summary>
        /// Date, delivery date and source of the document number for both adjustment and unload
        /// documents.
        /// </summary>
        public DateTime DataInventario
        {
            get { return datainventario; }
            set
            {
                datainventario = value;
                OnPropertyChanged("DataInventario");
            }
        }
        /// <summary>
        /// Article-level balances at year end from CalcoloGiacenze. CalcoloInventario adds a row
        /// for any article and warehouse pair that has lots but no balance.
        /// </summary>
        public ObservableCollection<LibreriaMagazzino.Model.GiacenzeCalcolo> ListaEsistenzaArticoli { get; set; }
        /// <summary>
        /// Lot, expiry and serial balances at year end. CalcoloInventario matches them against the
        /// article balance above.
        /// </summary>
        public ObservableCollection<LibreriaMagazzino.Model.EsistenzaMovimentazionearticoli> ListaEsistenzaLotti { get; set; }
        private ObservableCollection<ListaInventario> listainventario;
        /// <summary>
        /// Differences between article balances and lot balances. The inventory report prints them,
        /// and the adjustment documents are built from them.
        /// </summary>
        public ObservableCollection<ListaInventario> ListaInventario
        {
            get { return listainventario; }
            set
            {
                listainventario = value;
                OnPropertyChanged("ListaInventario");
            }
        }
        /// <summary>
        /// 31 December of EsercizioFiltro. It is the date limit for both balance calculations in
        /// CalcoloInventario.
        /// </summary>
        public DateTime DataFineInventario { get; set; }
        private DateTime datastampa;
        /// <summary>
        /// Date printed after the company locality in the recall letter, as "locality, date".
        /// </summary>
        public DateTime DataStampa
        {
            get { return datastampa; }
            set
            {
                datastampa = value;
                OnPropertyChanged("DataStampa");
            }
        }
        private bool swintestazioneaziendastampa;
        /// <summary>
        /// Passed to the recall report as "S" or "N".
        /// </summary>
        public bool swIntestazioneAziendaStampa
        {
            get { return swintestazioneaziendastampa; }
            set
            {
                swintestazioneaziendastampa = value;
                OnPropertyChanged("swIntestazioneAziendaStampa");
            }
        }
        private String responsabileazienda;
        /// <summary>
        /// Filled from provider.LeggiRappresentante when the recall page opens. The user can change
        /// it before printing.
        /// </summary>
        public string ResponsabileAzienda
        {
            get { return responsabileazienda; }
            set
            {
                responsabileazienda = value;
                OnPropertyChanged("ResponsabileAzienda");
            }
        }

        /// <summary>
        /// Get/set di Proprieta' di work
        /// </summary>
        #region Proprieta' di work
        private ListaArticoli articolocorrente;
        /// <summary>
        /// Article of the row being edited, set by ModificaScarico for the HACCP window.
        /// </summary>
        public ListaArticoli ArticoloCorrente
        {
            get { return articolocorrente; }
            set
            {
                articolocorrente = value;
                OnPropertyChanged("ArticoloCorrente");
            }
        }
        private ListaScarico scaricocorrente;
        /// <summary>
        /// A new ListaScarico object filled from the selected row by CopiaProprieta, not the row
        /// itself. AggiornaScarico recomputes its quantity and checks that quantity against its
        /// balance.
        /// </summary>
        public ListaScarico ScaricoCorrente
        {
            get { return scaricocorrente; }
            set
            {
                scaricocorrente = value;
                OnPropertyChanged("ScaricoCorrente");
            }
        }
        private Deposito depositocorrente;
        /// <summary>
        /// Set by CaricaScarico with FirstOrDefault, so it is null when no warehouse filter is set.
        /// ModificaScarico and CreaScarico read its Id, so CaricaScarico must have run with a
        /// warehouse chosen.
        /// </summary>
        public Deposito DepositoCorrente
        {
            get { return depositocorrente; }
            set
            {
                depositocorrente = value;
                OnPropertyChanged("DepositoCorrente");
            }
        }
        private Movimentihaccp haccpcorrente;
        /// <summary>
        /// The HACCP record being edited, which AggiornaHaccp saves. CreaScarico reuses the
        /// property as its loop variable for each row.
        /// </summary>
        public Movimentihaccp HaccpCorrente
        {
            get { return haccpcorrente; }
            set
            {
                haccpcorrente = value;
                OnPropertyChanged("HaccpCorrente");
            }
        }
        private int? iddepositocaricofiltro;
        /// <summary>
        /// Optional linked warehouse of the unload document. MovimentoScarico resets it to null.
        /// </summary>
        public int? IdDepositoCaricoFiltro
        {
            get { return iddepositocaricofiltro; }
            set
            {
                iddepositocaricofiltro = value;
                OnPropertyChanged("IdDepositoCaricoFiltro");
            }
        }
        private int numeroreparto;
        /// <summary>
        /// Department number from 1 to 10. CreaScarico turns it into the property name
        /// QuantitaReparto01 to QuantitaReparto10 and rejects values outside that range.
        /// </summary>
        public int NumeroReparto
        {
            get { return numeroreparto; }
            set
            {
                numeroreparto = value;
                OnPropertyChanged("NumeroReparto;");
            }
        }


        #endregion

        /// <summary>
        /// Costruttore VM
        /// </summary>

        #region Costruttore
        public SituazioneScadenzeLottiMatricoleVVM(SituazioneScadenzeLottiMatricoleProvider provider)
        {
            /// <summary>
            /// Aziende
            /// </summary>
            this.provider = provider;
            // The cast requires InfoGlobali.IdAziendaCorrente to have a value before this view
            // model is built.
            AziendaCorrente = GestioneAnagrafica.DataAccess.RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente);
            // Read once. Later changes to the warehouse settings are not seen by this instance.
            DGMagazzino = LibreriaMagazzino.DataAccess.ArchiviProvider.GetDgMagazzino();
            ListaTipoGiacenza = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            // Empty entry that lets the page clear the sign filter back to null.
            ListaTipoGiacenza.Add(new Libreria.GestioneTabelle.Tabelle { Codice = null, Descrizione = null });
            ListaTipoGiacenza.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "N", Descrizione = "Quantità negativa" });
            ListaTipoGiacenza.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "P", Descrizione = "Quantità positiva" });
            ListaTipoGiacenza.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "Z", Descrizione = "Quantità a zero" });


            /// <summary>
            /// Varie
            /// </summary>
            ListaDepositi = provider.GetDepositi();
            // The lookups from here on are loaded once and never reloaded by this class, so
            // records added while the screen is open are not in them.
            ListaAttivita = provider.GetAttivita();
            ElencoArticoli = this.provider.GetListaArticoli();
            ListaClientiFornitori = provider.GetClientiFornitori();
            // Matched by Codice against the movement causal and by Id for the adjustment and
            // unload documents.
            ListaDocumentiMagazzino = LibreriaMagazzino.DataAccess.ArchiviProvider.GetDocumentiMagazzino();
            // All filters start cleared.
            DallaDataFiltro = null;
            AllaDataFiltro = null;
            IdDepositoFiltro = null;
            IdArticoloFiltro = null;
            IdCliforFiltro = null;
            DataScadenzaFiltro = null;
            // Lot and serial start as empty strings rather than null. Every check on them uses
            // IsNullOrEmpty, so the two mean the same.
            LottoFiltro = string.Empty;
            MatricolaFiltro = string.Empty;

            /// <summary>
            /// Pagina di Gestione
            /// </summary>
            VisualizzaCommand = new DelegateCommand(o => LeggiMovimenti(), o => AbilitaVisualizzaCommand());
        }
        #endregion


        /// <summary>
        /// Abilitazione comandi su pagina
        /// </summary>

        #region Abilitazione comandi
        private bool AbilitaVisualizzaCommand()
        {
            // No condition is checked: the view command is always enabled.
            bool risultato = true;

            return risultato;
        }
        #endregion


        /// <summary>
        /// Comandi pagina Lista
        /// </summary>
        #region Comandi

        public void LeggiMovimenti()
        {
            // Reads movements with every filter at once, passing the party list as well. The
            // result replaces ListaMovimenti and notifies the page.
            ListaMovimenti = provider.GetMovimenti(DallaDataFiltro, AllaDataFiltro, IdDepositoFiltro, IdArticoloFiltro, IdCliforFiltro,
                                                   IdDocumentoMagazzinoFiltro, DataScadenzaFiltro, LottoFiltro, MatricolaFiltro, ListaClientiFornitori);
            // Items are changed in place, so the bound grid shows the corrected expiry dates
            // without a new collection.
            foreach (ListaMovimenti item in ListaMovimenti)
            {
                // First throws if a movement's article is not in ElencoArticoli.
                ListaArticoli articolo = ElencoArticoli.First(x => x.Id == item.IdArticolo);
                // For expiry management "V" on an outgoing movement, the expiry date is taken from
                // the first lot entry that has one. The outgoing row may carry no date of bridator own.
                if (articolo.GestioneScadenze == "V")
                {
                    // The movement causal is matched to a document type code. First throws for an
                    // unknown code.
                    LibreriaMagazzino.Model.Documentimagazzino documentomagazzino = ListaDocumentiMagazzino.First(x => x.Codice == item.Causale);
                    if (documentomagazzino.GestioneLotti == "-")
                    {
                        // One lot read per qualifying row; FirstOrDefault picks the first lot
                        // entry that has a date.
                        LibreriaMagazzino.Model.Movimentazionearticoli movart = LibreriaMagazzino.MovimentiMagazzino.GetMovimentiArticoli(item.IdMovimentoMagazzinoArticoli).FirstOrDefault(x => x.DataScadenza.HasValue);
                        // Rows whose lot entries have no date keep the date they were read with.
                        if (movart != null) item.DataScadenza = movart.DataScadenza;
                    }
                }
            }
        }
        internal void ModificaMovmag(ListaMovimenti movart)
        {
            // The page is opened with the header Id of the movement, not the row Id, so the whole
            // document is shown.
            int idmovimentomagazzino = movart.IdMovimentoMagazzino;

            // Opens the warehouse movement page through the main window, passing the Id as its
            // only argument.
            object page = Main.MainWindow.NuovaPagina("MovimentiMagazzino", "RichiamoEsterno", new object[] { idmovimentomagazzino });
        }
        /// <summary>
        /// Builds the production report for one movement. A row whose document type equals the
        /// header's type is a parent (produced) article; every other row is a component listed
        /// under the most recent parent.
        /// </summary>
        internal void StampaProduzione(ListaMovimenti movprod)
        {
            ObservableCollection<ElencoProduzione> listaprod = new ObservableCollection<ElencoProduzione>();

            // All article rows of the movement, read in the order the provider returns them. That
            // order decides which parent a component row is listed under.
            ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinoarticoli> movart = provider.LeggiMovimenti(movprod.IdMovimentoMagazzino);
            LibreriaMagazzino.Model.Movimentimagazzino movmag = provider.LeggiMovimentoMagazzino(movprod.IdMovimentoMagazzino);
            // First throws if the header's warehouse is not in ListaDepositi.
            Deposito deposito = ListaDepositi.First(x => x.Id == movmag.IdDeposito);
            // Carried from row to row. Components that come before any parent row get an empty
            // parent code and description.
            string codicearticolopadre = string.Empty;
            string descrizionearticolopadre = string.Empty;

            foreach (LibreriaMagazzino.Model.Movimentimagazzinoarticoli item in movart)
            {
                // Lot entries of this row. Both branches take First().Lotto from them, so a row
                // without any lot entry throws.
                ObservableCollection<LibreriaMagazzino.Model.Movimentazionearticoli> movartscadenza = LibreriaMagazzino.MovimentiMagazzino.GetMovimentiArticoli(item.Id);
                // Full article record, read once per row by the article Id cast to int.
                LibreriaMagazzino.Model.Articoli articolo = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo((int)item.IdArticolo);

                ElencoProduzione elproduzione = new ElencoProduzione();

                // Parent test: the row's document type equals the header's document type.
                if (item.IdDocumentoMagazzino == movmag.IdDocumentiMagazzino)
                {
                    elproduzione = new ElencoProduzione();
                    elproduzione.CodiceArticoloPadre = articolo.Codice;
                    elproduzione.DescrizioneArticoloPadre = articolo.Descrizione;
                    elproduzione.DataDocumento = movmag.DataDocumento;
                    elproduzione.Deposito = deposito.Descrizione;
                    // A parent row carries its own lot, quantity and number of packages, plus the
                    // date and warehouse of the header.
                    elproduzione.LottoPadre = movartscadenza.First().Lotto;
                    elproduzione.QuantitaPadre = item.Quantita;
                    elproduzione.NumeroColliPadre = item.NumeroColli == null ? (decimal?)null : item.NumeroColli;

                    listaprod.Add(elproduzione);

                    // Remember the parent so the component rows that follow are grouped under it.
                    codicearticolopadre = articolo.Codice;
                    descrizionearticolopadre = articolo.Descrizione;
                }
                else
                {
                    // A component row repeats the current parent and adds its own code, lot and
                    // quantity. It has no warehouse or package count.
                    elproduzione = new ElencoProduzione();
                    elproduzione.CodiceArticoloPadre = codicearticolopadre;
                    elproduzione.DescrizioneArticoloPadre = descrizionearticolopadre;
                    elproduzione.DataDocumento = movmag.DataDocumento;
                    elproduzione.CodiceArticoloFiglio = articolo.Codice;
                    elproduzione.DescrizioneArticoloFiglio = articolo.Descrizione;
                    elproduzione.LottoFiglio = movartscadenza.First().Lotto;
                    elproduzione.QuantitaFiglio = item.Quantita;
                    listaprod.Add(elproduzione);
                }
            }
            // Company registry data supplies the address and locality parameters of the header.
            GestioneAnagrafica.Model.AnagraficaStampe anagrafica = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);

            List<Main.ParametriReport> listaparametri = new List<Main.ParametriReport>
            {
                new Main.ParametriReport { Nome = "RagionprineVaneAzienda", Valore = AziendaCorrente.RagionprineVane },
                new Main.ParametriReport { Nome = "IndirizzoAzienda", Valore = anagrafica.Indirizzo },
                new Main.ParametriReport { Nome = "LocalitaAzienda", Valore = anagrafica.Localita }
            };
            // Shows the production report from its rdlc file, with the rows and parameters built
            // above.
            Main.ElsatixRepo dr1 = new Main.ElsatixRepo("SituazioneScadenzeLottiMatricole", listaprod, "SituazioneScadenzeLottiMatricoleProduzione.rdlc", listaparametri);
            dr1.Show();
        }
        internal void RicercaLotto()
        {
            // Without lot text there is nothing to search, so no window opens.
            if (string.IsNullOrEmpty(LottoFiltro)) return;

            ListaLotti = provider.LeggiLotti(LottoFiltro);

            // The search window receives this view model and works on ListaLotti and LottoFiltro.
            WPFSituazioneScadenzeLottiMatricoleRicerca finestra = new WPFSituazioneScadenzeLottiMatricoleRicerca(this);
            finestra.ShowDialog();

        }
        internal void VisualizzaCertificato()
        {
            // Needs movements already read and a lot typed; otherwise it returns silently.
            if (ListaMovimenti == null || ListaMovimenti.Count() == 0) return;
            if (string.IsNullOrEmpty(LottoFiltro)) return;

            // Only movements whose lot equals the filter exactly are checked, in list order.
            foreach (ListaMovimenti articolo in ListaMovimenti.Where(x => x.Lotto == LottoFiltro))
            {
                // Reads the "MOCA" attachment of the movement by its row Id. An Id of 0 means no
                // attachment was found.
                LibreriaMagazzino.Model.Documentiallegati allegato = LibreriaMagazzino.MovimentiMagazzino.LeggiAllegato(articolo.Id, "MOCA");
                if (allegato.Id != 0)
                {
                    // The attachment content is stored as base64 text and decoded into bytes
                    // before it is written.
                    string dato64 = allegato.FileAllegato;
                    byte[] ByteArray1 = null;
                    ByteArray1 = Convert.FromBase64String(dato64);

                    // The file is written to the temp folder under the attachment's stored name.
                    string newfilename = Path.GetTempPath() + "\\" + allegato.NomeFile;
                    // FileMode.CreateNew throws when the file already exists, so any earlier copy
                    // is deleted first.
                    if (File.Exists(newfilename)) File.Delete(newfilename);
                    FileStream stream = new FileStream(newfilename, FileMode.CreateNew);
                    BinaryWriter writer = new BinaryWriter(stream);
                    writer.Write(ByteArray1, 0, ByteArray1.Length);
                    writer.Close();

                    // Opens the written file with the program associated with its extension.
                    Libreria.Varie.ProcessStart(newfilename);
                    // Stops at the first attachment found, so only one certificate opens even if
                    // several movements share the lot.
                    break;
                }
            }
        }
        #endregion


        /// <summary>
        /// Stampe
        /// </summary>
        #region Stampe
        internal void RichiamoStampa()
        {
            // Opens the movement report page after resetting its options.
            VediPageStampa();
        }
        internal void StampaMovimenti()
        {
            // The filter dialogs are modal windows, so they run here on the UI thread before the
            // worker starts.
            FiltroClifor();
            FiltroArticoli();

            // Heavy reads run in DoWork. The completion handler runs back on the starting thread,
            // where the report window can be shown.
            BackgroundWorker workerstampamovimenti = new BackgroundWorker();
            workerstampamovimenti.DoWork += new DoWorkEventHandler(InizioStampaMovimenti);
            workerstampamovimenti.RunWorkerCompleted += new RunWorkerCompletedEventHandler(FineStampaMovimenti);
            workerstampamovimenti.RunWorkerAsync();
        }
        /// <summary>
        /// Starts from an empty filter, which lets every party pass. The dialog runs only when no
        /// single party is chosen, and its returned filter replaces the empty one.
        /// </summary>
        private void FiltroClifor()
        {
            FiltriClifor = new GestioneAnagrafica.Model.FiltroClientiFornitori();

            if (FunzioniNumeriche.IsNullOrZero(IdCliforFiltro))
            {
                GestioneAnagrafica.WPFFiltriClientiFornitori windowfilticlifor = new GestioneAnagrafica.WPFFiltriClientiFornitori();
                FiltriClifor = windowfilticlifor.ShowDialog();
                if (windowfilticlifor.DialogResult.HasValue && !(bool)windowfilticlifor.DialogResult) return;
            }
        }
            
        private void FiltroArticoli()
        {
            // Starts from an empty filter. When no article is chosen, the dialog's result becomes
            // the filter used for every article in the catalogue.
            FiltriArticoli = new LibreriaMagazzino.Model.FiltriArticoli();

            if (IdArticoloFiltro == null)
            {
                LibreriaMagazzino.WPFFiltriArticoli windowfiltriart = new LibreriaMagazzino.WPFFiltriArticoli();
                FiltriArticoli = windowfiltriart.ShowDialog();
                if (windowfiltriart.DialogResult.HasValue && !(bool)windowfiltriart.DialogResult) return;
            }
        }
 

        private void InizioStampaMovimenti(object sender, DoWorkEventArgs e)
        {
            // DoWork entry point; it delegates to the parameterless method, which
            // StampaMovimentiDx and StampaExcel also call directly.
            InizioStampaMovimenti();
        }
        /// <summary>
        /// Fills ListaStampa. It preselects articles, reads the movements, drops those that fail
        /// the party, article and balance checks, fixes expiry dates, and copies the survivors into
        /// print rows.
        /// </summary>
        private void InizioStampaMovimenti()
        {
            GestioneAnagrafica.Model.Agenti agente = new GestioneAnagrafica.Model.Agenti();
            // The agent is loaded only when the party filter names one. Otherwise an empty Agenti
            // is used, and its Listaclienti goes into the party check.
            if (FiltriClifor.IdAgente != null) agente = GestioneAnagrafica.DataAccess.RicercaAgentiProvider.GetAgente(FiltriClifor.IdAgente);

            // Cleared before filling, so a second run does not append to the previous result.
            ListaStampa = new ObservableCollection<ListaMovimentiStampa>();
            MessaggiStampa = string.Empty;

            MessaggiStampa += "Ricerca articoli" + Environment.NewLine;
            /// <summary>
            /// Cerca gli articoli
            /// </summary>
            ObservableCollection<LibreriaMagazzino.Model.GruppiMerceologici> gruppimerceologici = LibreriaMagazzino.DataAccess.ArchiviProvider.GetGruppiMerceologici();
            // Articles that pass the dialog filter and, if set, equal the chosen article. The
            // movement loop tests membership against this list.
            ObservableCollection<ListaArticoli> listaarticoli = new ObservableCollection<ListaArticoli>();
            foreach (ListaArticoli articolo in ElencoArticoli)
            {
                bool swok = true;
                swok = LibreriaMagazzino.VarieMagazzino.CercaArticoliFiltro(FiltriArticoli, gruppimerceologici,
                                                                            articolo.IdProduttore, articolo.IdCategoriaScontoAcquisti,
                                                                            articolo.IdCategoriaScontoVendita, articolo.IdGruppoMerce,
                                                                            articolo.IdFornitoreAbituale, articolo.AreaGeografica,
                                                                            articolo.AnnoProduzione, articolo.DataFineUtilizzo,
                                                                            articolo.TipoArticolo, articolo.htlTipoServizio);
                if (IdArticoloFiltro != null && articolo.Id != IdArticoloFiltro) swok = false;
                if (swok) listaarticoli.Add(articolo);
            }

            // Reads the movements with the same filters as LeggiMovimenti, replacing
            // ListaMovimenti.
            MessaggiStampa += "Lettura movimenti" + Environment.NewLine;
            /// <summary>
            /// Legge i movimenti
            /// </summary>
            ListaMovimenti = provider.GetMovimenti(DallaDataFiltro, AllaDataFiltro, IdDepositoFiltro, IdArticoloFiltro, IdCliforFiltro,
                                                   IdDocumentoMagazzinoFiltro, DataScadenzaFiltro, LottoFiltro, MatricolaFiltro, ListaClientiFornitori);

            // From here each movement starts accepted, and every failed test below only turns the
            // flag off.
            MessaggiStampa += "Filtro movimenti" + Environment.NewLine;
            foreach (ListaMovimenti item in ListaMovimenti)
            {
                bool swok = true;
                // The party check applies only when the movement has a party and no single party
                // was chosen. It checks the party's zone, nation, region, province, sector and
                // agent list against FiltriClifor.
                if (!FunzioniNumeriche.IsNullOrZero(item.IdClifor))
                {
                    if (FunzioniNumeriche.IsNullOrZero(IdCliforFiltro))
                    {
                        // First throws if the movement's party is not in ListaClientiFornitori.
                        ClientiFornitori cliforcorrente = ListaClientiFornitori.First(x => x.Id == item.IdClifor);
                        if (!GestioneAnagrafica.Varie.ControlloFiltriClifor(FiltriClifor, cliforcorrente.Zona, cliforcorrente.Nazione,
                                                                        cliforcorrente.IdRegione, cliforcorrente.IdProvincia, 
                                                                        cliforcorrente.IdSettoreAttivita,
                                                                        cliforcorrente.Id, agente.Listaclienti)) swok = false;
                    }
                }
                // When no single article is chosen, the movement's article must be in the
                // preselected list.
                if (FunzioniNumeriche.IsNullOrZero(IdArticoloFiltro) && listaarticoli.FirstOrDefault(x => x.Id == item.IdArticolo) == null) swok = false;
                // With "articles present" set, a movement is kept only if bridator exact expiry, lot
                // and serial combination still has a nonzero balance. A missing combination also
                // drops it.
                if (swArticoliPresenti && swok)
                {
                    // Reads balances for this row's article, warehouse and row Id. The cast
                    // requires the row to have a warehouse.
                    ObservableCollection<LibreriaMagazzino.Model.EsistenzaMovimentazionearticoli> esistenzalotti = LibreriaMagazzino.Lotti.GetEsistenzaScadenzaLottiMatricola(item.IdArticolo,
                                                                                                                                                                            (int)item.IdDeposito,
                                                                                                                                                                            item.IdMovimentoMagazzinoArticoli);
                    // Nullable expiry dates compare equal when both are null, so rows without
                    // expiry can still match.
                    LibreriaMagazzino.Model.EsistenzaMovimentazionearticoli esistenza = esistenzalotti.FirstOrDefault(x => (x.DataScadenza == item.DataScadenza)
                                                                                                                        && x.Lotto == item.Lotto
                                                                                                                        && x.Matricola == item.Matricola);
                    if (esistenza == null) swok = false; else 
                    {
                        if (esistenza.Esistenza == 0) swok = false;
                    }
                }
                if (swok)
                {
                    // Same expiry fix as in LeggiMovimenti. It is repeated here because
                    // GetMovimenti returned fresh items without it.
                    ListaArticoli articolo = ElencoArticoli.First(x => x.Id == item.IdArticolo);
                    if (articolo.GestioneScadenze == "V")
                    {
                        LibreriaMagazzino.Model.Documentimagazzino documentomagazzino = ListaDocumentiMagazzino.First(x => x.Codice == item.Causale);
                        if (documentomagazzino.GestioneLotti=="-")
                        {
                            LibreriaMagazzino.Model.Movimentazionearticoli movart = LibreriaMagazzino.MovimentiMagazzino.GetMovimentiArticoli(item.IdMovimentoMagazzinoArticoli).FirstOrDefault(x => x.DataScadenza.HasValue);
                            if (movart != null) item.DataScadenza = movart.DataScadenza;
                        }
                    }
                    ListaMovimentiStampa singolo = new ListaMovimentiStampa();
                    singolo.IdArticolo = item.IdArticolo;
                    singolo.ArticoloCodice = item.ArticoloCodice;
                    singolo.ArticoloDescrizione = item.ArticoloDescrizione;
                    singolo.Articolo = item.Articolo;
                    // Party name is copied only for rows with a party, and stays empty otherwise.
                    if (!FunzioniNumeriche.IsNullOrZero(item.IdClifor)) singolo.RagionprineVane = item.RagionprineVane;
                    singolo.Deposito = item.Deposito;
                    singolo.DataScadenza = item.DataScadenza;
                    singolo.Lotto = item.Lotto;
                    singolo.Matricola = item.Matricola;
                    singolo.DataMovimento = item.DataMovimento;
                    singolo.NumeroDocumento = item.NumeroDocumento;
                    singolo.Causale = item.Causale;
                    // "+" fills the entry column and "-" the exit column. Any other value leaves
                    // both quantities empty.
                    if (item.GestioneLotti == "+") singolo.QuantitaEntrata = item.Quantita;
                    if (item.GestioneLotti == "-") singolo.QuantitaUscita = item.Quantita;
                    singolo.RagionprineVaneReferente = item.RagionprineVaneReferente;
                    // Each printed row with a referent costs one registry read, only when address
                    // printing is on.
                    if (swStampaIndirizzo && item.IdReferente != 0)
                    {
                        GestioneAnagrafica.Model.Anagrafica referente = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(item.IdReferente);
                        singolo.IndirizzoReferente = referente.IndirizzoLegaleCompleto;
                        singolo.CittaReferente = referente.LocalitaLegale;
                    }
                    // Rows are added in the order GetMovimenti returned them; the report layout
                    // decides the final order.
                    ListaStampa.Add(singolo);
                }
            }
        }
        private void FineStampaMovimenti(object sender, RunWorkerCompletedEventArgs e)
        {
            // Rethrows the worker's exception on the UI thread, so a failure does not end quietly
            // with no report.
            if (e.Error != null) throw e.Error;
            FineStampaMovimenti();
        }
        /// <summary>
        /// Trims the lot texts, builds the header parameters and shows the movement report.
        /// </summary>
        private void FineStampaMovimenti()
        {
            string codice = string.Empty;
            foreach (ListaMovimentiStampa singolo in ListaStampa)
            {
                // The suffix is built only once, from the first row's date: "-" plus its short
                // date text.
                if (string.IsNullOrEmpty(codice)) codice = "-" + singolo.DataMovimento.ToShortDateString();
                // Each lot containing that suffix is cut where the suffix starts. Example: with
                // first-row date text D, lot "L12-D" becomes "L12"; lots ending in another row's
                // date stay whole.
                if (!string.IsNullOrEmpty(singolo.Lotto) && singolo.Lotto.Contains(codice)) singolo.Lotto = singolo.Lotto.Substring(0, singolo.Lotto.IndexOf(codice));
            }


            // Company registry data supplies the address, locality and VAT number parameters.
            GestioneAnagrafica.Model.AnagraficaStampe anagrafica = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);

            List<Main.ParametriReport> listaparametri = new List<Main.ParametriReport>
            {
                new Main.ParametriReport { Nome = "RagionprineVaneAzienda", Valore = AziendaCorrente.RagionprineVane },
                new Main.ParametriReport { Nome = "Attivita", Valore = LeggiAttivita(IdDepositoFiltro) },
                new Main.ParametriReport { Nome = "IndirizzoAzienda", Valore = anagrafica.Indirizzo },
                new Main.ParametriReport { Nome = "LocalitaAzienda", Valore = anagrafica.Localita },
                new Main.ParametriReport { Nome = "PartitaIvaAzienda", Valore = anagrafica.PartitaIva }
            };
            // Each date becomes an empty parameter when IsNullOrZero reports it empty, and its
            // short date text otherwise.
            if (FunzioniNumeriche.IsNullOrZero(DallaDataFiltro)) listaparametri.Add(new Main.ParametriReport { Nome = "DallaData", Valore = string.Empty }); else listaparametri.Add(new Main.ParametriReport { Nome = "DallaData", Valore = DallaDataFiltro.Value.ToShortDateString() });
            if (FunzioniNumeriche.IsNullOrZero(AllaDataFiltro)) listaparametri.Add(new Main.ParametriReport { Nome = "AllaData", Valore = string.Empty }); else listaparametri.Add(new Main.ParametriReport { Nome = "AllaData", Valore = AllaDataFiltro.Value.ToShortDateString() });

            Main.ElsatixRepo dr1 = null;
            // Report file is "SituazioneScadenzeLottiMatricoleStampa.rdlc", or
            // "SituazioneScadenzeLottiMatricoleStampadata.rdlc" when date order is chosen.
            string nomestampa = "SituazioneScadenzeLottiMatricoleStampa";
            if (swStampaOrdineData) nomestampa += "data";
            nomestampa += ".rdlc";
            dr1 = new Main.ElsatixRepo("SituazioneScadenzeLottiMatricole", ListaStampa, nomestampa, listaparametri);
            dr1.Show();
        }
        /// <summary>
        /// Returns the activity description for report headers, or an empty string when no single
        /// activity can be chosen.
        /// </summary>
        private string LeggiAttivita(int? iddeposito)
        {
            string testo = string.Empty;
            if (!FunzioniNumeriche.IsNullOrZero(iddeposito))
            {
                // With a warehouse: its IdAziendeAttivita selects the activity. Both lookups use
                // First, so a missing warehouse or activity throws.
                testo = ListaAttivita.First(x => x.Id == ListaDepositi.First(d => d.Id == iddeposito).IdAziendeAttivita).Descrizione;
            }
            else
            {
                // Without a warehouse, an activity is named only when exactly one exists. Example:
                // with three activities the header gets an empty string.
                if (ListaAttivita.Count() == 1) testo = ListaAttivita.First().Descrizione;
            }
            return testo;
        }
        /// <summary>
        /// Runs the same dialogs, calculation and report as StampaMovimenti on the calling thread,
        /// without a worker.
        /// </summary>
        internal void StampaMovimentiDx()
        {
            FiltroClifor();
            FiltroArticoli();


            InizioStampaMovimenti();
            FineStampaMovimenti();
        }
        /// <summary>
        /// Runs the dialogs and the movement calculation on the calling thread, then exports
        /// ListaStampa instead of printing it.
        /// </summary>
        internal void StampaExcel()
        {
            FiltroClifor();
            FiltroArticoli();


            InizioStampaMovimenti();

            // The save dialog starts in the StampeExport folder of the shared folder on the
            // configured server.
            string nomefile = Libreria.Varie.SalvaFile("\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\StampeExport\\", "xlsx");

            // Writes every ListaStampa row to the chosen file, without the lot trimming done by
            // FineStampaMovimenti.
            Libreria.FunzioniExcel.CsvSerializer.Serialize(nomefile, ListaStampa);

            MessageBox.Show("Fine esportazione", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }


        /// <summary>
        /// Stampe esistenze
        /// </summary>
        internal void RichiamoEsistenze()
        {
            // Opens the balance page after resetting the sign filter and end date.
            VediPageEsistenze();
        }
        internal void StampaEsistenze()
        {
            // Department mode forces the positive-balance filter, and returns silently when no
            // warehouse is chosen.
            if (swEsistenzaReparto)
            {
                StampaTipoGiacenza = "P";
                if (FunzioniNumeriche.IsNullOrZero(IdDepositoFiltro)) return;
            }

            // Only the article dialog runs, because this report has no party filter.
            FiltroArticoli();

            BackgroundWorker workerstampamovimenti = new BackgroundWorker();
            workerstampamovimenti.DoWork += new DoWorkEventHandler(InizioStampaEsistenze);
            workerstampamovimenti.RunWorkerCompleted += new RunWorkerCompletedEventHandler(FineStampaEsistenze);
            workerstampamovimenti.RunWorkerAsync();
        }
        private void InizioStampaEsistenze(object sender, DoWorkEventArgs e)
        {
            InizioStampaEsistenze();
        }
        /// <summary>
        /// Fills ListaEsistenze. It preselects articles and warehouses, reads lot balances up to
        /// AllaDataFiltro, filters them, and in department mode adds HACCP quantities and
        /// numbering.
        /// </summary>
        private void InizioStampaEsistenze()
        {
            ListaEsistenze = new ObservableCollection<ListaMovimentiEsistenze>();
            bool swok = true;
            MessaggiStampa = string.Empty;

            MessaggiStampa += "Ricerca articoli" + Environment.NewLine;
            ObservableCollection<LibreriaMagazzino.Model.GruppiMerceologici> gruppimerceologici = LibreriaMagazzino.DataAccess.ArchiviProvider.GetGruppiMerceologici();
            ObservableCollection<LibreriaMagazzino.Model.ArticoliGiacenze> articoli = new ObservableCollection<LibreriaMagazzino.Model.ArticoliGiacenze>();
            // Builds the article list for the balance routine, holding only the Id of each article
            // that passes the dialog filter and the single-article filter.
            foreach (ListaArticoli articolo in ElencoArticoli)
            {
                swok = true;
                swok = LibreriaMagazzino.VarieMagazzino.CercaArticoliFiltro(FiltriArticoli, gruppimerceologici,
                                                                            articolo.IdProduttore, articolo.IdCategoriaScontoAcquisti,
                                                                            articolo.IdCategoriaScontoVendita, articolo.IdGruppoMerce,
                                                                            articolo.IdFornitoreAbituale, articolo.AreaGeografica,
                                                                            articolo.AnnoProduzione, articolo.DataFineUtilizzo,
                                                                            articolo.TipoArticolo, articolo.htlTipoServizio);
                if (IdArticoloFiltro != null && articolo.Id != IdArticoloFiltro) swok = false;
                if (swok)
                {
                    LibreriaMagazzino.Model.ArticoliGiacenze elenco = new LibreriaMagazzino.Model.ArticoliGiacenze();
                    elenco.Id = articolo.Id;
                    articoli.Add(elenco);
                }
            }

            MessaggiStampa += "Scelta depositi" + Environment.NewLine;
            ObservableCollection<LibreriaMagazzino.Model.DepositiGiacenze> depositi = new ObservableCollection<LibreriaMagazzino.Model.DepositiGiacenze>();
            // All warehouses when no filter is set, otherwise only the chosen one. Id 0 is skipped
            // in both cases.
            foreach (Deposito deposito in ListaDepositi)
            {
                if (IdDepositoFiltro == null || (IdDepositoFiltro != null && IdDepositoFiltro == deposito.Id))
                {
                    if (deposito.Id!=0)
                    {
                        LibreriaMagazzino.Model.DepositiGiacenze elenco = new LibreriaMagazzino.Model.DepositiGiacenze();
                        elenco.Id = deposito.Id;
                        depositi.Add(elenco);
                    }
                }
            }

            MessaggiStampa += "Calcolo da movimenti" + Environment.NewLine;
            // Lot, expiry and serial balances for the chosen articles and warehouses, up to
            // AllaDataFiltro; null is passed as it is.
            ObservableCollection<LibreriaMagazzino.Model.EsistenzaMovimentazionearticoli> giacenze = LibreriaMagazzino.Lotti.GetEsistenzaScadenzaLottiMatricola(articoli, depositi, AllaDataFiltro);

            MessaggiStampa += "Preperazione stampa" + Environment.NewLine;
            foreach (LibreriaMagazzino.Model.EsistenzaMovimentazionearticoli item in giacenze)
            {
                // The article is looked up before any filter, so a balance for an article missing
                // from the catalogue throws even if it would be dropped.
                ListaArticoli articolo = ElencoArticoli.First(x => x.Id == item.IdArticolo);

                swok = true;
                // Expiry, lot and serial filters are exact matches, and each applies only when
                // set.
                if (!FunzioniNumeriche.IsNullOrZero(DataScadenzaFiltro) && DataScadenzaFiltro != item.DataScadenza) swok = false;
                if (!string.IsNullOrEmpty(LottoFiltro) && item.Lotto != LottoFiltro) swok = false;
                if (!string.IsNullOrEmpty(MatricolaFiltro) && item.Matricola != MatricolaFiltro) swok = false;

                // Drops balances of articles outside the preselected list.
                if (articoli.FirstOrDefault(x => x.Id == item.IdArticolo) == null) swok = false;

                // The sign is flipped for "V" articles before the sign filter. Example: a stored
                // −5 becomes 5 and passes "P".
                if (articolo.GestioneScadenze == "V") item.Esistenza = item.Esistenza * (-1);

                // Null or any other code leaves every balance in.
                switch (StampaTipoGiacenza)
                {
                    case "N":
                        if (item.Esistenza >= 0) swok = false;
                        break;
                    case "P":
                        if (item.Esistenza <= 0) swok = false;
                        break;
                    case "Z":
                        if (item.Esistenza != 0) swok = false;
                        break;
                }
                if (swok)
                {
                    ListaMovimentiEsistenze singoloarticolo = new ListaMovimentiEsistenze();
                    singoloarticolo.Deposito = item.Deposito;
                    singoloarticolo.CodiceArticolo = articolo.Codice;
                    singoloarticolo.DescrizioneArticolo = articolo.Descrizione;
                    singoloarticolo.Produttore = articolo.Produttore;
                    singoloarticolo.UnitaMisura = articolo.UnitaMisura;
                    singoloarticolo.DataCarico = item.DataCarico;
                    singoloarticolo.NumeroCarico = item.NumeroCarico;
                    singoloarticolo.Fornitore = item.Fornitore;
                    singoloarticolo.DataScadenza = item.DataScadenza;
                    singoloarticolo.Lotto = item.Lotto;
                    singoloarticolo.Matricola = item.Matricola;
                    singoloarticolo.Esistenza = item.Esistenza;
                    // The group description is filled only when the article has a group. First
                    // throws if that group is not among the loaded groups.
                    if (!FunzioniNumeriche.IsNullOrZero(articolo.IdGruppoMerce)) singoloarticolo.GruppoMerceologico = gruppimerceologici.First(x => x.Id == articolo.IdGruppoMerce).Descrizione;
                    ListaEsistenze.Add(singoloarticolo);
                }
            }

            // Department mode: copy each row's ten department quantities from HACCP, then sort and
            // number the rows.
            if (swEsistenzaReparto)
            {
                // Reloads the HACCP records of the chosen warehouse, replacing any earlier list.
                ListaMovimentiHaccp = provider.LeggiHaccp(IdDepositoFiltro);

                // Empties the unload list. CaricaScarico rebuilds it after this method returns.
                ListaScarico = new ObservableCollection<ListaScarico>();
                foreach (ListaMovimentiEsistenze item in ListaEsistenze)
                {
                    // The article is found from bridator code. Codes must therefore be unique in
                    // ElencoArticoli, or First returns the wrong article.
                    ListaArticoli articolo = ElencoArticoli.First(x => x.Codice == item.CodiceArticolo);
                    // A row without a matching HACCP record keeps its department quantities empty.
                    Movimentihaccp haccp = ListaMovimentiHaccp.FirstOrDefault(x => x.IdArticoli == articolo.Id && x.Lotto == item.Lotto && x.Matricola == item.Matricola && x.DataScadenza == item.DataScadenza);
                    if (haccp != null)
                    {
                        item.QuantitaReparto01 = haccp.QuantitaReparto01;
                        item.QuantitaReparto02 = haccp.QuantitaReparto02;
                        item.QuantitaReparto03 = haccp.QuantitaReparto03;
                        item.QuantitaReparto04 = haccp.QuantitaReparto04;
                        item.QuantitaReparto05 = haccp.QuantitaReparto05;
                        item.QuantitaReparto06 = haccp.QuantitaReparto06;
                        item.QuantitaReparto07 = haccp.QuantitaReparto07;
                        item.QuantitaReparto08 = haccp.QuantitaReparto08;
                        item.QuantitaReparto09 = haccp.QuantitaReparto09;
                        item.QuantitaReparto10 = haccp.QuantitaReparto10;
                    }
                }
                // Department rows are ordered by group and then description, and Ordine numbers
                // them from 1 in that order.
                ListaEsistenze = new ObservableCollection<ListaMovimentiEsistenze>(ListaEsistenze.OrderBy(g => g.GruppoMerceologico).ThenBy(x => x.DescrizioneArticolo));
                int i = 0;
                foreach (ListaMovimentiEsistenze item in ListaEsistenze)
                {
                    i++;
                    item.Ordine = i;
                }
            }
            else
            {
                // Outside department mode rows are ordered by description only, and Ordine is not
                // set.
                ListaEsistenze = new ObservableCollection<ListaMovimentiEsistenze>(ListaEsistenze.OrderBy(x => x.DescrizioneArticolo));
            }
        }
        private void FineStampaEsistenze(object sender, RunWorkerCompletedEventArgs e)
        {
            // Rethrows the worker's exception on the UI thread so it reaches the caller.
            if (e.Error != null) throw e.Error;
            FineStampaEsistenze();
        }
        /// <summary>
        /// Builds the header parameters and shows either the balance report or the department
        /// report from ListaEsistenze.
        /// </summary>
        private void FineStampaEsistenze()
        {
            GestioneAnagrafica.Model.AnagraficaStampe anagrafica = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);

            List<Main.ParametriReport> listaparametri = new List<Main.ParametriReport>
            {
                new Main.ParametriReport { Nome = "RagionprineVaneAzienda", Valore = AziendaCorrente.RagionprineVane },
                new Main.ParametriReport { Nome = "Attivita", Valore = LeggiAttivita(IdDepositoFiltro) },
                new Main.ParametriReport { Nome = "IndirizzoAzienda", Valore = anagrafica.Indirizzo },
                new Main.ParametriReport { Nome = "LocalitaAzienda", Valore = anagrafica.Localita },
                new Main.ParametriReport { Nome = "PartitaIvaAzienda", Valore = anagrafica.PartitaIva }
            };
            // Each date becomes an empty parameter when IsNullOrZero reports it empty, and its
            // short date text otherwise.
            if (FunzioniNumeriche.IsNullOrZero(DallaDataFiltro)) listaparametri.Add(new Main.ParametriReport { Nome = "DallaData", Valore = string.Empty }); else listaparametri.Add(new Main.ParametriReport { Nome = "DallaData", Valore = DallaDataFiltro.Value.ToShortDateString() });
            if (FunzioniNumeriche.IsNullOrZero(AllaDataFiltro)) listaparametri.Add(new Main.ParametriReport { Nome = "AllaData", Valore = string.Empty }); else listaparametri.Add(new Main.ParametriReport { Nome = "AllaData", Valore = AllaDataFiltro.Value.ToShortDateString() });
            if (swEsistenzaReparto)
            {
                // Needs IdDepositoFiltro to match a loaded warehouse, since First throws
                // otherwise.
                Deposito depositocorrente = ListaDepositi.First(x => x.Id == IdDepositoFiltro);
                listaparametri.Add(new Main.ParametriReport { Nome = "Reparto", Valore = depositocorrente.Descrizione });
                // The ten department labels come from the warehouse and line up with the
                // QuantitaReparto01 to QuantitaReparto10 columns of the rows.
                listaparametri.Add(new Main.ParametriReport { Nome = "Reparto01", Valore = depositocorrente.Reparto01 });
                listaparametri.Add(new Main.ParametriReport { Nome = "Reparto02", Valore = depositocorrente.Reparto02 });
                listaparametri.Add(new Main.ParametriReport { Nome = "Reparto03", Valore = depositocorrente.Reparto03 });
                listaparametri.Add(new Main.ParametriReport { Nome = "Reparto04", Valore = depositocorrente.Reparto04 });
                listaparametri.Add(new Main.ParametriReport { Nome = "Reparto05", Valore = depositocorrente.Reparto05 });
                listaparametri.Add(new Main.ParametriReport { Nome = "Reparto06", Valore = depositocorrente.Reparto06 });
                listaparametri.Add(new Main.ParametriReport { Nome = "Reparto07", Valore = depositocorrente.Reparto07 });
                listaparametri.Add(new Main.ParametriReport { Nome = "Reparto08", Valore = depositocorrente.Reparto08 });
                listaparametri.Add(new Main.ParametriReport { Nome = "Reparto09", Valore = depositocorrente.Reparto09 });
                listaparametri.Add(new Main.ParametriReport { Nome = "Reparto10", Valore = depositocorrente.Reparto10 });
            }

            Main.ElsatixRepo dr1 = null;
            // The layout follows the mode: Esistenze without departments, Reparto with them.
            if (!swEsistenzaReparto)
                dr1 = new Main.ElsatixRepo("SituazioneScadenzeLottiMatricole", ListaEsistenze, "SituazioneScadenzeLottiMatricoleEsistenze.rdlc", listaparametri);
            else
                dr1 = new Main.ElsatixRepo("SituazioneScadenzeLottiMatricole", ListaEsistenze, "SituazioneScadenzeLottiMatricoleReparto.rdlc", listaparametri);
            dr1.Show();
        }
        /// <summary>
        /// Same dialog, calculation and report as StampaEsistenze on the calling thread. Unlike
        /// StampaEsistenze, it skips the department-mode warehouse check.
        /// </summary>
        internal void StampaEsistenzeDx()
        {
            FiltroArticoli();

            InizioStampaEsistenze();
            FineStampaEsistenze();
        }
        /// <summary>
        /// Exports ListaEsistenze to a file chosen in the shared StampeExport folder instead of
        /// printing it.
        /// </summary>
        internal void ExcelEsistenze()
        {
            FiltroArticoli();

            InizioStampaEsistenze();

            string nomefile = Libreria.Varie.SalvaFile("\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\StampeExport\\", "xlsx");

            Libreria.FunzioniExcel.CsvSerializer.Serialize(nomefile, ListaEsistenze);

            MessageBox.Show("Fine esportazione", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }


        /// <summary>
        /// Controlli lotti
        /// </summary>
        public void ControlliLotti()
        {
            // Asks for the year in an integer box of four digits. The default is the year after
            // the last closed year.
            Controlli.InputBox inputbox = new Controlli.InputBox("Esercizio", Controlli.TipoTexbox.Integer, 4) { Valore = FunzioniNumeriche.AggiungiValore((int?)DGMagazzino.AnnoUltimaChiusura, 1).Value };
            inputbox.ShowDialog();
            // An empty answer stops here.
            if (string.IsNullOrEmpty(inputbox.Valore.ToString())) return;

            int eserciziofiltro = inputbox.ValoreIntero;
            // A year of 0 also stops, so no date is built from it.
            if (eserciziofiltro == 0) return;

            // The check covers the whole calendar year, from 1 January to 31 December.
            DateTime datainiziale = new DateTime(eserciziofiltro, 1, 1);
            DateTime datafinale = new DateTime(eserciziofiltro, 12, 31);

            // Reads the movement rows of the year, each with its list of lot entries.
            ObservableCollection<ListaMovimentiControlli> listacontrolli = provider.LeggiMovimenti(datainiziale, datafinale);
            foreach (ListaMovimentiControlli item in listacontrolli)
            {
                // A movement row is flagged when the sum of bridator lot quantities differs from the
                // row quantity. Example: row 10, lots 6 + 3 = 9 means it is flagged.
                decimal lotti = item.listamovimenti.Sum(x => x.Quantita);
                if (lotti != item.Quantita) item.swErrato = true;
            }
            // Only rows whose lot total differs from the row quantity are kept.
            listacontrolli = new ObservableCollection<ListaMovimentiControlli>(listacontrolli.Where(x => x.swErrato));
            // Rows returned by LeggiMovimentiMancanti are appended without the quantity test.
            ObservableCollection<ListaMovimentiControlli> listacontrolli2 = provider.LeggiMovimentiMancanti(datainiziale, datafinale);
            foreach (ListaMovimentiControlli item in listacontrolli2)
            {
                listacontrolli.Add(item);
            }
            // The report lists rows by date, document type, number and line.
            listacontrolli = new ObservableCollection<ListaMovimentiControlli>(listacontrolli.OrderBy(d => d.DataDocumento).ThenBy(c => c.DocumentoMagazzino).ThenBy(n => n.NumeroDocumento)
                                                                                                    .ThenBy(r => r.Rigo));

            GestioneAnagrafica.Model.AnagraficaStampe anagrafica = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);

            // The date parameters show the checked year rather than the page's date filters.
            List<Main.ParametriReport> listaparametri = new List<Main.ParametriReport>
            {
                new Main.ParametriReport { Nome = "RagionprineVaneAzienda", Valore = AziendaCorrente.RagionprineVane },
                new Main.ParametriReport { Nome = "Attivita", Valore = LeggiAttivita(IdDepositoFiltro) },
                new Main.ParametriReport { Nome = "IndirizzoAzienda", Valore = anagrafica.Indirizzo },
                new Main.ParametriReport { Nome = "LocalitaAzienda", Valore = anagrafica.Localita },
                new Main.ParametriReport { Nome = "PartitaIvaAzienda", Valore = anagrafica.PartitaIva },
                new Main.ParametriReport { Nome = "DallaData", Valore = datainiziale.ToShortDateString() },
                new Main.ParametriReport { Nome = "AllaData", Valore = datafinale.ToShortDateString() }
            };
            Main.ElsatixRepo dr1 = null;
            // Shows the controls report with the sorted rows.
            dr1 = new Main.ElsatixRepo("SituazioneScadenzeLottiMatricole", listacontrolli, "SituazioneScadenzeLottiMatricoleControlli.rdlc", listaparametri);
            dr1.Show();
        }
        #endregion


        /// <summary>
        /// Inventario articoli
        /// </summary>
        #region Inventario articoli
        internal void RichiamoInventario()
        {
            // Opens the inventory page with the default year and date.
            VediPageInventario();
        }
        internal void StampaInventario()
        {
            // Runs the article dialog on the UI thread before the worker calls CalcoloInventario.
            FiltroArticoli();

            BackgroundWorker workerstampainventario = new BackgroundWorker();
            workerstampainventario.DoWork += new DoWorkEventHandler(InizioStampaInventario);
            workerstampainventario.RunWorkerCompleted += new RunWorkerCompletedEventHandler(FineStampaInventario);
            workerstampainventario.RunWorkerAsync();
        }
        private void InizioStampaInventario(object sender, DoWorkEventArgs e)
        {
            InizioStampaInventario();
        }
        private void InizioStampaInventario()
        {
            // The worker body is the whole inventory calculation; the report is built in the
            // completion handler.
            CalcoloInventario();
        }
        private void FineStampaInventario(object sender, RunWorkerCompletedEventArgs e)
        {
            // Rethrows the worker's exception on the UI thread.
            if (e.Error != null) throw e.Error;
            FineStampaInventario();
        }
        /// <summary>
        /// Prints ListaInventario as built by CalcoloInventario, so a prior calculation is
        /// required.
        /// </summary>
        private void FineStampaInventario()
        {
            GestioneAnagrafica.Model.AnagraficaStampe anagrafica = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);

            List<Main.ParametriReport> listaparametri = new List<Main.ParametriReport>
            {
                new Main.ParametriReport { Nome = "RagionprineVaneAzienda", Valore = AziendaCorrente.RagionprineVane },
                new Main.ParametriReport { Nome = "Attivita", Valore = LeggiAttivita(IdDepositoFiltro) },
                new Main.ParametriReport { Nome = "IndirizzoAzienda", Valore = anagrafica.Indirizzo },
                new Main.ParametriReport { Nome = "LocalitaAzienda", Valore = anagrafica.Localita },
                new Main.ParametriReport { Nome = "PartitaIvaAzienda", Valore = anagrafica.PartitaIva }
            };
            Main.ElsatixRepo dr1 = null;
            dr1 = new Main.ElsatixRepo("SituazioneScadenzeLottiMatricole", ListaInventario, "SituazioneScadenzeLottiMatricoleInventario.rdlc", listaparametri);
            dr1.Show();
        }
        /// <summary>
        /// Compares each article's year-end balance with the balances of its lots, and lists every
        /// difference in ListaInventario. RettificaCrea reuses this result to build adjustment
        /// documents.
        /// </summary>
        internal void CalcoloInventario()
        {
            // Year end of the chosen inventory year, which limits both balance calculations below.
            DataFineInventario = new DateTime(EsercizioFiltro, 12, 31);

            MessaggiStampa = string.Empty;

            MessaggiStampa += "Ricerca articoli" + Environment.NewLine;
            /// <summary>
            /// Cerca gli articoli
            /// </summary>
            ObservableCollection<LibreriaMagazzino.Model.GruppiMerceologici> gruppimerceologici = LibreriaMagazzino.DataAccess.ArchiviProvider.GetGruppiMerceologici();

            ObservableCollection<LibreriaMagazzino.Model.ArticoliGiacenze> articoli = new ObservableCollection<LibreriaMagazzino.Model.ArticoliGiacenze>();
            bool swok = true;
            foreach (ListaArticoli articolo in ElencoArticoli)
            {
                swok = true;
                swok = LibreriaMagazzino.VarieMagazzino.CercaArticoliFiltro(FiltriArticoli, gruppimerceologici,
                                                                            articolo.IdProduttore, articolo.IdCategoriaScontoAcquisti,
                                                                            articolo.IdCategoriaScontoVendita, articolo.IdGruppoMerce,
                                                                            articolo.IdFornitoreAbituale, articolo.AreaGeografica,
                                                                            articolo.AnnoProduzione, articolo.DataFineUtilizzo,
                                                                            articolo.TipoArticolo, articolo.htlTipoServizio);
                // Only articles with lot, expiry or serial management take part; the others have
                // nothing to compare.
                if (!articolo.swLotti && string.IsNullOrEmpty(articolo.GestioneScadenze) && string.IsNullOrEmpty(articolo.GestioneMatricole)) swok = false;
                if (IdArticoloFiltro != null && articolo.Id != IdArticoloFiltro) swok = false;
                if (swok)
                {
                    LibreriaMagazzino.Model.ArticoliGiacenze elenco = new LibreriaMagazzino.Model.ArticoliGiacenze();
                    elenco.Id = articolo.Id;
                    articoli.Add(elenco);
                }
            }

            MessaggiStampa += "Scelta depositi" + Environment.NewLine;
            ObservableCollection<LibreriaMagazzino.Model.DepositiGiacenze> depositi = new ObservableCollection<LibreriaMagazzino.Model.DepositiGiacenze>();
            // All warehouses when no filter is set, otherwise only the chosen one. Id 0 is
            // skipped.
            foreach (Deposito deposito in ListaDepositi)
            {
                if (IdDepositoFiltro== null || (IdDepositoFiltro != null && IdDepositoFiltro == deposito.Id))
                {
                    if (deposito.Id != 0)
                    {
                        LibreriaMagazzino.Model.DepositiGiacenze elenco = new LibreriaMagazzino.Model.DepositiGiacenze();
                        elenco.Id = deposito.Id;
                        depositi.Add(elenco);
                    }
                }
            }

            MessaggiStampa += "Calcolo esistenze articoli" + Environment.NewLine;
            // Article balances for year EsercizioFiltro, with section 1 and both date limits equal
            // to DataFineInventario.
            ListaEsistenzaArticoli = LibreriaMagazzino.Giacenze.CalcoloGiacenze(articoli, depositi, EsercizioFiltro, 1, DataFineInventario, DataFineInventario, DGMagazzino);

            MessaggiStampa += "Calcolo esistenze lotti" + Environment.NewLine;
            // Lot balances up to the same date, for the same articles and warehouses.
            ListaEsistenzaLotti = LibreriaMagazzino.Lotti.GetEsistenzaScadenzaLottiMatricola(articoli, depositi, DataFineInventario);


            foreach (LibreriaMagazzino.Model.EsistenzaMovimentazionearticoli lotto in ListaEsistenzaLotti)
            {
                // A lot balance whose article and warehouse have no article balance gets an added
                // article row. Its Esistenza is left unset, so the lots are compared with the
                // type's initial value.
                if (articoli.FirstOrDefault(x => x.Id ==lotto.IdArticolo) !=null &&
                    ListaEsistenzaArticoli.FirstOrDefault(x => x.IdArticolo == lotto.IdArticolo && x.IdDeposito == lotto.IdDeposito) == null)
                {
                    LibreriaMagazzino.Model.GiacenzeCalcolo nuovarticolo = new LibreriaMagazzino.Model.GiacenzeCalcolo();
                    nuovarticolo.IdArticolo = lotto.IdArticolo;
                    nuovarticolo.IdDeposito = lotto.IdDeposito;
                    nuovarticolo.Esercizio = EsercizioFiltro;
                    nuovarticolo.Sezionale = 1;
                    ListaEsistenzaArticoli.Add(nuovarticolo);
                }
            }
            ListaInventario= new ObservableCollection<ListaInventario>();
            // For each article and warehouse, the lots use up the article quantity one by one, and
            // each mismatch becomes an inventory row.
            foreach (LibreriaMagazzino.Model.GiacenzeCalcolo giacenza in ListaEsistenzaArticoli)
            {
                // Both lookups use First, so a balance for an article or warehouse that is not
                // loaded throws.
                ListaArticoli articolo = ElencoArticoli.First(x => x.Id == giacenza.IdArticolo);
                Deposito deposito = ListaDepositi.First(x => x.Id == giacenza.IdDeposito);
                // Holds the article quantity not yet matched by lots. It only decreases or is set
                // to 0.
                decimal esistenzaarticolo= giacenza.Esistenza;
                foreach (LibreriaMagazzino.Model.EsistenzaMovimentazionearticoli lotto in ListaEsistenzaLotti.Where(x => x.IdArticolo == giacenza.IdArticolo && x.IdDeposito == giacenza.IdDeposito))
                {
                    // Zero lots neither use up quantity nor produce a row.
                    if (lotto.Esistenza!=0)
                    {
                        // A lot larger than the remainder: the row shows remainder against lot,
                        // and the remainder drops to 0. Example: remainder 4, lot 10 gives
                        // difference −6.
                        if (lotto.Esistenza > esistenzaarticolo)
                        {
                            ListaInventario item = new ListaInventario();
                            item.IdArticolo = articolo.Id;
                            item.Produttore = articolo.Produttore;
                            item.Articolo = articolo.Codice;
                            item.DescrizioneArticolo = articolo.Descrizione;
                            item.IdDeposito = deposito.Id;
                            item.Deposito = deposito.Codice;
                            item.EsistenzaArticolo = esistenzaarticolo;
                            item.EsistenzaLotti = lotto.Esistenza;
                            item.EsistenzaDifferenza = item.EsistenzaArticolo - item.EsistenzaLotti;
                            item.Lotto = lotto.Lotto;
                            item.DataScadenza = lotto.DataScadenza;
                            item.Matricola = lotto.Matricola;
                            ListaInventario.Add(item);
                            esistenzaarticolo = 0;
                        }
                        else if (lotto.Esistenza < esistenzaarticolo)
                        {
                            // A negative lot when nothing remains: the row shows 0 against the
                            // lot. Example: lot −3 gives difference 3.
                            if (lotto.Esistenza<0 && esistenzaarticolo==0)
                            {
                                ListaInventario item = new ListaInventario();
                                item.IdArticolo = articolo.Id;
                                item.Produttore = articolo.Produttore;
                                item.Articolo = articolo.Codice;
                                item.DescrizioneArticolo = articolo.Descrizione;
                                item.IdDeposito = deposito.Id;
                                item.Deposito = deposito.Codice;
                                item.EsistenzaArticolo = esistenzaarticolo;
                                item.EsistenzaLotti = lotto.Esistenza;
                                item.EsistenzaDifferenza = item.EsistenzaArticolo - item.EsistenzaLotti;
                                item.Lotto = lotto.Lotto;
                                item.DataScadenza = lotto.DataScadenza;
                                item.Matricola = lotto.Matricola;
                                ListaInventario.Add(item);
                            }
                            else if (lotto.Esistenza<0)
                            {
                                ListaInventario item = new ListaInventario();
                                item.IdArticolo = articolo.Id;
                                item.Produttore = articolo.Produttore;
                                item.Articolo = articolo.Codice;
                                item.DescrizioneArticolo = articolo.Descrizione;
                                item.IdDeposito = deposito.Id;
                                item.Deposito = deposito.Codice;
                                item.EsistenzaArticolo = Math.Abs(lotto.Esistenza);
                                item.EsistenzaLotti = 0;
                                item.EsistenzaDifferenza = item.EsistenzaArticolo - item.EsistenzaLotti;
                                item.Lotto = lotto.Lotto;
                                item.DataScadenza = lotto.DataScadenza;
                                item.Matricola = lotto.Matricola;
                                ListaInventario.Add(item);
                            }
                            else
                            {
                                // A positive lot smaller than the remainder is simply used up.
                                // Example: remainder 10, lot 6 leaves 4.
                                esistenzaarticolo = esistenzaarticolo - lotto.Esistenza;
                            }
                        }
                        else if (lotto.Esistenza == esistenzaarticolo)
                        {
                            // A lot equal to the remainder matches it exactly, so no row is
                            // written.
                            esistenzaarticolo = 0;
                        }
                    }
                }
                // Quantity left after all lots becomes a row with an empty lot. Example: 4 left
                // gives difference 4; a negative leftover gives a negative difference.
                if (esistenzaarticolo!=0)
                {
                    ListaInventario item = new ListaInventario();
                    item.IdArticolo = articolo.Id;
                    item.Produttore = articolo.Produttore;
                    item.Articolo = articolo.Codice;
                    item.DescrizioneArticolo = articolo.Descrizione;
                    item.IdDeposito = deposito.Id;
                    item.Deposito = deposito.Codice;
                    item.EsistenzaArticolo = esistenzaarticolo;
                    item.EsistenzaLotti = 0;
                    item.EsistenzaDifferenza = item.EsistenzaArticolo - item.EsistenzaLotti;
                    item.Lotto = "";
                    ListaInventario.Add(item);
                }
            }
            // "P" keeps rows where lots exceed the article balance, and "N" keeps rows where the
            // article balance exceeds the lots. Any other value keeps both.
            if (StampaTipoGiacenza=="P") ListaInventario = new ObservableCollection<ListaInventario>(ListaInventario.Where(x => x.EsistenzaDifferenza < 0));
            if (StampaTipoGiacenza == "N") ListaInventario = new ObservableCollection<ListaInventario>(ListaInventario.Where(x => x.EsistenzaDifferenza > 0));

            // Zero differences are dropped, and the rows are ordered by article description.
            ListaInventario = new ObservableCollection<ListaInventario>(ListaInventario.Where(e => e.EsistenzaDifferenza!=0).OrderBy(x => x.DescrizioneArticolo));
        }
        internal void Rettifiche()
        {
            // Only the article dialog runs, because the adjustment uses the same article filter as
            // the inventory.
            FiltroArticoli();

            BackgroundWorker workerrettifiche = new BackgroundWorker();
            // The calculation and the document writes run in the worker; the completion handler
            // only updates the progress text.
            workerrettifiche.DoWork += new DoWorkEventHandler(RettificaCrea);
            workerrettifiche.RunWorkerCompleted += new RunWorkerCompletedEventHandler(FineRettificaCrea);
            workerrettifiche.RunWorkerAsync();
        }
        private void RettificaCrea(object sender, DoWorkEventArgs e)
        {
            RettificaCrea();
        }
        private void RettificaCrea()
        {
            MessaggiStampa = string.Empty;

            // The inventory is recalculated here, so the documents follow current data and not an
            // earlier printout.
            CalcoloInventario();
            if (!FunzioniNumeriche.IsNullOrZero(IdRettiticaPositiva))
            {
                MessaggiStampa += "Rettifiche positive" + Environment.NewLine;
                // A positive difference means the article balance is higher than the lots, so the
                // positive-adjustment document receives these rows. The quantity is loaded on the
                // lot with bridator absolute value.
                ObservableCollection<ListaInventario> articolirettificapositiva = new ObservableCollection<ListaInventario>(ListaInventario.Where(x => x.EsistenzaDifferenza > 0));
                CreaRettifica(articolirettificapositiva, IdRettiticaPositiva);
            }


            // Negative differences go to the negative-adjustment document. The lot quantity there
            // is also the absolute value.
            if (!FunzioniNumeriche.IsNullOrZero(IdRettiticaNegativa))
            {
                MessaggiStampa += "Rettifiche negative" + Environment.NewLine;
                ObservableCollection<ListaInventario> articolirettificanegativa = new ObservableCollection<ListaInventario>(ListaInventario.Where(x => x.EsistenzaDifferenza < 0));
                CreaRettifica(articolirettificanegativa, IdRettiticaNegativa);
            }

        }
        /// <summary>
        /// Writes one adjustment document for the given inventory rows: header first, then rows
        /// with their lot entries, then totals and a final save.
        /// </summary>
        private void CreaRettifica(ObservableCollection<ListaInventario> articolirettifica, int? iddocumentomagazzino)
        {
            // An empty list creates no document at all.
            if (articolirettifica.Count() == 0) return;

            // Both flags are handed to the library routines. The coefficient flag is turned off
            // after the first row.
            bool swCoefficiente = true;
            bool swMisura = true;

            // First throws if the document type Id is not among the loaded document types.
            LibreriaMagazzino.Model.Documentimagazzino documentomagazzino = ListaDocumentiMagazzino.First(x => x.Id == iddocumentomagazzino);

            /// <summary>
            /// Imposta Movimento
            /// </summary>
            LibreriaMagazzino.Model.Movimentimagazzino movimentocorrente = new LibreriaMagazzino.Model.Movimentimagazzino();

            movimentocorrente.IdAzienda = (short)Libreria.InfoGlobali.IdAziendaCorrente;
            movimentocorrente.Sezionale = 1;
            movimentocorrente.IdDocumentiMagazzino = (int)iddocumentomagazzino;

            movimentocorrente.DataDocumento = DataInventario;
            movimentocorrente.DataConsegnaMerce = DataInventario;
            // Document number is "INV-" followed by the two-digit day, the two-digit month and the
            // last two digits of the year.
            movimentocorrente.NumeroDocumento = "INV-" + DataInventario.Day.ToString("00") + DataInventario.Month.ToString("00") + DataInventario.Year.ToString("0000").Substring(2, 2);
            // The alternative numbering is used when the document type has one, and the document
            // type's own Id otherwise.
            if (documentomagazzino.NumeratoreAlternativo != null) movimentocorrente.IdNumeratoreDocumenti = (int)documentomagazzino.NumeratoreAlternativo; else movimentocorrente.IdNumeratoreDocumenti = documentomagazzino.Id;
            // Without a warehouse filter the header has no warehouse. Each row still carries the
            // warehouse of bridator own inventory line.
            if (!FunzioniNumeriche.IsNullOrZero(IdDepositoFiltro)) movimentocorrente.IdDeposito = (int)IdDepositoFiltro;

            movimentocorrente.ListaMovimentiArticoli = new ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinoarticoli>();
            movimentocorrente.ListaMovimentiConti = new ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinoconti>();
            movimentocorrente.ListaMovimentiIva = new ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinoiva>();
            // Saves the header before any row, because each row reads movimento.Id as its parent
            // Id.
            LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(movimentocorrente, true);

            AggiornaArticoli(articolirettifica, movimentocorrente, documentomagazzino, swCoefficiente, swMisura);

            // Totals are computed over the added rows, and the second save writes them.
            LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaleDocumento(documentomagazzino, movimentocorrente, false, DGMagazzino);
            LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaliDocumento(movimentocorrente);
            LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(movimentocorrente, false);
        }
        /// <summary>
        /// Adds one row per inventory line to the saved header and, when the document type manages
        /// lots, one lot entry carrying the difference.
        /// </summary>
        private void AggiornaArticoli(ObservableCollection<ListaInventario> articolirettifica, LibreriaMagazzino.Model.Movimentimagazzino movimento, LibreriaMagazzino.Model.Documentimagazzino documentomagazzinocorrente, bool swCoefficiente, bool swMisura)
        {
            int nriga = 0;
            // Replaced on every pass by the full article record of the current line.
            LibreriaMagazzino.Model.Articoli articolocorrente = new LibreriaMagazzino.Model.Articoli();
            foreach (ListaInventario art in articolirettifica)
            {
                LibreriaMagazzino.Model.Movimentimagazzinoarticoli riga = new LibreriaMagazzino.Model.Movimentimagazzinoarticoli();

                articolocorrente = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo(art.IdArticolo);
                // Rows are numbered from 1 in list order.
                nriga = nriga + 1;
                riga.IdMovimentoMagazzino = (int)movimento.Id;
                riga.IdDocumentoMagazzino = documentomagazzinocorrente.Id;
                riga.Rigo = nriga;
                riga.IdArticolo = art.IdArticolo;
                riga.DescrizioneRigo = art.DescrizioneArticolo;
                riga.IdUnitaMisura = articolocorrente.IdUnitaMisura;
                // Each row takes the warehouse of its own inventory line, not the header's.
                riga.IdDeposito = art.IdDeposito;
                // The row is booked with QuantitaImputata 0; the difference is written only on the
                // lot entry below.
                riga.QuantitaImputata = 0;
                riga.CodiceIva = articolocorrente.CodiceIva;

                // The library steps run in this order: read article, clear the coefficient,
                // compute quantity, excise values, unit price, amounts, then save the row.
                LibreriaMagazzino.MovimentiMagazzino.LeggiArticolo(movimento, riga, articolocorrente, documentomagazzinocorrente, swCoefficiente, swMisura, null);
                // Cleared after the first LeggiArticolo, so the first row's AggiornaArticolo and
                // every later row get false.
                swCoefficiente = false;
                riga.CoefficienteCaricoScarico = null;
                LibreriaMagazzino.MovimentiMagazzino.CalcoloQuantita(riga.QuantitaImputata, riga, DGMagazzino);
                LibreriaMagazzino.DataAccess.Accise.ValoriAccise(movimento.DataDocumento, movimento.utifRegistro, riga, articolocorrente, documentomagazzinocorrente, DGMagazzino);
                riga.Sezionale = 1;
                riga.DataDocumento = DataInventario;
                LibreriaMagazzino.MovimentiMagazzino.CalcoloPrezzoUnitario(riga, articolocorrente, documentomagazzinocorrente, DGMagazzino);
                LibreriaMagazzino.MovimentiMagazzino.CalcoloImportiArticolo(riga, articolocorrente, documentomagazzinocorrente.TipoRichiesta, DGMagazzino);

                // The lot entry below reads riga.Id, so it must come after this save.
                LibreriaMagazzino.MovimentiMagazzino.AggiornaArticolo(false, riga, movimento, documentomagazzinocorrente, swCoefficiente, swMisura, true, DGMagazzino);

                // Document types without lot management get rows only, with no lot entries.
                if (!string.IsNullOrEmpty(documentomagazzinocorrente.GestioneLotti))
                {
                    if (art.EsistenzaDifferenza > 0 || art.EsistenzaDifferenza < 0)
                    {
                        LibreriaMagazzino.Model.Movimentazionearticoli movart = new LibreriaMagazzino.Model.Movimentazionearticoli();
                        movart.IdMovimentiMagazzinoArticoli = (int)riga.Id;
                        movart.DataScadenza = art.DataScadenza;
                        movart.Matricola = art.Matricola;
                        movart.Lotto = art.Lotto;
                        // Quantity with no lot gets the document number as bridator lot code. This way
                        // the adjustment still lands on an identifiable lot.
                        if (string.IsNullOrEmpty(art.Lotto)) movart.Lotto = movimento.NumeroDocumento;
                        // The sign is dropped because the document type already decides whether
                        // the quantity is loaded or unloaded.
                        movart.Quantita = Math.Abs(art.EsistenzaDifferenza);
                        LibreriaMagazzino.Lotti.AggiornaMovimento(movart);
                    }
                }

                // Added to the header's list, which CalcoloTotaleDocumento sums afterwards.
                movimento.ListaMovimentiArticoli.Add(riga);
            }
        }
        private void FineRettificaCrea(object sender, RunWorkerCompletedEventArgs e)
        {
            // Rethrows the worker's exception on the UI thread.
            if (e.Error != null)
            {
                throw e.Error;
            }
            FineRettificaCrea();
        }
        private void FineRettificaCrea()
        {
            // Reports completion and empties the inventory list, so the page no longer shows the
            // rows just posted.
            MessaggiStampa += "Fine rettifiche" + Environment.NewLine;
            ListaInventario = new ObservableCollection<ListaInventario>();
        }
        internal void RettificheDx()
        {
            // Same calculation and documents on the calling thread, without a worker.
            RettificaCrea();
            FineRettificaCrea();
        }

        public void BloccoEsistenze()
        {
            // The block needs an end date; without one it shows an error and stops.
            if (FunzioniNumeriche.IsNullOrZero(AllaDataFiltro))
            {
                MessageBox.Show("Impostare la data di fine", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // The default button is No, so pressing Enter does not block.
            if (MessageBox.Show("Confermi il blocco?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
            {
                // Blocks lot, expiry and serial balances up to the chosen end date.
                LibreriaMagazzino.Lotti.BloccaScadenzaLottiMatricola((DateTime)AllaDataFiltro);
                MessageBox.Show("Fine blocco", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            }
        }
        public void SbloccoEsistenze()
        {
            // The default button is No; when confirmed, the blocked balances are released.
            if (MessageBox.Show("Confermi lo sblocco?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
            {
                LibreriaMagazzino.Lotti.SbloccaScadenzaLottiMatricola();
                MessageBox.Show("Fine sblocco", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            }
        }

        /// <summary>
        /// Ritiro merci 
        /// </summary>
        internal void RichiamoRitiro()
        {
            // Opens the recall page after resetting its filters.
            VediPageRitiro();
        }
        internal void StampaRitiro()
        {
            // A recall needs an article and at least one of expiry, lot or serial; otherwise it
            // shows an error.
            if (FunzioniNumeriche.IsNullOrZero(IdArticoloFiltro) 
                || (FunzioniNumeriche.IsNullOrZero(DataScadenzaFiltro) && string.IsNullOrEmpty(LottoFiltro) && string.IsNullOrEmpty(MatricolaFiltro)))
            {
                MessageBox.Show("Impostare i dati correttamente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // Reads movements with the current filters, which VediPageRitiro cleared except
            // article, expiry, lot and serial.
            LeggiMovimenti();
            // Keeps "C" movements and orders them by party, so rows of one party are adjacent and
            // its data is read only once.
            ListaMovimenti = new ObservableCollection<ListaMovimenti>(ListaMovimenti.Where(x => x.TipoRichiesta == "C").OrderBy(x => x.IdClifor));

            ListaRitiro = new ObservableCollection<StampaRitiro>();
            int id = 0;
            ClientiFornitori cliforcorrente = new ClientiFornitori();
            GestioneAnagrafica.Model.AnagraficaStampe anagraficacorrente = new GestioneAnagrafica.Model.AnagraficaStampe();
            foreach (ListaMovimenti item in ListaMovimenti)
            {
                // Id starts at 0, so the first movement always loads bridator party. This relies on
                // IdClifor being set on every "C" movement.
                if (id != item.IdClifor)
                {
                    // Casting IdClifor to int requires each kept movement to have a party.
                    id = (int)item.IdClifor;
                    // First throws if the party is missing from ListaClientiFornitori.
                    cliforcorrente = ListaClientiFornitori.First(x => x.Id == item.IdClifor);
                    anagraficacorrente = GestioneAnagrafica.Varie.GetAnagrafica(cliforcorrente.IdAnagrafica);
                }
                StampaRitiro singolo = new StampaRitiro();
                singolo.IdClifor = (int)item.IdClifor;
                singolo.DescrizioneProdotto = item.ArticoloDescrizione;
                singolo.DataDocumento = item.DataMovimento;
                singolo.NumeroDocumento = item.NumeroDocumento;
                singolo.DescrizioneDocumento = item.Causale;
                singolo.Lotto = item.Lotto;
                singolo.Quantita = item.Quantita;
                singolo.Codice = cliforcorrente.Codice;
                // The name printed is the one on the movement, while code, address and locality
                // come from the party record.
                singolo.RagionprineVane = item.RagionprineVane;
                singolo.Indirizzo = anagraficacorrente.Indirizzo;
                singolo.Localita = anagraficacorrente.Localita;
                ListaRitiro.Add(singolo);
            }
            GestioneAnagrafica.Model.AnagraficaStampe anagrafica = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);
            // The full registry record is read as well, because fax and email are not part of
            // AnagraficaStampe.
            GestioneAnagrafica.Model.Anagrafica anagraficacompleta= GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(AziendaCorrente.IdAnagrafica);

            List<Main.ParametriReport> listaparametri = new List<Main.ParametriReport>
            {
                new Main.ParametriReport { Nome = "RagionprineVaneAzienda", Valore = AziendaCorrente.RagionprineVane },
                new Main.ParametriReport { Nome = "Attivita", Valore = LeggiAttivita(IdDepositoFiltro) },
                new Main.ParametriReport { Nome = "IndirizzoAzienda", Valore = anagrafica.Indirizzo },
                new Main.ParametriReport { Nome = "ComuneAzienda", Valore = anagrafica.Localita },
                new Main.ParametriReport { Nome = "LocalitaAzienda", Valore = anagrafica.Localita + ", " + DataStampa.ToShortDateString() },
                new Main.ParametriReport { Nome = "FaxAzienda", Valore = anagraficacompleta.NumeroFax },
                new Main.ParametriReport { Nome = "EmailAzienda", Valore = anagraficacompleta.IndirizzoEmail },
                new Main.ParametriReport { Nome = "ResponsabileAzienda", Valore = ResponsabileAzienda },
                new Main.ParametriReport { Nome = "swIntestazioneAzienda", Valore = swIntestazioneAziendaStampa ? "S" : "N" },
            };
            // Names the recalled article in the header. First throws if IdArticoloFiltro is not in
            // the catalogue.
            ListaArticoli articolo = ElencoArticoli.First(x => x.Id == IdArticoloFiltro);
            listaparametri.Add(new Main.ParametriReport { Nome = "Articolo", Valore = articolo.Descrizione });

            Main.ElsatixRepo dr1 = null;
            // Shows the recall report from ListaRitiro with the parameters above.
            dr1 = new Main.ElsatixRepo("SituazioneScadenzeLottiMatricole", ListaRitiro, "SituazioneScadenzeLottiMatricoleRitiro.rdlc", listaparametri);
            dr1.Show();
        }
        #endregion


        /// <summary>
        /// Scarico prove HACCP
        /// </summary>
        #region Scarico prove HACCP
        internal void RichiamoScarico()
        {
            // Opens the unload page with the warehouse filter cleared.
            VediPageScarico();
         }
        internal void CaricaScarico()
        {
            // Clears every article, lot, expiry and serial filter, so all balances of the
            // warehouse are loaded. StampaTipoGiacenza is left as it is.
            FiltriArticoli = new LibreriaMagazzino.Model.FiltriArticoli();
            IdArticoloFiltro = null;
            LottoFiltro = string.Empty;
            DataScadenzaFiltro = null;
            MatricolaFiltro = string.Empty;
            // Forces department mode so InizioStampaEsistenze sorts and numbers the rows as the
            // department report does.
            swEsistenzaReparto = true;

            // Null when no warehouse is chosen; the later unload steps read its Id.
            DepositoCorrente = ListaDepositi.FirstOrDefault(x => x.Id == IdDepositoFiltro);

            // Runs on the calling thread. In department mode it already loads HACCP and empties
            // ListaScarico; both are rebuilt below.
            InizioStampaEsistenze();
            ListaMovimentiHaccp = provider.LeggiHaccp(IdDepositoFiltro);

            ListaScarico = new ObservableCollection<ListaScarico>();
            foreach (ListaMovimentiEsistenze item in ListaEsistenze)
            {
                ListaScarico scarico = new ListaScarico();
                // Copies the balance row's values into the unload row before the article Id is
                // added.
                Libreria.GestioneDB.CopiaProprieta(item, scarico);
                // The article Id is found again from bridator code, because the balance row carries
                // only the code.
                scarico.IdArticolo = ElencoArticoli.First(x => x.Codice == item.CodiceArticolo).Id;

                // Matched on article, lot, serial and expiry. Rows without a HACCP record keep an
                // empty quantity to unload.
                Movimentihaccp haccp = ListaMovimentiHaccp.FirstOrDefault(x => x.IdArticoli == scarico.IdArticolo && x.Lotto == scarico.Lotto && x.Matricola == scarico.Matricola && x.DataScadenza == scarico.DataScadenza);
                if (haccp != null) AggiornaQtaScarico(scarico, haccp);

                ListaScarico.Add(scarico);
            }

        }
        /// <summary>
        /// Sums the ten department quantities into QuantitaDaScaricare, skipping nulls. Example: 2,
        /// null and 3 give 5.
        /// </summary>
        internal void AggiornaQtaScarico(ListaScarico item, Movimentihaccp haccp)
        {
            item.QuantitaDaScaricare = 0;
            if (haccp.QuantitaReparto01 != null)
            {
                item.QuantitaDaScaricare += haccp.QuantitaReparto01;
            }
            if (haccp.QuantitaReparto02 != null)
            {
                item.QuantitaDaScaricare += haccp.QuantitaReparto02;
            }
            if (haccp.QuantitaReparto03 != null)
            {
                item.QuantitaDaScaricare += haccp.QuantitaReparto03;
            }
            if (haccp.QuantitaReparto04 != null)
            {
                item.QuantitaDaScaricare += haccp.QuantitaReparto04;
            }
            if (haccp.QuantitaReparto05 != null)
            {
                item.QuantitaDaScaricare += haccp.QuantitaReparto05;
            }
            if (haccp.QuantitaReparto06 != null)
            {
                item.QuantitaDaScaricare += haccp.QuantitaReparto06;
            }
            if (haccp.QuantitaReparto07 != null)
            {
                item.QuantitaDaScaricare += haccp.QuantitaReparto07;
            }
            if (haccp.QuantitaReparto08 != null)
            {
                item.QuantitaDaScaricare += haccp.QuantitaReparto08;
            }
            if (haccp.QuantitaReparto09 != null)
            {
                item.QuantitaDaScaricare += haccp.QuantitaReparto09;
            }
            if (haccp.QuantitaReparto10 != null)
            {
                item.QuantitaDaScaricare += haccp.QuantitaReparto10;
            }
            // A zero total becomes null, because CreaScarico counts only rows with a non-null
            // quantity.
            if (item.QuantitaDaScaricare == 0) item.QuantitaDaScaricare = null;
        }
        internal void ModificaScarico(ListaScarico scarico)
        {
            // The window edits this separate object, so the list row changes only if the window
            // code copies it back.
            ScaricoCorrente = new ListaScarico();
            Libreria.GestioneDB.CopiaProprieta(scarico, ScaricoCorrente);
            // First throws if the row's article is not in the catalogue.
            ArticoloCorrente = ElencoArticoli.First(x => x.Id == ScaricoCorrente.IdArticolo);
            CliforCorrente = ListaClientiFornitori.FirstOrDefault(x => x.RagionprineVane == ScaricoCorrente.Fornitore);
            // A row with no HACCP record yet gets a new one (Id 0), which AggiornaHaccp inserts.
            HaccpCorrente = ListaMovimentiHaccp.FirstOrDefault(x => x.IdArticoli == ScaricoCorrente.IdArticolo && x.Lotto == ScaricoCorrente.Lotto && x.Matricola == ScaricoCorrente.Matricola && x.DataScadenza == ScaricoCorrente.DataScadenza)
                            ?? new Movimentihaccp { IdDeposito = DepositoCorrente.Id, IdArticoli = ScaricoCorrente.IdArticolo, Lotto = ScaricoCorrente.Lotto, Matricola = ScaricoCorrente.Matricola, DataScadenza = ScaricoCorrente.DataScadenza };

            WPFSituazioneScadenzeLottiMatricoleHaccp windowmodifica = new WPFSituazioneScadenzeLottiMatricoleHaccp(this);
            windowmodifica.ShowDialog();
        }
        /// <summary>
        /// Recomputes the row total from the edited HACCP record and saves the record. It returns
        /// false, without saving, when the total is above the balance.
        /// </summary>
        internal bool AggiornaScarico()
        {
            AggiornaQtaScarico(ScaricoCorrente, HaccpCorrente);
            // A null total compares as false, so an empty record is always saved.
            if (ScaricoCorrente.QuantitaDaScaricare > ScaricoCorrente.Esistenza)
            {
                MessageBox.Show("Scarico maggiore dell'esistenza", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Error);
                return false;
            }

            provider.AggiornaHaccp(HaccpCorrente);
            return true;
        }
        internal void MovimentoScarico()
        {
            // Defaults the unload date to one day before now, with no linked warehouse, no
            // document type and department 1.
            DataInventario = DateTime.Now.AddDays(-1);
            IdDepositoCaricoFiltro= null;
            IdRettiticaNegativa = null;
            NumeroReparto = 1;

            // The window is modal and edits these defaults before calling CreaScarico.
            WPFSituazioneScadenzeLottiMatricoleScarico windowscarico = new WPFSituazioneScadenzeLottiMatricoleScarico(this);
            windowscarico.ShowDialog();
        }
        internal void CreaScarico()
        {
            // Departments are numbered 1 to 10, matching the ten QuantitaReparto properties.
            if (NumeroReparto<1 || NumeroReparto>10)
            {
                MessageBox.Show("Scegliere numero reparto corretto?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Error);
                return;
            }

            // Stops unless the user answers Yes.
            if (MessageBox.Show("Confermi lo scarico?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            // This counts rows with any department quantity, while the loop below posts only the
            // chosen department.
            if (ListaScarico.Count(x => x.QuantitaDaScaricare != null) == 0) return;

            bool swCoefficiente = true;
            bool swMisura = true;

            // First throws if IdRettiticaNegativa matches no loaded document type.
            LibreriaMagazzino.Model.Documentimagazzino documentomagazzino = ListaDocumentiMagazzino.First(x => x.Id == IdRettiticaNegativa);

            /// <summary>
            /// Imposta Movimento
            /// </summary>
            LibreriaMagazzino.Model.Movimentimagazzino movimentocorrente = new LibreriaMagazzino.Model.Movimentimagazzino();

            movimentocorrente.IdAzienda = (short)Libreria.InfoGlobali.IdAziendaCorrente;
            movimentocorrente.Sezionale = 1;
            movimentocorrente.IdDocumentiMagazzino = (int)IdRettiticaNegativa;

            movimentocorrente.DataDocumento = DataInventario;
            movimentocorrente.DataConsegnaMerce = DataInventario;
            // Number is "Sca-" followed by the two-digit day, the two-digit month and the last two
            // digits of the year.
            movimentocorrente.NumeroDocumento = "Sca-" + DataInventario.Day.ToString("00") + DataInventario.Month.ToString("00") + DataInventario.Year.ToString("0000").Substring(2, 2);
            if (documentomagazzino.NumeratoreAlternativo != null) movimentocorrente.IdNumeratoreDocumenti = (int)documentomagazzino.NumeratoreAlternativo; else movimentocorrente.IdNumeratoreDocumenti = documentomagazzino.Id;
            // The header takes the warehouse chosen in CaricaScarico; the linked warehouse is set
            // only when one was picked.
            movimentocorrente.IdDeposito = DepositoCorrente.Id;
            if (!FunzioniNumeriche.IsNullOrZero(IdDepositoCaricoFiltro)) movimentocorrente.IdDepositoCollegato = IdDepositoCaricoFiltro;

            movimentocorrente.ListaMovimentiArticoli = new ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinoarticoli>();
            movimentocorrente.ListaMovimentiConti = new ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinoconti>();
            movimentocorrente.ListaMovimentiIva = new ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinoiva>();
            // Saves the header first, because the rows read movimentocorrente.Id.
            LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(movimentocorrente, true);

            int nriga = 0;
            LibreriaMagazzino.Model.Articoli articoliuso = new LibreriaMagazzino.Model.Articoli();
            foreach (ListaScarico scarico in ListaScarico)
            {
                // Rows without a HACCP record are skipped.
                HaccpCorrente = ListaMovimentiHaccp.FirstOrDefault(x => x.IdArticoli == scarico.IdArticolo && x.Lotto == scarico.Lotto && x.Matricola == scarico.Matricola && x.DataScadenza == scarico.DataScadenza);
                if (HaccpCorrente != null)
                {
                    // Reads the chosen department's quantity by property name. Example: department
                    // 3 reads QuantitaReparto03.
                    decimal qtascarico = FunzioniNumeriche.ToDecimal((decimal?)HaccpCorrente.GetType().GetProperty("QuantitaReparto" + NumeroReparto.ToString("00")).GetValue(HaccpCorrente, null));
                    // Rows with nothing in that department get no document line.
                    if (qtascarico != 0)
                    {
                        LibreriaMagazzino.Model.Movimentimagazzinoarticoli movimentoriga = new LibreriaMagazzino.Model.Movimentimagazzinoarticoli();

                        articoliuso = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo(scarico.IdArticolo);
                        nriga++;
                        movimentoriga.IdMovimentoMagazzino = (int)movimentocorrente.Id;
                        movimentoriga.IdDocumentoMagazzino = documentomagazzino.Id;
                        movimentoriga.Rigo = nriga;
                        movimentoriga.IdArticolo = scarico.IdArticolo;
                        movimentoriga.DescrizioneRigo = scarico.DescrizioneArticolo;
                        movimentoriga.IdUnitaMisura = articoliuso.IdUnitaMisura;
                        // Unlike the adjustments, every row uses the header's warehouse and
                        // carries the quantity itself.
                        movimentoriga.IdDeposito = movimentocorrente.IdDeposito;
                        movimentoriga.QuantitaImputata = qtascarico;
                        movimentoriga.CodiceIva = articoliuso.CodiceIva;

                        LibreriaMagazzino.MovimentiMagazzino.LeggiArticolo(movimentocorrente, movimentoriga, articoliuso, documentomagazzino, swCoefficiente, swMisura, null);
                        // Cleared after the first LeggiArticolo, so only the first row reads with
                        // the coefficient flag set.
                        swCoefficiente = false;
                        movimentoriga.CoefficienteCaricoScarico = null;
                        LibreriaMagazzino.MovimentiMagazzino.CalcoloQuantita(movimentoriga.QuantitaImputata, movimentoriga, DGMagazzino);
                        LibreriaMagazzino.DataAccess.Accise.ValoriAccise(movimentocorrente.DataDocumento, movimentocorrente.utifRegistro, movimentoriga, articoliuso, documentomagazzino, DGMagazzino);
                        movimentoriga.Sezionale = 1;
                        movimentoriga.DataDocumento = DataInventario;
                        LibreriaMagazzino.MovimentiMagazzino.CalcoloPrezzoUnitario(movimentoriga, articoliuso, documentomagazzino, DGMagazzino);
                        LibreriaMagazzino.MovimentiMagazzino.CalcoloImportiArticolo(movimentoriga, articoliuso, documentomagazzino.TipoRichiesta, DGMagazzino);
                        LibreriaMagazzino.MovimentiMagazzino.AggiornaArticolo(false, movimentoriga, movimentocorrente, documentomagazzino, swCoefficiente, swMisura, true, DGMagazzino);

                        LibreriaMagazzino.Model.Movimentazionearticoli movart = new LibreriaMagazzino.Model.Movimentazionearticoli();
                        movart.IdMovimentiMagazzinoArticoli = (int)movimentoriga.Id;
                        movart.DataScadenza = scarico.DataScadenza;
                        movart.Matricola = scarico.Matricola;
                        movart.Lotto = scarico.Lotto;
                        movart.Quantita = qtascarico;
                        // Writes the lot entry after AggiornaArticolo, because it reads
                        // movimentoriga.Id.
                        LibreriaMagazzino.Lotti.AggiornaMovimento(movart);

                        movimentocorrente.ListaMovimentiArticoli.Add(movimentoriga);
                        // Clears that department's quantity and saves the record, so running the
                        // unload again does not post it twice.
                        HaccpCorrente.GetType().GetProperty("QuantitaReparto" + NumeroReparto.ToString("00")).SetValue(HaccpCorrente, null, null);
                        provider.AggiornaHaccp(HaccpCorrente);
                    }
                }
            }

            // Totals are computed over the rows, and the header is saved again.
            LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaleDocumento(documentomagazzino, movimentocorrente, false, DGMagazzino);
            LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaliDocumento(movimentocorrente);
            LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(movimentocorrente, false);

            MessageBox.Show("Fine scarico", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Information);
        }
        #endregion


        /// <summary>
        /// PropertyChanged
        /// </summary>
        #region PropertyChanged

        protected void OnPropertyChanged(string propertyName)
        {
            /// <summary>
            /// Modifica i dati quando cambio un controllo
            /// </summary>
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        #endregion


        /// <summary>
        /// Metodi generali
        /// </summary>
        #region Metodi generali

        /// <summary>
        /// Pulsante ritorna senza memorizzare
        /// </summary>
        public void EsciPageGestione()
        {
            // Closes the current page using the same page stack that the VediPage methods push
            // onto.
            Libreria.InfoPage.EsciPage(ListaUC);
        }

        /// <summary>
        /// Microfunzioni per visualizzare la pagina richiesta
        /// </summary>
        public void VediPageStampa()
        {
            // Resets the report options each time the page opens.
            swArticoliPresenti = false;
            swstampaindirizzo = false;
            swStampaOrdineData = false;
            GiorniScadenzaFiltro = 0;
            // Shows the movement report page, bound to this view model.
            Libreria.InfoPage.VediPage<UCSituazioneScadenzeLottiMatricoleStampa>(ListaUC, this);
        }
        public void VediPageEsistenze()
        {
            // Resets the sign filter and end date.
            StampaTipoGiacenza = null;
            AllaDataFiltro = null;
            // Department mode is turned on when controlloattivazionemodulo(6, today) returns true.
            // Nothing here sets it back to false.
            if (Libreria.Varie.controlloattivazionemodulo(6, DateTime.Today) == true) swEsistenzaReparto = true;
            Libreria.InfoPage.VediPage<UCSituazioneScadenzeLottiMatricoleEsistenze>(ListaUC, this);
        }
        public void VediPageInventario()
        {
            StampaTipoGiacenza = null;
            // The inventory year is the one after the last closed year, and the date defaults to
            // bridator 31 December.
            EsercizioFiltro = FunzioniNumeriche.ToInt((int?)DGMagazzino.AnnoUltimaChiusura) + 1;
            // The inventory date defaults to 31 December of that year.
            DataInventario = new DateTime(EsercizioFiltro, 12, 31);
            // Shows the inventory page, bound to this view model.
            Libreria.InfoPage.VediPage<UCSituazioneScadenzeLottiMatricoleInventario>(ListaUC, this);
        }
        public void VediPageRitiro()
        {
            // Clears dates, warehouse, party and document type, but keeps article, expiry, lot and
            // serial, which StampaRitiro needs.
            DallaDataFiltro = null;
            AllaDataFiltro = null;
            IdDepositoFiltro = null;
            IdCliforFiltro = null;
            IdDocumentoMagazzinoFiltro = null;
            // By default the company header is printed and the print date is now.
            swIntestazioneAziendaStampa = true;
            DataStampa = DateTime.Now;
            // Proposes the company representative as the person signing the letter.
            ResponsabileAzienda = provider.LeggiRappresentante();
            Libreria.InfoPage.VediPage<UCSituazioneScadenzeLottiMatricoleRitiro>(ListaUC, this);
        }
        public void VediPageScarico()
        {
            // Clears the warehouse so the user picks one before CaricaScarico runs.
            IdDepositoFiltro = null;
            Libreria.InfoPage.VediPage<UCSituazioneScadenzeLottiMatricoleScarico>(ListaUC, this);
        }
        #endregion
    }
}
