/*
 * Holds the shared state of a warehouse-movement view model, declared as a partial class on
 * ZENRELORModel: screen flags, the current movement, document, deposit, customer or supplier,
 * selected article, and the lookup lists that the views bind to. Most public properties store
 * their backing field and then call OnPropertyChanged with their own name, so bound controls
 * refresh. A few setters instead call a Controllo method after storing the value:
 * ControlloTipoDocumento, ControlloClifor, ControlloReferente, ControlloDestinazione,
 * ControlloListino and ControlloTipoPagamento. Those setters raise no notification themselves. The
 * article-list filter both picks the rows and adds up TotaleQuantita, so that total is tied to
 * each refresh of the view.
 */
using Libreria;
using Libreria.GestioneTabelle;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using System.Data.SqlClient;
using System.Windows.Media.Effects;
using Microsoft.Win32;
using System.ComponentModel;

namespace MovimentiMagazzino.VVModel
{
    public partial class MovimentiMagazzinoVVM : ZENRELORModel
    {
        /// <summary>
        /// Stack of user controls, so the last control pushed is the first popped. It is a public
        /// field, not a property, so WPF cannot bind to it and changing it raises no notification.
        /// </summary>
        public Stack<UserControl> ListaUC;
        #region Property Flag
        /// <summary>
        /// Backing field for swModifica. Writing the field directly skips the PropertyChanged call
        /// that the property makes.
        /// </summary>
        private bool swmodifica;
        /// <summary>
        /// Edit-mode flag. Each set notifies with the literal name "swModifica", even when the
        /// value is unchanged, because there is no equality guard. If the property is renamed, the
        /// string must change with it or bindings stop updating.
        /// </summary>
        public bool swModifica
        {
            get
            {
                return swmodifica;
            }
            set
            {
                swmodifica = value;
                OnPropertyChanged("swModifica");
            }
        }
        private bool swnuovomovimento;
        /// <summary>
        /// Flag for a new movement in progress. Like swModifica, it notifies on every assignment,
        /// so setting the same value twice raises two events.
        /// </summary>
        public bool swNuovoMovimento
        {
            get
            {
                return swnuovomovimento;
            }
            set
            {
                swnuovomovimento = value;
                OnPropertyChanged("swNuovoMovimento");
            }
        }
        #endregion
        #region mostrapopup
        /// <summary>
        /// Private data-access object of MovimentiMagazzinoProvider. It is a plain field with no
        /// property wrapper, so it is not exposed for binding.
        /// </summary>
        private MovimentiMagazzino.DataAccess.MovimentiMagazzinoProvider provider;
        /// <summary>
        /// Public fields holding the view's user controls. Assigning one raises no PropertyChanged,
        /// and bindings cannot target fields.
        /// </summary>
        public UCMovimentiMagazzino UCM;
        public UCMovimentiMagazzinoFiltri UCMF;
        public UCMovimentiMagazzinoGestione UCMM;
        public UCMovimentiMagazzinoTotali UCMT;
        public UCMovimentiMagazzinoArticoli UCMA;
        public UCMovimentiMagazzinoArticoloOrdiniImpegni UCMAOI;
        public UCMovimentiMagazzinoExportImport UCMEI;
        public UCMovimentiMagazzinoImport UCMI;
        /// <summary>
        /// Context menu for the article-code field. Its visibility is kept apart in
        /// MostraPopupArticoloCodice, so the menu contents and whether it is shown change
        /// independently.
        /// </summary>
        public System.Windows.Controls.ContextMenu PopupArticoloCodice
        {
            get
            {
                return popuparticolocodice;
            }
            set
            {
                popuparticolocodice = value;
                OnPropertyChanged("PopupArticoloCodice");
            }
        }
        private bool mostrapopuparticolocodice;
        /// <summary>
        /// Show flag paired with PopupArticoloCodice. Setting it notifies under its own name only;
        /// it does not touch the menu itself.
        /// </summary>
        public bool MostraPopupArticoloCodice
        {
            get
            {
                return mostrapopuparticolocodice;
            }
            set
            {
                mostrapopuparticolocodice = value;
                OnPropertyChanged("MostraPopupArticoloCodice");
            }
        }
        /// <summary>
        /// Context menu for the article-description field, paired with
        /// MostraPopupArticoloDescrizione in the same way as the code menu.
        /// </summary>
        public ContextMenu PopupArticoloDescrizione
        {
            get
            {
                return popuparticolodescrizione;
            }
            set
            {
                popuparticolodescrizione = value;
                OnPropertyChanged("PopupArticoloDescrizione");
            }
        }
        private bool mostrapopuparticolodescrizione;
        /// <summary>
        /// Show flag for the description menu. It notifies on every set, with no check against the
        /// old value.
        /// </summary>
        public bool MostraPopupArticoloDescrizione
        {
            get
            {
                return mostrapopuparticolodescrizione;
            }
            set
            {
                mostrapopuparticolodescrizione = value;
                OnPropertyChanged("MostraPopupArticoloDescrizione");
            }
        }
        /// <summary>
        /// Context menu for the article-price field. Its show flag, MostraPopupArticoloPrezzo,
        /// follows below.
        /// </summary>
        public ContextMenu PopupArticoloPrezzo
        {
            get
            {
                return popuparticoloprezzo;
            }
            set
            {
                popuparticoloprezzo = value;
                OnPropertyChanged("PopupArticoloPrezzo");
            }
        }
        private bool mostrapopuparticoloprezzo;
        /// <summary>
        /// Show flag for the price menu, notifying under the name "MostraPopupArticoloPrezzo".
        /// </summary>
        public bool MostraPopupArticoloPrezzo
        {
            get
            {
                return mostrapopuparticoloprezzo;
            }
            set
            {
                mostrapopuparticoloprezzo = value;
                OnPropertyChanged("MostraPopupArticoloPrezzo");
            }
        }
        private bool mostrapopuparticoloqta;
        /// <summary>
        /// Show flag for the quantity menu. Here the flag is declared before the PopupArticoloQta
        /// menu it pairs with, the reverse of the other pairs.
        /// </summary>
        public bool MostraPopupArticoloQta
        {
            get
            {
                return mostrapopuparticoloqta;
            }
            set
            {
                mostrapopuparticoloqta = value;
                OnPropertyChanged("MostraPopupArticoloQta");
            }
        }
        /// <summary>
        /// Context menu for the article-quantity field. Setting it notifies "PopupArticoloQta".
        /// </summary>
        public ContextMenu PopupArticoloQta
        {
            get
            {
                return popuparticoloqta;
            }
            set
            {
                popuparticoloqta = value;
                OnPropertyChanged("PopupArticoloQta");
            }
        }
        /// <summary>
        /// Context menu for the comment field, paired with MostraPopupCommento.
        /// </summary>
        public ContextMenu PopupCommento
        {
            get
            {
                return popupcommento;
            }
            set
            {
                popupcommento = value;
                OnPropertyChanged("PopupCommento");
            }
        }
        private bool mostrapopupcommento;
        /// <summary>
        /// Show flag for the comment menu. It notifies on every assignment.
        /// </summary>
        public bool MostraPopupCommento
        {
            get
            {
                return mostrapopupcommento;
            }
            set
            {
                mostrapopupcommento = value;
                OnPropertyChanged("MostraPopupCommento");
            }
        }
        #endregion
        /// <summary>
        /// These three are auto-properties. They raise no PropertyChanged, so a bound control does
        /// not see later changes to them.
        /// </summary>
        public int AltezzaPannello { get; set; }
        public bool swPannello { get; set; }
        public TipoPannello NumeroTabControl { get; set; }
        private int numeropannello;
        /// <summary>
        /// Panel number. Unlike the three auto-properties above it, this one notifies on each set.
        /// </summary>
        public int NumeroPannello
        {
            get
            {
                return numeropannello;
            }
            set
            {
                numeropannello = value;
                OnPropertyChanged("NumeroPannello");
            }
        }
        private System.Windows.Visibility swsezionale;
        /// <summary>
        /// Visibility of the section part of the screen. WPF Visibility takes Visible, Hidden or
        /// Collapsed; Hidden still reserves layout space, while Collapsed does not.
        /// </summary>
        public System.Windows.Visibility swSezionale
        {
            get
            {
                return swsezionale;
            }
            set
            {
                swsezionale = value;
                OnPropertyChanged("swSezionale");
            }
        }
        private Byte movimentosezionale;
        /// <summary>
        /// Section value of the movement. Byte limits it to 0 through 255, so a wider number must
        /// be narrowed before it is stored here.
        /// </summary>
        public Byte MovimentoSezionale
        {
            get
            {
                return movimentosezionale;
            }
            set
            {
                movimentosezionale = value;
                OnPropertyChanged("MovimentoSezionale");
            }
        }
        private LibreriaMagazzino.Model.Documentimagazzino vaiadocumentomagazzino;
        /// <summary>
        /// Target document for the "vaia" group. This property, VaiaDataMovimento and
        /// VaiaNumeroMovimento each notify separately, so setting all three raises three events.
        /// </summary>
        public LibreriaMagazzino.Model.Documentimagazzino VaiaDocumentoMagazzino
        {
            get
            {
                return vaiadocumentomagazzino;
            }
            set
            {
                vaiadocumentomagazzino = value;
                OnPropertyChanged("VaiaDocumentoMagazzino");
            }
        }
        private DateTime? vaiadatamovimento;
        /// <summary>
        /// Nullable date of the "vaia" group. Null means no date has been given.
        /// </summary>
        public DateTime? VaiaDataMovimento
        {
            get
            {
                return vaiadatamovimento;
            }
            set
            {
                vaiadatamovimento = value;
                OnPropertyChanged("VaiaDataMovimento");
            }
        }
        private string vaianumeroMovimento;
        /// <summary>
        /// Movement number of the "vaia" group, kept as a string, so leading zeros or non-digit
        /// characters stay as entered.
        /// </summary>
        public string VaiaNumeroMovimento
        {
            get
            {
                return vaianumeroMovimento;
            }
            set
            {
                vaianumeroMovimento = value;
                OnPropertyChanged("VaiaNumeroMovimento");
            }
        }
        private int? iddepositogiacenza;
        /// <summary>
        /// Nullable deposit id for stock queries. Null means no deposit is chosen, which differs
        /// from any real id, including 0.
        /// </summary>
        public int? IdDepositoGiacenza
        {
            get
            {
                return iddepositogiacenza;
            }
            set
            {
                iddepositogiacenza = value;
                OnPropertyChanged("IdDepositoGiacenza");
            }
        }
        private LibreriaMagazzino.Model.Documentimagazzino firmatidocumentomagazzino;
        /// <summary>
        /// Document used with the FirmatiDallaData / FirmatiAllaData range. Each of the three
        /// notifies on its own.
        /// </summary>
        public LibreriaMagazzino.Model.Documentimagazzino FirmatiDocumentoMagazzino
        {
            get
            {
                return firmatidocumentomagazzino;
            }
            set
            {
                firmatidocumentomagazzino = value;
                OnPropertyChanged("FirmatiDocumentoMagazzino");
            }
        }
        private DateTime firmatidalladata;
        /// <summary>
        /// Start date of the range. DateTime is not nullable here, so until it is set it holds
        /// DateTime.MinValue rather than "no date".
        /// </summary>
        public DateTime FirmatiDallaData
        {
            get
            {
                return firmatidalladata;
            }
            set
            {
                firmatidalladata = value;
                OnPropertyChanged("FirmatiDallaData");
            }
        }
        private DateTime firmatialladata;
        /// <summary>
        /// End date of the range. It is not nullable either, and no setter checks that it comes
        /// after FirmatiDallaData.
        /// </summary>
        public DateTime FirmatiAllaData
        {
            get
            {
                return firmatialladata;
            }
            set
            {
                firmatialladata = value;
                OnPropertyChanged("FirmatiAllaData");
            }
        }
        private string tiporigo;
        /// <summary>
        /// Row-type code kept as a string, with change notification.
        /// </summary>
        public string TipoRigo
        {
            get
            {
                return tiporigo;
            }
            set
            {
                tiporigo = value;
                OnPropertyChanged("TipoRigo");
            }
        }
        /// <summary>
        /// Auto-properties with no notification. BilanciaPrezzo is a nullable decimal, so "no
        /// price" (null) is distinct from a price of 0.
        /// </summary>
        public string CodiceArticolo { get; set; }
        public string BilanciaBarcode { get; set; }
        public decimal? BilanciaPrezzo { get; set; }

