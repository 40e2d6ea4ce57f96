/*
 * Drives a WPF screen that selects warehouse movements, prints them as documents or as a summary
 * list, and can email them as PDF files. The constructor loads every lookup list and sets the
 * defaults. The print commands stay disabled until at least one document type in the combo is
 * selected. StampaDocumenti shows the customer filter dialog, then runs InizioStampaDocumenti on a
 * BackgroundWorker; that step reads and filters the movements, and in definitive mode numbers them
 * and posts them to the other modules. FineStampaDocumenti then builds the report rows and, if
 * requested, sends the emails. DocumentoCorrente, CausaleCorrente, SezionaleCorrente and
 * IdAttivita are reassigned for each movement and read by the next step, so these methods depend
 * on being called in this order.
 */
using Controlli.Command;
using GestioneAnagrafica;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using LibreriaContabilita.DataAccess;
using LibreriaContabilita.Model;
using LibreriaMagazzino;
using LibreriaMagazzino.Model;
using LibreriaModelStampe.Model;
using LibreriaStampe;
using Main;
using Stampadocumenti.DataAccess;
using Stampadocumenti.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading;
using System.Windows;
using System.Windows.Controls;
using Archivi = LibreriaMagazzino.DataAccess.ArchiviProvider;
using Articoli = LibreriaMagazzino.Model.Articoli;