        /// <summary>
        /// Plain flags and the chosen search result. None of these raise PropertyChanged.
        /// </summary>
        public bool swFineRigo { get; set; }
        public LibreriaMagazzino.Model.ArticoliRicerca ArticoloRicerca { get; set; }
        /// <summary>
        /// swgrd* and swcmbDepositoCollegato are auto-property switches. A binding reads them but
        /// gets no event when they change.
        /// </summary>
        public bool swgrdDocumento { get; set; }
        public bool swgrdData { get; set; }
        public bool swgrdDeposito { get; set; }
        public bool swgrdSospeso { get; set; }
        public bool swgrdReferente { get; set; }
        public bool swcmbDepositoCollegato { get; set; }
        public bool swgrdClifor { get; set; }
        public bool swgrdNote { get; set; }
        public bool swgrdReferenti { get; set; }
        public bool swgrdCommessa { get; set; }
        public bool swgrdListino { get; set; }

        /// <summary>
        /// General warehouse and accounting setting objects, held as auto-properties without
        /// notification.
        /// </summary>
        public LibreriaMagazzino.Model.Dgmagazzino DGMagazzino { get; set; }
        public LibreriaContabilita.Model.Dgcontabilita DGContabilita { get; set; }

        /// <summary>
        /// Company currently in use, held without change notification.
        /// </summary>
        public GestioneAnagrafica.Model.Aziende AziendaCorrente { get; set; }

        private LibreriaMagazzino.Model.Movimentimagazzino itemcorrente;
        /// <summary>
        /// Movement being edited. Each set notifies "ItemCorrente".
        /// </summary>
        public LibreriaMagazzino.Model.Movimentimagazzino ItemCorrente
        {
            get
            {
                return itemcorrente;
            }
            set
            {
                itemcorrente = value;
                OnPropertyChanged("ItemCorrente");
            }
        }
        /// <summary>
        /// A separate reference with no notification. Setting ItemCorrente does not update it, so
        /// it keeps whatever was last assigned to it directly.
        /// </summary>
        public LibreriaMagazzino.Model.Movimentimagazzino ItemCorrentePrecedente { get; set; }
        private LibreriaMagazzino.Model.Documentimagazzino documentomagazzinocorrente;
        /// <summary>
        /// The setter stores the value first and then calls ControlloTipoDocumento, so the check
        /// sees the new document. It raises no PropertyChanged of bridator own.
        /// </summary>
        public LibreriaMagazzino.Model.Documentimagazzino DocumentoMagazzinoCorrente
        {
            get
            {
                return documentomagazzinocorrente;
            }
            set
            {
                documentomagazzinocorrente = value;
                ControlloTipoDocumento();
            }
        }
        private LibreriaMagazzino.Model.Deposito depositocorrente;
        /// <summary>
        /// Current deposit, notifying on every set.
        /// </summary>
        public LibreriaMagazzino.Model.Deposito DepositoCorrente
        {
            get
            {
                return depositocorrente;
            }
            set
            {
                depositocorrente = value;
                OnPropertyChanged("DepositoCorrente");
            }
        }
        /// <summary>
        /// Activity id and code as plain ints. Both default to 0 until assigned.
        /// </summary>
        public int IdAttivita { get; set; }
        public int CodiceAttivita { get; set; }
        private LibreriaMagazzino.Model.Deposito depositocollegatocorrente;
        /// <summary>
        /// Linked deposit, kept apart from DepositoCorrente. The two are set and notified
        /// independently.
        /// </summary>
        public LibreriaMagazzino.Model.Deposito DepositoCollegatoCorrente
        {
            get
            {
                return depositocollegatocorrente;
            }
            set
            {
                depositocollegatocorrente = value;
                OnPropertyChanged("DepositoCollegatoCorrente");
            }
        }
        private GestioneAnagrafica.Model.ClientiFornitori itemclifor;
        /// <summary>
        /// Stores the customer or supplier first and then calls ControlloClifor, so the check sees
        /// the new value. There is no equality guard, so assigning the same object again reruns the
        /// check. The setter raises no PropertyChanged of its own.
        /// </summary>
        public GestioneAnagrafica.Model.ClientiFornitori ItemClifor
        {
            get
            {
                return itemclifor;
            }
            set
            {
                itemclifor = value;
                ControlloClifor();
            }
        }
        /// <summary>
        /// Customer or supplier data of this module's own Clifor type, held without notification.
        /// </summary>
        public Model.Clifor CliforCorrente { get; set; }
        private GestioneAnagrafica.Model.Referenti itemreferente;
        /// <summary>
        /// Stores the contact first and then runs ControlloReferente. The setter sends no
        /// notification itself, and re-assigning the same contact repeats the check.
        /// </summary>
        public GestioneAnagrafica.Model.Referenti ItemReferente
        {
            get
            {
                return itemreferente;
            }
            set
            {
                itemreferente = value;
                ControlloReferente();
            }
        }
        /// <summary>
        /// Replacing the whole collection raises no PropertyChanged. Adds and removes on the same
        /// ObservableCollection instance do notify through the collection itself.
        /// </summary>
        public ObservableCollection<GestioneAnagrafica.Model.Referenti> ListaReferenti { get; set; }
        private Model.Clifordestinazioni destinazionecorrente;
        /// <summary>
        /// Stores the destination and then calls ControlloDestinazione with it already in place.
        /// The setter raises no notification of its own.
        /// </summary>
        public Model.Clifordestinazioni DestinazioneCorrente
        {
            get
            {
                return destinazionecorrente;
            }
            set
            {
                destinazionecorrente = value;
                ControlloDestinazione();
            }
        }