namespace Stampadocumenti.VVModel
{
    public class StampadocumentiVVM : INotifyPropertyChanged
    {
        #region ***** VARIABILI PROPRIETA *****
        /// <summary>
        /// Page stack handed to InfoPage when the management page is shown or closed. It is not
        /// assigned in this class, so the owner must fill it before VediPageGestione or
        /// ChiudiPageGestione runs.
        /// </summary>
        public Stack<UserControl> ListaUC;
        private StampadocumentiProvider provider;
        /// <summary>
        /// View created by the constructor; AttivaPdf and AttivaEmail enable and disable its email
        /// checkbox and account combo directly instead of through bindings.
        /// </summary>
        public UCStampadocumenti UCSD;
        /// <summary>
        /// Passed unchanged to provider.GetDocumenti as the sezionale selector; the constructor
        /// starts it at 1.
        /// </summary>
        private Int16 calcolosezionale;
        private Documentimagazzino documentocorrente;
        private ClientiFornitori clientecorrente;
        private DateTime dalladata;
        private DateTime alladata;
        /// <summary>
        /// Inclusive lower bound on the number extracted from NumeroDocumento; movements with an
        /// empty number skip the range test.
        /// </summary>
        private int dalnumero;
        /// <summary>
        /// Inclusive upper bound for the same test; the default 999999 lets every number from 1
        /// upward through.
        /// </summary>
        private int alnumero;
        private bool swstampaprezzi;
        private bool swstampaprezzienabled;
        private bool swanteprima;
        /// <summary>
        /// Chooses the per-document PDF path in FineStampaDocumenti instead of one combined paper
        /// report.
        /// </summary>
        private bool swstampapdf;
        /// <summary>
        /// When set, a parcel list with a computed box total is printed instead of the document.
        /// </summary>
        private bool distintacolli;
        private bool invioemail;
        private string corpoemail;
        /// <summary>
        /// Current entry of ListaDocmagPdf; its Codice (null, "S" or "N") filters customers by
        /// their swInvioDocumentiPdf flag in InizioStampaDocumenti.
        /// </summary>
        private Libreria.GestioneTabelle.Tabelle docmagpdf;
        /// <summary>
        /// "P" for a proof run, "D" for a definitive run; only "D" numbers suspended movements and
        /// posts them to accounting.
        /// </summary>
        private string tipostampa;
        /// <summary>
        /// Null, "T", "P" or "N" from ListaTipoEvasione, passed to provider.GetDocumenti as the
        /// fulfilment filter.
        /// </summary>
        private string tipoevasionefiltro;
        private FiltroClientiFornitori filtriclifor;
        private int? idaccountfiltro;
        /// <summary>
        /// Progress log shown to the user; each phase appends one line ending in
        /// Environment.NewLine.
        /// </summary>
        private string stampadocumento;
        /// <summary>
        /// False while a print is running and set back to true when it ends or the filter dialog is
        /// cancelled.
        /// </summary>
        private bool swesci;
        /// <summary>
        /// Movements that passed every filter in the last InizioStampaDocumenti run, in the order
        /// the provider returned them.
        /// </summary>
        private ObservableCollection<Movimentimagazzino> elencodocumenti;
        private int? idappaltocommessafiltro;
        private int? idcantierefiltro;
        private int? idcentrocostofiltro;
        private Dgmagazzino dgmagazzino;
        private Visibility swsezionale;
        private ObservableCollection<Documentimagazzino> listadocumenti;
        /// <summary>
        /// Same documents as listadocumenti, but in the list whose items carry IsSelected; the
        /// command guards and GetDocumenti read the selection from here.
        /// </summary>
        private ObservableDocmagiList listadocumentimagazzinocombo;
        /// <summary>
        /// Report rows for the paper print; in paper mode each movement's rows are appended.
        /// </summary>
        private ObservableCollection<DocumentiMagazzinoReport> listadocumentistampa;
        private Libreria.PartiteAperte.Partite partitaaperta;
        private Tipipagamenti tipipagamenti;
        private Deposito deposito;
        private Deposito depositocollegato;
        private string percorsoimmagine;
        /// <summary>
        /// Activity id worked out by clcAttivita for the current movement and passed to the
        /// open-item and accounting calls.
        /// </summary>
        private int idattivita;
        private int codiceattivita;
        /// <summary>
        /// Accounting causale of the current document type; it is set only by CollegaModuli and is
        /// still read by FineStampaDocumenti afterwards.
        /// </summary>
        private Causalicontabili causalecorrente;
        private Sezionaliiva sezionalecorrente;
        /// <summary>
        /// EU VAT sezionale; an empty object unless the causale defines SezionaleIVACEE.
        /// </summary>
        private Sezionaliiva sezionalecorrentecee;
        #endregion varibili modifica proprietà
        #region ***** PROPIETA *****
        public DelegateCommand StampaCommand { get; private set; }
        public DelegateCommand DocumentiCommand { get; private set; }
        public event PropertyChangedEventHandler PropertyChanged;
        /// <summary>
        /// Sezionale selector bound to the view and passed to the document query; it is visible
        /// only when swSezionale is Visible.
        /// </summary>
        public Int16 CalcoloSezionale
        {
            get { return this.calcolosezionale; }
            set
            {
                this.calcolosezionale = value;
                this.OnPropertyChanged("CalcoloSezionale");
            }
        }
        public Documentimagazzino DocumentoCorrente
        {
            get { return this.documentocorrente; }
            set
            {
                this.documentocorrente = value;
                this.OnPropertyChanged("DocumentoCorrente");
            }
        }
        public ClientiFornitori ClienteCorrente
        {
            get { return this.clientecorrente; }
            set
            {
                this.clientecorrente = value;
                this.OnPropertyChanged("ClienteCorrente");
            }
        }
        public DateTime DallaData
        {
            get { return this.dalladata; }
            set
            {
                this.dalladata = value;
                this.OnPropertyChanged("DallaData");
            }
        }
        public DateTime AllaData
        {
            get { return this.alladata; }
            set
            {
                this.alladata = value;
                this.OnPropertyChanged("AllaData");
            }
        }
        public int DalNumero
        {
            get { return this.dalnumero; }
            set
            {
                this.dalnumero = value;
                this.OnPropertyChanged("DalNumero");
            }
        }
        public int AlNumero
        {
            get { return this.alnumero; }
            set
            {
                this.alnumero = value;
                this.OnPropertyChanged("AlNumero");
            }
        }
        /// <summary>
        /// Price flag passed to StampaDocumento for normal documents; the parcel list always passes
        /// true instead.
        /// </summary>
        public bool swStampaPrezzi
        {
            get { return this.swstampaprezzi; }
            set
            {
                this.swstampaprezzi = value;
                this.OnPropertyChanged("swStampaPrezzi");
            }
        }
        /// <summary>
        /// Enables the price checkbox in the view; the constructor sets it to false and no method
        /// here changes it.
        /// </summary>
        public bool swStampaPrezziEnabled
        {
            get { return this.swstampaprezzienabled; }
            set
            {
                this.swstampaprezzienabled = value;
                this.OnPropertyChanged("swStampaPrezziEnabled");
            }
        }
        /// <summary>
        /// Preview switch; it is negated before being passed to StampaDocumento, so false reaches
        /// the library as true.
        /// </summary>
        public bool swAnteprima
        {
            get { return this.swanteprima; }
            set
            {
                this.swanteprima = value;
                this.OnPropertyChanged("swAnteprima");
            }
        }
        public bool swStampaPdf
        {
            get { return this.swstampapdf; }
            set
            {
                this.swstampapdf = value;
                this.OnPropertyChanged("swStampaPdf");
            }
        }
        public bool DistintaColli
        {
            get { return this.distintacolli; }
            set
            {
                this.distintacolli = value;
                this.OnPropertyChanged("DistintaColli");
            }
        }
        /// <summary>
        /// Email request flag; it has effect only together with a non-zero IdAccountFiltro, and
        /// AttivaEmail(false) clears both.
        /// </summary>
        public bool InvioEmail
        {
            get { return this.invioemail; }
            set
            {
                this.invioemail = value;
                this.OnPropertyChanged("InvioEmail");
            }
        }
        /// <summary>
        /// Email body built in FineStampaDocumenti before the body dialog opens; the dialog
        /// receives this view model, and whatever text is in CorpoEmail afterwards becomes the body
        /// of every email in the run.
        /// </summary>
        public string CorpoEmail
        {
            get { return this.corpoemail; }
            set
            {
                this.corpoemail = value;
                this.OnPropertyChanged("CorpoEmail");
            }
        }
        public Libreria.GestioneTabelle.Tabelle DocmagPdf
        {
            get { return this.docmagpdf; }
            set
            {
                this.docmagpdf = value;
                this.OnPropertyChanged("DocmagPdf");
            }
        }
        /// <summary>
        /// Print type code from ListaTipoStampa, "P" or "D"; it is compared as a literal in
        /// InizioStampaDocumenti.
        /// </summary>
        public string TipoStampa
        {
            get { return this.tipostampa; }
            set
            {
                this.tipostampa = value;
                this.OnPropertyChanged("TipoStampa");
            }
        }
        public string TipoEvasioneFiltro
        {
            get { return this.tipoevasionefiltro; }
            set
            {
                this.tipoevasionefiltro = value;
                this.OnPropertyChanged("TipoEvasioneFiltro");
            }
        }
        /// <summary>
        /// Customer filter returned by the filter dialog; it is replaced by an empty filter at the
        /// start of every run, so a specific ClienteCorrente means no zone, region or agent
        /// filtering.
        /// </summary>
        public FiltroClientiFornitori FiltriClifor
        {
            get { return this.filtriclifor; }
            set
            {
                this.filtriclifor = value;
                this.OnPropertyChanged("FiltriClifor");
            }
        }
        /// <summary>
        /// Id of the sending email account in ListaAccount; null or zero turns email sending off
        /// even when InvioEmail is true.
        /// </summary>
        public int? IdAccountFiltro
        {
            get { return this.idaccountfiltro; }
            set
            {
                this.idaccountfiltro = value;
                this.OnPropertyChanged("IdAccountFiltro");
            }
        }
        /// <summary>
        /// Text log bound to the view; it is reset to empty at the start of each read.
        /// </summary>
        public string StampaDocumento
        {
            get { return this.stampadocumento; }
            set
            {
                this.stampadocumento = value;
                this.OnPropertyChanged("StampaDocumento");
            }
        }
        /// <summary>
        /// Exposed for the busy icon in the print view; false means a run is in progress.
        /// </summary>
        public bool swEsci
        {
            get { return this.swesci; }
            set
            {
                this.swesci = value;
                this.OnPropertyChanged("swEsci");
            }
        }
        /// <summary>
        /// Result of the last read; StampaSelezione narrows it to the rows the user ticked before
        /// printing.
        /// </summary>
        public ObservableCollection<Movimentimagazzino> ElencoDocumenti
        {
            get { return this.elencodocumenti; }
            set
            {
                this.elencodocumenti = value;
                this.OnPropertyChanged("ElencoDocumenti");
            }
        }
        /// <summary>
        /// Contract filter; null or zero disables it, any other value keeps only movements with the
        /// same IdAppaltoCommessa.
        /// </summary>
        public int? IdAppaltoCommessaFiltro
        {
            get { return this.idappaltocommessafiltro; }
            set
            {
                this.idappaltocommessafiltro = value;
                this.OnPropertyChanged("IdAppaltoCommessaFiltro");
            }
        }
        /// <summary>
        /// Building site filter, with the same null-or-zero rule as the contract filter.
        /// </summary>
        public int? IdCantiereFiltro
        {
            get { return this.idcantierefiltro; }
            set
            {
                this.idcantierefiltro = value;
                this.OnPropertyChanged("IdCantiereFiltro");
            }
        }
        /// <summary>
        /// Cost centre filter, with the same null-or-zero rule.
        /// </summary>
        public int? IdCentroCostoFiltro
        {
            get { return this.idcentrocostofiltro; }
            set
            {
                this.idcentrocostofiltro = value;
                this.OnPropertyChanged("IdCentroCostoFiltro");
            }
        }
        /// <summary>
        /// Company read in the constructor from the global current company id; its
        /// StrutturaBilancio, Codice and name feed the customer list, numbering, paths and email
        /// text.
        /// </summary>
        public Aziende AziendaCorrente { get; set; }
        public Dgmagazzino DGMagazzino
        {
            get { return this.dgmagazzino; }
            set
            {
                this.dgmagazzino = value;
                this.OnPropertyChanged("DGMagazzino");
            }
        }
        /// <summary>
        /// Visible only when the warehouse settings enable sezionali and the global visibility
        /// level is 9; otherwise Collapsed.
        /// </summary>
        public Visibility swSezionale
        {
            get { return this.swsezionale; }
            set
            {
                this.swsezionale = value;
                this.OnPropertyChanged("swSezionale");
            }
        }
        /// <summary>
        /// Document types loaded in the constructor; every movement's IdDocumentiMagazzino is
        /// looked up here with First, which throws InvalidOperationException when the type is not
        /// in the list.
        /// </summary>
        public ObservableCollection<Documentimagazzino> ListaDocumenti
        {
            get { return this.listadocumenti; }
            set
            {
                this.listadocumenti = value;
                this.OnPropertyChanged("ListaDocumenti");
            }
        }
        /// <summary>
        /// Selection source for the document types; commands and the query read IsSelected from
        /// these items.
        /// </summary>
        public ObservableDocmagiList ListaDocumentiMagazzinoCombo
        {
            get { return this.listadocumentimagazzinocombo; }
            set
            {
                this.listadocumentimagazzinocombo = value;
                this.OnPropertyChanged("ListaDocumentiMagazzinoCombo");
            }
        }
        /// <summary>
        /// Customers and suppliers for the company's balance structure; movements are matched to
        /// them by Id with First.
        /// </summary>
        public ObservableCollection<ClientiFornitori> ListaClienti { get; set; }
        public ObservableCollection<Causalicontabili> ListaCausali { get; set; }
        /// <summary>
        /// Fixed list of print types built in the constructor.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoStampa { get; set; }
        public ObservableCollection<LibreriaMagazzino.Model.Agenti> ListaAgenti { get; set; }
        public ObservableCollection<Deposito> ListaDepositi { get; set; }
        /// <summary>
        /// Payment effect types; a payment condition's IdTabTipoPagamento is matched here to get
        /// the Codice and Sottotipo for open items.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiEffetti { get; set; }
        /// <summary>
        /// Fixed PDF filter choices, one of which is always held by DocmagPdf.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaDocmagPdf { get; set; }
        public ObservableCollection<Aziendeappaltocommessa> ListaCommesse { get; set; }
        public ObservableCollection<Aziendecantieri> ListaCantieri { get; set; }
        public ObservableCollection<Centricosto> ListaCentriCosto { get; set; }
        public ObservableCollection<Account> ListaAccount { get; set; }
        /// <summary>
        /// Fixed fulfilment filter choices; the null code means no filter.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoEvasione { get; set; }
        /// <summary>
        /// Rows handed to the report hook; each FineStampaDocumenti run starts it as a new empty
        /// collection.
        /// </summary>
        public ObservableCollection<DocumentiMagazzinoReport> ListaDocumentiStampa
        {
            get { return this.listadocumentistampa; }
            set
            {
                this.listadocumentistampa = value;
                this.OnPropertyChanged("ListaDocumentiStampa");
            }
        }
        /// <summary>
        /// Open item of the movement being printed; GetPartita's result may be replaced by a
        /// freshly computed one before printing.
        /// </summary>
        public Libreria.PartiteAperte.Partite PartitaAperta
        {
            get { return this.partitaaperta; }
            set
            {
                this.partitaaperta = value;
                this.OnPropertyChanged("PartitaAperta");
            }
        }
        public Tipipagamenti TipiPagamenti
        {
            get { return this.tipipagamenti; }
            set
            {
                this.tipipagamenti = value;
                this.OnPropertyChanged("TipiPagamenti");
            }
        }
        /// <summary>
        /// Deposit of the current movement; AggiornaNumeroDocumento also overwrites it while
        /// numbering.
        /// </summary>
        public Deposito Deposito
        {
            get { return this.deposito; }
            set
            {
                this.deposito = value;
                this.OnPropertyChanged("Deposito");
            }
        }
        public Deposito DepositoCollegato
        {
            get { return this.depositocollegato; }
            set
            {
                this.depositocollegato = value;
                this.OnPropertyChanged("DepositoCollegato");
            }
        }
        /// <summary>
        /// Company logo path read once per run from the provider and passed to every
        /// StampaDocumento call.
        /// </summary>
        public string PercorsoImmagine
        {
            get { return this.percorsoimmagine; }
            set
            {
                this.percorsoimmagine = value;
                this.OnPropertyChanged("PercorsoImmagine");
            }
        }
        /// <summary>
        /// Activity id set by clcAttivita; it is zero until clcAttivita has run for a movement.
        /// </summary>
        public int IdAttivita
        {
            get { return this.idattivita; }
            set
            {
                this.idattivita = value;
                this.OnPropertyChanged("IdAttivita");
            }
        }
        public int CodiceAttivita
        {
            get { return this.codiceattivita; }
            set
            {
                this.codiceattivita = value;
                this.OnPropertyChanged("CodiceAttivita");
            }
        }
        /// <summary>
        /// Causale set only in CollegaModuli, so it stays null in a run with no definitive
        /// movements unless an earlier run left a value; FineStampaDocumenti computes open items
        /// only when it is not null.
        /// </summary>
        public Causalicontabili CausaleCorrente
        {
            get { return this.causalecorrente; }
            set
            {
                this.causalecorrente = value;
                this.OnPropertyChanged("CausaleCorrente");
            }
        }
        /// <summary>
        /// VAT sezionale of the current causale; its swIntraAcquisti flag is passed to clcPartite.
        /// </summary>
        public Sezionaliiva SezionaleCorrente
        {
            get { return this.sezionalecorrente; }
            set
            {
                this.sezionalecorrente = value;
                this.OnPropertyChanged("SezionaleCorrente");
            }
        }
        public Sezionaliiva SezionaleCorrenteCEE
        {
            get { return this.sezionalecorrentecee; }
            set
            {
                this.sezionalecorrentecee = value;
                this.OnPropertyChanged("SezionaleCorrenteCEE");
            }
        }
        #endregion proprietà
        #region ***** COSTRUTTORE *****
        /// <summary>
        /// Loads every lookup list and sets the defaults. AziendaCorrente has to be read before
        /// ListaClienti because the customer query takes its StrutturaBilancio.
        /// </summary>
        public StampadocumentiVVM(StampadocumentiProvider provider)
        {
            this.provider = provider;
            ListaTipoStampa = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            // Codes "P" and "D" are the ones InizioStampaDocumenti compares TipoStampa with.
            ListaTipoStampa.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "P", Descrizione = "Prova" });
            ListaTipoStampa.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "D", Descrizione = "Definitiva" });
            ListaDocmagPdf = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            // A null Codice stands for no filter; the switch in InizioStampaDocumenti has no case
            // for null.
            ListaDocmagPdf.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = null, Descrizione = "Tutti" });
            ListaDocmagPdf.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "S", Descrizione = "Solo Pdf" });
            ListaDocmagPdf.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "N", Descrizione = "Escludi PDF" });
            ListaTipoEvasione = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            // The null code is passed as is to GetDocumenti, which means no fulfilment filter is
            // applied.
            ListaTipoEvasione.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = null, Descrizione = "Tutti" });
            ListaTipoEvasione.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "T", Descrizione = "Totale" });
            ListaTipoEvasione.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "P", Descrizione = "Parziale" });
            ListaTipoEvasione.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "N", Descrizione = "Non evaso" });
            // Payment effect table read through the shared table service, with a null entry
            // included.
            ListaTipiEffetti = Libreria.GestioneTabelle.GestoreTabelle.GetTabelle(7, Libreria.GestioneTabelle.ValoreNullo.Si);
            DGMagazzino = Archivi.GetDgMagazzino();
            AziendaCorrente = RicercaAziendaProvider.GetAzienda((int)Libreria.InfoGlobali.IdAziendaCorrente);
            // Keeps document types whose TipoRichiesta is "C" or whose print type is "RF" or "OF";
            // movements of any other type cannot be printed here, because the later First lookups
            // would throw.
            ListaDocumenti = new ObservableCollection<Documentimagazzino>(Archivi.GetDocumentiMagazzino().Where(x => x.TipoRichiesta == "C" || x.TipoDocumentoStampa == "RF" || x.TipoDocumentoStampa == "OF"));
            // The combo list is filled item by item from ListaDocumenti, so both lists hold the
            // same objects and IsSelected set in the combo is visible through either.
            ListaDocumentiMagazzinoCombo = new ObservableDocmagiList();
            foreach (Documentimagazzino item in ListaDocumenti)
                ListaDocumentiMagazzinoCombo.Add(item);
            ListaDepositi = Archivi.GetDepositi();
            // Cast to int, so a company without StrutturaBilancio fails here with
            // InvalidOperationException.
            int strutturabilancio = (int)AziendaCorrente.StrutturaBilancio;
            ListaClienti = LibreriaContabilita.DataAccess.ArchiviProvider.GetClientiFornitori(strutturabilancio);
            ListaCausali = LibreriaContabilita.DataAccess.ArchiviProvider.GetCausali(false);
            ListaAgenti = provider.GetAgenti();
            ListaCommesse = provider.CaricaCommesse();
            ListaCantieri = provider.CaricaCantieri();
            ListaCentriCosto = provider.CaricaCentriCosto();
            ListaAccount = provider.GetaAccount();
            this.CalcoloSezionale = 1;
            this.DocumentoCorrente = null;
            this.ClienteCorrente = null;
            this.DallaData = DateTime.Today;
            this.AllaData = DateTime.Today;
            // Default range 1 to 999999 accepts every number the range test can see.
            this.DalNumero = 1;
            this.AlNumero = 999999;
            // The price checkbox starts disabled with prices turned on.
            this.swStampaPrezziEnabled = false;
            this.swStampaPrezzi = true;
            this.swAnteprima = false;
            this.swStampaPdf = false;
            this.InvioEmail = false;
            this.DistintaColli = false;
            // Starts in proof mode, so nothing is numbered or posted until the user picks "D".
            this.TipoStampa = "P";
            this.TipoEvasioneFiltro = null;
            // Example: UtilizzoSezionali true with visibility level 9 shows the sezionale field;
            // any other level hides it and CalcoloSezionale keeps 1.
            if (DGMagazzino.UtilizzoSezionali == true && Libreria.InfoGlobali.LivelloVisibilita == 9)
                this.swSezionale = Visibility.Visible;
            else
                this.swSezionale = Visibility.Collapsed;
            // DocmagPdf must never be null, because the filter switches on bridator Codice. It starts
            // on "Tutti".
            this.DocmagPdf = ListaDocmagPdf.First(x => x.Codice == null);
            this.IdAccountFiltro = null;
            // A new view is created here, and the enabling methods address its controls by name.
            this.UCSD = new UCStampadocumenti();
            this.swEsci = true;
            // Both commands share the same guard: they can run only when at least one document
            // type is selected in the combo.
            this.StampaCommand = new DelegateCommand(o => this.StampaDocumenti(), o => this.AbilitaStampaDocumenti());
            this.DocumentiCommand = new DelegateCommand(o => this.Documenti(), o => this.AbilitaDocumenti());
        }
        #endregion Costruttore
        #region ***** METODI *****
        /// <summary>
        /// Checks that a site belongs to a contract. It returns false, after an error message, only
        /// when both ids are non-null and non-zero and the site differs from the contract's
        /// Cantiere. First throws if the contract id is not in ListaCommesse.
        /// </summary>
        internal bool ctrCantiere(int? idappaltocommessa, int? idcantiere, string tipoerrore)
        {
            Aziendeappaltocommessa itemappalto = new Aziendeappaltocommessa();
            if (Libreria.FunzioniNumeriche.IsNullOrZero(idappaltocommessa) == false && Libreria.FunzioniNumeriche.IsNullOrZero(idcantiere) == false)
            {
                itemappalto = this.ListaCommesse.First(x => x.Id == idappaltocommessa);
                if (idcantiere != itemappalto.Cantiere)
                {
                    MessageBox.Show("Cantiere non appartenente all'appalto", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return false;
                }
            }
            return true;
        }
        /// <summary>
        /// CanExecute for StampaCommand: true once any combo item has IsSelected set.
        /// </summary>
        private bool AbilitaStampaDocumenti()
        {
            bool swok = true;
            if (this.ListaDocumentiMagazzinoCombo.Where(x => x.IsSelected == true).Count() == 0)
                swok = false;
            return swok;
        }
        /// <summary>
        /// CanExecute for DocumentiCommand, with the same selection rule as printing.
        /// </summary>
        private bool AbilitaDocumenti()
        {
            bool swok = true;
            if (this.ListaDocumentiMagazzinoCombo.Where(x => x.IsSelected == true).Count() == 0)
                swok = false;
            return swok;
        }
        /// <summary>
        /// Enables the email checkbox only while PDF output is on, and always switches email off,
        /// so turning PDF on never enables email by itself.
        /// </summary>
        internal void AttivaPdf(bool attivopdf)
        {
            this.UCSD.cbxEmail.IsEnabled = attivopdf;
            AttivaEmail(false);
        }
        /// <summary>
        /// Turning email off clears the flag and the account and disables the account combo;
        /// turning it on preselects the account chosen by provider.AccountIniziale from
        /// ListaAccount.
        /// </summary>
        internal void AttivaEmail(bool attivoemail)
        {
            if (attivoemail == false)
            {
                InvioEmail = false;
                IdAccountFiltro = null;
                UCSD.cmbAccount.IsEnabled = false;
            }
            else
            {
                IdAccountFiltro = provider.AccountIniziale(ListaAccount);
                UCSD.cmbAccount.IsEnabled = true;
            }
        }
        /// <summary>
        /// Entry point of StampaCommand. Without a chosen customer, the filter dialog must be
        /// confirmed first; the read then runs on a worker thread and printing continues in the
        /// completion handler.
        /// </summary>
        internal void StampaDocumenti()
        {
            swEsci = false; //per icona in stampe
            // The filter is reset for every run, so criteria from the previous run never carry
            // over.
            FiltriClifor = new FiltroClientiFornitori();
            if (ClienteCorrente == null)
            {
                WPFFiltriClientiFornitori ric = new WPFFiltriClientiFornitori();
                FiltriClifor = ric.ShowDialog();
                // Cancelling the dialog ends the run before anything is read, and swEsci goes back
                // to true.
                if (ric.DialogResult == false)
                {
                    swEsci = true;
                    return;
                }
            }
            // A confirmation is asked for only when emailing every customer, outside debug mode
            // and with licence "9999"; answering No stops the run.
            if (ClienteCorrente == null && InvioEmail == true && !Libreria.InfoGlobali.ModalitaDebug && Libreria.InfoGlobali.LicenzaUso == "9999")
            {
                if (MessageBox.Show("Confermi l'invio dei documentimenti di tutti i clienti?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                    return;

            }
            // DoWork runs on a thread-pool thread, and RunWorkerCompleted is raised on the UI
            // thread when the worker was started from it, which the dialogs and message boxes in
            // FineStampaDocumenti need.
            BackgroundWorker bg = new BackgroundWorker();
            bg.DoWork += new DoWorkEventHandler(InizioStampaDocumenti);
            bg.RunWorkerCompleted += new RunWorkerCompletedEventHandler(FineStampaDocumenti);
            bg.RunWorkerAsync();
        }
        /// <summary>
        /// DoWork adapter; any exception thrown inside reaches FineStampaDocumenti through e.Error.
        /// </summary>
        private void InizioStampaDocumenti(object sender, DoWorkEventArgs e)
        {
            InizioStampaDocumenti();
        }
        /// <summary>
        /// Reads movements for the selected types, dates, customer, sezionale and fulfilment state,
        /// then applies the in-memory filters. In definitive mode it numbers suspended movements
        /// and posts them; everything that passes ends in ElencoDocumenti.
        /// </summary>
        private void InizioStampaDocumenti()
        {
            Stopwatch stopWatch = new Stopwatch();
            stopWatch.Start();
            // When the filter names an agent, that agent's customer list is loaded and passed to
            // the customer filter check.
            GestioneAnagrafica.Model.Agenti agenteriferimento = new GestioneAnagrafica.Model.Agenti();
            if (FiltriClifor.IdAgente != null) agenteriferimento = RicercaAgentiProvider.GetAgente(FiltriClifor.IdAgente);
            // A specific customer narrows the database query; otherwise every customer is read and
            // filtered below.
            int? idclifor = null;
            if (ClienteCorrente != null)
                idclifor = ClienteCorrente.Id;
            PercorsoImmagine = this.provider.GetLogoAzienda(this.AziendaCorrente.Id);
            this.StampaDocumento = string.Empty;
            StampaDocumento += "Lettura movimenti" + Environment.NewLine;
            ObservableCollection<Movimentimagazzino> elenco = new ObservableCollection<Movimentimagazzino>();
            ElencoDocumenti = new ObservableCollection<Movimentimagazzino>();
            // Date and document-type selection happen in the provider query; the number range, PDF
            // flag, contract, site and cost centre filters are applied in the loop below.
            elenco = this.provider.GetDocumenti(ListaDocumentiMagazzinoCombo, DallaData, AllaData, idclifor, CalcoloSezionale, TipoEvasioneFiltro);
            StampaDocumento += "Applicazione filtri" + Environment.NewLine;
            bool swok = true;
            foreach (Movimentimagazzino item in elenco)
            {
                // DocumentoCorrente is reassigned for each movement, and AggiornaNumeroDocumento
                // and CollegaModuli read it.
                DocumentoCorrente = ListaDocumenti.First(x => x.Id == item.IdDocumentiMagazzino);
                swok = true;
                // Movements with no customer, such as internal deposit movements, skip both the
                // customer filter and the PDF flag filter.
                if (Libreria.FunzioniNumeriche.IsNullOrZero(item.IdClifor) == false)
                {
                    if (ClienteCorrente == null)
                    {
                        // First throws if the movement's customer is not in ListaClienti.
                        ClientiFornitori clifor = (ListaClienti.First(x => x.Id == item.IdClifor));
                        if (Varie.ControlloFiltriClifor(FiltriClifor, clifor.Zona, clifor.Nazione, clifor.IdRegione, clifor.IdProvincia, clifor.IdSettoreAttivita, clifor.Id, agenteriferimento.Listaclienti) == false) swok = false;
                        // Example: with "S" a customer whose swInvioDocumentiPdf is null or false
                        // is dropped; with "N" only customers with true are dropped; a null code
                        // matches no case and keeps everyone.
                        switch (DocmagPdf.Codice)
                        {
                            case "S":
                                if (clifor.swInvioDocumentiPdf == false || clifor.swInvioDocumentiPdf == null) swok = false;
                                break;
                            case "N":
                                if (clifor.swInvioDocumentiPdf == true) swok = false;
                                break;
                        }
                    }
                    else
                    {
                        // With a chosen customer only their movements are kept, even though the
                        // query was already narrowed by idclifor.
                        if (item.IdClifor != ClienteCorrente.Id) swok = false;
                    }
                }
                if (string.IsNullOrEmpty(item.NumeroDocumento) == false)
                {
                    // Example: with DalNumero 10 and AlNumero 20, a movement numbered 25 is
                    // dropped while 15 is kept.
                    int numero = (int)VarieMagazzino.EstraiNumero(item.NumeroDocumento);
                    if (numero < DalNumero || numero > AlNumero) swok = false;
                }
                // Each of the three filters is skipped when its value is null or zero, and a
                // movement has to match all the active ones.
                if (Libreria.FunzioniNumeriche.IsNullOrZero(IdAppaltoCommessaFiltro) == false && IdAppaltoCommessaFiltro != item.IdAppaltoCommessa) swok = false;
                if (Libreria.FunzioniNumeriche.IsNullOrZero(IdCantiereFiltro) == false && IdCantiereFiltro != item.IdCantiere) swok = false;
                if (Libreria.FunzioniNumeriche.IsNullOrZero(IdCentroCostoFiltro) == false && IdCentroCostoFiltro != item.IdCentroCosto) swok = false;
                if (swok == true)
                {
                    // Called for every accepted movement before any update; the parcel count and
                    // clcAttivita later read item.ListaMovimentiArticoli.
                    MovimentiMagazzino.LetturaArticoli(item);
                    //aggiorna numero documento
                    if (TipoStampa == "D" && item.swSospeso == true)
                    {
                        // The suspension is cleared in memory first and saved by AggiornaMovimento
                        // below.
                        item.swSospeso = false;
                        if (string.IsNullOrEmpty(item.NumeroDocumento)) item.NumeroDocumento = AggiornaNumeroDocumento(item);
                        // The numerator id stored on the movement is the alternative numerator
                        // when the document type defines one, otherwise the document type's own
                        // id. AggiornaNumeroDocumento picks bridator counter code by the same rule, so
                        // the two stay consistent.
                        if (DocumentoCorrente.NumeratoreAlternativo != null)
                            item.IdNumeratoreDocumenti = (int)DocumentoCorrente.NumeratoreAlternativo;
                        else
                            item.IdNumeratoreDocumenti = DocumentoCorrente.Id;
                        // The movement has to be saved with bridator new number before CollegaModuli
                        // runs. The accounting posting there only happens when NumeroDocumento is
                        // not empty.
                        MovimentiMagazzino.AggiornaMovimento(item);
                        // Runs the accounting, open-item and commission steps for the movement
                        // just saved.
                        CollegaModuli(item);
                    }
                    // Both proof and definitive runs collect the filtered movements for printing.
                    this.ElencoDocumenti.Add(item);
                }
            }
            // Log line with the elapsed time and the number of accepted movements.
            StampaDocumento += "Tempo impiegato " + stopWatch.Elapsed.ToString() + " " + ElencoDocumenti.Count() + " " + Environment.NewLine;
        }
        /// <summary>
        /// Completion handler for the worker: a read error is rethrown here, on the completion
        /// thread, and no printing happens.
        /// </summary>
        private void FineStampaDocumenti(object sender, RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null)
            {
                throw e.Error;
            }
            FineStampaDocumenti();
        }
        /// <summary>
        /// Builds the report rows for every movement in ElencoDocumenti. In PDF mode each document
        /// is sent to the report hook on its own and can be emailed; in paper mode all rows are
        /// collected and sent together at the end.
        /// </summary>
        private void FineStampaDocumenti()
        {
            if (InvioEmail == true && Libreria.FunzioniNumeriche.IsNullOrZero(IdAccountFiltro) == false)
            {
                // The body text is chosen from the first selected document type only, even when
                // several types are selected.
                Documentimagazzino itemdocmag = ListaDocumentiMagazzinoCombo.First(x => x.IsSelected == true);
                // "FT" gets the long customer text, "OF" the supplier text, and every other type
                // the short customer text.
                if (itemdocmag.TipoDocumento == "FT")
                {
                    CorpoEmail = "Gentile Cliente," + Environment.NewLine;
                    CorpoEmail += "al fine di velocizzare tutte le procedure amministrative Le trasmettiamo in allegato i ns.documenti in oggetto." + Environment.NewLine;
                    CorpoEmail += "Le ricordiamo che la trasmissione telematica delle fatture è ammessa dalla" + Environment.NewLine;
                    CorpoEmail += "normativa vigente: Circolare n° 98/E del 17/05/2000 (Trasmissione delle" + Environment.NewLine;
                    CorpoEmail += "fatture via e-mail); R.M.n. 571134 del 19/07/88 (posta elettronica); R.M." + Environment.NewLine;
                    CorpoEmail += "n. 450217 del 30/07/90 (procedure informatizzate); R.M.n. 107 del 04/07/01" + Environment.NewLine;
                    CorpoEmail += "(trasmissione fatture); R.M.n. 202/E del 04/12/01 (archiviazione fatture)." + Environment.NewLine;
                    CorpoEmail += "Le fatture da noi inviate tramite e-mail dovranno essere stampate e conservate come documento cartaceo." + Environment.NewLine;
                    // First throws if IdAccountFiltro does not match an account in ListaAccount.
                    CorpoEmail += "Sarà inoltre Suo onere segnalare l'eventuale mancato ricevimento della fattura all'indirizzo di posta elettronica: " + ListaAccount.First(x => x.Id == IdAccountFiltro).IndirizzoEmail.Trim() + Environment.NewLine;
                    CorpoEmail += "Qualora desiderasse ricevere i documenti ad altro indirizzo La preghiamo di comunicarcelo rispondendo direttamente a questa comunicazione." + Environment.NewLine;
                    CorpoEmail += "Restando a disposizione per ogni ulteriore chiarimento, l'occasione è gradita per porgerLe cordiali saluti." + Environment.NewLine;
                    CorpoEmail += " " + Environment.NewLine;
                    CorpoEmail += AziendaCorrente.RagionprineVane.Trim() + Environment.NewLine;
                    CorpoEmail += "L'Amministrazione " + Environment.NewLine;
                }
                else if (itemdocmag.TipoDocumento == "OF")
                {
                    CorpoEmail = "Gentile fornitore," + Environment.NewLine;
                    CorpoEmail += "alleghiamo alla presente ordine di acquisto." + Environment.NewLine;
                    CorpoEmail += "Confidando in una pronta evasione dello stesso porgiamo con l'occasione cordiali saluti." + Environment.NewLine;
                    CorpoEmail += "Restando a disposizione per ogni ulteriore chiarimento, l'occasione è gradita per porgerLe cordiali saluti." + Environment.NewLine;
                    CorpoEmail += " " + Environment.NewLine;
                    CorpoEmail += AziendaCorrente.RagionprineVane.Trim() + Environment.NewLine;
                    CorpoEmail += "Ufficio acquisti " + Environment.NewLine;
                }
                else
                {
                    CorpoEmail = "Gentile Cliente," + Environment.NewLine;
                    CorpoEmail += "invio documenti." + Environment.NewLine;
                    CorpoEmail += "Qualora desiderasse ricevere i documenti ad altro indirizzo La preghiamo di comunicarcelo rispondendo direttamente a questa comunicazione." + Environment.NewLine;
                    CorpoEmail += "Restando a disposizione per ogni ulteriore chiarimento, l'occasione è gradita per porgerLe cordiali saluti." + Environment.NewLine;
                    CorpoEmail += " " + Environment.NewLine;
                    CorpoEmail += AziendaCorrente.RagionprineVane.Trim() + Environment.NewLine;
                    CorpoEmail += "L'Amministrazione " + Environment.NewLine;
                }
                // The body dialog is modal and gets this view model, so the PDF loop does not
                // start until it is closed.
                WPFStampadocumentiCorpoEmail msg = new WPFStampadocumentiCorpoEmail(this);
                msg.ShowDialog();
            }
            // Cleared here, so rows from a previous run are never printed again.
            ListaDocumentiStampa = new ObservableCollection<DocumentiMagazzinoReport>();
            foreach (Movimentimagazzino item in ElencoDocumenti)
            {
                {
                    DocumentoCorrente = ListaDocumenti.First(x => x.Id == item.IdDocumentiMagazzino);
                    // Payment, deposit and linked deposit start as empty objects when the movement
                    // has no code or id; FirstOrDefault can still leave them null if the code is
                    // unknown.
                    TipiPagamenti = new Tipipagamenti();
                    if (string.IsNullOrEmpty(item.CodicePagamento) == false)
                        TipiPagamenti = Archivi.GetCondizioniPagamento().Where(x => x.Codice == item.CodicePagamento).FirstOrDefault();
                    Deposito = new Deposito();
                    if (Libreria.FunzioniNumeriche.IsNullOrZero(item.IdDeposito) == false)
                        Deposito = ListaDepositi.Where(x => x.Id == item.IdDeposito).FirstOrDefault();
                    DepositoCollegato = new Deposito();
                    if (item.IdDepositoCollegato != null)
                        DepositoCollegato = ListaDepositi.Where(x => x.Id == item.IdDepositoCollegato).FirstOrDefault();
                    PartitaAperta = new Libreria.PartiteAperte.Partite();
                    // Reads the open item stored for this movement under the "M" source key.
                    PartitaAperta = Libreria.PartiteAperte.GetPartita(item.Id, "M");
                    // First throws if the movement's customer is missing from ListaClienti,
                    // including when IdClifor is null.
                    ClientiFornitori clifor = ListaClienti.Where(x => x.Id == item.IdClifor).First();
                    // An open item is computed for printing only when the causale manages items
                    // with "C", the movement has a payment code, and no stored item exists yet.
                    // The call differs from CollegaModuli's only in passing false instead of true
                    // before aggiornamentoiva.
                    if (CausaleCorrente != null && CausaleCorrente.GestionePartite == "C" && string.IsNullOrEmpty(item.CodicePagamento) == false && (PartitaAperta == null || PartitaAperta.Id == 0))
                    {
                        // The default "+" is replaced by the accounting model's AggiornamentoIva
                        // when the document type has a posting causale.
                        string aggiornamentoiva = "+";
                        if (Libreria.FunzioniNumeriche.IsNullOrZero(DocumentoCorrente.CausaleRegistrazioneDocumento) == false)
                        {
                            Modellicontabili itemmodello = ArchiviProvider.LeggiModelloCausale(CausaleCorrente.IdModellicontabili, AziendaCorrente.StrutturaBilancio);
                            aggiornamentoiva = itemmodello.AggiornamentoIva;
                        }
                        Tipipagamenti tipipagamenticorrente = Archivi.GetCondizioniPagamento().Where(x => x.Codice == item.CodicePagamento).FirstOrDefault();
                        // The effect Codice and Sottotipo come from ListaTipiEffetti through the
                        // payment's IdTabTipoPagamento; First throws if that id is not in the
                        // table.
                        PartitaAperta = MovimentiMagazzino.clcPartite(item, item, SezionaleCorrente.swIntraAcquisti, CausaleCorrente.swReverseCharge, IdAttivita,
                                DocumentoCorrente.TipoRichiesta, ListaTipiEffetti.First(x => x.Id == tipipagamenticorrente.IdTabTipoPagamento).Codice, ListaTipiEffetti.First(x => x.Id == tipipagamenticorrente.IdTabTipoPagamento).Sottotipo,
                                clifor.swRaggruppamentoEffetti, item.DataDocumento, false, aggiornamentoiva, DocumentoCorrente);
                    }
                    // The value passed as agent is the Codice of the agent's customer record, not
                    // an id: agent id leads to agent IdClifor, which leads to the customer's
                    // Codice.
                    int? idagente = null;
                    if (Libreria.FunzioniNumeriche.IsNullOrZero(item.IdAgente) == false) idagente = ListaClienti.First(c => c.Id == ListaAgenti.First(a => a.Id == item.IdAgente).IdClifor).Codice;
                    int? idvettoredestinazione = null;
                    // A destination is reduced to its IdAnagrafica before being passed to the
                    // print library.
                    if (Libreria.FunzioniNumeriche.IsNullOrZero(item.IdDestinazione) == false) idvettoredestinazione = provider.GetDestinazione((int)item.IdDestinazione).IdAnagrafica;
                    // The carrier defaults to 0 rather than null, and the carrier's Anagrafica.Id
                    // replaces it when the movement has one.
                    int? idvettore = 0;
                    if (Libreria.FunzioniNumeriche.IsNullOrZero(item.IdVettore) == false)
                    {
                        Vettori vt = provider.GetVettore((int)item.IdVettore);
                        idvettore = vt.Anagrafica.Id;
                    }
                    // In PDF mode each movement is printed as bridator own output, held in
                    // ListaDocumentiSt and sent to the customisation hook per document. In paper
                    // mode the rows are appended to ListaDocumentiStampa and handed over together
                    // after the loop.
                    if (swStampaPdf)
                    {
                        ObservableCollection<DocumentiMagazzinoReport> ListaDocumentiSt = new ObservableCollection<DocumentiMagazzinoReport>();
                        if (DistintaColli == true)
                        {
                            // Example: a row with quantity 36 of an article whose
                            // CoefficienteColli is 12 adds 3 boxes; rows with no article or with a
                            // null or zero coefficient add nothing.
                            Int32 contocolli = 0;
                            foreach (Movimentimagazzinoarticoli articolo in item.ListaMovimentiArticoli)
                            {
                                if (Libreria.FunzioniNumeriche.IsNullOrZero(articolo.IdArticolo) == false)
                                {
                                    Articoli itemarticolo = Archivi.GetArticolo((int)articolo.IdArticolo);
                                    if (Libreria.FunzioniNumeriche.IsNullOrZero(itemarticolo.CoefficienteColli) == false)
                                        contocolli = contocolli + (Int32)Libreria.FunzioniNumeriche.Arrotonda((decimal)articolo.Quantita / (decimal)itemarticolo.CoefficienteColli, 0);
                                }
                            }
                            // The parcel list reuses a copy of the current document type with bridator
                            // print type changed to "DC", one copy, 41 rows and header type "Z".
                            // Copying it leaves DocumentoCorrente unchanged for the movements that
                            // follow.
                            Documentimagazzino itemdocmagpdf = new Documentimagazzino();
                            Libreria.GestioneDB.CopiaProprieta(DocumentoCorrente, itemdocmagpdf);
                            itemdocmagpdf.TipoDocumentoStampa = "DC";
                            itemdocmagpdf.NumeroCopie = 1;
                            itemdocmagpdf.NumeroRigheStampa = 41;
                            itemdocmagpdf.TipoIntestazioneDocumento = "Z";
                            var itemclifor = ListaClienti.Where(dati => dati.Id == clifor.Id).FirstOrDefault();
                            // The parcel list is printed without payment, deposits, agent or open
                            // item, with carrier 0 and prices on.
                            ListaDocumentiStampa = LibreriaMagazzino.StampaDocumenti.StampaDocumento(item, itemdocmagpdf, null, null, null, new Libreria.PartiteAperte.Partite(), null, idvettoredestinazione, PercorsoImmagine, 0, true, !swAnteprima, false, clifor, DGMagazzino);
                            // The totals go on the last row returned; Last throws if the print
                            // returns no rows.
                            DocumentiMagazzinoReport lastdoct = ListaDocumentiStampa.Last();
                            lastdoct.DescrizioneScatoli = "TOTALE SCATOLE";
                            lastdoct.TotaleScatoli = contocolli;
                            lastdoct.DescrizioneControSCatoli = "TOTALE CONTRO SCATOLE";
                        }
                        else
                        {
                            ListaDocumentiSt = LibreriaMagazzino.StampaDocumenti.StampaDocumento(item, DocumentoCorrente, TipiPagamenti, Deposito, DepositoCollegato, PartitaAperta, idagente, idvettoredestinazione, PercorsoImmagine, idvettore, swStampaPrezzi, !swAnteprima, false, clifor, DGMagazzino);
                        }
                        // Each PDF row is tagged with the company code and the PDF flag before it
                        // reaches the hook.
                        foreach (var item1 in ListaDocumentiSt)
                        {
                            item1.CodiceAzienda = (int)AziendaCorrente.Codice;
                            item1.swStampaPdf = true;
                        }
                        // The hook runs once per document, and only when the print produced rows.
                        if (ListaDocumentiSt.Count() != 0)
                            ControlloPersonalizzazioni.RichiamoMetodo(this, ListaDocumentiSt, "DocumentiMagazzino", "StampaDocumento");
                        #region ***** INVIO EMAIL CLIENTI*****
                        // Emails are sent only with an account chosen, and only to customers that
                        // have a document delivery address.
                        if (InvioEmail == true && Libreria.FunzioniNumeriche.IsNullOrZero(IdAccountFiltro) == false)
                        {
                            StringBuilder allegati = new StringBuilder();
                            if (String.IsNullOrEmpty(clifor.IndirizzoEmailInvioDocumenti) == false)
                            {
                                // Example: company code 12, print type "FT" and number "15/A" give
                                // StampeExport\Azienda 0012\<year>\FT15A.PDF on the shared server
                                // folder, with slashes removed from the number.
                                string percorso = "\\\\" + Libreria.InfoGlobali.NomeServer + "\\" + Libreria.InfoGlobali.NomeCartellaCondivisa + "\\StampeExport";
                                percorso += "\\Azienda " + this.AziendaCorrente.Codice.ToString("0000") + "\\" + item.DataDocumento.Year.ToString("0000") + "\\" + DocumentoCorrente.TipoDocumentoStampa.Trim() + item.NumeroDocumento.Trim().Replace("/", "") + ".PDF";
                                Libreria.Comunicazioni.Memorandum doc = new Libreria.Comunicazioni.Memorandum();
                                // The sender's technician id comes from the chosen account; it is
                                // both stored on the memorandum and passed to the mail call.
                                doc.IdTecnico = ListaAccount.First(x => x.Id == IdAccountFiltro).IdTecnico;
                                doc.ListaDestinatari.Add(new Libreria.Comunicazioni.Memorandumdestinatari()
                                {
                                    IndirizzoEmail = clifor.IndirizzoEmailInvioDocumenti
                                });
                                doc.Oggetto = AziendaCorrente.RagionprineVane.Trim() + " fattura n. " + item.NumeroDocumento.Trim();
                                doc.Corpo = CorpoEmail;
                                // The PDF is copied into the shared Allegati folder, which is
                                // created if it is missing, and File.Copy overwrites a file with
                                // the same name.
                                string percorsoallegato = "\\\\" + Libreria.InfoGlobali.NomeServer + "\\" + Libreria.InfoGlobali.NomeCartellaCondivisa + "\\Allegati";
                                if (Directory.Exists(percorsoallegato) == false)
                                {
                                    Directory.CreateDirectory(percorsoallegato);
                                }
                                percorsoallegato += "\\" + DocumentoCorrente.TipoDocumentoStampa.Trim() + item.NumeroDocumento.Trim().Replace("/", "") + ".PDF";
                                File.Copy(percorso, percorsoallegato,true);
                                doc.Allegati = percorsoallegato;
                                // The memorandum is typed "E" and timestamped before sending, and
                                // it is saved only if the send succeeds.
                                doc.Tipo = "E";
                                doc.DataOraRegistrazione = DateTime.Now;
                                StampaDocumento += "E-mail : " + item.DataDocumento.ToShortDateString() + " " + item.NumeroDocumento + "  " + clifor.IndirizzoEmailInvioDocumenti + Environment.NewLine;
                                Libreria.EmailMailKit.DatiEmail datiemail = new Libreria.EmailMailKit.DatiEmail();
                                datiemail.listadestinatari = new string[1];
                                datiemail.listadestinatari[0] = clifor.IndirizzoEmailInvioDocumenti;
                                datiemail.IdTecnico = (int)doc.IdTecnico;
                                datiemail.oggetto = doc.Oggetto;
                                datiemail.corpomessaggio = doc.Corpo;
                                datiemail.fileattach = doc.Allegati;
                                // The mail call returns a message string, and success is
                                // recognised only by the exact text "Email inviata"; any other
                                // text is shown as an error and the loop goes on.
                                string msg = Libreria.EmailMailKit.EmailSent(datiemail);
                                if (msg == "Email inviata")
                                    Libreria.Comunicazioni.Comunicazioni.AggiornaMemorandum(doc);
                                else
                                    MessageBox.Show("Errore invio email : " + msg, Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                                // Waits one second after each email before the next document.
                                Thread.Sleep(1000);
                            }
                        }
                        #endregion
                    }
                    else //stampa su carta
                    {
                        if (DistintaColli == false)
                        {
                            // Concat creates a new collection each time, so ListaDocumentiStampa
                            // grows one document at a time and the binding is notified on each
                            // assignment.
                            ListaDocumentiStampa = new ObservableCollection<DocumentiMagazzinoReport>(ListaDocumentiStampa.Concat(LibreriaMagazzino.StampaDocumenti.StampaDocumento(item, DocumentoCorrente, TipiPagamenti,
                                Deposito, DepositoCollegato, PartitaAperta, idagente, idvettoredestinazione, PercorsoImmagine, idvettore, swStampaPrezzi, !swAnteprima, false, clifor, DGMagazzino)));
                        }
                        else
                        {
                            Int32 contocolli = 0;
                            foreach (Movimentimagazzinoarticoli articolo in item.ListaMovimentiArticoli)
                            {
                                if (Libreria.FunzioniNumeriche.IsNullOrZero(articolo.IdArticolo) == false)
                                {
                                    Articoli itemarticolo = Archivi.GetArticolo((int)articolo.IdArticolo);
                                    if (Libreria.FunzioniNumeriche.IsNullOrZero(itemarticolo.CoefficienteColli) == false)
                                        contocolli = contocolli + (Int32)Libreria.FunzioniNumeriche.Arrotonda((decimal)articolo.Quantita / (decimal)itemarticolo.CoefficienteColli, 0);
                                }
                            }
                            Documentimagazzino itemdocmagpdf = new Documentimagazzino();
                            Libreria.GestioneDB.CopiaProprieta(DocumentoCorrente, itemdocmagpdf);
                            itemdocmagpdf.TipoDocumentoStampa = "DC";
                            itemdocmagpdf.NumeroCopie = 1;
                            itemdocmagpdf.NumeroRigheStampa = 41;
                            itemdocmagpdf.TipoIntestazioneDocumento = "Z";
                            var itemclifor = ListaClienti.Where(dati => dati.Id == clifor.Id).FirstOrDefault();
                            // Same parcel list settings as in the PDF branch, appended to the rows
                            // of the documents already processed.
                            ListaDocumentiStampa = new ObservableCollection<DocumentiMagazzinoReport>(ListaDocumentiStampa.Concat(LibreriaMagazzino.StampaDocumenti.StampaDocumento(item, itemdocmagpdf, null, null, null, new Libreria.PartiteAperte.Partite(), null, idvettoredestinazione, PercorsoImmagine, 0, true, !swAnteprima, false, clifor, DGMagazzino)));
                            // The box totals are written onto the last row of the whole
                            // accumulated list, which belongs to this movement's parcel list.
                            DocumentiMagazzinoReport lastdoct = ListaDocumentiStampa.Last();
                            lastdoct.DescrizioneScatoli = "TOTALE SCATOLE";
                            lastdoct.TotaleScatoli = contocolli;
                            lastdoct.DescrizioneControSCatoli = "TOTALE CONTRO SCATOLE";
                        }
                    }
                }
            }
            // In paper mode the whole collection goes to the report hook in a single call; nothing
            // is sent when it is empty.
            if (ListaDocumentiStampa.Count() != 0)
                ControlloPersonalizzazioni.RichiamoMetodo(this, ListaDocumentiStampa, "DocumentiMagazzino", "StampaDocumento");

            StampaDocumento += "Fine stampa" + Environment.NewLine;
            // Signals the end of the run, so the busy icon goes away.
            swEsci = true;
        }
        /// <summary>
        /// Same flow as StampaDocumenti but synchronous: after the filter dialog, reading and
        /// printing run one after the other on the calling thread, without the confirmation
        /// question.
        /// </summary>
        internal void CaricaDatidx()
        {
            swEsci = false; //per icona in stampe
            FiltriClifor = new FiltroClientiFornitori();
            if (ClienteCorrente == null)
            {
                WPFFiltriClientiFornitori ric = new WPFFiltriClientiFornitori();
                FiltriClifor = ric.ShowDialog();
                if (ric.DialogResult == false)
                {
                    swEsci = true;
                    return;
                }
            }
            InizioStampaDocumenti();
            FineStampaDocumenti();
        }
        /// <summary>
        /// Takes the next number from the shared "DOCMAG" counter and returns it as text, with "/"
        /// and the suffix added when one is set. It returns an empty string when there is no
        /// current document or its TipoNumerazione is "M".
        /// </summary>
        private string AggiornaNumeroDocumento(Movimentimagazzino movimento)
        {
            string rit = string.Empty;
            if (DocumentoCorrente != null && DocumentoCorrente.TipoNumerazione != "M")
            {
                // The counter key uses the alternative numerator's code when one is defined,
                // matching the IdNumeratoreDocumenti stored on the movement.
                string codicedoc = DocumentoCorrente.NumeratoreAlternativo == null ? DocumentoCorrente.Codice : DocumentoCorrente.CodiceNumeratoreAlternativo;
                int attivita = 0;
                // This overwrites the Deposito property as a side effect; it is used here only to
                // find the activity code.
                Deposito = new Deposito();
                if (Libreria.FunzioniNumeriche.IsNullOrZero(movimento.IdDeposito) == false)
                    Deposito = this.ListaDepositi.Where(x => x.Id == movimento.IdDeposito).FirstOrDefault();
                // Activity code 0 is used when the deposit has no activity; otherwise the
                // deposit's CodiceAttivita keys the counter with the company code and year.
                if (Deposito != null && Deposito.IdAziendeAttivita != null) attivita = (int)Deposito.CodiceAttivita;
                int numero = Libreria.Varie.GetNumerazione("DOCMAG", (int)this.AziendaCorrente.Codice, attivita, movimento.DataDocumento.Year, 0, codicedoc, true);
                string numdoc = numero.ToString();
                // Example: counter value 57 with Suffisso "B" gives "57/B"; with no suffix just
                // "57".
                if (DocumentoCorrente.Suffisso != null) numdoc = numdoc + "/" + DocumentoCorrente.Suffisso;
                rit = numdoc;
            }
            return rit;
        }
        /// <summary>
        /// Posts a definitive movement to the other modules. It loads the causale and sezionali,
        /// works out the activity, creates the open item when needed, computes agent commissions,
        /// and registers the accounting entry when that module is active.
        /// </summary>
        private void CollegaModuli(Movimentimagazzino movimento)
        {
            //read causale
            if (Libreria.FunzioniNumeriche.IsNullOrZero(DocumentoCorrente.CausaleRegistrazioneDocumento) == false)
            {
                // FirstOrDefault may give null, and the next line then fails on
                // CausaleCorrente.RegistroIVA.
                this.CausaleCorrente = ListaCausali.Where(x => x.Id == DocumentoCorrente.CausaleRegistrazioneDocumento).FirstOrDefault();
                this.SezionaleCorrente = LibreriaContabilita.DataAccess.ArchiviProvider.GetSezionaleIva((string)CausaleCorrente.RegistroIVA, (int)CausaleCorrente.SezionaleIVA);
                this.SezionaleCorrenteCEE = new Sezionaliiva();
                if (Libreria.FunzioniNumeriche.IsNullOrZero(CausaleCorrente.SezionaleIVACEE) == false)
                    this.SezionaleCorrenteCEE = LibreriaContabilita.DataAccess.ArchiviProvider.GetSezionaleIva("V", (int)CausaleCorrente.SezionaleIVACEE);
            }
            else
            {
                // Without a posting causale, empty objects replace the earlier values, so the
                // checks below see no item management and the accounting step is skipped.
                this.CausaleCorrente = new Causalicontabili();
                this.SezionaleCorrente = new Sezionaliiva();
                this.SezionaleCorrenteCEE = new Sezionaliiva();
            }
            // Has to run before clcPartite and RegistraPN, which both read IdAttivita, and
            // RegistraPN also CodiceAttivita.
            clcAttivita(movimento);
            Tipipagamenti tipipagamenticorrente = Archivi.GetCondizioniPagamento().Where(x => x.Codice == movimento.CodicePagamento).FirstOrDefault();
            ClientiFornitori clifor = ListaClienti.Where(x => x.Id == movimento.IdClifor).First();
            // This local shadows the PartitaAperta property, so the item computed here is passed
            // to RegistraPN but not kept on the view model.
            Libreria.PartiteAperte.Partite PartitaAperta = new Libreria.PartiteAperte.Partite();
            PartitaAperta = Libreria.PartiteAperte.GetPartita(movimento.Id, "M");
            string aggiornamentoiva = "+";
            if (Libreria.FunzioniNumeriche.IsNullOrZero(DocumentoCorrente.CausaleRegistrazioneDocumento) == false)
            {
                Modellicontabili itemmodello = ArchiviProvider.LeggiModelloCausale(CausaleCorrente.IdModellicontabili, AziendaCorrente.StrutturaBilancio);
                aggiornamentoiva = itemmodello.AggiornamentoIva;
            }
            // A new open item is computed only when none is stored for the movement (Id 0), the
            // causale manages items with "C", and a payment code is present.
            if (CausaleCorrente.GestionePartite == "C" && string.IsNullOrEmpty(movimento.CodicePagamento) == false && PartitaAperta.Id == 0)
                PartitaAperta = MovimentiMagazzino.clcPartite(movimento, movimento, SezionaleCorrente.swIntraAcquisti, CausaleCorrente.swReverseCharge, IdAttivita,
                    DocumentoCorrente.TipoRichiesta, ListaTipiEffetti.First(x => x.Id == tipipagamenticorrente.IdTabTipoPagamento).Codice,
                    ListaTipiEffetti.First(x => x.Id == tipipagamenticorrente.IdTabTipoPagamento).Sottotipo, clifor.swRaggruppamentoEffetti,
                    movimento.DataDocumento, true, aggiornamentoiva, DocumentoCorrente);
            //aggiorna provvigioni
            if (Libreria.FunzioniNumeriche.IsNullOrZero(movimento.IdAgente) == false && DocumentoCorrente.TipoRichiesta == "C" && DocumentoCorrente.swCalcoloProvvigioni == true)
                LibreriaMagazzino.Provvigioni.clcProvvigioni(movimento, ListaAgenti, movimento.IdAgente, false);
            //collego contabilita
            if (Libreria.Varie.controlloattivazionemodulo(2, movimento.DataDocumento) == true) //contabilita
            {
                // Sezionale 99 is never posted, and the document type must have a posting causale.
                if (Libreria.FunzioniNumeriche.IsNullOrZero(DocumentoCorrente.CausaleRegistrazioneDocumento) == false && (CausaleCorrente != null) && movimento.Sezionale != 99)
                    if (Regex.IsMatch(DocumentoCorrente.TipoRichiesta, "[CFS]") == true)
                        if (string.IsNullOrEmpty(movimento.NumeroDocumento) == false)
                        {
                            // The collection or payment causale is passed as it is, and it may be
                            // null when the document type has none.
                            Causalicontabili itemdocumenticausale = ListaCausali.Where(x => x.Id == DocumentoCorrente.CausaleRegistrazioneIncassoPagamento).FirstOrDefault();
                            LibreriaMagazzino.Contabilita.RegistraPN(movimento, DocumentoCorrente, CausaleCorrente, SezionaleCorrente, SezionaleCorrenteCEE,
                                AziendaCorrente, IdAttivita, CodiceAttivita, clifor.IdClienteContabilizzazioneFatture, PartitaAperta, itemdocumenticausale);
                        }
            }
        }
        /// <summary>
        /// Sets IdAttivita and CodiceAttivita from the movement's deposit. Otherwise it falls back
        /// to the principal deposit when there are no rows, to the first row that has a deposit,
        /// and finally to the first deposit in the list.
        /// </summary>
        private void clcAttivita(Movimentimagazzino movimento)
        {
            // Reset first, so a value from the previous movement never carries over.
            IdAttivita = 0;
            CodiceAttivita = 0;
            Deposito item = ListaDepositi.Where(x => x.Id == movimento.IdDeposito).FirstOrDefault();
            if (item != null && item.IdAziendeAttivita != null)
            {
                IdAttivita = (int)item.IdAziendeAttivita;
                CodiceAttivita = (int)item.CodiceAttivita;
            }
            else
            {
                Deposito itemdepositoattivita = null;
                if (movimento.ListaMovimentiArticoli.Count() == 0)
                {
                    // A movement with no article rows uses the deposit flagged as principal.
                    itemdepositoattivita = ListaDepositi.Where(x => x.swDepositoPrincipale == true).FirstOrDefault();
                }
                else
                {
                    // Otherwise the first article row with a non-zero deposit decides; if none has
                    // one, the list's first deposit is used below.
                    int? iddepositoattivita = movimento.ListaMovimentiArticoli.Where(x => Libreria.FunzioniNumeriche.IsNullOrZero(x.IdDeposito) == false).FirstOrDefault()?.IdDeposito;
                    if (Libreria.FunzioniNumeriche.IsNullOrZero(iddepositoattivita) == false)
                        itemdepositoattivita = ListaDepositi.Where(x => x.Id == iddepositoattivita).FirstOrDefault();
                }
                // First throws if ListaDepositi is empty.
                if (itemdepositoattivita == null) itemdepositoattivita = ListaDepositi.First();
                // The fallback deposit must carry both an activity id and an activity code,
                // because both are cast to int and a null throws InvalidOperationException.
                IdAttivita = (int)itemdepositoattivita.IdAziendeAttivita;
                CodiceAttivita = (int)itemdepositoattivita.CodiceAttivita;
            }
        }
        /// <summary>
        /// Prints a synchronous summary list with the same query and filters as the document run,
        /// except the PDF flag filter. It creates one summary row per accepted movement and shows
        /// it through a report built from the ElencoDocumentiMagazzino RDLC layout.
        /// </summary>
        internal void StampaElencoDocumenti()
        {
            swEsci = false; //per icona in stampe
            FiltriClifor = new FiltroClientiFornitori();
            if (ClienteCorrente == null)
            {
                WPFFiltriClientiFornitori ric = new WPFFiltriClientiFornitori();
                FiltriClifor = ric.ShowDialog();
                if (ric.DialogResult == false)
                {
                    swEsci = true;
                    return;
                }
            }
            GestioneAnagrafica.Model.Agenti agenteriferimento = new GestioneAnagrafica.Model.Agenti();
            // The agent's customer list takes part in the customer filter, exactly as in
            // InizioStampaDocumenti.
            if (FiltriClifor.IdAgente != null) agenteriferimento = RicercaAgentiProvider.GetAgente(FiltriClifor.IdAgente);
            StampaDocumento = string.Empty;
            StampaDocumento += "Lettura movimenti" + Environment.NewLine;
            int? idclifor = null;
            if (ClienteCorrente != null)
                idclifor = ClienteCorrente.Id;
            ObservableCollection<Movimentimagazzino> elenco = provider.GetDocumenti(ListaDocumentiMagazzinoCombo, DallaData, AllaData, idclifor, CalcoloSezionale, TipoEvasioneFiltro);
            ObservableCollection<ListaMovimentimagazzino> listastampa = new ObservableCollection<ListaMovimentimagazzino>();
            StampaDocumento += "Applicazione filtri" + Environment.NewLine;
            bool swok = true;
            foreach (Movimentimagazzino item in elenco)
            {
                DocumentoCorrente = ListaDocumenti.First(x => x.Id == item.IdDocumentiMagazzino);
                swok = true;
                if (Libreria.FunzioniNumeriche.IsNullOrZero(item.IdClifor) == false)
                {
                    if (ClienteCorrente == null)
                    {
                        ClientiFornitori clifor = (ListaClienti.First(x => x.Id == item.IdClifor));
                        if (Varie.ControlloFiltriClifor(FiltriClifor, clifor.Zona, clifor.Nazione, clifor.IdRegione, clifor.IdProvincia,
                                                        clifor.IdSettoreAttivita, clifor.Id, agenteriferimento.Listaclienti) == false) swok = false;
                    }
                    else
                    {
                        // With a chosen customer, only movements of that customer are listed.
                        if (item.IdClifor != ClienteCorrente.Id) swok = false;
                    }
                }
                //numeri documenti
                if (string.IsNullOrEmpty(item.NumeroDocumento) == false)
                {
                    // Same inclusive number range test as the document run; unnumbered movements
                    // always pass it.
                    int numero = (int)VarieMagazzino.EstraiNumero(item.NumeroDocumento);
                    if (numero < DalNumero || numero > AlNumero) swok = false;
                }
                // Contract, site and cost centre filters behave as in InizioStampaDocumenti, each
                // skipped when null or zero.
                if (Libreria.FunzioniNumeriche.IsNullOrZero(IdAppaltoCommessaFiltro) == false && IdAppaltoCommessaFiltro != item.IdAppaltoCommessa) swok = false;
                if (Libreria.FunzioniNumeriche.IsNullOrZero(IdCantiereFiltro) == false && IdCantiereFiltro != item.IdCantiere) swok = false;
                if (Libreria.FunzioniNumeriche.IsNullOrZero(IdCentroCostoFiltro) == false && IdCentroCostoFiltro != item.IdCentroCosto) swok = false;
                if (swok == true)
                {
                    ListaMovimentimagazzino ele = new ListaMovimentimagazzino();
                    Documentimagazzino doc = ListaDocumenti.First(x => x.Id == item.IdDocumentiMagazzino);
                    ele.DataDocumento = item.DataDocumento;
                    ele.NumeroDocumento = item.NumeroDocumento;
                    ele.DocumentoMagazzino = doc.Codice;
                    // Deposit movements (TipoRichiesta "D") are described by their deposit, and
                    // every other movement by the customer's name; both lookups use First and
                    // throw if the id is not found.
                    if (doc.TipoRichiesta == "D") ele.Descrizione = ListaDepositi.First(x => x.Id == item.IdDeposito).Descrizione;
                    else ele.Descrizione = ListaClienti.First(x => x.Id == item.IdClifor).RagionprineVane;
                    ele.TotaleDocumento = item.TotaleDocumento;
                    ele.TotaleImponibile = item.TotaleImponibile;
                    ele.TotaleImposta = item.TotaleImposta;
                    // The deposit codes are filled in only when the ids are non-zero, so the
                    // deposit columns stay empty otherwise.
                    if (Libreria.FunzioniNumeriche.IsNullOrZero(item.IdDeposito) == false) ele.Deposito = ListaDepositi.First(x => x.Id == item.IdDeposito).Codice;
                    if (Libreria.FunzioniNumeriche.IsNullOrZero(item.IdDepositoCollegato) == false) ele.DepositoCollegato = ListaDepositi.First(x => x.Id == item.IdDepositoCollegato).Codice;
                    listastampa.Add(ele);
                }
            }
            ElsatixRepo report = new ElsatixRepo("Stampadocumenti", listastampa, "ElencoDocumentiMagazzino.rdlc");
            report.Show();
            swEsci = true;
        }
        /// <summary>
        /// Entry point of DocumentiCommand: after the optional filter dialog it reads the movements
        /// synchronously and opens the management page, where the user ticks what to print.
        /// Printing then goes through StampaSelezione.
        /// </summary>
        internal void Documenti()
        {
            #region ***** FILTRI *****
            this.FiltriClifor = new FiltroClientiFornitori();
            if (ClienteCorrente == null)
            {
                WPFFiltriClientiFornitori ric = new WPFFiltriClientiFornitori();
                this.FiltriClifor = ric.ShowDialog();
                // Cancelling returns without reading anything and leaves swEsci as it was.
                if (ric.DialogResult == false) return;
            }
            #endregion
            InizioStampaDocumenti();
            VediPageGestione();
        }
        /// <summary>
        /// Called from the management page: it keeps only the movements ticked with swSelezione,
        /// prints them through FineStampaDocumenti and then closes the page.
        /// </summary>
        public void StampaSelezione()
        {
            // ElencoDocumenti is replaced by the ticked subset, so the unticked rows are gone from
            // the page's list after this call.
            ElencoDocumenti = new ObservableCollection<Movimentimagazzino>(ElencoDocumenti.Where(x => x.swSelezione == true));
            if (ElencoDocumenti.Count() == 0)
            {
                // With nothing ticked, a message is shown and the page stays open.
                MessageBox.Show("Nessun DDT selezionato", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            }
            else
            {
                FineStampaDocumenti();
                ChiudiPageGestione();
            }
        }
        /// <summary>
        /// Raises PropertyChanged for the given name when anyone is subscribed; every bound setter
        /// in this class calls it with its own property name.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        /// <summary>
        /// Public exit used by the management page; it only closes the page.
        /// </summary>
        public void EsciPageGestione()
        {
            ChiudiPageGestione();
        }
        /// <summary>
        /// Pops the current page through InfoPage, using the ListaUC stack.
        /// </summary>
        private void ChiudiPageGestione()
        {
            Libreria.InfoPage.EsciPage(ListaUC);
        }
        /// <summary>
        /// Shows the management page and passes this view model to InfoPage together with the
        /// ListaUC stack.
        /// </summary>
        public void VediPageGestione()
        {
            Libreria.InfoPage.VediPage<UCStampadocumentiGestione>(ListaUC, this);
        }
        #endregion metodi

    }
}