        /// <summary>
        /// Destination object held as an auto-property. It is separate from DestinazioneCorrente,
        /// which has a different type.
        /// </summary>
        public Model.Destinazioni ItemDestinazione { get; set; }
        private Model.Listinovendita listinovenditacorrente;
        /// <summary>
        /// Stores the price list and then calls ControlloListino. A null assignment still runs the
        /// check.
        /// </summary>
        public Model.Listinovendita ListinoVenditaCorrente
        {
            get
            {
                return listinovenditacorrente;
            }
            set
            {
                listinovenditacorrente = value;
                ControlloListino();
            }
        }
        private LibreriaMagazzino.Model.Tipipagamenti tipipagamenticorrente;
        /// <summary>
        /// Stores the payment terms and then calls ControlloTipoPagamento with the new value in
        /// place. The setter sends no change notification of bridator own.
        /// </summary>
        public LibreriaMagazzino.Model.Tipipagamenti TipiPagamentiCorrente
        {
            get
            {
                return tipipagamenticorrente;
            }
            set
            {
                tipipagamenticorrente = value;
                ControlloTipoPagamento();
            }
        }
        /// <summary>
        /// Registry record plus the accounting reason code and 770 data, all held as
        /// auto-properties without notification.
        /// </summary>
        public GestioneAnagrafica.Model.Anagrafica AnagraficaCorrente { get; set; }

        public LibreriaContabilita.Model.Causalicontabili CausaleCorrente { get; set; }
        public LibreriaMagazzino.Model.Anagraficadati770 Dati770Azienda { get; set; }
        private bool swricercaarticoli;
        /// <summary>
        /// Turns the filter in ListaArticoliViewFiltro on or off. When false, every row passes and
        /// TotaleQuantita is left alone.
        /// </summary>
        public bool swRicercaArticoli
        {
            get
            {
                return swricercaarticoli;
            }
            set
            {
                swricercaarticoli = value;
                OnPropertyChanged("swRicercaArticoli");
            }
        }

        /// <summary>
        /// Row filter for the article list. In search mode it keeps only rows with swSelezione set
        /// and adds each kept row's Quantita to TotaleQuantita. For example, if two selected rows
        /// have 2 and 3.5, the total grows by 5.5. The filter only adds, so TotaleQuantita must be
        /// zero before a refresh or the new sum stacks on the old one. A null item is rejected, but
        /// an item of another type throws InvalidCastException at the cast.
        /// </summary>
        bool ListaArticoliViewFiltro(object item)
        {
            if (!swRicercaArticoli) return true;
            LibreriaMagazzino.Model.Movimentimagazzinoarticoli r = (LibreriaMagazzino.Model.Movimentimagazzinoarticoli)item;
            if (r == null) return false;
            if (!r.swSelezione) return false;
            // Quantita goes through ToDecimal before the sum. Each addition goes through the
            // TotaleQuantita setter, so it raises one PropertyChanged per kept row.
            TotaleQuantita = TotaleQuantita + r.Quantita.ToDecimal();
            return true;
        }
        /// <summary>
        /// View over the article rows as a public field. Replacing it raises no notification, and
        /// WPF bindings cannot target it as a field.
        /// </summary>
        public ICollectionView ListaArticoliView;

        private Visibility swritornoarticoli;
        /// <summary>
        /// Visibility of the article-return part of the screen, notifying on set.
        /// </summary>
        public Visibility swRitornoArticoli
        {
            get
            {
                return swritornoarticoli;
            }
            set
            {
                swritornoarticoli = value;
                OnPropertyChanged("swRitornoArticoli");
            }
        }

        private decimal totalequantita;
        /// <summary>
        /// This is set by the filter while the view refreshes, so every row that passes raises bridator
        /// own PropertyChanged. The bound value is final only once the refresh has finished.
        /// </summary>
        public decimal TotaleQuantita
        {
            get
            {
                return totalequantita;
            }
            set
            {
                totalequantita = value;
                OnPropertyChanged("TotaleQuantita");
            }
        }


        /// <summary>
        /// Plain end-of-article flag with no notification.
        /// </summary>
        public bool swFineArticolo { get; set; }
        private string produttorecliente;
        /// <summary>
        /// Producer or customer text, notifying on each set.
        /// </summary>
        public string ProduttoreCliente
        {
            get { return produttorecliente; }
            set
            {
                produttorecliente = value;
                OnPropertyChanged("ProduttoreCliente");
            }
        }
        private LibreriaMagazzino.Model.Movimentimagazzinoarticoli itemarticolocorrente;
        /// <summary>
        /// Article row being edited. Each set notifies "ItemArticoloCorrente".
        /// </summary>
        public LibreriaMagazzino.Model.Movimentimagazzinoarticoli ItemArticoloCorrente
        {
            get
            {
                return itemarticolocorrente;
            }
            set
            {
                itemarticolocorrente = value;
                OnPropertyChanged("ItemArticoloCorrente");
            }
        }
        /// <summary>
        /// Separate article-row reference with no notification. It is not updated when
        /// ItemArticoloCorrente changes.
        /// </summary>
        public LibreriaMagazzino.Model.Movimentimagazzinoarticoli ItemArticoloCorrentePrecedente { get; set; }
        /// <summary>
        /// Stock figures held without change notification.
        /// </summary>
        public LibreriaMagazzino.Model.GiacenzeCalcolo Giacenza { get; set; }
        private Brush coloreBarcode;
        /// <summary>
        /// Brush for the barcode display. Setting a new Brush notifies, but changing a property
        /// inside the same Brush goes through the Brush, not through this setter.
        /// </summary>
        public Brush ColoreBarcode
        {
            get
            {
                return coloreBarcode;
            }
            set
            {
                coloreBarcode = value;
                OnPropertyChanged("ColoreBarcode");
            }
        }
        private Model.Articoli itemarticolonuovo;
        /// <summary>
        /// New article record, notifying on each set.
        /// </summary>
        public Model.Articoli ItemArticoloNuovo
        {
            get
            {
                return itemarticolonuovo;
            }
            set
            {
                itemarticolonuovo = value;
                OnPropertyChanged("ItemArticoloNuovo");
            }
        }
        /// <summary>
        /// Plain negative-stock flag with no notification.
        /// </summary>
        public bool swEsistenzaNegativa { get; set; }
        private bool swricalcolospese;
        /// <summary>
        /// The setter only stores the value and calls no OnPropertyChanged, so a control bound to
        /// swRicalcoloSpese does not see changes made in code.
        /// </summary>
        public bool swRicalcoloSpese
        {
            get
            {
                return swricalcolospese;
            }
            set
            {
                swricalcolospese = value;
            }
        }
        private LibreriaContabilita.Model.Certificazioni certificazionecorrente;
        /// <summary>
        /// Current certification, notifying on set.
        /// </summary>
        public LibreriaContabilita.Model.Certificazioni CertificazioneCorrente
        {
            get
            {
                return certificazionecorrente;
            }
            set
            {
                certificazionecorrente = value;
                OnPropertyChanged("CertificazioneCorrente");
            }
        }
        private LibreriaContabilita.Model.SaldiContabili saldocontabile;
        /// <summary>
        /// Accounting balance, notifying on set.
        /// </summary>
        public LibreriaContabilita.Model.SaldiContabili SaldoContabile
        {
            get
            {
                return saldocontabile;
            }
            set
            {
                saldocontabile = value;
                OnPropertyChanged("SaldoContabile");
            }
        }
        private Visibility swreferentevisibile;
        /// <summary>
        /// Visibility of the contact controls, notifying on each set.
        /// </summary>
        public Visibility swReferenteVisibile

        {
            get { return swreferentevisibile; }
            set
            {
                swreferentevisibile = value;
                OnPropertyChanged("swReferenteVisibile");
            }
        }


        /// <summary>
        /// Deposit list. Replacing the list does not notify; changing its items does, through
        /// ObservableCollection.
        /// </summary>
        public ObservableCollection<LibreriaMagazzino.Model.Deposito> ListaDepositi { get; set; }
        private ObservableCollection<Model.Clifordestinazioni> listadestinazioni;
        /// <summary>
        /// Destination list. Unlike ListaDepositi, replacing the whole collection here notifies
        /// "ListaDestinazioni".
        /// </summary>
        public ObservableCollection<Model.Clifordestinazioni> ListaDestinazioni
        {
            get
            {
                return listadestinazioni;
            }
            set
            {
                listadestinazioni = value;
                OnPropertyChanged("ListaDestinazioni");
            }

        }
        private ObservableCollection<Model.ListaMovimentimagazzino> elencoMovimentiMagazzino;
        /// <summary>
        /// Movement list shown in the grid. Assigning a new collection notifies, so the grid
        /// rebinds to it.
        /// </summary>
        public ObservableCollection<Model.ListaMovimentimagazzino> ElencoMovimentiMagazzino
        {
            get
            {
                return elencoMovimentiMagazzino;
            }
            set
            {
                elencoMovimentiMagazzino = value;
                OnPropertyChanged("ElencoMovimentiMagazzino");
            }
        }
        /// <summary>
        /// Lookup lists as auto-properties. Assigning a new list after binding is not seen, but
        /// edits to the same ObservableCollection are.
        /// </summary>
        public ObservableCollection<GestioneAnagrafica.Model.ClientiFornitori> ListaClientiFornitori { get; set; }
        public ObservableCollection<Tabelle> ListaTipiIndirizzi { get; set; }
        public ObservableCollection<Tabelle> ListaTipoRichiesta { get; set; }
        public ObservableCollection<Tabelle> ListaTipoEvasione { get; set; }
        public ObservableCollection<Tabelle> ListaTipoRigo { get; set; }
        public ObservableCollection<Tabelle> ListaTipoDocumenti { get; set; }
        /// <summary>
        /// Notes list backed by listanote, which is declared further down; field order does not
        /// matter to C#. Replacing the list notifies "ListaNote".
        /// </summary>
        public ObservableCollection<Model.Annotazioni> ListaNote
        {
            get { return listanote; }
            set
            {
                listanote = value;
                OnPropertyChanged("ListaNote");
            }
        }
        /// <summary>
        /// More lookup lists with no notification on replacement. Only changes inside each
        /// ObservableCollection reach the view.
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipoConsegna { get; set; }
        public ObservableCollection<LibreriaMagazzino.Model.Documentimagazzino> ListaDocumentiMagazzino { get; set; }
        public ObservableCollection<Model.Listinovendita> ListaListiniVendita { get; set; }
        public ObservableCollection<LibreriaMagazzino.Model.Tipipagamenti> ListaCondizioniPagamento { get; set; }
        public ObservableCollection<LibreriaContabilita.Model.Codiciiva> ListaCodiciIva { get; set; }
        public ObservableCollection<LibreriaMagazzino.Model.Agenti> ListaAgenti { get; set; }
        public ObservableCollection<Model.Portospedizioni> ListaPortoSpedizioni { get; set; }
        public ObservableCollection<LibreriaMagazzino.Model.ArticoliRicerca> ListaArticoli { get; set; }
        public ObservableCollection<LibreriaMagazzino.Model.ArticoliRicerca> ArticoliRicerca { get; set; }
        public ObservableCollection<LibreriaMagazzino.Model.Lineavenditeacquisti> ListaLineaVenditaAcquisti { get; set; }
        public ObservableCollection<LibreriaMagazzino.Model.Unitamisure> ListaUnitaMisure { get; set; }
        public ObservableCollection<LibreriaContabilita.Model.Pianoconti> ListaSottoconti { get; set; }
        public ObservableCollection<LibreriaMagazzino.Model.Produttori> ListaProduttori { get; set; }
        public ObservableCollection<Model.Causalitrasporto> ListaCausaliTrasporto { get; set; }
        public ObservableCollection<Tabelle> ListaTrasportoCura { get; set; }
        public ObservableCollection<Model.Vettori> ListaVettori { get; set; }
        public ObservableCollection<Model.Tipiincassi> ListaTipiIncasso { get; set; }
        public ObservableCollection<Model.Aziendeappaltocommessa> ListaCommesse { get; set; }

        public ObservableCollection<Model.Aziendecantieri> ListaCantieri { get; set; }
        public ObservableCollection<Model.Centricosto> ListaCentriCosto { get; set; }
        /// <summary>
        /// Backing state with no public property in this block, grouped by name: transfer, passage,
        /// filters, row-field switches and visibilities, sostitutivi, evasione, scadenze, import,
        /// app and closure data.
        /// </summary>
        private int iddocumentomagazzinotrasferimento;
        private int? iddepositotrasferimento;
        private string numerodocumentotrasferimento;
        private int? idcantierepassaggio;
        private DateTime datapassaggio;
        private int iddocumentomagazzinopassaggio;
        private int? iddepositocarico;
        private int? iddepositoscarico;
        private LibreriaMagazzino.Model.FiltriArticoli filtriarticoli;
        private string tiporichiestafiltro;
        private int? idcliforfiltro;
        private int? idcantierefiltro;
        private bool swcodiceiva;
        private bool swsottoconto;
        private bool swdataconsegna;
        private Visibility swtiporichiesta;
        private string lblincassopagamento;
        private bool swsospeso;
        /// <summary>
        /// Storage for ListaNote. Writing it directly bypasses that property's notification.
        /// </summary>
        private ObservableCollection<Model.Annotazioni> listanote;
        /// <summary>
        /// Storage for ListaUM, declared below.
        /// </summary>
        private ObservableCollection<LibreriaMagazzino.Model.Articoliunitamisure> listaum;
        private ObservableCollection<LibreriaModelStampe.Model.Etichette> listaetichette;
        private ObservableCollection<Tabelle> listaproduttorecliente;
        private bool swcentrocosto;
        private bool swappdata;
        private bool swbarcoderigo;
        private Visibility visibilitybarcoderigo;
        private bool swcodicearticolo;
        private Visibility visibilitycodicearticolo;
        private bool swquantita;
        private Visibility visibilityquantita;
        private bool swprezzo;
        private Visibility visibilityprezzo;
        private Visibility visibilitysottoconto;
        private bool swdescrizione;
        private bool swcommento;
        /// <summary>
        /// Private state for article search and the current article. These fields raise nothing
        /// when they change.
        /// </summary>
        private LibreriaMagazzino.Model.ControlloRicercaArticoli cra;
        private LibreriaMagazzino.Model.Articoli articolocorrente;
        private bool swunitamisura;
        private bool swcoefficiente;
        private bool swmisura;
        private bool swdeposito;
        private ObservableCollection<LibreriaMagazzino.Model.GiacenzeCalcolo> listagiacenze;
        private Visibility swmessaggiarticoli;
        private Visibility swmessaggitestata;
        private Visibility swmessaggiscadenza;
        private int quantitatc;
        private int eserciziocorrente;
        private LibreriaMagazzino.Model.Deposito depositosostitutivi;
        private string articolosostitutivi;
        private ObservableCollection<Model.ArticoliSostitutivi> listagiacenzesostitutivi;
        private Model.ArticoliSostitutivi sostitutocorrente;
        private ObservableCollection<Model.GiacenzeSostitutivi> listasostitutocorrente;
        private ObservableCollection<Model.ElencoMovimentimagazzino> elencomovimenti;
        private ObservableCollection<Model.ElencoArticoli> elencoarticolimovimenti;
        private ObservableCollection<Model.Movimentiarticolo> elencomovimentiarticolo;
        private ObservableCollection<Model.Giacenzaarticolo> listagiacenzearticolo;
        private string depositomovimenti;
        private ObservableCollection<Model.ListaMovimentimagazzino> listapreventiviordini;
        private ObservableCollection<LibreriaMagazzino.Model.ArticoliEvadere> listaarticolievadere;
        private DateTime datadocumentoevasione;
        private string numerodocumentoevasione;
        private string tipogiornoconsegnaevasione;

        private DateTime? giornoconsegnaevasione;
        /// <summary>
        /// A WPF GridViewColumn kept as view-model state, so this object holds a reference to a UI
        /// element.
        /// </summary>
        private GridViewColumn colonnaesistenza;
        private ObservableCollection<Model.ListaBozze> listabozze;
        private Libreria.PartiteAperte.Partite partitaaperta;
        private Libreria.PartiteAperte.Partitescadenze scadenzacorrente;
        private ObservableCollection<Libreria.PartiteAperte.Scadenze> listascadenze;
        private DateTime? datadecorrenzascadenze;
        private Model.TotaliScadenze totaliscadenze;
        private Libreria.PartiteAperte.Scadenze incpagcorrente;
        private bool swscadenza;
        private decimal importototale;
        private ObservableCollection<LibreriaMagazzino.Model.Provvigioni> listaprovvigioni;
        private LibreriaMagazzino.Model.TotaliAccise totaliaccise;
        /// <summary>
        /// Each swsianNN bool is paired with a swsianvisibilityNN Visibility of the same number,
        /// from 09 through 48. The number sequence skips values, so not every number in between has
        /// a pair.
        /// </summary>
        private bool swsian09;
        private Visibility swsianvisibility09;
        private bool swsian14;
        private Visibility swsianvisibility14;
        private bool swsian20;
        private Visibility swsianvisibility20;
        private bool swsian27;
        private Visibility swsianvisibility27;
        private bool swsian29;
        private Visibility swsianvisibility29;
        private bool swsian30;
        private Visibility swsianvisibility30;
        private bool swsian31;
        private Visibility swsianvisibility31;
        private bool swsian32;
        private Visibility swsianvisibility32;
        private bool swsian33;
        private Visibility swsianvisibility33;
        private bool swsian34;
        private Visibility swsianvisibility34;
        private bool swsian35;
        private Visibility swsianvisibility35;
        private bool swsian36;
        private Visibility swsianvisibility36;
        private bool swsian37;
        private Visibility swsianvisibility37;
        private bool swsian38;
        private Visibility swsianvisibility38;
        private bool swsian39;
        private Visibility swsianvisibility39;
        private bool swsian40;
        private Visibility swsianvisibility40;
        private bool swsian41;
        private Visibility swsianvisibility41;
        private bool swsian42;
        private Visibility swsianvisibility42;
        private bool swsian43;
        private Visibility swsianvisibility43;
        private bool swsian44;
        private Visibility swsianvisibility44;
        private bool swsian45;
        private Visibility swsianvisibility45;
        private bool swsian46;
        private Visibility swsianvisibility46;
        private bool swsian47;
        private Visibility swsianvisibility47;
        private bool swsian48;
        private Visibility swsianvisibility48;
        /// <summary>
        /// Printing and totals state, all private with no notification.
        /// </summary>
        private bool stampaswimportivati;
        private string stampatipocalcolo;
        private ObservableCollection<Model.TotaliRicavo> listaricavi;
        private Model.TotaliRicavo totaliricavi;
        private ObservableCollection<Tabelle> listadocmagfiltro;
        private bool swdestinazioni;
        private ObservableCollection<Model.TotaliCausale> listatotalicausale;
        private ObservableCollection<Model.TotaliSottoconti> listatotalisottoconti;
        private ObservableCollection<Model.TotaliUtentiDocumenti> listatotalidocumenti;
        private Model.Totali totali;
        private string percorsofile;
        private int? idaccountfiltro;
        private string indirizzoemail;
        /// <summary>
        /// Import state for a file, a document and an article, kept as plain fields. The nullable
        /// dates allow "not given".
        /// </summary>
        private int idtabellaimportfp;
        private string filefatturaimport;
        private DateTime? datadocumentoimport;
        private string numerodocumentoimport;
        private DateTime? dataconsegnaimport;
        private string codicearticoloimport;
        private string codicebarraimport;
        private string descrizioneimport;
        private ObservableCollection<FatturazioneElettronica.Model.Tabellafe> listatabellafe;
        private string tipoinvio;
        private string fericercaanagrafica;
        /// <summary>
        /// Load and unload switches, counters and numbering-check values.
        /// </summary>
        private bool swtipocarico;
        private bool swtiposcarico;
        private int conta;
        private int eserciziocontrollo;
        private string ctrnumerazioni;
        private LibreriaMagazzino.Model.Movimentazionearticoli movimentoscadenze;
        private GestioneAnagrafica.Model.Referenti referentescadenza;
        private Model.Datife datife;
        private Model.Datifedocumenti datifedoc;
        private bool swsezionefe;
        /// <summary>
        /// App-related movements, payment collections and closure totals.
        /// </summary>
        private ObservableCollection<Model.Movimentiapp> listamovimentiapp;
        private string tipoapp;
        private int? iddocumentoapp;
        private DateTime dataincassi;
        private int? idcausaleincasso;
        private bool swsoloddt;
        private ObservableCollection<Model.CliforIncassi> clientiincassi;
        private ObservableCollection<Model.TipiIncassiApp> listatipiincassiapp;
        private int? idsottocontoapp;
        private Model.Venditabancochiusure chiusuratotali;
        private ObservableCollection<Model.Venditabancochiusure> listachiusure;
        /// <summary>
        /// Distinta base and spare-parts state, with no change notification.
        /// </summary>
        private decimal esistenzagiglio;
        private LibreriaMagazzino.Model.DistintaBasedettaglio distintabasearticolo;
        private LibreriaMagazzino.Model.Movimentimagazzinodistinta articolodistintasostitutivo;
        private ObservableCollection<Model.ListaArticoliSostitutivi> listasostitutividistinta;
        private ObservableCollection<LibreriaMagazzino.Model.Articoliricambiconsumabili> listaarticoliricambi;
        private Libreria.Model.datirt datirt;
        /// <summary>
        /// Unit-of-measure list backed by listaum. Replacing it notifies "ListaUM".
        /// </summary>
        public ObservableCollection<LibreriaMagazzino.Model.Articoliunitamisure> ListaUM
        {
            get
            {
                return listaum;
            }
            set
            {
                listaum = value;
                OnPropertyChanged("ListaUM");
            }
        }

        /// <summary>
        /// Effect types and accounting reasons as auto-properties. Replacing either list after
        /// binding is not seen by the view.
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipiEffetti { get; set; }
        public ObservableCollection<LibreriaContabilita.Model.Causalicontabili> ListaCausali { get; set; }
    }
}
