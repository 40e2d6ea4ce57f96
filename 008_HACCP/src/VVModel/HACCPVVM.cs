/*
 * Acts as the single view model behind the HACCP screens of a WPF program. It covers the deposit
 * registry and usage periods, daily or hourly temperature grids, room sanitization checklists,
 * production runs posted as warehouse movements, lot expiries and write-offs,
 * abbattimento/stoccaggio cards, equipment deadlines and maintenance, and non-conforming lots.
 * Data comes from HACCPProvider and the warehouse library into ObservableCollection properties
 * that raise OnPropertyChanged when replaced, and edits go back through the same provider. Methods
 * work directly on the screens' user controls held in public fields: they enable buttons, move
 * focus and, for temperatures and sanitization, build the grid controls in code. Several
 * properties are shared between screens, among them Cra, AnnoCorrente, MeseCorrente,
 * IdDocumentoMagazzinoProduzione, ListaPeriodiUtilizzo and ListaDepositoTemperature, so loading
 * one screen can change what another reads.
 */
using Controlli;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using HACCP.DataAccess;
using HACCP.Model;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using Main;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Drawing;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using Button = Controlli.Button;
using TextBlock = Controlli.TextBlock;
using TextBox = Controlli.TextBox;
using CheckBox = Controlli.CheckBox;
using Image = System.Windows.Controls.Image;
using Deposito = HACCP.Model.Deposito;
using Scadenze = HACCP.Model.Scadenze;
using Documentiallegati = HACCP.Model.Documentiallegati;
using Articoli = LibreriaMagazzino.Model.Articoli;
using ClientiFornitori = GestioneAnagrafica.Model.ClientiFornitori;
using Brush = System.Windows.Media.Brush;
using Brushes = System.Windows.Media.Brushes;
using GestioneAnagrafica;
using LibreriaMagazzino;
using System.Drawing.Printing;
using static LibreriaMagazzino.MovimentiMagazzino;
using System.Data;
using System.IO;
using Microsoft.Win32;
using System.Dynamic;
using System.Runtime.CompilerServices;
using System.Windows.Controls.Primitives;
using System.Windows.Documents;
using System.Windows.Interop;
using System.Windows.Media.Media3D;
using System.Xaml;

namespace HACCP.VVModel
{
    public partial class HACCPVVM : ZENRELORModel
    {
        /// <summary>
        /// Data source for every HACCP read and write in this class; it is set once in the
        /// constructor and never replaced.
        /// </summary>
        private HACCPProvider provider;
        /// <summary>
        /// Side panel that CreaPannello fills with one button per screen; it must be assigned
        /// before CreaPannello runs.
        /// </summary>
        public PannelloBottoni Pannello { get; set; }
        public Aziende AziendaCorrente { get; set; }
        /// <summary>
        /// Page stack passed to InfoPage.CambiaPage by the Richiamo methods whenever the visible
        /// screen changes.
        /// </summary>
        public Stack<UserControl> ListaUC;
        /// <summary>
        /// User controls of the screens. Methods below reach into their buttons, combo boxes and
        /// stack panels directly, so each one must be assigned before its screen's methods run.
        /// ImpostaDepositoUtilizzo, CaricaInizialeScadenzearticoli and ImpostaInizioLavoroPulizia
        /// test theirs for null; most other methods use them unchecked.
        /// </summary>
        public UCHACCPCelle UCHC;
        public UCHACCPTemperature UCHT;
        public UCHACCPProduzione UCHP;
        public UCHACCPScadenze UCHS;
        public UCHACCPScadenzeAttrezzature UCHSA;
        public UCHACCPManutenzioni UCHMA;
        public UCHACCPLavoriPulizia UCHLP;
        public UCHACCPCellePeriodoUtilizzo UCHPU;
        public UCHACCPSanificazioni UCHSAN;
        private ObservableCollection<Tabelle> listacolori;
        private Visibility swperiodo;
        private ObservableCollection<Deposito> listadepositi;
        private ObservableCollection<Deposito> listadepositicelle;
        private Deposito cellacorrente;
        private bool swcella;
        private ObservableCollection<Deposito> listadepositoutilizzo;
        private ObservableCollection<TemperatureMancanti> listatemperaturemancanti;
        private ObservableCollection<Depositoperiodoutilizzo> listaperiodiutilizzo;
        private Depositoperiodoutilizzo periodoutilizzo;
        private bool swutilizzo;
        private ObservableCollection<Deposito> listaraggruppamenti;
        private int idraggruppamento;
        private ObservableCollection<Deposito> listadeposititemperature;
        private int mesecorrente;
        private int annocorrente;
        private DateTime dataoraria;
        private ObservableCollection<Depositotemperature> listadepositotemperature;
        private int idtecnico;
        private DateTime dataproduzione;
        private ControlloRicercaArticoli cra;
        private decimal quantitaproduzione;
        private int numerocolli;
        private DateTime datascadenzaproduzione;
        private int? iddocumentomagazzinoproduzione;
        private int? iddepositoproduzione;
        private ObservableCollection<ArticoliFabbisognoDB> listafabbisogno;
        private string nomestampanteproduzione;
        private int copieschedaproduzione;
        private DateTime dataodierna;
        private ObservableCollection<Scadenze> elencoscadenze;
        private Scadenze scadenzacorrente;
        private bool swscadenza;
        private ControlloRicercaArticoli crascadenzafiltro;
        private bool swscadenzechiuse;
        private bool swscadenzescadute;
        private bool swmanutenzione;
        private Articoliscadenze articoloscadenza;
        private ControlloRicercaArticoli crascadenza;
        private bool swscadenzaarticolo;
        private Articolimanutenzioni manutenzionearticolo;
        private ControlloRicercaArticoli cramanutenzione;
        private bool swlavoropulizia;
        private LavoriPulizia lavoropulizia;
        private Depositopulizie depositopulizia;

        /// <summary>
        /// Warehouse settings loaded once in the constructor and passed to every warehouse library
        /// call below, including the price-decimals rounding in AggiornaArticoli.
        /// </summary>
        public LibreriaMagazzino.Model.Dgmagazzino DGMagazzino { get; set; }

        /// <summary>
        /// Set just before WPFHACCPPeriodo opens: Visible for the production and non-conforming
        /// lists, Hidden for the abbattimento list.
        /// </summary>
        public System.Windows.Visibility swPeriodo
        {
            get { return swperiodo; }
            set { swperiodo = value; OnPropertyChanged("swPeriodo"); }
        }

        public ObservableCollection<ClientiFornitori> ListaClientiFornitori { get; set; }

        public ObservableCollection<Deposito> ListaDepositi
        {
            get { return listadepositi; }
            set { listadepositi = value; OnPropertyChanged("ListaDepositi"); }
        }

        /// <summary>
        /// Copy of ListaDepositi with an extra blank entry of Id 0 at the top, built in the
        /// constructor. AggiornaCella turns a chosen parent Id of 0 back into null.
        /// </summary>
        public ObservableCollection<Deposito> ListaDepositiCelle
        {
            get { return listadepositicelle; }
            set { listadepositicelle = value; OnPropertyChanged("ListaDepositiCelle"); }
        }

        public ObservableCollection<Documentimagazzino> ListaDocumentiMagazzino { get; set; }

        public ObservableCollection<string> ListaStampanti { get; set; }

        

        /// <summary>
        /// Deposit under edit on the registry and usage screens. ModificaCella and
        /// ModificaCellaUtilizzo assign the very object held in ListaDepositi, so bound edits
        /// change that list entry even before anything is saved.
        /// </summary>
        public Deposito CellaCorrente
        {
            get { return cellacorrente; }
            set { cellacorrente = value; OnPropertyChanged("CellaCorrente"); }
        }

        public bool swCella
        {
            get { return swcella; }
            set { swcella = value; OnPropertyChanged("swCella"); }
        }

        /// <summary>
        /// Deposits offered on the usage screen. CaricaScadenze reuses this property for its own
        /// deposit loops, so after it runs the list holds the rooms flagged LocaleSanificare.
        /// </summary>
        public ObservableCollection<Deposito> ListaDepositoUtilizzo
        {
            get { return listadepositoutilizzo; }
            set { listadepositoutilizzo = value; OnPropertyChanged("ListaDepositoUtilizzo"); }
        }

        /// <summary>
        /// Gaps collected by CaricaScadenze: missing readings, due article deadlines and missing
        /// sanitizations. OraTemperatura is filled only for hourly gaps, TipoIntervento only for
        /// deadlines and sanitizations.
        /// </summary>
        public ObservableCollection<TemperatureMancanti> ListaTemperatureMancanti
        {
            get { return listatemperaturemancanti; }
            set { listatemperaturemancanti = value; OnPropertyChanged("ListaTemperatureMancanti"); }
        }

        /// <summary>
        /// Usage periods read by DepositoOperativo, which sees only what the list holds at the
        /// moment of the call. ImpostaDepositoUtilizzo empties it, ModificaCellaUtilizzo fills it
        /// with one deposit's periods, and CaricaScadenze reloads all periods.
        /// </summary>
        public ObservableCollection<Depositoperiodoutilizzo> ListaPeriodiUtilizzo
        {
            get { return listaperiodiutilizzo; }
            set { listaperiodiutilizzo = value; OnPropertyChanged("ListaPeriodiUtilizzo"); }
        }

        public Depositoperiodoutilizzo PeriodoUtilizzo
        {
            get { return periodoutilizzo; }
            set { periodoutilizzo = value; OnPropertyChanged("PeriodoUtilizzo"); }
        }

        public bool swUtilizzo
        {
            get { return swutilizzo; }
            set { swutilizzo = value; OnPropertyChanged("swUtilizzo"); }
        }

        public ObservableCollection<Tabelle> ListaTemperature { get; set; }

        public ObservableCollection<Deposito> ListaRaggruppamenti
        {
            get { return listaraggruppamenti; }
            set { listaraggruppamenti = value; OnPropertyChanged("ListaRaggruppamenti"); }
        }

        /// <summary>
        /// Deposit picked on the temperature and sanitization screens; 0 means none and makes
        /// CaricaRaggruppamento, StampaRaggruppamento, CaricaLocaleSanificare and
        /// StampaSanificazione return at once. On the temperature screen it is either a group whose
        /// child deposits become columns or an hourly deposit shown alone.
        /// </summary>
        public int IdRaggruppamento
        {
            get { return idraggruppamento; }
            set { idraggruppamento = value; OnPropertyChanged("IdRaggruppamento"); }
        }

        public ObservableCollection<Deposito> ListaDepositiTemperature
        {
            get { return listadeposititemperature; }
            set { listadeposititemperature = value; OnPropertyChanged("ListaDepositiTemperature"); }
        }

        /// <summary>
        /// Month and year shared by the temperature and sanitization grids, their printouts and the
        /// period dialogs of the production, abbattimento and non-conforming lists; each list
        /// method resets them to the current month before opening its dialog.
        /// </summary>
        public int MeseCorrente
        {
            get { return mesecorrente; }
            set { mesecorrente = value; OnPropertyChanged("MeseCorrente"); }
        }

        public int AnnoCorrente
        {
            get { return annocorrente; }
            set { annocorrente = value; OnPropertyChanged("AnnoCorrente"); }
        }

        /// <summary>
        /// Day shown by the hourly grid. For hourly deposits CaricaRaggruppamento copies its year
        /// and month into AnnoCorrente and MeseCorrente, and the hourly rows, deletes, signatures
        /// and printout all match readings on this exact value.
        /// </summary>
        public DateTime DataOraria
        {
            get { return dataoraria; }
            set { dataoraria = value; OnPropertyChanged("DataOraria"); }
        }

        /// <summary>
        /// Readings behind the temperature grid. CaricaRaggruppamento adds blank placeholder
        /// readings for empty cells so the bound boxes have a target, and AggiornaRaggruppamento
        /// saves the whole list. CaricaScadenze also overwrites it, one deposit at a time.
        /// </summary>
        public ObservableCollection<Depositotemperature> ListaDepositoTemperature
        {
            get { return listadepositotemperature; }
            set { listadepositotemperature = value; OnPropertyChanged("ListaDepositoTemperature"); }
        }

        /// <summary>
        /// Technicians read once in the constructor. Signer Ids stored on readings, sanitizations
        /// and maintenances are resolved against this list with First, which throws for an Id it
        /// does not contain.
        /// </summary>
        public ObservableCollection<Tecnici> ListaTecnici { get; set; }

        /// <summary>
        /// Technician picked in WPFHACCPTecnico; 0 means none. The technician handlers preload the
        /// backing field with the signer already stored and read the property back after the dialog
        /// closes.
        /// </summary>
        public int IdTecnico
        {
            get { return idtecnico; }
            set { idtecnico = value; OnPropertyChanged("IdTecnico"); }
        }

        /// <summary>
        /// Date of the row whose technician button was last clicked, parsed from that button's Tag
        /// by the technician handlers.
        /// </summary>
        public DateTime DataTemperatura { get; set; }

        #region Produzione ----------------------------------------
        public DateTime DataProduzione
        {
            get { return dataproduzione; }
            set { dataproduzione = value; OnPropertyChanged("DataProduzione"); }
        }

        /// <summary>
        /// Article search state shared by the production, abbattimento, non-conforming and
        /// multiple-deadline paths, and by XlsStampaProduzione for the file name; NuovaProduzione
        /// replaces it and rebinds it to UCHP.Cra.
        /// </summary>
        public LibreriaMagazzino.Model.ControlloRicercaArticoli Cra
        {
            get { return cra; }
            set { cra = value; OnPropertyChanged("Cra"); }
        }

        public decimal QuantitaProduzione
        {
            get { return quantitaproduzione; }
            set { quantitaproduzione = value; OnPropertyChanged("QuantitaProduzione"); }
        }

        public int NumeroColli
        {
            get { return numerocolli; }
            set { numerocolli = value; OnPropertyChanged("NumeroColli"); }
        }

        public DateTime DataScadenzaProduzione
        {
            get { return datascadenzaproduzione; }
            set { datascadenzaproduzione = value; OnPropertyChanged("DataScadenzaProduzione"); }
        }

        /// <summary>
        /// Document type of production. CreaProduzione requires it, StampaProduzione and
        /// ElencoProduzione use it to tell the finished article from its components, and
        /// ElencoProduzione and ElencoNonConforme overwrite it before opening the period dialog.
        /// </summary>
        public int? IdDocumentoMagazzinoProduzione
        {
            get { return iddocumentomagazzinoproduzione; }
            set { iddocumentomagazzinoproduzione = value; OnPropertyChanged("IdDocumentoMagazzinoProduzione"); }
        }

        public int? IdDepositoProduzione
        {
            get { return iddepositoproduzione; }
            set { iddepositoproduzione = value; OnPropertyChanged("IdDepositoProduzione"); }
        }

        /// <summary>
        /// Component needs computed by the last GeneraProduzione run, one row per line of the
        /// exploded distinta base; the rows stay here also when the run stops for missing stock.
        /// </summary>
        public ObservableCollection<ArticoliFabbisognoDB> ListaFabbisogno
        {
            get { return listafabbisogno; }
            set { listafabbisogno = value; OnPropertyChanged("ListaFabbisogno"); }
        }

        /// <summary>
        /// Printer for production and abbattimento cards. When empty, GeneraProduzione skips
        /// printing and the print methods build the lines but send nothing to a printer unless
        /// spreadsheet output is on.
        /// </summary>
        public string NomeStampanteProduzione
        {
            get { return nomestampanteproduzione; }
            set { nomestampanteproduzione = value; OnPropertyChanged("NomeStampanteProduzione"); }
        }

        /// <summary>
        /// Copies per print; the print methods turn 0 into 1 and store that 1 back.
        /// </summary>
        public int CopieSchedaProduzione
        {
            get { return copieschedaproduzione; }
            set { copieschedaproduzione = value; OnPropertyChanged("CopieSchedaProduzione"); }
        }

        private bool swristampaproduzione;

        /// <summary>
        /// Mode switches of the production screen: CreaProduzione sets reprint mode when a movement
        /// already exists for the same date, document type, article and deposit, while
        /// NuovaProduzione and CancellazioneProduzione return to creation mode.
        /// </summary>
        public bool swRistampaProduzione
        {
            get { return swristampaproduzione; }
            set { swristampaproduzione = value; OnPropertyChanged("swRistampaProduzione"); }
        }

        private bool swcreaproduzione;

        public bool swCreaProduzione
        {
            get { return swcreaproduzione; }
            set { swcreaproduzione = value; OnPropertyChanged("swCreaProduzione"); }
        }

        private bool swxlsproduzione;

        /// <summary>
        /// When true, StampaProduzione and StampaAbbattimentoStoccaggio write the lines to a
        /// spreadsheet instead of a printer.
        /// </summary>
        public bool swXlsProduzione
        {
            get { return swxlsproduzione; }
            set { swxlsproduzione = value; OnPropertyChanged("swXlsProduzione"); }
        }

        /// <summary>
        /// Lines of the card being printed. PrintTextFileHandler and XlsStampaProduzione read them
        /// from here, and the paged printer path replaces the list with one page at a time.
        /// </summary>
        public ObservableCollection<string> RighiStampaProduzione { get; set; }

        /// <summary>
        /// Font read by PrintTextFileHandler; set just before each print job.
        /// </summary>
        public System.Drawing.Font printFont { get; set; }

        /// <summary>
        /// Production movement on screen; 0 means none, which makes RistampaProduzione and
        /// StampaXlsProduzione do nothing.
        /// </summary>
        public int IdMovimentoProduzione { get; set; }
        #endregion

        #region Scadenze ------------------------------------------
        /// <summary>
        /// Reference date of the expiry screen: CaricaScadenze passes it to LeggiScadenze and as
        /// end date of the article deadlines, and ScaricaScadenza reloads with its year.
        /// </summary>
        public DateTime DataOdierna
        {
            get { return dataodierna; }
            set { dataodierna = value; OnPropertyChanged("DataOdierna"); }
        }

        public ObservableCollection<Scadenze> ElencoScadenze
        {
            get { return elencoscadenze; }
            set { elencoscadenze = value; OnPropertyChanged("ElencoScadenze"); }
        }

        public Scadenze ScadenzaCorrente
        {
            get { return scadenzacorrente; }
            set { scadenzacorrente = value; OnPropertyChanged("ScadenzaCorrente"); }
        }

        public bool swScadenza
        {
            get { return swscadenza; }
            set { swscadenza = value; OnPropertyChanged("swScadenza"); }
        }

        private int? iddocumentomagazzinoscadenze;

        /// <summary>
        /// Document type for write-offs. CreaScarico uses it for expired lots, StampaNonConforme
        /// books an unload only when it is set, and ElencoNonConforme takes it as default listing
        /// type.
        /// </summary>
        public int? IdDocumentoMagazzinoScadenze
        {
            get { return iddocumentomagazzinoscadenze; }
            set { iddocumentomagazzinoscadenze = value; OnPropertyChanged("IdDocumentoMagazzinoScadenze"); }
        }

        private int? iddepositoabbattimento;

        /// <summary>
        /// Deposit chosen on the abbattimento and non-conforming screens; it feeds the lot picker,
        /// the movement search, the stock by lot and the deposit of the non-conforming unload.
        /// </summary>
        public int? IdDepositoAbbattimento
        {
            get { return iddepositoabbattimento; }
            set { iddepositoabbattimento = value; OnPropertyChanged("IdDepositoAbbattimento"); }
        }

        private string lottoabbattimento;

        /// <summary>
        /// Lot typed or picked; RicercaLotto opens the picker only while this is empty.
        /// </summary>
        public string LottoAbbattimento
        {
            get { return lottoabbattimento; }
            set { lottoabbattimento = value; OnPropertyChanged("LottoAbbattimento"); }
        }

        private ObservableCollection<string> listalotti;

        /// <summary>
        /// Lots offered by WPFHACCPRicercaLotti, loaded by RicercaLotto for the article and deposit
        /// chosen.
        /// </summary>
        public ObservableCollection<string> ListaLotti
        {
            get { return listalotti; }
            set { listalotti = value; OnPropertyChanged("ListaLotti"); }
        }

        private MovimentoArticolo movimentoarticolo;

        /// <summary>
        /// Movement line found by CercaMovimentoArticolo for article, deposit and lot.
        /// AggiornaAbbattimentoStoccaggio saves its abbattimento and storage fields and
        /// StampaAbbattimentoStoccaggio prints them.
        /// </summary>
        public MovimentoArticolo MovimentoArticolo
        {
            get { return movimentoarticolo; }
            set { movimentoarticolo = value; OnPropertyChanged("MovimentoArticolo"); }
        }

        private bool swmovimento;

        /// <summary>
        /// True only after CercaMovimentoArticolo found a line; set back to false when a search
        /// starts and after saving.
        /// </summary>
        public bool swMovimento
        {
            get { return swmovimento; }
            set { swmovimento = value; OnPropertyChanged("swMovimento"); }
        }

        private ObservableCollection<ElencoAbbattimento> listaabbattimento;

        public ObservableCollection<ElencoAbbattimento> ListaAbbattimento
        {
            get { return listaabbattimento; }
            set { listaabbattimento = value; OnPropertyChanged("ListaAbbattimento"); }
        }

        /// <summary>
        /// Article filter of the deadline and maintenance lists. LeggiScadenzeArticoli and
        /// CaricaManutenzioni read its IdArticolo, so it must be set before they run.
        /// </summary>
        public ControlloRicercaArticoli CraScadenzaFiltro
        {
            get { return crascadenzafiltro; }
            set { crascadenzafiltro = value; OnPropertyChanged("CraScadenzaFiltro"); }
        }

        /// <summary>
        /// Switches handed to provider.LeggiScadenzeArticoli in LeggiScadenzeArticoli;
        /// CaricaScadenze passes true for both when it gathers its list of gaps.
        /// </summary>
        public bool swScadenzeChiuse
        {
            get { return swscadenzechiuse; }
            set { swscadenzechiuse = value; OnPropertyChanged("swScadenzeChiuse"); }
        }

        public bool swScadenzeScadute
        {
            get { return swscadenzescadute; }
            set { swscadenzescadute = value; OnPropertyChanged("swScadenzeScadute"); }
        }

        private DateTime? datainizioscadenze;
        /// <summary>
        /// Optional date range of the deadline and maintenance lists.
        /// </summary>
        public DateTime? DataInizioScadenze
        {
            get { return datainizioscadenze; }
            set { datainizioscadenze = value; OnPropertyChanged("DataInizioScadenze"); }
        }

        private DateTime? datafinescadenze;
        public DateTime? DataFineScadenze
        {
            get { return datafinescadenze; }
            set { datafinescadenze = value; OnPropertyChanged("DataFineScadenze"); }
        }
        #endregion

        #region Manutenzioni --------------------------------------
        private ObservableCollection<TipiInterventi> elencointerventi;

        /// <summary>
        /// Intervention types. Deadlines and maintenances store their Id, and the print methods
        /// resolve it with First, which throws for a type not in this list.
        /// </summary>
        public ObservableCollection<TipiInterventi> ElencoInterventi
        {
            get { return elencointerventi; }
            set { elencointerventi = value; OnPropertyChanged("ElencoInterventi"); }
        }

        private ObservableCollection<Articoliscadenze> listaarticoliscadenze;

        /// <summary>
        /// Article deadlines on the equipment screen, also the source of StampaScadenzeArticoli.
        /// CaricaScadenze overwrites it with its own query.
        /// </summary>
        public ObservableCollection<Articoliscadenze> ListaArticoliScadenze
        {
            get { return listaarticoliscadenze; }
            set { listaarticoliscadenze = value; OnPropertyChanged("ListaArticoliScadenze"); }
        }

        
        public bool swManutenzione
        {
            get { return swmanutenzione; }
            set { swmanutenzione = value; OnPropertyChanged("swManutenzione"); }
        }

        /// <summary>
        /// Deadline under edit. RichiamoScadenzaArticoli fills a new object from the chosen row, so
        /// edits here do not reach the grid row until the list is reloaded.
        /// </summary>
        public Articoliscadenze ArticoloScadenza
        {
            get { return articoloscadenza; }
            set { articoloscadenza = value; OnPropertyChanged("ArticoloScadenza"); }
        }

        public ControlloRicercaArticoli CraScadenza
        {
            get { return crascadenza; }
            set { crascadenza = value; OnPropertyChanged("CraScadenza"); }
        }

        public bool swScadenzaArticolo
        {
            get { return swscadenzaarticolo; }
            set { swscadenzaarticolo = value; OnPropertyChanged("swScadenzaArticolo"); }
        }

        /// <summary>
        /// Maintenance under edit. On the deadline screen it is the one linked to ArticoloScadenza;
        /// on the maintenance screen ModificaManutenzione assigns the list entry itself.
        /// </summary>
        public Articolimanutenzioni ManutenzioneArticolo
        {
            get { return manutenzionearticolo; }
            set { manutenzionearticolo = value; OnPropertyChanged("ManutenzioneArticolo"); }
        }

        public ObservableCollection<Documentiallegati> ListaAllegati
        {
            get { return listaallegati; }
            set { listaallegati = value; OnPropertyChanged("ListaAllegati"); }
        }

        private ObservableCollection<Documentiallegati> listaallegati;

        private DateTime? dataprimascadenza;
        /// <summary>
        /// Inputs of the multiple-deadline dialog; ScadenzeMuplitle clears all four before opening
        /// it and checks each afterwards.
        /// </summary>
        public DateTime? DataPrimaScadenza
        {
            get { return dataprimascadenza; }
            set { dataprimascadenza = value; OnPropertyChanged("DataPrimaScadenza"); }
        }

        private DateTime? dataultimascadenza;
        public DateTime? DataUltimaScadenza
        {
            get { return dataultimascadenza; }
            set { dataultimascadenza = value; OnPropertyChanged("DataUltimaScadenza"); }
        }

        private int? giorniricorrenti;
        public int? GiorniRicorrenti
        {
            get { return giorniricorrenti; }
            set { giorniricorrenti = value; OnPropertyChanged("GiorniRicorrenti"); }
        }

        private int? idtipointervento;
        public int? IdTipoIntervento
        {
            get { return idtipointervento; }
            set { idtipointervento = value; OnPropertyChanged("IdTipoIntervento"); }
        }

        public ControlloRicercaArticoli CraManutenzione
        {
            get { return cramanutenzione; }
            set { cramanutenzione = value; OnPropertyChanged("CraManutenzione"); }
        }

        private ObservableCollection<Articolimanutenzioni> elencomanutenzioni;

        public ObservableCollection<Articolimanutenzioni> ElencoManutenzioni
        {
            get { return elencomanutenzioni; }
            set { elencomanutenzioni = value; OnPropertyChanged("ElencoManutenzioni"); }
        }

        #endregion

        #region Sanificazioni ------------------------
        public bool swLavoroPulizia
        {
            get { return swlavoropulizia; }
            set { swlavoropulizia = value; OnPropertyChanged("swLavoroPulizia"); }
        }

        /// <summary>
        /// Cleaning type under edit; its Id links the rows of ListaDepositoPulizia and becomes
        /// IdTipoPulizia of new links.
        /// </summary>
        public LavoriPulizia LavoroPulizia
        {
            get { return lavoropulizia; }
            set { lavoropulizia = value; OnPropertyChanged("LavoroPulizia"); }
        }
        #endregion

        #region Pulizia --------------------------------------------
        private ObservableCollection<LavoriPulizia> lavoripulizia;

        public ObservableCollection<LavoriPulizia> LavoriPulizia
        {
            get { return lavoripulizia; }
            set { lavoripulizia = value; OnPropertyChanged("LavoriPulizia"); }
        }

        private ObservableCollection<Depositopulizie> listadepositopulizia;
        public ObservableCollection<Depositopulizie> ListaDepositoPulizia
        {
            get { return listadepositopulizia; }
            set { listadepositopulizia = value; OnPropertyChanged("ListaDepositoPulizia"); }
        }

        public Depositopulizie DepositoPulizia
        {
            get { return depositopulizia; }
            set { depositopulizia = value; OnPropertyChanged("DepositoPulizia"); }
        }

        private ObservableCollection<Deposito> listadepositipulizia;

        public ObservableCollection<Deposito> ListaDepositiPulizia
        {
            get { return listadepositipulizia; }
            set { listadepositipulizia = value; OnPropertyChanged("ListaDepositiPulizia"); }
        }

        private bool swdepositopulizie;

        public bool swDepositoPulizie
        {
            get { return swdepositopulizie; }
            set { swdepositopulizie = value; OnPropertyChanged("swDepositoPulizie"); }
        }

        #endregion

        #region Non conformità -------------------------------

        private DateTime? ncdatascadenza;
        /// <summary>
        /// Search keys of the non-conforming screen. CaricaNonConforme needs at least one of
        /// expiry, lot and serial for the movement search, but the stock rows are then matched on
        /// NCLotto only.
        /// </summary>
        public DateTime? NCDataScadenza
        {
            get { return ncdatascadenza; }
            set { ncdatascadenza = value; OnPropertyChanged("NCDataScadenza"); }
        }

        private string nclotto;
        public string NCLotto
        {
            get { return nclotto; }
            set { nclotto = value; OnPropertyChanged("NCLotto"); }
        }

        private string ncmatricola;
        public string NCMatricola
        {
            get { return ncmatricola; }
            set { ncmatricola = value; OnPropertyChanged("NCMatricola"); }
        }

        private bool swncintestazioneazienda;



        /// <summary>
        /// Sent to HACCPRitiro.rdlc as "S" or "N".
        /// </summary>
        public bool swNCIntestazioneAzienda
        {
            get { return swncintestazioneazienda; }
            set { swncintestazioneazienda = value; OnPropertyChanged("swNCIntestazioneAzienda"); }
        }

        private DateTime ncdatastampa;

        /// <summary>
        /// Date printed after the company locality on the notice and used as document date of the
        /// non-conforming unload.
        /// </summary>
        public DateTime NCDataStampa
        {
            get { return ncdatastampa; }
            set { ncdatastampa = value; OnPropertyChanged("NCDataStampa"); }
        }

        private int? ncidtecnicofirma;

        /// <summary>
        /// Technician whose name becomes the ResponsabileAzienda parameter; an empty string is sent
        /// when no technician matches.
        /// </summary>
        public int? NCIdTecnicoFirma
        {
            get { return ncidtecnicofirma; }
            set { ncidtecnicofirma = value; OnPropertyChanged("NCIdTecnicoFirma"); }
        }

        private string ncannotazione;

        public string NCAnnotazione
        {
            get { return ncannotazione; }
            set { ncannotazione = value; OnPropertyChanged("NCAnnotazione"); }
        }

        private ListaMovimenti ncdatilotto;

        /// <summary>
        /// Supplier movement the non-conforming lot came from: the first "F" movement, ordered by
        /// supplier Id. StampaNonConforme reads supplier, lot, document number and date from it.
        /// </summary>
        public ListaMovimenti NCDatiLotto
        {
            get { return ncdatilotto; }
            set { ncdatilotto = value; OnPropertyChanged("NCDatiLotto"); }
        }



        #endregion

        #region Ritiro merci non a norma
        private ObservableCollection<StampaRitiro> listaritiro;

        /// <summary>
        /// One row per deposit still holding the non-conforming lot, with its stock; empty means
        /// nothing to print or unload.
        /// </summary>
        public ObservableCollection<StampaRitiro> ListaRitiro
        {
            get { return listaritiro; }
            set { listaritiro = value; OnPropertyChanged("ListaRitiro"); }
        }

        #endregion


        #region Depositi Sanificazione
        private ObservableCollection<Depositosanificazioni> listadepositisanificazione;

        /// <summary>
        /// Sanitization records of the current month for the room in IdRaggruppamento, including
        /// blank records that CaricaLocaleSanificare adds for unticked cells so the check boxes
        /// have a target.
        /// </summary>
        public ObservableCollection<Depositosanificazioni> ListaDepositiSanificazione
        {
            get { return listadepositisanificazione; }
            set { listadepositisanificazione = value; OnPropertyChanged("ListaDepositiSanificazione"); }
        }
        #endregion

        /// <summary>
        /// Colour table read once in the constructor.
        /// </summary>
        public ObservableCollection<Tabelle> ListaColori
        {
            get { return listacolori; }
            set { listacolori = value; OnPropertyChanged("ListaColori"); }
        }

        #region Costruttore ---------------------------------
        /// <summary>
        /// Loads every lookup list once. ListaDepositi must be read before ListaDepositiCelle is
        /// copied from it. AziendaCorrente is looked up through a cast of
        /// InfoGlobali.IdAziendaCorrente to int, which needs that value to be set.
        /// </summary>
        public HACCPVVM(HACCPProvider provider)
        {
            this.provider = provider;
            AziendaCorrente = RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente);
            ListaDepositi = provider.LeggiDepositi();
            ListaDepositiCelle = new ObservableCollection<Deposito>(ListaDepositi);
            // The blank entry with Id 0 lets the parent combo show no parent; AggiornaCella maps
            // that 0 to null before saving.
            ListaDepositiCelle.Insert(0, new Deposito() { Id = 0, Descrizione = "" });
            this.ListaColori = this.provider.GetCaricaColoriZENRELOR();
            ListaTecnici = provider.LeggiTecnici();
            ListaDocumentiMagazzino = ArchiviProvider.GetDocumentiMagazzino();
            DGMagazzino = ArchiviProvider.GetDgMagazzino();
            ElencoInterventi = provider.LeggiInterventi();
            ListaClientiFornitori = RicercaClientiFornitoriProvider.GetClientiFornitori();
            // Reading modes: blank, "G" or "O". CaricaRaggruppamento treats "O" as one reading per
            // hour and any other value as daily, while CaricaScadenze checks "G" for daily and
            // checks any other value hour by hour.
            this.ListaTemperature = new ObservableCollection<Tabelle>();
            this.ListaTemperature.Add(new Tabelle() { Codice = null, Descrizione = "" });
            this.ListaTemperature.Add(new Tabelle() { Codice = "G", Descrizione = "Giornaliera" });
            this.ListaTemperature.Add(new Tabelle() { Codice = "O", Descrizione = "Orario" });
            Cra = new ControlloRicercaArticoli();
            CraScadenza = new ControlloRicercaArticoli();
        }
        #endregion

        #region Anagrafica Depositi ----------------------
        /// <summary>
        /// Opens a registry row for editing. The row is looked up again by Id in ListaDepositi, and
        /// the method does nothing when the row is null or no longer in the list.
        /// </summary>
        public void ModificaCella(Deposito cella)
        {
            if (cella == null)
                return;

            CellaCorrente = ListaDepositi.FirstOrDefault(x => x.Id == cella.Id);
            if (CellaCorrente == null)
                return;

            this.swCella = true;
            UCHC.cmbDeposito.Focus();
        }
        public void AggiornaCella()
        {
            // Nothing is saved unless ModificaCella put a row into edit mode first.
            if (!swCella)
                return;

            // A parent Id of 0 comes from the blank entry of ListaDepositiCelle and is stored as
            // null, meaning the deposit has no parent group.
            if (CellaCorrente.IdDeposito == 0)
                CellaCorrente.IdDeposito = null;
            provider.AggiornaCella(CellaCorrente);
            this.swCella = false;
            // After saving, the form is cleared and the deposit list reloaded so the grid shows
            // what was stored.
            CellaCorrente = new Deposito();
            ListaDepositi = provider.LeggiDepositi();
        }
        #endregion

        #region Uilizzo Celle -------------------------------
        /// <summary>
        /// Resets the usage-period screen. RichiamoCellePeriodoUtilizzo calls it before the screen
        /// is shown, when UCHPU may still be null, hence the check. Emptying ListaPeriodiUtilizzo
        /// also makes DepositoOperativo answer false for every deposit until a list is loaded
        /// again.
        /// </summary>
        internal void ImpostaDepositoUtilizzo()
        {
            this.ListaPeriodiUtilizzo = new ObservableCollection<Depositoperiodoutilizzo>();
            this.PeriodoUtilizzo = new Depositoperiodoutilizzo();
            this.CellaCorrente = new Deposito();
            this.swUtilizzo = false;

           

            if(UCHPU != null)
            {
                UCHPU.btnNuovoPeriodo.IsEnabled = false;
                UCHPU.btnAggiornaPeriodo.IsEnabled = false;
                UCHPU.btnCancellaPeriodo.IsEnabled = false;
            }
        }
        /// <summary>
        /// Selects a deposit and shows its periods: all periods are read and then filtered in
        /// memory by deposit Id. Only "new period" is enabled until a period is picked.
        /// </summary>
        internal void ModificaCellaUtilizzo(Deposito cella)
        {
            if (cella == null)
                return;

            this.CellaCorrente = ListaDepositi.FirstOrDefault(x => x.Id == cella.Id);
            if (this.CellaCorrente == null)
                return;

            this.ListaPeriodiUtilizzo = new ObservableCollection<Depositoperiodoutilizzo>(provider.LeggiPeriodiUtilizzo().Where(x => x.IdDeposito == this.CellaCorrente.Id));
            UCHPU.btnNuovoPeriodo.IsEnabled = true;
        }
        /// <summary>
        /// Starts a blank period tied to the selected deposit. The button calling it is enabled
        /// only by ModificaCellaUtilizzo, so CellaCorrente is a real deposit here.
        /// </summary>
        internal void NuovoPeriodoUtilizzo()
        {
            this.PeriodoUtilizzo = new Depositoperiodoutilizzo();
            this.PeriodoUtilizzo.IdDeposito = this.CellaCorrente.Id;
            this.swUtilizzo = true;
            UCHPU.btnAggiornaPeriodo.IsEnabled = true;
            UCHPU.txtDataInizio.Focus();
        }
        /// <summary>
        /// Saves the period, clears the form, disables update and delete, then reloads the current
        /// deposit's periods so the grid shows the stored row.
        /// </summary>
        internal void AggiornaPeriodoUtilizzo()
        {
            provider.AggiornaPeriodoUtilizzo(this.PeriodoUtilizzo);
            this.PeriodoUtilizzo = new Depositoperiodoutilizzo();
            this.swUtilizzo = false;
            UCHPU.btnAggiornaPeriodo.IsEnabled = false;
            UCHPU.btnCancellaPeriodo.IsEnabled = false;
            this.ListaPeriodiUtilizzo = new ObservableCollection<Depositoperiodoutilizzo>(provider.LeggiPeriodiUtilizzo().Where(x => x.IdDeposito == this.CellaCorrente.Id));
        }
        #endregion

        /// <summary>
        /// Opens a period for editing; the object assigned is the list entry itself, so bound edits
        /// appear in the grid before saving.
        /// </summary>
        internal void ModificaPeriodoUtilizzo(Depositoperiodoutilizzo pu)
        {
            if(pu == null) return;
            PeriodoUtilizzo = ListaPeriodiUtilizzo.FirstOrDefault(x =>x.Id == pu.Id);
            if(PeriodoUtilizzo == null) return;
            swUtilizzo = true;
            UCHPU.btnAggiornaPeriodo.IsEnabled = true;
            UCHPU.btnCancellaPeriodo.IsEnabled = true;
            UCHPU.txtDataInizio.Focus();
        }

        /// <summary>
        /// Deletes the period in PeriodoUtilizzo after confirmation, with No as default answer,
        /// then resets the form and reloads the deposit's periods.
        /// </summary>
        internal void CancellaPeriodUtilizzo()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            provider.CancellaperiodoUtilizzo(PeriodoUtilizzo.Id);
            PeriodoUtilizzo = new Depositoperiodoutilizzo();
            swUtilizzo = false;
            UCHPU.btnAggiornaPeriodo.IsEnabled = false;
            UCHPU.btnCancellaPeriodo.IsEnabled = false;
            ListaPeriodiUtilizzo = new ObservableCollection<Depositoperiodoutilizzo>(provider.LeggiPeriodiUtilizzo().Where(x=>x.IdDeposito == CellaCorrente.Id));
        }
        /// <summary>
        /// Rebuilds the whole temperature grid for IdRaggruppamento. It reads the month's readings,
        /// attaches technician names, works out the columns, keeps only the readings that belong to
        /// them, then builds a header row in UCHT.stackCelle and one row per day or per hour in
        /// UCHT.stackTemperature. Saving, deleting and duplicating on this screen all call it again
        /// to refresh.
        /// </summary>
        internal void CaricaRaggruppamento()
        {
            if(IdRaggruppamento == 0) return;
            Deposito dac = ListaDepositi.FirstOrDefault(x => x.Id == IdRaggruppamento);
            // dac is the selected deposit. For an hourly deposit the month read is the one of
            // DataOraria, whatever AnnoCorrente and MeseCorrente held before.
            if(dac.RilevazioneTemperatura == "O") { AnnoCorrente = DataOraria.Year; MeseCorrente = DataOraria.Month; }
            // Readings come back for the whole month and every deposit; the loop below marks which
            // of them stay.
            ListaDepositoTemperature = provider.LeggiTemperature(AnnoCorrente, MeseCorrente);
            foreach (var temperatura in ListaDepositoTemperature)
            {
                // Signer initials and name are filled from ListaTecnici; First throws if a signer
                // Id is not in that list.
                if(temperatura.IdTecnicoFirma.IsNullOrZero() == false)
                {
                    Tecnici td = ListaTecnici.First(x => x.Id == temperatura.IdTecnicoFirma);
                    temperatura.SiglaTecnico = td.Sigla;
                    temperatura.Tecnico = td.RagionprineVane;
                }
            }
            // Columns: an hourly deposit is its own single column, while a group gets every
            // deposit whose IdDeposito points to it, in ListaDepositi order.
            ListaDepositiTemperature = new ObservableCollection<Deposito>();
            if(dac.RilevazioneTemperatura == "O") ListaDepositiTemperature.Add(dac);
            else ListaDepositiTemperature = new ObservableCollection<Deposito>(ListaDepositi.Where(x => x.IdDeposito == IdRaggruppamento));
            // With no columns the method stops here, before clearing the panels, so the previous
            // grid stays on screen.
            if (ListaDepositiTemperature != null && ListaDepositiTemperature.Count() == 0) return;
            // Every reading starts selected and is dropped when it does not belong to the columns:
            // for an hourly deposit any reading of another deposit, for a group any reading whose
            // deposit's parent is not the group.
            foreach(var depositotemperature in ListaDepositoTemperature)
            {
                depositotemperature.swSelezione = true;
                if (dac.RilevazioneTemperatura == "O" && depositotemperature.IdDeposito != dac.Id) depositotemperature.swSelezione = false;
                else
                {
                    Deposito mv = ListaDepositi.FirstOrDefault(x => x.Id == depositotemperature.IdDeposito);
                    if (dac.RilevazioneTemperatura == "O")
                    {
                        if(mv.Id != IdRaggruppamento) depositotemperature.swSelezione = false ;
                    }
                    else
                    {
                        if (mv.IdDeposito != IdRaggruppamento) depositotemperature.swSelezione = false;
                    }
                }
            }
            // From here on the list holds only this selection's readings, so the grid, the saves
            // and the printout work on them alone.
            ListaDepositoTemperature = new ObservableCollection<Depositotemperature>(ListaDepositoTemperature.Where(x=>x.swSelezione == true));
            UCHACCPColonna uc = new UCHACCPColonna();
            UCHACCPRiga ur = new UCHACCPRiga();
            TextBlock ttesta = new TextBlock();
            Button btn;
            TextBox ntext;
            TextBlock ntesta;
            // Header row. Its widths match the rows below: 25 for the delete column, 82, a 5
            // spacer and 25 for the technician column add up to 137, as do a daily row's 20+5,
            // 75+5 and 25+7; each deposit then takes 50 plus a 10 spacer in both.
            if (UCHT.stackCelle != null) UCHT.stackCelle.Children.Clear();
            uc = new UCHACCPColonna(); ttesta = new TextBlock(); ttesta.Text = "  X"; ttesta.Width = 25; ttesta.Height=23;ttesta.HorizontalAlignment=HorizontalAlignment.Left;
            uc.stackValori.Children.Add(ttesta); UCHT.stackCelle.Children.Add(uc);
            uc = new UCHACCPColonna(); ttesta = new TextBlock(); ttesta.Text = " Celle"; ttesta.Width = 82; ttesta.Height = 23; ttesta.HorizontalAlignment = HorizontalAlignment.Left;
            uc.stackValori.Children.Add(ttesta); UCHT.stackCelle.Children.Add(uc);
            uc = new UCHACCPColonna(); ntesta= new TextBlock(); ntesta.Width = 5;  ntesta.Text = " "; uc.stackValori.Children.Add(ntesta); UCHT.stackCelle.Children.Add(uc);
            uc = new UCHACCPColonna(); ttesta = new TextBlock(); ttesta.Text = "RT"; ttesta.Width = 25; ttesta.Height = 23; ttesta.HorizontalAlignment = HorizontalAlignment.Left;
            uc.stackValori.Children.Add(ttesta); UCHT.stackCelle.Children.Add(uc);
            foreach (Deposito td in ListaDepositiTemperature)
            {
                uc = new UCHACCPColonna();
                ttesta = new TextBlock(); ttesta.Text = td.Sigla; ttesta.TextAlignment = TextAlignment.Left; ttesta.Width = 50; ttesta.Height = 23; ttesta.HorizontalAlignment = HorizontalAlignment.Left;
                // The colour text goes through WPF's BrushConverter, which accepts colour names
                // and hex values; text it cannot parse throws.
                if (td.ColoreHaccp != null && !string.IsNullOrEmpty(td.ColoreHaccp.Descrizione)) ttesta.Background = (Brush)new BrushConverter().ConvertFromString(td.ColoreHaccp.Descrizione);
                ttesta.ToolTip = td.Descrizione;
                uc.stackValori.Children.Add(ttesta); UCHT.stackCelle.Children.Add(uc);
                uc = new UCHACCPColonna();
                ntesta = new TextBlock(); ntesta.Width = 10; ntesta.Text = " "; uc.stackValori.Children.Add(ntesta); UCHT.stackCelle.Children.Add(uc);
            }
            if (UCHT.stackTemperature != null) UCHT.stackTemperature.Children.Clear();
            if(dac.RilevazioneTemperatura != "O")
            {
                // Daily grid: one row per day from the 1st to DateTime.DaysInMonth, so a 30-day
                // month gives 30 rows. Each button keeps the date in its Tag as ToShortDateString
                // text, which the click handlers parse back by character position.
                for (DateTime math = new DateTime(AnnoCorrente,MeseCorrente,1);math<=new DateTime(AnnoCorrente,MeseCorrente,DateTime.DaysInMonth(AnnoCorrente,MeseCorrente));math=math.AddDays(1))
                {
                    ur = new UCHACCPRiga();
                    Image img = new Image();
                    img.Source = Libreria.Varie.CaricaImmagine("Cancella.ico");
                    btn = new Button();btn.HorizontalAlignment = HorizontalAlignment.Left; btn.Tag = math.ToShortDateString(); btn.Width = 20; btn.Height = 23; 
                    btn.Click += CancellaGiorno ;btn.Content = img; btn.Focusable = false;
                    ur.stackValori.Children.Add(btn);
                    ntesta = new TextBlock(); ntesta.Width = 5; ntesta.Text = " "; ur.stackValori.Children.Add(ntesta);
                    btn = new Button(); btn.HorizontalAlignment = HorizontalAlignment.Left;
                    btn.Content = math.ToShortDateString(); btn.Tag = math.ToShortDateString(); btn.Width = 75; btn.Height = 23;
                    btn.Click += DuplicaGiorno; btn.Focusable = false;
                    ur.stackValori.Children.Add(btn);
                    ntesta = new TextBlock(); ntesta.Width = 5; ntesta.Text = " "; ur.stackValori.Children.Add(ntesta);
                    // The technician mark for a day comes from the first reading found on that
                    // date, whatever bridator cell.
                    Depositotemperature dt = ListaDepositoTemperature.FirstOrDefault(x => x.DataRilevazioneTemperatura == math);
                    btn = new Button();
                    btn.HorizontalAlignment = HorizontalAlignment.Left;
                    if (dt != null && string.IsNullOrEmpty(dt.SiglaTecnico) == false) btn.Content = dt.SiglaTecnico;                    
                    btn.Tag = math.ToShortDateString(); btn.Width = 25; btn.Height = 23; btn.Click += InserimentoTecnico; btn.Focusable = false;
                    ur.stackValori.Children.Add(btn);
                    ntesta = new TextBlock(); ntesta.Width = 7; ntesta.Text = " "; ur.stackValori.Children.Add(ntesta);
                    foreach (Deposito td in ListaDepositiTemperature)
                    {
                        // One input per column. A missing reading gets a blank placeholder added
                        // to ListaDepositoTemperature, so a value typed into it is saved by
                        // AggiornaRaggruppamento.
                        ntext = new TextBox();
                        ntext.Tipo = TipoTexbox.DECIMALE;
                        Depositotemperature nt = ListaDepositoTemperature.FirstOrDefault(x =>x.IdDeposito == td.Id && x.DataRilevazioneTemperatura == math);
                        if(nt== null)
                        {
                            nt = new Depositotemperature();
                            nt.IdDeposito = td.Id; nt.DataRilevazioneTemperatura = math;
                            ListaDepositoTemperature.Add(nt);
                        }
                        // On days outside every usage period of the deposit "=====" replaces the
                        // input; DepositoOperativo uses ListaPeriodiUtilizzo as it stands at this
                        // moment.
                        if (!DepositoOperativo( nt.IdDeposito, nt.DataRilevazioneTemperatura.Date) )
                        {
                            ntesta = new TextBlock(); ntesta.Width = 50; ntesta.Text = "====="; ntesta.TextAlignment = TextAlignment.Center; ur.stackValori.Children.Add(ntesta);
                        }
                        else
                        {
                            ntext.CifreIntere = 2;
                            ntext.CifreDecimali = 2;
                            ntext.Focusable = true;
                            // The input binds to the reading's Temperatura and keeps the reading
                            // Id in Tag for the right-click toggle; a reading already flagged for
                            // maintenance starts red.
                            ImpostaBinding(ntext, nt);
                            ntext.Height = 23; ntext.Width = 50; ntext.Tag = nt.Id;
                            ntext.PreviewMouseRightButtonDown += T_MouseRightButtonDown;
                            ntext.PreviewKeyDown += OnTextBoxKeyDown;
                            if (nt.swManutenzione == true) ntext.Background = Brushes.Red;
                            ur.stackValori.Children.Add(ntext);
                        }
                        ntesta = new TextBlock(); ntesta.Width = 10; ntesta.Text = "°"; ur.stackValori.Children.Add(ntesta);
                    }
                    UCHT.stackTemperature.Children.Add(ur);
                }
            }
            else
            {
                // Hourly grid: 24 rows for 00:00 to 23:00 on DataOraria. The hour buttons have no
                // click handler; the delete Tag holds the hour as plain digits, such as "7", and
                // the technician Tag as two digits, such as "07".
                for (Int32 i = 0; i < 24; i++)
                {
                    TimeSpan to = new TimeSpan(i, 0, 0);
                    ur = new UCHACCPRiga();
                    Image img = new Image();
                    img.Source = Libreria.Varie.CaricaImmagine("Cancella.ico");
                    btn = new Button(); btn.HorizontalAlignment = HorizontalAlignment.Left; btn.Tag = i.ToString(); btn.Width = 20; btn.Height = 23;
                    btn.Click += CancellaGiornoOrario; btn.Content = img; btn.Focusable = false;
                    ur.stackValori.Children.Add(btn);
                    ntesta = new TextBlock(); ntesta.Width = 5; ntesta.Text = " "; ur.stackValori.Children.Add(ntesta);
                    btn = new Button(); btn.HorizontalAlignment = HorizontalAlignment.Left;
                    btn.Content = i.ToString("00") + ":00"; btn.Tag = i.ToString(); btn.Width = 75; btn.Height = 23;
                    btn.Focusable = false;
                    ur.stackValori.Children.Add(btn);
                    ntesta = new TextBlock(); ntesta.Width = 7; ntesta.Text = " "; ur.stackValori.Children.Add(ntesta);
                    // The technician mark for an hour comes from the first reading found at
                    // DataOraria and that hour, whatever bridator cell. The cell filter is applied only
                    // to the inputs below.
                    Depositotemperature nt = ListaDepositoTemperature.FirstOrDefault(x => x.DataRilevazioneTemperatura == DataOraria && x.OraRilevazioneTemperatura == to);
                    btn = new Button();
                    btn.HorizontalAlignment = HorizontalAlignment.Left;
                    if (nt != null && string.IsNullOrEmpty(nt.SiglaTecnico) == false) btn.Content = nt.SiglaTecnico;
                    btn.Tag = i.ToString("00"); btn.Width = 25; btn.Height = 23; btn.Click += InserimentoTecnicoOrario; btn.Focusable = false;
                    ur.stackValori.Children.Add(btn);
                    ntesta = new TextBlock(); ntesta.Width = 7; ntesta.Text = " "; ur.stackValori.Children.Add(ntesta);
                    foreach (Deposito td in ListaDepositiTemperature)
                    {
                        ntext = new TextBox();
                        ntext.Tipo = TipoTexbox.DECIMALE;
                        // Hourly readings are matched on deposit, DataOraria and the hour's
                        // TimeSpan, and placeholders carry all three so a save stores the hour.
                        Depositotemperature nt1 = ListaDepositoTemperature.FirstOrDefault(x => x.IdDeposito == td.Id && x.DataRilevazioneTemperatura == DataOraria && x.OraRilevazioneTemperatura == to);
                        if (nt1 == null)
                        {
                            nt1 = new Depositotemperature();
                            nt1.IdDeposito = td.Id; nt1.DataRilevazioneTemperatura = DataOraria; nt1.OraRilevazioneTemperatura = to;
                            ListaDepositoTemperature.Add(nt1);
                        }
                        if (!DepositoOperativo(nt1.IdDeposito, nt1.DataRilevazioneTemperatura.Date))
                        {
                            ntesta = new TextBlock(); ntesta.Width = 50; ntesta.Text = "====="; ntesta.TextAlignment = TextAlignment.Center; ur.stackValori.Children.Add(ntesta);
                        }
                        else
                        {
                            ntext.CifreIntere = 2;
                            ntext.CifreDecimali = 2;
                            ntext.Focusable = true;
                            ImpostaBinding(ntext, nt1);
                            ntext.Height = 23; ntext.Width = 50; ntext.Tag = nt1.Id;
                            ntext.PreviewMouseRightButtonDown += T_MouseRightButtonDown;
                            ntext.PreviewKeyDown += OnTextBoxKeyDown;
                            if (nt1.swManutenzione == true) ntext.Background = Brushes.Red;
                            ur.stackValori.Children.Add(ntext);
                        }
                        ntesta = new TextBlock(); ntesta.Width = 10; ntesta.Text = "°"; ur.stackValori.Children.Add(ntesta);
                    }
                    UCHT.stackTemperature.Children.Add(ur);
                }
            }
        }
        /// <summary>
        /// Right-click toggles a reading's maintenance flag and paints the box red or white to
        /// match. The reading is found by the Id kept in Tag; the change lives only in memory until
        /// AggiornaRaggruppamento saves the list.
        /// </summary>
        private void T_MouseRightButtonDown(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            Controlli.TextBox tt = sender as Controlli.TextBox;
            if (tt != null)
            {
                Int32 id = Convert.ToInt32(tt.Tag);
                Depositotemperature nt = ListaDepositoTemperature.FirstOrDefault(x => x.Id == id);
                if (nt.swManutenzione == true) { nt.swManutenzione = false; tt.Background = Brushes.White;  }
                else { nt.swManutenzione = true; tt.Background = Brushes.Red; }
            }
        }
        /// <summary>
        /// Makes Enter move focus to the next control, like Tab, and marks the key handled so the
        /// control does not process it. Both the temperature boxes and the sanitization check boxes
        /// use it.
        /// </summary>
        private void OnTextBoxKeyDown(object sender, System.Windows.Input.KeyEventArgs e)
        {
            if (e.Key == System.Windows.Input.Key.Enter)
            {
                
                FrameworkElement feSource = e.OriginalSource as FrameworkElement;
                if (e.Key == System.Windows.Input.Key.Enter)
                {
                    e.Handled = true;
                   feSource.MoveFocus(new System.Windows.Input.TraversalRequest(System.Windows.Input.FocusNavigationDirection.Next));
                }
            }
        }
        /// <summary>
        /// Binds a box's Text to the reading's Temperatura. ConverterCulture is the current
        /// thread's culture object itself, so setting its decimal separator to a comma also changes
        /// that separator for other formatting on this thread.
        /// </summary>
        void ImpostaBinding(Controlli.TextBox t, Depositotemperature dt)
        {
            System.Windows.Data.Binding btime = new System.Windows.Data.Binding();
            btime.Source = dt;
            btime.Path = new PropertyPath("Temperatura");
            btime.ConverterCulture = System.Threading.Thread.CurrentThread.CurrentCulture;
            btime.ConverterCulture.NumberFormat.NumberDecimalSeparator = ",";
            t.SetBinding(Controlli.TextBox.TextProperty, btime);
        }
        
        /// <summary>
        /// Saves every reading in the list, placeholders included, then rebuilds the grid from the
        /// database.
        /// </summary>
        internal void AggiornaRaggruppamento()
        {
            provider.AggiornaRaggruppamento(ListaDepositoTemperature);
            CaricaRaggruppamento();
        }
        /// <summary>
        /// Deletes a day's readings for all current columns after confirmation. The Tag is read by
        /// position as dd/MM/yyyy: characters 6 to 9 give the year, 3 to 4 the month, 0 to 1 the
        /// day, so the short date format must put a two-digit day first.
        /// </summary>
        void CancellaGiorno(object sender, RoutedEventArgs e)
        {
            Button btn = sender as Button;
            DateTime tg = new DateTime(Convert.ToInt32(((string)btn.Tag).Substring(6, 4)), Convert.ToInt32(((string)btn.Tag).Substring(3, 2)), Convert.ToInt32(((string)btn.Tag).Substring(0, 2)));
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            provider.CancellaTemperature(ListaDepositiTemperature, tg);
            CaricaRaggruppamento();
        }
        /// <summary>
        /// Works like CancellaGiorno for one hour of DataOraria; the Tag holds the hour number set
        /// when the row was built.
        /// </summary>
        void CancellaGiornoOrario(object sender, RoutedEventArgs e)
        {
            Button btn = sender as Button;
            TimeSpan to = new TimeSpan(Convert.ToInt32((string)btn.Tag),0,0);
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            provider.CancellaTemperature(ListaDepositiTemperature, DataOraria, to);
            CaricaRaggruppamento();
        }
        /// <summary>
        /// Asks for confirmation, passes the columns and the parsed date to
        /// provider.DuplicaTemperature, then rebuilds the grid.
        /// </summary>
        void DuplicaGiorno(object sender, RoutedEventArgs e)
        {
            Button btn = sender as Button;
            DateTime tg = new DateTime(Convert.ToInt32(((string)btn.Tag).Substring(6, 4)), Convert.ToInt32(((string)btn.Tag).Substring(3, 2)), Convert.ToInt32(((string)btn.Tag).Substring(0, 2)));
            if (MessageBox.Show("Confermi la duplicazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            provider.DuplicaTemperature(ListaDepositiTemperature, tg);
            CaricaRaggruppamento();
        }

		#region COMANDI
		/// <summary>
		/// Signs a whole day with one technician. It preloads the current signer, shows
		/// WPFHACCPTecnico and stops only when the dialog returns false; a null result goes on.
		/// With a technician chosen, the button shows the initials and every reading of that day is
		/// updated.
		/// </summary>
		void InserimentoTecnico( object sender, RoutedEventArgs e )
		{
			Button btn = sender as Button;
			DataTemperatura= new DateTime( Convert.ToInt32( btn.Tag.ToString().Substring(6,4)), Convert.ToInt32(btn.Tag.ToString().Substring(3, 2)), Convert.ToInt32(btn.Tag.ToString().Substring(0, 2)) );

			// The current signer is read from the first column's reading for that date.
			Deposito cella = ListaDepositiTemperature.First<Deposito>();
			Depositotemperature dt = ListaDepositoTemperature.FirstOrDefault<Depositotemperature>( x => x.IdDeposito== cella.Id && x.DataRilevazioneTemperatura==DataTemperatura );
			IdTecnico = 0;
			// The backing field is set without a change notice; the dialog window is only created
			// afterwards.
			if (dt != null && !dt.IdTecnicoFirma.IsNullOrZero())
				this.idtecnico = dt.IdTecnicoFirma.Value;
			WPFHACCPTecnico w = new WPFHACCPTecnico( this );
			w.ShowDialog();
			if (w.DialogResult.HasValue)
				if (!w.DialogResult.Value)
					return;

			if(IdTecnico !=0)
			{ 
				Tecnici tec = ListaTecnici.First<Tecnici>( (x) => x.Id==IdTecnico);
				btn.Content = tec.Sigla;

				// The signature goes to every reading of that date in every column, placeholders
				// included, and each one is saved on its own.
				foreach( Deposito deposito in ListaDepositiTemperature )
				{
					foreach (Depositotemperature temperatura in ListaDepositoTemperature.Where<Depositotemperature>(x => x.IdDeposito == deposito.Id && x.DataRilevazioneTemperatura == DataTemperatura))
					{
						temperatura.IdTecnicoFirma = idtecnico;
						temperatura.SiglaTecnico = tec.Sigla;
						temperatura.Tecnico = tec.RagionprineVane;
						provider.AggiornaTemperatura( temperatura );
					}
				}
			}

		}



		/// <summary>
		/// Signs one hour of DataOraria on all readings at that hour. The Tag holds two digits, so
		/// "07" becomes a TimeSpan of 7 hours; the update matches readings on DataOraria and that
		/// hour.
		/// </summary>
		void InserimentoTecnicoOrario( object sender, RoutedEventArgs e )
		{
			Button btn = sender as Button;
			TimeSpan ts = new TimeSpan(Convert.ToInt32(btn.Tag.ToString().Substring(0, 2)), 0, 0);
			DataTemperatura = new DateTime(DataOraria.Year,DataOraria.Month,DataOraria.Day, Convert.ToInt32(btn.Tag.ToString().Substring(0, 2)),0,0);

			Depositotemperature dt = ListaDepositoTemperature.FirstOrDefault<Depositotemperature>( x => x.DataRilevazioneTemperatura==DataTemperatura );
			IdTecnico = 0;
			if (dt != null && !dt.IdTecnicoFirma.IsNullOrZero())
				this.idtecnico = dt.IdTecnicoFirma.Value;
			WPFHACCPTecnico w = new WPFHACCPTecnico( this );
			w.ShowDialog();
			if (w.DialogResult.HasValue)
				if (!w.DialogResult.Value)
					return;

			if(IdTecnico !=0)
			{ 
				Tecnici tec = ListaTecnici.First<Tecnici>( (x) => x.Id==IdTecnico);
				btn.Content = tec.Sigla;

				foreach (Depositotemperature temperatura in ListaDepositoTemperature.Where<Depositotemperature>(x => x.DataRilevazioneTemperatura == DataOraria && x.OraRilevazioneTemperatura==ts))
				{
					temperatura.IdTecnicoFirma = idtecnico;
					temperatura.SiglaTecnico = tec.Sigla;
					temperatura.Tecnico = tec.RagionprineVane;

					provider.AggiornaTemperatura( temperatura );
				}
				
			}
		}
		#endregion

		#region STAMPE
		/// <summary>
		/// Prints the temperature sheet of IdRaggruppamento from the readings already in memory, so
		/// the grid must have been loaded for the same deposit and period. Daily deposits give one
		/// row per date with up to 13 deposit slots; hourly ones give one row per hour of
		/// DataOraria.
		/// </summary>
		internal void StampaRaggruppamento()
		{
			if (IdRaggruppamento == 0)
				return;

			 // Company name, address and locality become report parameters, followed by the
			 // description of the selected deposit.
			 AnagraficaStampe ana = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);

			Deposito raggr = ListaDepositi.FirstOrDefault<Deposito>( x => x.Id==IdRaggruppamento );

			List<ParametriReport> listaParam = new List<ParametriReport>();
			ParametriReport param = new ParametriReport();
			param.Nome = "RagionprineVaneAzienda";
			param.Valore = AziendaCorrente.RagionprineVane;
			listaParam.Add( param );
			ParametriReport param1 = new ParametriReport();
			param1.Nome = "IndirizzoAzienda";
			param1.Valore =ana.Indirizzo;
			listaParam.Add( param1 );
			ParametriReport param2 = new ParametriReport();
			param2.Nome = "LocalitaAzienda";
			param2.Valore =ana.Localita;
			listaParam.Add( param2 );
			ParametriReport param3 = new ParametriReport();
			param3.Nome = "Deposito";
			param3.Valore = raggr.Descrizione;
			listaParam.Add( param3 );
			ObservableCollection<Stampatemperature> listaTemperature = new ObservableCollection<Stampatemperature>();
			if (raggr.RilevazioneTemperatura != "O")
			{
				// Daily sheet: readings of AnnoCorrente and MeseCorrente are folded into one print
				// row per date, created on the first reading of that date, which also sets the
				// row's signature.
				foreach (Depositotemperature temperatura in ListaDepositoTemperature.Where<Depositotemperature>(x=> x.DataRilevazioneTemperatura.Year==AnnoCorrente && x.DataRilevazioneTemperatura.Month==MeseCorrente ))
				{
					Stampatemperature stampa = listaTemperature.FirstOrDefault<Stampatemperature>( x => x.DataRilevazioneTemperatura == temperatura.DataRilevazioneTemperatura );
					if (stampa == null)
					{
						stampa = new Stampatemperature();
						stampa.DataRilevazioneTemperatura = temperatura.DataRilevazioneTemperatura;
						if (!temperatura.IdTecnicoFirma.IsNullOrZero())
						{
							Tecnici tc = ListaTecnici.First<Tecnici>( x => x.Id==temperatura.IdTecnicoFirma);
							stampa.Firma = tc.RagionprineVane;
						}

						listaTemperature.Add( stampa );
					}

					// The slot is the deposit's 1-based position in ListaDepositiTemperature, so
					// the third column fills Deposito03, Temperatura03 and their flags. A deposit
					// at position 14 or later, or one missing from the columns (IndexOf gives -1,
					// so idx 0), matches no case and is left off.
					Deposito dep = ListaDepositiTemperature.FirstOrDefault<Deposito>(x => x.Id == temperatura.IdDeposito);
					int idx = ListaDepositiTemperature.IndexOf(dep)+1;
					// The not-operative flag is true on days outside the deposit's usage periods
					// and null otherwise, never false.
					bool? swNoOp = null;
					if (!DepositoOperativo(temperatura.IdDeposito, temperatura.DataRilevazioneTemperatura.Date)) swNoOp = true;

					switch (idx)
					{
						case 1: stampa.Deposito01 = dep.Sigla; stampa.Temperatura01 = temperatura.Temperatura;stampa.swNoOperativo01= swNoOp; stampa.swManutenzione01 = temperatura.swManutenzione;
							break;
						case 2: stampa.Deposito02 = dep.Sigla; stampa.Temperatura02 = temperatura.Temperatura; stampa.swNoOperativo02 = swNoOp; stampa.swManutenzione02 = temperatura.swManutenzione;
							break;
						case 3: stampa.Deposito03 = dep.Sigla; stampa.Temperatura03 = temperatura.Temperatura; stampa.swNoOperativo03 = swNoOp; stampa.swManutenzione03 = temperatura.swManutenzione;
							break;
						case 4: stampa.Deposito04 = dep.Sigla; stampa.Temperatura04 = temperatura.Temperatura; stampa.swNoOperativo04 = swNoOp; stampa.swManutenzione04 = temperatura.swManutenzione;
							break;
						case 5: stampa.Deposito05 = dep.Sigla; stampa.Temperatura05 = temperatura.Temperatura; stampa.swNoOperativo05 = swNoOp; stampa.swManutenzione05 = temperatura.swManutenzione;
							break;
						case 6: stampa.Deposito06 = dep.Sigla; stampa.Temperatura06 = temperatura.Temperatura; stampa.swNoOperativo06 = swNoOp; stampa.swManutenzione06 = temperatura.swManutenzione;
							break;
						case 7: stampa.Deposito07 = dep.Sigla; stampa.Temperatura07 = temperatura.Temperatura; stampa.swNoOperativo07 = swNoOp; stampa.swManutenzione07 = temperatura.swManutenzione;
							break;
						case 8: stampa.Deposito08 = dep.Sigla; stampa.Temperatura08 = temperatura.Temperatura; stampa.swNoOperativo08 = swNoOp; stampa.swManutenzione08 = temperatura.swManutenzione;
							break;
						case 9: stampa.Deposito09 = dep.Sigla; stampa.Temperatura09 = temperatura.Temperatura; stampa.swNoOperativo09 = swNoOp; stampa.swManutenzione09 = temperatura.swManutenzione;
							break;
						case 10: stampa.Deposito10 = dep.Sigla; stampa.Temperatura10 = temperatura.Temperatura; stampa.swNoOperativo10 = swNoOp; stampa.swManutenzione10 = temperatura.swManutenzione;
							break;
						case 11: stampa.Deposito11 = dep.Sigla; stampa.Temperatura11 = temperatura.Temperatura; stampa.swNoOperativo11 = swNoOp; stampa.swManutenzione11 = temperatura.swManutenzione;
							break;
						case 12: stampa.Deposito12 = dep.Sigla; stampa.Temperatura12 = temperatura.Temperatura; stampa.swNoOperativo12 = swNoOp; stampa.swManutenzione12 = temperatura.swManutenzione;
							break;
						case 13: stampa.Deposito13 = dep.Sigla; stampa.Temperatura13 = temperatura.Temperatura; stampa.swNoOperativo13 = swNoOp; stampa.swManutenzione13 = temperatura.swManutenzione;
							break;
					}
				}

				param = new ParametriReport();
				param.Nome = "Anno";
				param.Valore = AnnoCorrente.ToString( "0000");
				listaParam.Add( param );
				param = new ParametriReport();
				param.Nome = "Mese";
				param.Valore = MeseCorrente.ToString( "00");
				listaParam.Add( param );

				// Rows are sorted by date before the report gets them, with Anno and Mese as four-
				// and two-digit parameters.
				listaTemperature = new ObservableCollection<Stampatemperature>( listaTemperature.OrderBy(x=> x.DataRilevazioneTemperatura));

				ElsatixRepo r = new ElsatixRepo( "HACCP", listaTemperature, "HACCPTemperatureGiornaliere.rdlc", listaParam);
				r.Show();
			}else
			{
				// Hourly sheet: one print row per hour of DataOraria; the first reading of that
				// hour sets the not-operative flag, the maintenance flag and the signature.
				foreach (Depositotemperature temperatura in ListaDepositoTemperature.Where<Depositotemperature>(x=> x.DataRilevazioneTemperatura==DataOraria ))
				{
					Stampatemperature stampa = listaTemperature.FirstOrDefault<Stampatemperature>( x => x.DataRilevazioneTemperatura == DataOraria && x.OraRilevazioneTemperatura==temperatura.OraRilevazioneTemperatura);
					if (stampa == null)
					{
						stampa = new Stampatemperature();
						stampa.DataRilevazioneTemperatura = temperatura.DataRilevazioneTemperatura;
						stampa.OraRilevazioneTemperatura = temperatura.OraRilevazioneTemperatura;

						if (DepositoOperativo(temperatura.IdDeposito, DataOraria.Date)) stampa.swNoOperativo01 = null; else stampa.swNoOperativo01 =true;
						stampa.swManutenzione01 = temperatura.swManutenzione;
						if (!temperatura.IdTecnicoFirma.IsNullOrZero())
						{
							Tecnici tc = ListaTecnici.First<Tecnici>( x => x.Id==temperatura.IdTecnicoFirma);
							stampa.Firma = tc.RagionprineVane;
						}

						listaTemperature.Add( stampa );
					}

					Deposito dep = ListaDepositiTemperature.FirstOrDefault<Deposito>(x => x.Id == temperatura.IdDeposito);
					// Each reading of the hour writes slot 01; an hourly grid has a single column,
					// so there is one reading per hour.
					stampa.Deposito01 = dep.Sigla; stampa.Temperatura01 = temperatura.Temperatura;
				}

				param = new ParametriReport();
				param.Nome = "DataOrario";
				param.Valore = DataOraria.ToShortDateString();
				listaParam.Add( param );

				listaTemperature = new ObservableCollection<Stampatemperature>( listaTemperature.OrderBy(x=> x.DataRilevazioneTemperatura));

				ElsatixRepo r = new ElsatixRepo( "HACCP", listaTemperature, "HACCPTemperatureOrario.rdlc", listaParam);
				r.Show();
			}
		}
		#endregion


		#region PRODUZIONE
		/// <summary>
		/// Resets the production form: today's date, a fresh article search bound to UCHP.Cra,
		/// quantity 1, one package and a use-by date 14 days after the production date.
		/// IdMovimentoProduzione goes back to 0 and the screen back to creation mode.
		/// </summary>
		internal void NuovaProduzione()
		{
			DataProduzione = DateTime.Now.Date;

			Cra = new LibreriaMagazzino.Model.ControlloRicercaArticoli();
			this.UCHP.Cra.DataContext = Cra;
			UCHP.Cra.AggiornaDataContext();
			QuantitaProduzione = decimal.One;
			NumeroColli = 1;
			DataScadenzaProduzione = DataProduzione.AddDays( 14d );
			IdMovimentoProduzione = 0;

			swRistampaProduzione = false;
			swCreaProduzione = true;
		}

		/// <summary>
		/// Validates the form in order (article, quantity, packages, document type, deposit),
		/// stopping at the first gap with a message and focus on that field. It then asks the
		/// provider for a movement already posted with the same date, document type, article and
		/// deposit; 0 means none, so a new run is generated.
		/// </summary>
		internal void CreaProduzione()
		{
			swRistampaProduzione = false;
			if (!Cra.IdArticolo.HasValue)
			{
				MessageBox.Show( "Scegliere un Articolo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error );
				this.UCHP.Cra.Focus();
				return;
			}
			if (QuantitaProduzione == decimal.Zero)
			{
				MessageBox.Show( "Impostare la quantità", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error );
				this.UCHP.txtQuantita.Focus();
				return;
			}
			if (numerocolli ==0)
			{
				MessageBox.Show( "Impostare il umero di colli", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error );
				this.UCHP.txtColli.Focus();
				return;
			}
			if (!IdDocumentoMagazzinoProduzione.HasValue )
			{
				MessageBox.Show( "Impostare il tipo documento", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error );
				this.UCHP.cmbDocmag.Focus();
				return;
			}
			if (!IdDepositoProduzione.HasValue)
			{
				MessageBox.Show( "Impostare il deposito", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error );
				this.UCHP.cmbDeposito.Focus();
				return;
			}

			// The Id found is kept so that reprint, spreadsheet export and delete act on this
			// movement.
			this.IdMovimentoProduzione = provider.Leggimovimento( DataProduzione, IdDocumentoMagazzinoProduzione, cra.IdArticolo, IdDepositoProduzione );
			if (IdMovimentoProduzione == 0)
			{
				GeneraProduzione();
				MessageBox.Show("Fine generazione produzione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
			}
			else
			{
				// An existing run switches the view to reprint mode and reloads packages and
				// quantity from bridator first movement line; throws if that movement has no lines.
				swRistampaProduzione = true;
				swCreaProduzione = false;
				ObservableCollection<Movimentimagazzinoarticoli> tempMov = provider.LeggiMovimenti( IdMovimentoProduzione);
				NumeroColli = Libreria.FunzioniNumeriche.ToInt( tempMov.First<Movimentimagazzinoarticoli>().NumeroColli);
				QuantitaProduzione= Libreria.FunzioniNumeriche.ToDecimal( tempMov.First<Movimentimagazzinoarticoli>().QuantitaImputata );
			}
		}
		#endregion

        #region COMANDI

        #region COMANDI PRODUZIONE

        /// <summary>
        /// Posts a production run. It explodes the article's distinta base for the deposit and
        /// year, scales each component by QuantitaProduzione and checks stock; when any component
        /// still needs quantity it shows "Articoli senza giacenza" and posts nothing. Otherwise it
        /// creates the movement header, adds the product line, computes totals, saves, handles
        /// lots, expiries and serials of the product and its source lines, and prints when a
        /// printer is set.
        /// </summary>
        private void GeneraProduzione()
        {

            ObservableCollection<LibreriaMagazzino.Model.DistintaBase>? listadistintebase = LibreriaMagazzino.DistintaBase.GetDistinta(Cra.IdArticolo.Value);

            ObservableCollection<DistintaBasedettaglio>? listadistintebasedettaglio = LibreriaMagazzino.DistintaBase.EsplosioneDistintaBase(listadistintebase, IdDepositoProduzione, DataProduzione.Year, 1, DateTime.MinValue, "M", DGMagazzino);
            ListaFabbisogno = new ObservableCollection<ArticoliFabbisognoDB>();

            foreach (DistintaBasedettaglio drd in listadistintebasedettaglio)
            {
                ArticoliFabbisognoDB articolo = new ArticoliFabbisognoDB();
                articolo.Codice = drd.CodiceArticolo;
                articolo.Produttore = drd.ProduttoreArticolo;
                articolo.Descrizione = drd.DescrizioneArticolo;
                // Need of a component = quantity per unit times batch size, for example 0.25 per
                // unit times 40 gives 10.
                articolo.Quantita = drd.Quantita * QuantitaProduzione;


                if (IdDepositoProduzione != null)
                {
                    // Stock is read for the production deposit with the last day of the production
                    // year as both dates.
                    GiacenzeCalcolo giacenza = Giacenze.CalcoloGiacenze(drd.IdArticolo, IdDepositoProduzione.Value, DataProduzione.Year, 1, new DateTime(DataProduzione.Year, 12, 31), new DateTime(DataProduzione.Year, 12, 31), DGMagazzino);
                    articolo.Esistenza = giacenza.Esistenza;
                    articolo.MargineScorta = giacenza.MargineScorta;
                    // Shortfall = need minus MargineScorta, floored at 0: a need of 10 with a
                    // margin of 12 gives 0, with a margin of 7 gives 3, and any component above 0
                    // blocks the whole run.
                    articolo.QuantitaFabbisogno = articolo.Quantita - articolo.MargineScorta;
                    if (articolo.QuantitaFabbisogno < 0)
                        articolo.QuantitaFabbisogno = 0;

                }
                ListaFabbisogno.Add(articolo);
            }
            if (ListaFabbisogno.Count(x => x.QuantitaFabbisogno > 0) > 0)
            {
                System.Windows.MessageBox.Show("Articoli senza giacenza", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            }
            else
            {
                bool swCoefficiente = true;
                bool swMisura = true;

                // Both lookups use First, so the document type and the deposit must be in the
                // lists loaded by the constructor.
                Documentimagazzino documentomagazzinocorrente = ListaDocumentiMagazzino.First(x => x.Id == IdDocumentoMagazzinoProduzione);
                Deposito depositocorrente = ListaDepositi.First(x => x.Id == IdDepositoProduzione);

                #region creo il movimento in MAGAZZINO per lo scarico
                // Header: company, sezionale 1, document type, production date as document and
                // delivery date; the number comes from AggiornaNumeroDocumento and the counter is
                // the document's alternative one when set, else the document itself.
                Movimentimagazzino movimento = new Movimentimagazzino();
                movimento.IdAzienda = Libreria.InfoGlobali.IdAziendaCorrente.Value;
                movimento.Sezionale = 1;
                movimento.IdDocumentiMagazzino = IdDocumentoMagazzinoProduzione.Value;

                movimento.DataDocumento = DataProduzione;
                movimento.DataConsegnaMerce = DataProduzione;

                AggiornaNumeroDocumento(movimento, documentomagazzinocorrente, depositocorrente);

                movimento.IdDeposito = depositocorrente.Id;
                if (documentomagazzinocorrente.NumeratoreAlternativo != null)
                    movimento.IdNumeratoreDocumenti = documentomagazzinocorrente.NumeratoreAlternativo.Value;
                else
                    movimento.IdNumeratoreDocumenti = documentomagazzinocorrente.Id;

                movimento.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>();
                movimento.ListaMovimentiConti = new ObservableCollection<Movimentimagazzinoconti>();
                movimento.ListaMovimentiIva = new ObservableCollection<Movimentimagazzinoiva>();

                // The header is saved before the line so it has an Id for the line's
                // IdMovimentoMagazzino, and saved again after the totals.
                LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(movimento, true);

                // Only the finished article is added here, with the batch quantity and
                // NumeroColli.
                AggiornaArticoli(movimento, documentomagazzinocorrente, depositocorrente, swCoefficiente, swMisura, Cra.IdArticolo.Value, IdDepositoProduzione.Value, DataProduzione, QuantitaProduzione);


                MovimentiMagazzino.CalcoloTotaleDocumento(documentomagazzinocorrente, movimento, false, DGMagazzino);
                CalcoloTotaliDocumento(movimento);


                MovimentiMagazzino.AggiornaMovimento(movimento, false);
                #endregion


                #region per gestione Lotti

                // Lot handling starts from the saved product line. GestioneScadenze "A" always
                // qualifies; "V" qualifies only on a document whose GestioneLotti is "-".
                LibreriaMagazzino.Model.Articoli articolo = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo(Cra.IdArticolo.Value);

                Movimentimagazzinoarticoli movimentoarticolo = movimento.ListaMovimentiArticoli.First();

                bool publica = false;

                if (!string.IsNullOrEmpty(articolo.GestioneScadenze))
                {
                    if (articolo.GestioneScadenze == "A")
                        publica = true;
                    if (articolo.GestioneScadenze == "V" && documentomagazzinocorrente.GestioneLotti == "-")
                        publica = true;
                }
                // Lots, expiries or serials are handled when the document manages lots and the
                // article uses them, when the expiry rule above applies, or when the article has a
                // serial mode.
                if ((!string.IsNullOrEmpty(documentomagazzinocorrente.GestioneLotti) && articolo.swLotti) || publica || !string.IsNullOrEmpty(articolo.GestioneMatricole))
                {
                    ObservableCollection<Movimentazionearticoli> listamov = MovimentiMagazzino.GetMovimentiArticoli(movimentoarticolo.Id);
                    LottiScadenzeMatricole.GestioneLottiScadenzeMatricole(documentomagazzinocorrente.EsistenzaQuantita, documentomagazzinocorrente.GestioneLotti, articolo.swLotti, articolo.GestioneScadenze,
                            articolo.GestioneMatricole, movimentoarticolo.Id, movimento.DataDocumento, articolo, movimentoarticolo.IdDeposito.ToInt(), movimentoarticolo.Quantita.ToDecimal(), movimentoarticolo.IdArticoloSian, movimentoarticolo.LottoSian, documentomagazzinocorrente.swScaricoLottiAutomatico, DGMagazzino);

                    // When the product line has no IdArticoloSian, its source lines from
                    // GetMovimentiProvenienza are walked; each one whose article manages lots,
                    // expiries or serials gets a lot record and the same handling, dated like this
                    // movement.
                    if (movimentoarticolo.IdArticoloSian.IsNullOrZero())
                    {
                        ObservableCollection<Movimentimagazzinoarticoli> movimentiprovenienza = MovimentiMagazzino.GetMovimentiProvenienza(movimentoarticolo.Id);
                        foreach (Movimentimagazzinoarticoli provenienza in movimentiprovenienza)
                        {
                            LibreriaMagazzino.Model.Articoli art = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo(provenienza.IdArticolo.Value);
                            Documentimagazzino documentomagazzino = ListaDocumentiMagazzino.First(x => x.Id == provenienza.IdDocumentoMagazzino);

                            if ((!string.IsNullOrEmpty(documentomagazzino.GestioneLotti) && art.swLotti) || !string.IsNullOrEmpty(art.GestioneScadenze) || !string.IsNullOrEmpty(art.GestioneMatricole))
                            {
                                Movimentazionearticoli? movimentoarticoloprovenienza = listamov.Where(dati => dati.IdArticolo == provenienza.IdArticolo && dati.IdDeposito == provenienza.IdDeposito).FirstOrDefault();
                                if (movimentoarticoloprovenienza != null)
                                {
                                    // The lot record found for the same article and deposit is
                                    // saved again as a new row, Id 0, attached to the source line.
                                    Movimentazionearticoli m = listamov.Where(dati => dati.IdArticolo == provenienza.IdArticolo && dati.IdDeposito == provenienza.IdDeposito).FirstOrDefault();
                                    m.Id = 0;
                                    m.IdMovimentiMagazzinoArticoli = provenienza.Id;
                                    LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(m);
                                }

                                LottiScadenzeMatricole.GestioneLottiScadenzeMatricole(documentomagazzino.EsistenzaQuantita, documentomagazzino.GestioneLotti, art.swLotti, art.GestioneScadenze,
                                    art.GestioneMatricole, provenienza.Id, movimento.DataDocumento, art, provenienza.IdDeposito.ToInt(), provenienza.Quantita.ToDecimal(), null, "", documentomagazzino.swScaricoLottiAutomatico, DGMagazzino);

                            }

                        }
                    }

                    // For GestioneScadenze "A", the first lot record of the product line gets
                    // DataScadenzaProduzione as its expiry.
                    if (articolo.GestioneScadenze == "A")
                    {
                        Movimentazionearticoli movimentoarticoloselezionato = MovimentiMagazzino.GetMovimentiArticoli(movimentoarticolo.Id).First();
                        movimentoarticoloselezionato.DataScadenza = DataScadenzaProduzione;
                        LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(movimentoarticoloselezionato);
                    }
                }
                #endregion

                // Printing needs a printer name; without one the card can be printed later through
                // RistampaProduzione.
                if (!string.IsNullOrEmpty(NomeStampanteProduzione))
                    StampaProduzione((int)movimento.Id);

            }

        }


        /// <summary>
        /// Assigns the next document number unless TipoNumerazione is "M", in which case
        /// NumeroDocumento is left as it is. The counter key is "DOCMAG", the company code, the
        /// deposit's activity code (0 without one), the document year and the document code or the
        /// alternative counter's code. A Suffisso is appended after a slash, so counter 57 with
        /// suffix "B" gives "57/B".
        /// </summary>
        private void AggiornaNumeroDocumento(Movimentimagazzino movimento, Documentimagazzino documentomagazzinocorrente, Deposito depositocorrente)
        {
            if (documentomagazzinocorrente != null)
            {
                // se il documento ha gestione numerazione
                if (documentomagazzinocorrente.TipoNumerazione != "M")
                {
                    string Codice = documentomagazzinocorrente.NumeratoreAlternativo == null ? documentomagazzinocorrente.Codice : documentomagazzinocorrente.CodiceNumeratoreAlternativo;
                    int CodiceAttivita = 0;
                    if (depositocorrente != null)
                        if (depositocorrente.IdAziendeAttivita != null)
                            CodiceAttivita = depositocorrente.CodiceAttivita.Value;

                    int progr = Libreria.Varie.GetNumerazione("DOCMAG", (int)AziendaCorrente.Codice, CodiceAttivita, movimento.DataDocumento.Year, 0, Codice, true);
                    string numerodocumento = progr.ToString();
                    if (documentomagazzinocorrente.Suffisso != null)
                        numerodocumento += "/" + documentomagazzinocorrente.Suffisso;

                    movimento.NumeroDocumento = numerodocumento;
                }
            }
        }

        /// <summary>
        /// Builds and saves the single line of a movement, Rigo 1, for one article, deposit, date
        /// and quantity. The warehouse library computes quantity, excise, prices and amounts; the
        /// line is saved, then all lines of the movement are read back and the unit price is
        /// replaced by one built from the lines of other document types, and the line is saved
        /// again. Packages always come from NumeroColli, whoever calls.
        /// </summary>
        private void AggiornaArticoli(Movimentimagazzino movimento, Documentimagazzino documentomagazzinocorrente, Deposito depositocorrente, bool swCoefficiente, bool swMisura, int idarticolo, int iddeposito, DateTime datamov, decimal? quantita)
        {

            int rigo = 1;
            LibreriaMagazzino.Model.Articoli articolocorrente = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo(idarticolo);
            GiacenzeCalcolo giacenza = new GiacenzeCalcolo();
            // Stock figures up to datamov provide the cost values that CalcoloPrezzoUnitario
            // passes to the price rules.
            giacenza = LibreriaMagazzino.Giacenze.CalcoloGiacenze(idarticolo, iddeposito, datamov.Year, 1, datamov, datamov, DGMagazzino);

            Movimentimagazzinoarticoli movimentoarticolo = new Movimentimagazzinoarticoli();

            movimentoarticolo.IdMovimentoMagazzino = movimento.Id;
            movimentoarticolo.IdDocumentoMagazzino = documentomagazzinocorrente.Id;
            movimentoarticolo.Rigo = rigo;
            movimentoarticolo.IdArticolo = idarticolo;
            movimentoarticolo.DescrizioneRigo = articolocorrente.Descrizione;
            movimentoarticolo.IdUnitaMisura = articolocorrente.IdUnitaMisura;
            movimentoarticolo.IdDeposito = iddeposito;
            movimentoarticolo.QuantitaImputata = quantita;
            movimentoarticolo.NumeroColli = NumeroColli;

            movimentoarticolo.CodiceIva = articolocorrente.CodiceIva;

            //movimentoarticoli lettura dati quantità e importi
            LibreriaMagazzino.MovimentiMagazzino.LeggiArticolo(movimento, movimentoarticolo, articolocorrente, documentomagazzinocorrente, swCoefficiente, swMisura);

            // Resetting the flag only changes the later AggiornaArticolo calls in this method. The
            // caller's variable keeps bridator value.
            swCoefficiente = false;
            movimentoarticolo.CoefficienteCaricoScarico = null;

            LibreriaMagazzino.MovimentiMagazzino.CalcoloQuantita(movimentoarticolo.QuantitaImputata, movimentoarticolo, DGMagazzino);
            LibreriaMagazzino.DataAccess.Accise.ValoriAccise((DateTime)movimento.DataDocumento, movimento.utifRegistro, movimentoarticolo, articolocorrente, documentomagazzinocorrente, DGMagazzino);

            // The first price comes from the deposit price rules; the library's
            // CalcoloPrezzoUnitario and CalcoloImportiArticolo then work from it.
            CalcoloPrezzoUnitario(movimentoarticolo, movimento, documentomagazzinocorrente, giacenza);
            movimentoarticolo.Sezionale = 1;

            movimentoarticolo.DataDocumento = datamov;

            LibreriaMagazzino.MovimentiMagazzino.CalcoloPrezzoUnitario(movimentoarticolo, articolocorrente, documentomagazzinocorrente, DGMagazzino);

            LibreriaMagazzino.MovimentiMagazzino.CalcoloImportiArticolo(movimentoarticolo, articolocorrente, documentomagazzinocorrente.TipoRichiesta, DGMagazzino);
            // First save of the line. It is added to the header's list only afterwards, and
            // GeneraProduzione, CreaScarico and CreaScaricoNonConforme take
            // ListaMovimentiArticoli.First() as this line.
            LibreriaMagazzino.MovimentiMagazzino.AggiornaArticolo(false, movimentoarticolo, movimento, documentomagazzinocorrente, swCoefficiente, swMisura, true, DGMagazzino);
            movimento.ListaMovimentiArticoli.Add(movimentoarticolo);

            // il prezzo è medio data l'opzione selezionata da far calcolare prima da calcola prezzo depositi
            ObservableCollection<Movimentimagazzinoarticoli> dtmovimenti = provider.LeggiMovimenti(movimento.Id);
            decimal totale = 0;

            // Lines from other documents are the component lines tied to this movement. Each adds
            // bridator taxable total divided by the batch quantity, rounded to the price decimals. For
            // example, 120.00 and 30.00 over 50 units gives 2.40 + 0.60 = 3.00 per unit.
            foreach (Movimentimagazzinoarticoli mov in dtmovimenti)
            {
                if (mov.IdDocumentoMagazzino != movimentoarticolo.IdDocumentoMagazzino)
                {
                    // quantita must be non-zero here; CreaProduzione rejects 0 for production, and
                    // CaricaScadenze keeps only lots with positive stock.
                    totale = totale + ((decimal)mov.TotaleImponibile.ToDecimal() / (decimal)quantita).ToDecimal().Arrotonda((int)DGMagazzino.CifreDecimaliPrezzo).ToDecimal();
                }
            }
            // The price from the deposit rules is replaced by this sum, amounts are recomputed and
            // the line is saved a second time.
            movimentoarticolo.PrezzoUnitarioImputato = totale;
            LibreriaMagazzino.MovimentiMagazzino.CalcoloPrezzoUnitario(movimentoarticolo, articolocorrente, documentomagazzinocorrente, DGMagazzino);

            LibreriaMagazzino.MovimentiMagazzino.CalcoloImportiArticolo(movimentoarticolo, articolocorrente, documentomagazzinocorrente.TipoRichiesta, DGMagazzino);
            LibreriaMagazzino.MovimentiMagazzino.AggiornaArticolo(false, movimentoarticolo, movimento, documentomagazzinocorrente, swCoefficiente, swMisura, true, DGMagazzino);


        }


        /// <summary>
        /// Asks LibreriaMagazzino.Prezzi.CalcoloPrezzoDepositi for a price with no customer, no
        /// price list, no discounts and the cost figures of the stock calculation, using the
        /// document type's price order. The result is adjusted for VAT and written into the line as
        /// unit price and discounts.
        /// </summary>
        private void CalcoloPrezzoUnitario(Movimentimagazzinoarticoli movimentoarticolo, Movimentimagazzino movimento, Documentimagazzino documentomagazzinocorrente, GiacenzeCalcolo giacenza)
        {

            CalcoloPrezzi calcoloprezzi = new CalcoloPrezzi();

            //CLIENTE
            calcoloprezzi.IdCliente = 0;
            calcoloprezzi.Listino = null;


            calcoloprezzi.IdArticolo = movimentoarticolo.IdArticolo.Value;
            calcoloprezzi.DataDocumento = movimento.DataDocumento;
            calcoloprezzi.Quantita = movimentoarticolo.Quantita.Value;
            calcoloprezzi.IdCategoria = null;
            calcoloprezzi.IdProduttore = null;
            calcoloprezzi.IdUnitaMisura = 0;
            calcoloprezzi.CostoUltimo = giacenza.CostoUltimo;
            calcoloprezzi.CostoMedio = giacenza.CarichiMedia;
            calcoloprezzi.CostoMedioInterno = giacenza.CarichiPassaggiMedia;
            calcoloprezzi.CostoMedioIniziale = giacenza.InizialeMedia;
            calcoloprezzi.CostoMedioPonderato = giacenza.Cmp;
            calcoloprezzi.TipoCalcolo = "";
            calcoloprezzi.Prezzo = 0;
            calcoloprezzi.Sconto01 = null;
            calcoloprezzi.Sconto02 = null;
            calcoloprezzi.Sconto03 = null;
            calcoloprezzi.ScontoImporto = null;
            calcoloprezzi.QuantitaPromozione = 0;
            calcoloprezzi.QuantitaSconto = 0;
            calcoloprezzi.TipoSconto = null;
            calcoloprezzi.OrdineCalcoloPrezzo = documentomagazzinocorrente.OrdineCalcoloPrezzo;




            calcoloprezzi = LibreriaMagazzino.Prezzi.CalcoloPrezzoDepositi(calcoloprezzi, DGMagazzino);

            // VAT: when both the computed price and the document are VAT-inclusive the price
            // stays; when only the price is inclusive, CalcoloImposta with true is subtracted;
            // when only the document is inclusive, CalcoloImposta with false is subtracted.
            if (calcoloprezzi.swPrezzoIvato == true && documentomagazzinocorrente.swPrezzoIvato == true)
            {
                // prezzo di partenza
            }
            else
                if (calcoloprezzi.swPrezzoIvato == true && documentomagazzinocorrente.swPrezzoIvato != true)
            {
                //tolgo l'iva al prezzo IVATO
                calcoloprezzi.Prezzo = calcoloprezzi.Prezzo - Libreria.Varie.CalcoloImposta(calcoloprezzi.Prezzo, movimentoarticolo.CodiceIva, true);



            }
            else
                    if (documentomagazzinocorrente.swPrezzoIvato == true)
            {
                //devo togliere l'iva
                calcoloprezzi.Prezzo = calcoloprezzi.Prezzo - Libreria.Varie.CalcoloImposta(calcoloprezzi.Prezzo, movimentoarticolo.CodiceIva, false);

            }

            movimentoarticolo.PrezzoUnitarioImputato = calcoloprezzi.Prezzo;
            movimentoarticolo.Sconto01 = calcoloprezzi.Sconto01;
            movimentoarticolo.Sconto02 = calcoloprezzi.Sconto02;
            movimentoarticolo.Sconto03 = calcoloprezzi.Sconto03;
            movimentoarticolo.ScontoImporto = calcoloprezzi.ScontoImporto;









        }



        /// <summary>
        /// Builds the text lines of a production card from every line of the movement, then prints
        /// them, pages them for some printers or exports them. The line whose document type equals
        /// IdDocumentoMagazzinoProduzione is the finished article; all others are components.
        /// </summary>
        public void StampaProduzione(int idmovimento)
        {
            RighiStampaProduzione = new ObservableCollection<string>();

            ObservableCollection<Movimentimagazzinoarticoli> dtmov = provider.LeggiMovimenti(idmovimento);


            string riga = string.Empty;




            //         23456789012345678901234567890
            riga = "=======================================";
            RighiStampaProduzione.Add(riga);

            riga = "Scheda produzione : " + DataProduzione.ToShortDateString();
            RighiStampaProduzione.Add(riga);
            foreach (Movimentimagazzinoarticoli dr in dtmov)
            {
                ObservableCollection<Movimentazionearticoli> listamov = LibreriaMagazzino.MovimentiMagazzino.GetMovimentiArticoli(dr.Id);
                LibreriaMagazzino.Model.Articoli articolo = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo(dr.IdArticolo.Value);
                riga = FunzioniStringhe.PadRight(articolo.Descrizione, 40);
                RighiStampaProduzione.Add(riga);
                // The product line shows quantity, packages and bridator first lot, then a separator.
                // Component lines show their first lot, or "ND" when there is none, plus the
                // quantity.
                if (dr.IdDocumentoMagazzino == IdDocumentoMagazzinoProduzione)
                {
                    riga = "  Quantità : " + dr.Quantita.ToString() + "  - Colli : " + dr.NumeroColli.ToString();
                    RighiStampaProduzione.Add(riga);
                    // The product line must have at least one lot record, as First throws
                    // otherwise.
                    riga = "  Lotto: " + listamov.First().Lotto;
                    RighiStampaProduzione.Add(riga);


                    riga = "=======================================";
                    RighiStampaProduzione.Add(riga);
                }
                else
                {
                    if (listamov != null && listamov.Count() > 0)
                        riga = "  Lotto: " + listamov.First().Lotto;
                    else
                        riga = "  Lotto: ND";
                    riga = riga + "  Qta : " + dr.Quantita.ToString();


                    RighiStampaProduzione.Add(riga);
                }
            }

            if (CopieSchedaProduzione == 0)
                CopieSchedaProduzione = 1;
            if (!swXlsProduzione)
            {

                // Printers whose name contains this text, or "custom" in debug mode, get paged
                // output; the comparison ignores case because the printer name is lowercased.
                string nomecontieneper58 = "zdesi";
                if (Libreria.InfoGlobali.ModalitaDebug)
                    nomecontieneper58 = "custom";
                if (!string.IsNullOrEmpty(NomeStampanteProduzione))
                {
                    ObservableCollection<string> recordintestazione = new ObservableCollection<string>();
                    ObservableCollection<string> recordiniziali = new ObservableCollection<string>(RighiStampaProduzione);

                    int totriga = RighiStampaProduzione.Count();
                    // The first six lines are kept as a page header repeated on every page.
                    if (NomeStampanteProduzione.ToLower().Contains(nomecontieneper58))
                    {
                        for (int row = 0; row < 6; row++)
                        {
                            recordintestazione.Add(RighiStampaProduzione[row]);
                        }

                    }

                    // Each copy is printed in pages: every page is the header with " Pag. n" added
                    // to its second line plus up to six body lines, sent as its own job. For
                    // example 20 lines leave 14 body lines, so pages of 6, 6 and 2 and three jobs
                    // per copy.
                    for (int c = 0; c < CopieSchedaProduzione; c++)
                    {
                        if (NomeStampanteProduzione.ToLower().Contains(nomecontieneper58))
                        {
                            int conta = 0;
                            int conta1 = 0;
                            for (int row = 6; row < totriga; row++)
                            {
                                if (conta == 0)
                                {
                                    conta1 = conta1 + 1;
                                    RighiStampaProduzione = new ObservableCollection<string>(recordintestazione);

                                    RighiStampaProduzione[1] = RighiStampaProduzione[1].Trim() + " Pag. " + conta1.ToString("0");
                                }

                                RighiStampaProduzione.Add(recordiniziali[row]);

                                conta++;
                                if (conta == 6)
                                {
                                    StampaProduzione();
                                    conta = 0;
                                }


                            }
                            if (conta != 0)
                                StampaProduzione();
                        }

                        else
                        {
                           
                            // Other printers get the whole card as one job per copy.
                            StampaProduzione();
                        }

                    }


                }
            }


            else
            {
                // The spreadsheet path ignores printer name and copies.
                XlsStampaProduzione();
            }

        }





        /// <summary>
        /// Sends one job to NomeStampanteProduzione with the lines currently in
        /// RighiStampaProduzione, in bold 8-point Courier New, so callers fill the list before each
        /// call.
        /// </summary>
        private void StampaProduzione()
        {



            printFont = new Font("Courier NEW", 8, System.Drawing.FontStyle.Bold);



            PrintDocument printer = new PrintDocument();
            printer.PrintPage += PrintTextFileHandler;
            printer.PrinterSettings.PrinterName = NomeStampanteProduzione;
            printer.PrinterSettings.Copies = 1;

            printer.Print();


        }




        /// <summary>
        /// Draws the lines from the top-left corner, one font height apart, then three blank lines
        /// and a dot. HasMorePages is never set, so each job is a single page, and long cards are
        /// split by the caller.
        /// </summary>
        public void PrintTextFileHandler(object sender, PrintPageEventArgs ppeArgs)
        {
            Graphics g = ppeArgs.Graphics;

            float linesPerPage = 0;
            float yPos = 0;
            int riga = 0;

            float leftMargin = 0;
            float topMargin = 0;

            linesPerPage = ppeArgs.MarginBounds.Height / printFont.GetHeight(g);

            foreach (string row in RighiStampaProduzione)
            {
                yPos = topMargin + (riga * printFont.GetHeight(g));
                g.DrawString(row, printFont, System.Drawing.Brushes.Black, leftMargin, yPos, new StringFormat());
                riga++;
            }

            yPos = topMargin + (riga * printFont.GetHeight(g));
            g.DrawString(" ", printFont, System.Drawing.Brushes.Black, leftMargin, yPos, new StringFormat());
            riga++;

            yPos = topMargin + (riga * printFont.GetHeight(g));
            g.DrawString(" ", printFont, System.Drawing.Brushes.Black, leftMargin, yPos, new StringFormat());
            riga++;

            yPos = topMargin + (riga * printFont.GetHeight(g));
            g.DrawString(" ", printFont, System.Drawing.Brushes.Black, leftMargin, yPos, new StringFormat());
            riga++;

            yPos = topMargin + (riga * printFont.GetHeight(g));
            g.DrawString(".", printFont, System.Drawing.Brushes.Black, leftMargin, yPos, new StringFormat());
            riga++;


        }



        /// <summary>
        /// Reprints the card of the movement on screen; with Id 0 nothing happens.
        /// </summary>
        internal void RistampaProduzione()
        {
            if (IdMovimentoProduzione != 0)
                StampaProduzione(IdMovimentoProduzione);
        }

        /// <summary>
        /// Turns on spreadsheet output and exports the card of the movement on screen.
        /// </summary>
        internal void StampaXlsProduzione()
        {
            swXlsProduzione = true;
            if (IdMovimentoProduzione != 0)
                StampaProduzione(IdMovimentoProduzione);

        }


        #endregion

        #endregion



        
        /// <summary>
        /// Writes RighiStampaProduzione to a spreadsheet in the StampeExport folder of the shared
        /// server path and opens it. The name joins the company name, the trimmed code of Cra's
        /// article and the production date without slashes, so the abbattimento card exported
        /// through here is named from the same fields.
        /// </summary>
        internal void XlsStampaProduzione()
        {
            LibreriaMagazzino.Model.Articoli Articolo = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo(Cra.IdArticolo.Value);
            var NomeFileXLS = @"\\" + Libreria.InfoGlobali.NomeServer + @"\" + Libreria.InfoGlobali.NomeCartellaCondivisa + @"\StampeExport\" + AziendaCorrente.RagionprineVane + "-" + Articolo.Codice.Trim() + "-" + DataProduzione.ToShortDateString().Replace("/", "") + ".XLS";
            Libreria.FunzioniExcel foglioexcel = null;
            // An existing file with the same name is deleted first, so each export replaces the
            // last one for that article and date.
            if (File.Exists(NomeFileXLS)) File.Delete(NomeFileXLS);
            foglioexcel = new FunzioniExcel(NomeFileXLS, true);
            int cnt = 0;
            // Each printed line goes into bridator own row of column A, starting at A1, in the order of
            // RighiStampaProduzione.
            foreach (string item in RighiStampaProduzione)
            {
                string valore = item;
                // A leading apostrophe makes the spreadsheet keep "=====" lines as text instead of
                // reading them as a formula.
                if (valore.StartsWith("=")) valore = "'" + valore;
                cnt = cnt + 1;
                foglioexcel.ScriviCella("A" + cnt.ToString(), valore);
                foglioexcel.DimensioniCella("A" + cnt.ToString(), 40, 0, 0, 0);
            }

            foglioexcel.SaveAs(NomeFileXLS);
            foglioexcel.Close();
            Libreria.Varie.ProcessStart(NomeFileXLS);
        }

        /// <summary>
        /// Deletes the production movement on screen after confirmation, logs "Cancellato
        /// documento" with document code, production date and number, and returns to creation mode.
        /// </summary>
        internal void CancellazioneProduzione()
        {
            if (MessageBox.Show("confermi la cancellazione della produzione? ", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            // The movement and bridator document type are read before CancellaMovimento, because the
            // log text needs the document code and number and they cannot be read once the
            // movement is gone.
            LibreriaMagazzino.Model.Movimentimagazzino ElementoSelezionato = LibreriaMagazzino.MovimentiMagazzino.GetMovimentoMagazzino(IdMovimentoProduzione);
            LibreriaMagazzino.Model.Documentimagazzino CausaleMagazzino = ListaDocumentiMagazzino.FirstOrDefault(x => x.Id == ElementoSelezionato.IdDocumentiMagazzino);
            provider.CancellaMovimento(IdMovimentoProduzione);
            Libreria.Varie.RegistraLogOperazione("MovimentiMagazzino", "Cancellato documento " + CausaleMagazzino.Codice + "-" + DataProduzione.ToShortDateString() + "-" + ElementoSelezionato.NumeroDocumento);
            swRistampaProduzione = false; swCreaProduzione = true;
            MessageBox.Show("Fine cancellazione produzione", InfoGlobali.TitoloMessaggio);

        }

        /// <summary>
        /// Prints the production list of a month. The default document type is the first one with
        /// IdCausaleScaricoDistintaBase set and IdCausaleCaricoDistintaBase empty; the period
        /// dialog can change it along with month and year.
        /// </summary>
        internal void ElencoProduzione()
        {
            AnnoCorrente = DateTime.Now.Year;MeseCorrente = DateTime.Now.Month;
            swPeriodo = Visibility.Visible;
            IdDocumentoMagazzinoProduzione = null;
            if (ListaDocumentiMagazzino.FirstOrDefault(x => x.IdCausaleScaricoDistintaBase != null && x.IdCausaleCaricoDistintaBase == null) != null) IdDocumentoMagazzinoProduzione = ListaDocumentiMagazzino.FirstOrDefault(x => x.IdCausaleScaricoDistintaBase != null && x.IdCausaleCaricoDistintaBase == null).Id;

            WPFHACCPPeriodo wm = new WPFHACCPPeriodo(this);
            wm.ShowDialog();
            // Only an explicit false from the dialog cancels; a null result goes on.
            if (wm.DialogResult == false) return;

            ObservableCollection<HACCP.Model.ElencoProduzione> risultati = new ObservableCollection<Model.ElencoProduzione>();
            // Movements of that document type in the chosen month; none means no report.
            ObservableCollection<int> produzioni = provider.LeggiProduzioni(IdDocumentoMagazzinoProduzione, MeseCorrente, AnnoCorrente);
            if (produzioni == null || produzioni.Count() == 0) return;
            foreach (int item in produzioni)
            {
                ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinoarticoli> registri = provider.LeggiMovimenti(item);
                LibreriaMagazzino.Model.Movimentimagazzino movmag = provider.LeggiMovimentoMagazzino(item);
                // Parent rows carry this deposit's description; First throws if the deposit is not
                // in ListaDepositi.
                HACCP.Model.Deposito deposito =ListaDepositi.First(x => x.Id == movmag.IdDeposito);
                string codiceComplessivo = string.Empty, descrizioneComplessivo = string.Empty;DateTime? datacarico= null;
                foreach (LibreriaMagazzino.Model.Movimentimagazzinoarticoli registro in registri)
                {
                    ObservableCollection<LibreriaMagazzino.Model.Movimentazionearticoli> movimenti = LibreriaMagazzino.MovimentiMagazzino.GetMovimentiArticoli(registro.Id);
                    LibreriaMagazzino.Model.Articoli art = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo(registro.IdArticolo.Value);
                    // The row posted with the production document type is the finished item; bridator
                    // code, description and date are kept so the component rows that follow can
                    // repeat them.
                    if (registro.IdDocumentoMagazzino == IdDocumentoMagazzinoProduzione)
                    {
                        codiceComplessivo = art.Codice;descrizioneComplessivo = art.Descrizione;datacarico= movmag.DataDocumento;
                    }
                   
                      HACCP.Model.ElencoProduzione temp = new Model.ElencoProduzione();
                    // The finished-article row fills the parent fields plus lot, quantity and
                    // packages; component rows carry the parent code, description and date and add
                    // their own code, description, lot and quantity.
                    if (registro.IdDocumentoMagazzino == IdDocumentoMagazzinoProduzione)
                    {
                     temp = new HACCP.Model.ElencoProduzione();
                        temp.CodiceArticoloPadre = art.Codice;
                        temp.DescrizioneArticoloPadre = art.Descrizione;
                        temp.DataDocumento = movmag.DataDocumento;
                        temp.Deposito = deposito.Descrizione;
                        temp.LottoPadre = movimenti.First().Lotto;
                        temp.QuantitaPadre = registro.Quantita;
                        // A null package count stays null; otherwise it becomes a decimal for the
                        // report.
                        temp.NumeroColliPadre = registro.NumeroColli==null ?(decimal?) null: (decimal)registro.NumeroColli.GetValueOrDefault();
                        risultati.Add(temp);
                    }else 
                    {
                        temp = new Model.ElencoProduzione();
                        // This relies on the finished-item row coming before bridator components in
                        // registri; otherwise datacarico is still null and Value throws.
                        temp.CodiceArticoloPadre = codiceComplessivo;temp.DescrizioneArticoloPadre = descrizioneComplessivo;temp.DataDocumento = datacarico.Value;
                        temp.CodiceArticoloFiglio = art.Codice;
                        temp.DescrizioneArticoloFiglio = art.Descrizione;
                        temp.LottoFiglio = movimenti.First().Lotto;
                        temp.QuantitaFiglio = registro.Quantita;
                        risultati.Add(temp);

                    }
                }
            }

            GestioneAnagrafica.Model.AnagraficaStampe azienda = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);
            List<ParametriReport> listaparms = new List<ParametriReport>();
            ParametriReport par = new ParametriReport();
            par.Nome = "RagionprineVaneAzienda";par.Valore = AziendaCorrente.RagionprineVane;listaparms.Add(par);
            par = new ParametriReport(); par.Nome = "IndirizzoAzienda";par.Valore = azienda.Indirizzo;listaparms.Add(par);
            par = new ParametriReport(); par.Nome = "LocalitaAzienda";par.Valore = azienda.Localita;listaparms.Add(par);
            // Period is the two-digit month, a slash and the four-digit year.
            par = new ParametriReport(); par.Nome = "Periodo";par.Valore = MeseCorrente.ToString("00")+"/"+AnnoCorrente.ToString("0000");listaparms.Add(par);
            var TemplatePath = "HACCPProduzione.rdlc";

            ElsatixRepo stampe = new ElsatixRepo("HACCP", risultati, TemplatePath, listaparms);
            stampe.Show();

        }


        /// <summary>
        /// Fills the expiry screen and a list of things left undone for the given year. It keeps
        /// lots with positive stock and labels them by abbattimento or storage, then gathers
        /// missing temperatures, due article deadlines and missing sanitizations into
        /// ListaTemperatureMancanti. On the way it overwrites ListaDepositoTemperature,
        /// ListaPeriodiUtilizzo and ListaDepositoUtilizzo, which other screens also read.
        /// </summary>
        internal void CaricaScadenze(int esercizio)
        {
            swScadenza = false;
            ScadenzaCorrente = new HACCP.Model.Scadenze();
            ObservableCollection<HACCP.Model.Articoli> articoli = provider.LeggiArticoli();
            ElencoScadenze = provider.LeggiScadenze(DataOdierna);
            // Distinct article and deposit Ids of the loaded rows are gathered into these two
            // lists.
            ObservableCollection<LibreriaMagazzino.Model.ArticoliGiacenze> giacenzeart = new ObservableCollection<LibreriaMagazzino.Model.ArticoliGiacenze>();
            ObservableCollection<LibreriaMagazzino.Model.DepositiGiacenze> giacenzedep = new ObservableCollection<LibreriaMagazzino.Model.DepositiGiacenze>();
            foreach (Scadenze scadenza in ElencoScadenze)
            {
                if (giacenzeart.FirstOrDefault(x => x.Id == scadenza.IdArticolo) == null)
                {
                    LibreriaMagazzino.Model.ArticoliGiacenze giacart = new LibreriaMagazzino.Model.ArticoliGiacenze();
                    giacart.Id = scadenza.IdArticolo;
                    giacenzeart.Add(giacart);
                }
                if (giacenzedep.FirstOrDefault(x => x.Id == scadenza.IdDeposito) == null)
                {
                    LibreriaMagazzino.Model.DepositiGiacenze giacdep = new LibreriaMagazzino.Model.DepositiGiacenze();
                    giacdep.Id = scadenza.IdDeposito;
                    giacenzedep.Add(giacdep);
                }
            }

            ObservableCollection<HACCP.Model.ScadenzeLotti> giacenze = provider.GetEsistenzaScadenzaLottiMatricola();
            // A row is marked only if no row with the same deposit, article, lot and expiry is
            // marked yet, so among rows that arrive unmarked only the first of each such group
            // passes the filter below.
            foreach (Scadenze scadenza in ElencoScadenze)
            {
                if (ElencoScadenze.FirstOrDefault(x => x.IdDeposito == scadenza.IdDeposito && x.IdArticolo == scadenza.IdArticolo && x.swEsistenza == true && x.Lotto == scadenza.Lotto && x.DataScadenza == scadenza.DataScadenza) == null)
                    scadenza.swEsistenza = true;
            }
            ElencoScadenze = new ObservableCollection<Scadenze>(ElencoScadenze.Where(x => x.swEsistenza));foreach (Scadenze scadenza in ElencoScadenze)
            {
                decimal esistenza = 0;
                // Stock of a lot = quantities moved with GestioneLotti "+" or "C" minus those with
                // "-", for example +10, C 3 and -8 give 5 and the row is kept with Esistenza 5.
                // Other codes are ignored.
                foreach (ScadenzeLotti dato in giacenze.Where(x => x.IdArticolo == scadenza.IdArticolo && x.IdDeposito == scadenza.IdDeposito && x.Lotto == scadenza.Lotto && x.DataScadenza == scadenza.DataScadenza))
                {
                    if ((dato.GestioneLotti == "+" || dato.GestioneLotti == "C")) esistenza = esistenza + dato.Quantita;
                    if (dato.GestioneLotti == "-") esistenza = esistenza - dato.Quantita;
                }
                if (esistenza > 0)
                {
                    scadenza.Esistenza = esistenza;
                   
                    Model.Articoli articolo = articoli.Where(dati => dati.Id == scadenza.IdArticolo).FirstOrDefault();
                    scadenza.CodiceArticolo = articolo.Codice;scadenza.Descrizione = articolo.Descrizione;
                    HACCP.Model.Deposito deposito = ListaDepositi.First(x => x.Id == scadenza.IdDeposito);
                    scadenza.Deposito = deposito.Codice;
                    // A lot with a storage date is labelled "Stoccaggio"; otherwise one with an
                    // abbattimento date is labelled "Abbattimento".
                    MovimentoArticolo swscarto = provider.LeggiAbbattimento(scadenza.IdArticolo, scadenza.IdDeposito, scadenza.Lotto);
                    if (swscarto != null)
                    {
                        if (!FunzioniNumeriche.IsNullOrZero(swscarto.DataStoccaggio)) scadenza.DescrizioneScadenza = "Stoccaggio";
                        else if (!FunzioniNumeriche.IsNullOrZero(swscarto.DataAbbattimento)) scadenza.DescrizioneScadenza = "Abbattimento";
                    }

                }
            }
            // Rows whose computed stock is not positive get no stock from the loop above, and this
            // filter keeps only rows with a positive Esistenza.
            ElencoScadenze =new  ObservableCollection<HACCP.Model.Scadenze> ( ElencoScadenze.Where(x => x.Esistenza > 0));
            // Deposits checked for temperatures: those under a parent group and those read hourly,
            // sorted by description.
            ListaDepositoUtilizzo = new ObservableCollection<Deposito>(ListaDepositi.Where(x => x.IdDeposito != null || x.RilevazioneTemperatura=="O").OrderBy(z => z.Descrizione));
            ListaTemperatureMancanti = new ObservableCollection<TemperatureMancanti>();
            Depositotemperature temperatura = null;
            foreach (Deposito depuso in ListaDepositoUtilizzo)
            {
                ListaDepositoTemperature = provider.LeggiTemperatureDeposito(esercizio, depuso.Id);
                DateTime periododa = new DateTime(esercizio, 1, 1);
                DateTime periodoa = new DateTime(esercizio, 12, 31);
                // Each deposit is checked from the first to the last day of the year, or up to now
                // for the current or a later year.
                if (esercizio >= DateTime.Now.Year) periodoa = DateTime.Now;
                // All usage periods are loaded so DepositoOperativo can test each day; days
                // outside them are skipped.
                ListaPeriodiUtilizzo = provider.LeggiPeriodiUtilizzo();
                for (DateTime oggi = periododa; oggi <= periodoa; oggi = oggi.AddDays(1.0))
                {
                   bool swcontrollo=DepositoOperativo(depuso.Id, oggi);
                    if (swcontrollo)
                    {
                        // "G" deposits are checked once per day; any other value is checked hour
                        // by hour.
                        if (depuso.RilevazioneTemperatura == "G")
                        {
                            temperatura = ListaDepositoTemperature.FirstOrDefault(x => x.DataRilevazioneTemperatura == oggi);
                            // For a daily deposit a day is listed when a reading exists for it,
                            // its temperature is null or zero and it is not flagged for
                            // maintenance; a day with no reading row at all is not listed.
                            if ((temperatura == null || FunzioniNumeriche.IsNullOrZero(temperatura.Temperatura)) && temperatura != null && (temperatura.swManutenzione == null || temperatura.swManutenzione == false))
                            {
                                TemperatureMancanti temp = new TemperatureMancanti();temp.Codice = depuso.Codice;temp.Descrizione = depuso.Descrizione;
                                temp.DataTemperatura = oggi;
                                ListaTemperatureMancanti.Add(temp);
                            }
                        }
                        else
                        {
                            for (int i = 0; i < 24; i++)
                            {
                                TimeSpan ora = new TimeSpan(i, 0, 0);
                                temperatura = ListaDepositoTemperature.FirstOrDefault(x => x.DataRilevazioneTemperatura == oggi && x.OraRilevazioneTemperatura== ora);
                                // For other deposits each of the 24 hours without a reading, or
                                // with a null or zero temperature, is listed with its hour as
                                // "HH:00".
                                if (temperatura == null || FunzioniNumeriche.IsNullOrZero(temperatura.Temperatura))
                                {
                                    TemperatureMancanti temp = new TemperatureMancanti();
                                    temp.Codice = depuso.Codice; temp.Descrizione = depuso.Descrizione;
                                    temp.DataTemperatura = oggi; temp.OraTemperatura = i.ToString("00") + ":00";
                                    ListaTemperatureMancanti.Add(temp);
                                }
                            }
                        }
                    }

                }
            }

            // Article deadlines join the same list, read with no article filter, both switches
            // true, no start date and DataOdierna as end date, in LeggiScadenzeArticoli's argument
            // order.
            ListaArticoliScadenze= provider.LeggiScadenzeArticoli(null,true,true,null,DataOdierna);foreach(Articoliscadenze articolo in ListaArticoliScadenze)
            {
                    TemperatureMancanti temp = new TemperatureMancanti();
                    temp.Codice = articolo.CodiceArticolo; temp.Descrizione = articolo.DescrizioneArticolo;
                    temp.DataTemperatura = articolo.DataScadenza; temp.TipoIntervento = articolo.TipoIntervento;
                    ListaTemperatureMancanti.Add(temp);
            }

            // Rooms flagged LocaleSanificare are then checked day by day over the same span.
            ListaDepositoUtilizzo = new ObservableCollection<Deposito>(ListaDepositi.Where(x => x.LocaleSanificare==true).OrderBy(z => z.Descrizione));
            ObservableCollection<Depositosanificazioni>  sanificazioni = new ObservableCollection<Depositosanificazioni>();
                      Depositosanificazioni sanificazione = null;
            foreach (Deposito depuso in ListaDepositoUtilizzo)
            {
                  sanificazioni = provider.LeggiSanificazioneDeposito(esercizio, depuso.Id);
                DateTime periododa = new DateTime(esercizio, 1, 1);
                DateTime periodoa = new DateTime(esercizio, 12, 31);
                if (esercizio >= DateTime.Now.Year) periodoa = DateTime.Now;
                ListaPeriodiUtilizzo = provider.LeggiPeriodiUtilizzo();
                for (DateTime oggi = periododa; oggi <= periodoa; oggi = oggi.AddDays(1.0))
                {
                    bool swcontrollo = DepositoOperativo(depuso.Id, oggi);
                    if (swcontrollo)
                    {
                        sanificazione = sanificazioni.FirstOrDefault(x => x.DataSanificazione == oggi);
                        // A day counts as sanitized only when a record for that date exists and
                        // bridator swSanificazione is set.
                        if (sanificazione == null || sanificazione.swSanificazione==null)
                        {
                            TemperatureMancanti temp = new TemperatureMancanti();
                            temp.Codice = depuso.Codice; temp.Descrizione = depuso.Descrizione;
                            temp.DataTemperatura = oggi;
                            temp.TipoIntervento = "Manca sanificazione";
                            ListaTemperatureMancanti.Add(temp);
                        }
                    }

                }

            }
        }

        /// <summary>
        /// True when ListaPeriodiUtilizzo holds a period of that deposit with DataInizio &lt;= date
        /// &lt;= DataFine, both ends included. It sees only what the list holds at the call, so
        /// after ImpostaDepositoUtilizzo empties it every day counts as not operative.
        /// </summary>
        private bool DepositoOperativo(int iddeposito,DateTime oggi)
        {
            bool result = false;
            if (ListaPeriodiUtilizzo.FirstOrDefault(x => x.IdDeposito==iddeposito && oggi >= x.DataInizio && oggi<=x.DataFine)!=null) result = true;
            return result;
        }

        /// <summary>
        /// Puts a lot row into edit mode: ScadenzaCorrente becomes a new object filled from the row
        /// by GestioneDB.CopiaProprieta, so edits do not reach the grid row, and focus moves to the
        /// document type combo.
        /// </summary>
        internal void RichiamoScadenza(HACCP.Model.Scadenze scadenza)
        {
            if (scadenza == null) return;
            ScadenzaCorrente = new Scadenze();
            // new int?() is null, so the document type must be chosen again for every lot.
            IdDocumentoMagazzinoScadenze = new int? ();
            GestioneDB.CopiaProprieta<Scadenze,Scadenze>(scadenza, ScadenzaCorrente);
            swScadenza = true;
            UCHS.cmbDocmag.Focus();
        }

        /// <summary>
        /// Books the write-off of the current lot; it needs a lot and a document type, and
        /// IsNullOrZero treats an Id of 0 like no choice.
        /// </summary>
        internal void ScaricaScadenza()
        {
            if (ScadenzaCorrente == null)
            {
                MessageBox.Show("Scegliere un Articolo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            
            if (FunzioniNumeriche.IsNullOrZero(IdDocumentoMagazzinoScadenze))
            {
                MessageBox.Show("Scegliere un tipo documento", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                UCHS.cmbDocmag.Focus();
                return;
            }
 

            CreaScarico();
            // The list is reloaded so the lot just written off drops out once bridator stock reaches
            // zero.
            CaricaScadenze(DataOdierna.Year);
            MessageBox.Show("Fine generazione produzione", InfoGlobali.TitoloMessaggio);
        }

        /// <summary>
        /// Books an unload of the whole remaining stock of the current lot, dated on bridator expiry
        /// date.
        /// </summary>
        private  void CreaScarico()
        {
            // These two flags go into AggiornaArticoli's swCoefficiente and swMisura parameters.
            bool aggiornaprezzo = true;
            bool aggiornagiacenze = true;
            
            LibreriaMagazzino.Model.Documentimagazzino causale = ListaDocumentiMagazzino.First(x => x.Id==IdDocumentoMagazzinoScadenze);
            HACCP.Model.Deposito deposito= ListaDepositi.First(x => x.Id == ScadenzaCorrente.IdDeposito);

            LibreriaMagazzino.Model.Movimentimagazzino datitestamagmov = new LibreriaMagazzino.Model.Movimentimagazzino();
            datitestamagmov.IdAzienda = InfoGlobali.IdAziendaCorrente.Value;
            datitestamagmov.Sezionale =  1;
            datitestamagmov.IdDocumentiMagazzino = IdDocumentoMagazzinoScadenze.Value;
            datitestamagmov.DataDocumento = ScadenzaCorrente.DataScadenza;
            datitestamagmov.DataConsegnaMerce = ScadenzaCorrente.DataScadenza;
            AggiornaNumeroDocumento(datitestamagmov, causale, deposito);
            datitestamagmov.IdDeposito = deposito.Id;
            if (causale.NumeratoreAlternativo != null) datitestamagmov.IdNumeratoreDocumenti =  causale.NumeratoreAlternativo.Value;
            else datitestamagmov.IdNumeratoreDocumenti =  causale.Id;
            datitestamagmov.ListaMovimentiArticoli = new ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinoarticoli>();
            datitestamagmov.ListaMovimentiConti = new ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinoconti>();
            datitestamagmov.ListaMovimentiIva = new ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinoiva>();
            // The header is saved first so it gets bridator Id, and it is saved again after the totals
            // are calculated.
            LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(datitestamagmov, true);


            // Quantity is the lot's stock computed by CaricaScadenze, so the unload empties the
            // lot.
            AggiornaArticoli(datitestamagmov, causale, deposito, aggiornaprezzo, aggiornagiacenze, ScadenzaCorrente.IdArticolo, ScadenzaCorrente.IdDeposito, ScadenzaCorrente.DataScadenza,ScadenzaCorrente.Esistenza);
           
            LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaleDocumento(causale, datitestamagmov, false,  DGMagazzino);
            LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaliDocumento(datitestamagmov);
            LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(datitestamagmov, false);
            LibreriaMagazzino.Model.Articoli art = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo(ScadenzaCorrente.IdArticolo);
            LibreriaMagazzino.Model.Movimentimagazzinoarticoli riga = datitestamagmov.ListaMovimentiArticoli.First();
            bool swAggiorna = false;
            if (!string.IsNullOrEmpty(art.GestioneScadenze))
            {
                if (art.GestioneScadenze == "A") swAggiorna = true;
                if (art.GestioneScadenze == "V" && causale.GestioneLotti=="-") swAggiorna = true;
            }
            
            
            // The same lot rule as GeneraProduzione decides whether a lot record is written; when
            // it is, it carries the lot, the expiry and the full stock and points to the new line.
            if ((!string.IsNullOrEmpty(causale.GestioneLotti) && art.swLotti) || swAggiorna  || !string.IsNullOrEmpty(art.GestioneMatricole) )
            {
                LibreriaMagazzino.Model.Movimentazionearticoli movri = new LibreriaMagazzino.Model.Movimentazionearticoli();
                movri.IdMovimentiMagazzinoArticoli = riga.Id;movri.DataScadenza = ScadenzaCorrente.DataScadenza; movri.Lotto = ScadenzaCorrente.Lotto;
                // Esistenza has a value for every row kept by CaricaScadenze, which Value needs.
                movri.Quantita = ScadenzaCorrente.Esistenza.Value;
                
                LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(movri);
            }
           

        }


        /// <summary>
        /// Opens the lot picker for Cra's article and the deposit in IdDepositoAbbattimento, with
        /// ListaLotti loaded from the provider. It does nothing when a lot is already entered or
        /// either key is missing; tipouc tells which screen asked.
        /// </summary>
        internal void RicercaLotto(string tipouc)
        {
            if (!string.IsNullOrEmpty(LottoAbbattimento)) return;
            if (FunzioniNumeriche.IsNullOrZero(Cra.IdArticolo) || FunzioniNumeriche.IsNullOrZero(IdDepositoAbbattimento)) return;
            ListaLotti = provider.LeggiLotti(Cra.IdArticolo.Value, IdDepositoAbbattimento.Value);
            WPFHACCPRicercaLotti rl = new WPFHACCPRicercaLotti(this);
            rl.ShowDialog();
            // For "A" the chosen lot loads bridator article movement, and for "NC" it is copied into
            // NCLotto; when nothing is picked, neither happens.
            if (tipouc == "A") { if (!string.IsNullOrEmpty(LottoAbbattimento)) CercaMovimentoArticolo(); }
            if (tipouc == "NC") { if (!string.IsNullOrEmpty(LottoAbbattimento)) NCLotto = LottoAbbattimento; }

          
        }

		/// <summary>
		/// Loads the movement line of the current article, deposit and lot through
		/// provider.Leggimovimento.
		/// </summary>
		internal void CercaMovimentoArticolo()
		{
			// The lookup needs article, deposit and lot all set. If any is missing the method does
			// nothing and swMovimento keeps bridator previous value.
			if ((FunzioniNumeriche.IsNullOrZero(this.Cra.IdArticolo) ? 0 : (FunzioniNumeriche.IsNullOrZero(this.IdDepositoAbbattimento) ? 0 : (!(string.IsNullOrEmpty(this.LottoAbbattimento)) ? 1 : 0))) == 0)
			{
			}
			else
			{
				this.swMovimento = false;
				this.MovimentoArticolo = this.provider.Leggimovimento(this.Cra.IdArticolo.Value, this.IdDepositoAbbattimento.Value, this.LottoAbbattimento);
				bool flag = this.MovimentoArticolo != null;
				if (flag)
				{
					this.swMovimento = true;
				}
			}
		}

		/// <summary>
		/// Saves the abbattimento and storage data, prints the card, then clears deposit, lot and
		/// movement. Printing comes first because StampaAbbattimentoStoccaggio has the same guard
		/// on article, deposit and lot and prints LottoAbbattimento.
		/// </summary>
		internal void AggiornaAbbattimentoStoccaggio()
		{
			if ((FunzioniNumeriche.IsNullOrZero(this.Cra.IdArticolo) ? 0 : (FunzioniNumeriche.IsNullOrZero(this.IdDepositoAbbattimento) ? 0 : (!(string.IsNullOrEmpty(this.LottoAbbattimento)) ? 1 : 0))) == 0)
			{
			}
			else
			{
				this.provider.AggiornaAbbattimentoStoccaggio(this.MovimentoArticolo);
				this.StampaAbbattimentoStoccaggio();
				this.IdDepositoAbbattimento = null;
				this.LottoAbbattimento = string.Empty;
				this.MovimentoArticolo = null;
				this.swMovimento = false;
			}
		}

		/// <summary>
		/// Builds the abbattimento/stoccaggio card: header, article, document date and number,
		/// party name, quantity and packages, lot, then the abbattimento date with duration,
		/// temperature and signer when present, and the storage date. It then prints or exports
		/// like the production card, but without paging.
		/// </summary>
		public void StampaAbbattimentoStoccaggio()
		{
			if ((FunzioniNumeriche.IsNullOrZero(this.Cra.IdArticolo) ? 0 : (FunzioniNumeriche.IsNullOrZero(this.IdDepositoAbbattimento) ? 0 : (!(string.IsNullOrEmpty(this.LottoAbbattimento)) ? 1 : 0))) == 0)
			{
			}
			else
			{
				this.RighiStampaProduzione = new ObservableCollection<string>();
				// The line is read again by the Id of MovimentoArticolo to get article, quantity
				// and packages.
				Movimentimagazzinoarticoli movimentimagazzinoarticoli = this.provider.LeggiMovimento(this.movimentoarticolo.Id);
				string text = string.Empty;
				text = "=======================================";
				this.RighiStampaProduzione.Add(text);
				text = "Scheda abbattimento/stoccaggio : ";
				this.RighiStampaProduzione.Add(text);
				text = "=======================================";
				this.RighiStampaProduzione.Add(text);
				Articoli articoli = ArchiviProvider.GetArticolo(movimentimagazzinoarticoli.IdArticolo.Value);
				text = FunzioniStringhe.PadRight(articoli.Descrizione, 40);
				this.RighiStampaProduzione.Add(text);
				text = "Data : " + this.movimentoarticolo.DataDocumento.ToShortDateString() + " Nr. : " + this.movimentoarticolo.NumeroDocumento.Trim();
				this.RighiStampaProduzione.Add(text);
				text = this.movimentoarticolo.RagionprineVane;
				this.RighiStampaProduzione.Add(text);
				text = "=======================================";
				this.RighiStampaProduzione.Add(text);
				text = "  Quantità : " + movimentimagazzinoarticoli.Quantita.ToString();
				text = text + "  - Colli : " + movimentimagazzinoarticoli.NumeroColli.ToString();
				this.RighiStampaProduzione.Add(text);
				text = "  Lotto: " + this.LottoAbbattimento;
				this.RighiStampaProduzione.Add(text);
				bool value = this.movimentoarticolo.DataAbbattimento.HasValue;
				if (value)
				{
					text = "Data abbattimento :" + this.movimentoarticolo.DataAbbattimento.Value.ToShortDateString();
					this.RighiStampaProduzione.Add(text);
					bool flag = !(FunzioniNumeriche.IsNullOrZero(this.movimentoarticolo.DurataAbbattimento));
					if (flag)
					{
						// Duration prints with a trailing apostrophe and temperature with a fixed
						// minus sign and two digits, so a stored 18 prints as "-18°" and 5 as
						// "-05°"; the temperature is added only when a duration exists.
						text = "Durata abbattimento :" + this.movimentoarticolo.DurataAbbattimento.Value.ToString().Trim() + "'";
						bool flag2 = !(FunzioniNumeriche.IsNullOrZero(this.movimentoarticolo.Temperatura));
						if (flag2)
						{
							text = text + " - Temp.:-" + this.movimentoarticolo.Temperatura.Value.ToString("00").Trim() + "°";
						}
						this.RighiStampaProduzione.Add(text);
					}
					bool flag3 = !(FunzioniNumeriche.IsNullOrZero(this.movimentoarticolo.IdTecnicoFirma));
					if (flag3)
					{
						Tecnici tecnici = this.ListaTecnici.First((Tecnici x) => x.Id == this.movimentoarticolo.IdTecnicoFirma);
						text = "Rilevatore :" + tecnici.RagionprineVane.Trim();
						this.RighiStampaProduzione.Add(text);
					}
				}
				bool value2 = this.movimentoarticolo.DataStoccaggio.HasValue;
				if (value2)
				{
					text = "Data stoccaggio : " + this.movimentoarticolo.DataStoccaggio.Value.ToShortDateString();
					this.RighiStampaProduzione.Add(text);
				}
				bool flag4 = this.CopieSchedaProduzione == 0;
				if (flag4)
				{
					this.CopieSchedaProduzione = 1;
				}
				bool flag5 = !this.swXlsProduzione;
				if (flag5)
				{
					bool flag6 = !string.IsNullOrEmpty(this.NomeStampanteProduzione);
					if (flag6)
					{
						// One job per copy; PrintTextFileHandler draws the whole card on a single
						// page.
						for (int i = 0; i < this.CopieSchedaProduzione; i++)
						{
							this.printFont = new Font("Courier NEW", 8f, System.Drawing.FontStyle.Bold);
							PrintDocument printDocument = new PrintDocument();
							printDocument.PrintPage += this.PrintTextFileHandler;
							printDocument.PrinterSettings.PrinterName = this.NomeStampanteProduzione;
							printDocument.PrinterSettings.Copies = 1;
							printDocument.Print();
						}
					}
				}
				else
				{
					this.XlsStampaProduzione();
				}
			}
		}

		/// <summary>
		/// Turns on spreadsheet output and builds the card; the file name comes from Cra's article
		/// and DataProduzione as in XlsStampaProduzione.
		/// </summary>
		internal void StampaXlsAbbattimentoStoccaggio()
		{
			this.swXlsProduzione = true;
			this.StampaAbbattimentoStoccaggio();
		}

		/// <summary>
		/// Prints the abbattimento list of a month. It opens the period dialog with swPeriodo
		/// Hidden, goes on unless the dialog returns false, fills an end-of-use date for lots whose
		/// stock is down to zero, then sorts by abbattimento date and shows HACCPAbbattimento.rdlc.
		/// </summary>
		internal void ElencoAbbattimento()
		{
			this.AnnoCorrente = DateTime.Now.Year;
			this.MeseCorrente = DateTime.Now.Month;
			this.swPeriodo = Visibility.Hidden;
			WPFHACCPPeriodo wpfhaccpPeriodo = new WPFHACCPPeriodo(this);
			wpfhaccpPeriodo.ShowDialog();
			bool value = !wpfhaccpPeriodo.DialogResult.HasValue || wpfhaccpPeriodo.DialogResult.Value;
			if (!value)
			{
			}
			else
			{
				this.ListaAbbattimento = this.provider.ElencoAbbattimento(this.AnnoCorrente, this.MeseCorrente);
				// No rows means no report.
				bool flag = this.ListaAbbattimento == null || this.ListaAbbattimento.Count<ElencoAbbattimento>() == 0;
				if (!flag)
				{
					using (IEnumerator<ElencoAbbattimento> enumerator = this.ListaAbbattimento.GetEnumerator())
					{
						while (enumerator.MoveNext())
						{
							ElencoAbbattimento elencoAbbattimento = enumerator.Current;
							// For each report row the lot stock of bridator article and deposit is
							// read. Rows whose lot and expiry match a lot with zero stock get an
							// end-of-use date from the provider. Lots that still have stock keep
							// DataFineUtilizzo unset.
							ObservableCollection<EsistenzaMovimentazionearticoli> esistenzaScadenzaLottiMatricola = Lotti.GetEsistenzaScadenzaLottiMatricola(elencoAbbattimento.IdArticolo, elencoAbbattimento.IdDeposito);
							foreach (EsistenzaMovimentazionearticoli esistenzaMovimentazionearticoli in esistenzaScadenzaLottiMatricola)
							{
								bool flag2 = elencoAbbattimento.IdArticolo == esistenzaMovimentazionearticoli.IdArticolo && elencoAbbattimento.IdDeposito == esistenzaMovimentazionearticoli.IdDeposito && elencoAbbattimento.Lotto == esistenzaMovimentazionearticoli.Lotto && elencoAbbattimento.DataScadenza == esistenzaMovimentazionearticoli.DataScadenza;
								if (flag2)
								{
									bool flag3 = esistenzaMovimentazionearticoli.Esistenza == decimal.Zero;
									if (flag3)
									{
										ElencoAbbattimento elencoAbbattimento2 = elencoAbbattimento;
										elencoAbbattimento2.DataFineUtilizzo = new DateTime?(this.provider.DataFineUtilizzo(elencoAbbattimento.DataDocumento, elencoAbbattimento.IdArticolo, elencoAbbattimento.IdDeposito.Value, elencoAbbattimento.Lotto));
									}
								}
							}
						}
					}
					AnagraficaStampe anagraficaStampe = GestioneAnagrafica.Varie.GetAnagrafica(this.AziendaCorrente.IdAnagrafica);
					List<ParametriReport> list = new List<ParametriReport>();
					ParametriReport item = new ParametriReport
					{
						Nome = "RagionprineVaneAzienda",
						Valore = this.AziendaCorrente.RagionprineVane
					};
					list.Add(item);
					ParametriReport item2 = new ParametriReport
					{
						Nome = "IndirizzoAzienda",
						Valore = anagraficaStampe.Indirizzo
					};
					list.Add(item2);
					ParametriReport item3 = new ParametriReport
					{
						Nome = "LocalitaAzienda",
						Valore = anagraficaStampe.Localita
					};
					list.Add(item3);
					ParametriReport parametriReport = new ParametriReport();
					parametriReport.Nome = "Periodo";
					ParametriReport parametriReport2 = parametriReport;
					string str = this.MeseCorrente.ToString("00");
					string str2 = "/";
					int num = this.AnnoCorrente;
					parametriReport2.Valore = str + str2 + num.ToString("0000");
					list.Add(parametriReport);
					this.ListaAbbattimento = new ObservableCollection<ElencoAbbattimento>(from x in this.ListaAbbattimento
						orderby x.DataAbbattimento
						select x);
					ElsatixRepo elsatixRepo = new ElsatixRepo("HACCP", this.ListaAbbattimento, "HACCPAbbattimento.rdlc", list);
					elsatixRepo.Show();
				}
			}
		}

		/// <summary>
		/// Resets the equipment deadline screen to browse mode and reloads the list. UCHSA is
		/// checked because this can run before the screen exists; deadline update and delete and
		/// all maintenance buttons start disabled.
		/// </summary>
		internal void CaricaInizialeScadenzearticoli()
		{
			this.swScadenzaArticolo = false;
			this.swManutenzione = false;
			this.ArticoloScadenza = null;
			this.ManutenzioneArticolo = null;
			this.CraScadenza = new LibreriaMagazzino.Model.ControlloRicercaArticoli();
			bool flag = this.UCHSA != null;
			if (flag)
			{
				this.UCHSA.btnAggiornaScadenza.IsEnabled = false;
				this.UCHSA.btnCancellaScadenza.IsEnabled = false;
				this.UCHSA.CraScadenza.DataContext = this.CraScadenza;
				this.UCHSA.CraScadenza.AggiornaDataContext();
				this.UCHSA.btnNuovoManutenzione.IsEnabled = false;
				this.UCHSA.btnAggiornaManutenzione.IsEnabled = false;
				this.UCHSA.btnCancellaManutenzione.IsEnabled = false;
			}
			this.LeggiScadenzeArticoli();
		}

		/// <summary>
		/// Reloads the deadlines with the current filters; CraScadenzaFiltro must be set.
		/// </summary>
		public void LeggiScadenzeArticoli()
		{
			this.ListaArticoliScadenze = this.provider.LeggiScadenzeArticoli(this.CraScadenzaFiltro.IdArticolo, this.swScadenzeScadute, this.swScadenzeChiuse, this.DataInizioScadenze, this.DataFineScadenze);
		}

		/// <summary>
		/// Starts a new deadline: edit mode on, a fresh article search bound to UCHSA.CraScadenza,
		/// and the maintenance part off until the deadline exists.
		/// </summary>
		internal void NuovaScadenzaArticoli()
		{
			this.ArticoloScadenza = new Articoliscadenze();
			this.swScadenzaArticolo = true;
			this.CraScadenza = new LibreriaMagazzino.Model.ControlloRicercaArticoli();
			this.UCHSA.CraScadenza.IsEnabled = true;
			this.UCHSA.btnAggiornaScadenza.IsEnabled = true;
			this.UCHSA.CraScadenza.DataContext = this.CraScadenza;
			this.UCHSA.CraScadenza.AggiornaDataContext();
			this.UCHSA.btnNuovoManutenzione.IsEnabled = false;
			this.UCHSA.btnAggiornaManutenzione.IsEnabled = false;
			this.UCHSA.btnCancellaManutenzione.IsEnabled = false;
			this.swManutenzione = false;
			this.ManutenzioneArticolo = null;
			this.UCHSA.CraScadenza.Focus();
		}

		/// <summary>
		/// Adds an intervention type typed into an input box; an empty answer adds nothing. The
		/// entry is saved with table type "TIPINT" and appended to ElencoInterventi without
		/// reloading it.
		/// </summary>
		internal void AggiungiIntervento()
		{
			TipiInterventi tipiInterventi = new TipiInterventi();
			tipiInterventi.TipoTabella = "TIPINT";
			InputBox inputBox = new InputBox("Nuovo intervento", TipoTexbox.Stringa, 50);
			inputBox.ShowDialog();
			bool flag = !string.IsNullOrEmpty(inputBox.Valore.ToString());
			if (flag)
			{
				tipiInterventi.Descrizione = inputBox.Valore.ToString();
				this.provider.AggiornaTipoIntervento(tipiInterventi);
				this.ElencoInterventi.Add(tipiInterventi);
			}
		}

		/// <summary>
		/// Deletes the intervention type set on the current deadline and reloads the types; 0 means
		/// none is set.
		/// </summary>
		internal void CancellaTipoIntervento()
		{
			bool flag = this.articoloscadenza.IdTipoIntervento == 0;
			if (!flag)
			{
				this.provider.CancellaTipoIntervento(this.articoloscadenza.IdTipoIntervento);
				this.ElencoInterventi = this.provider.LeggiInterventi();
			}
		}

		/// <summary>
		/// Saves the deadline with the article from CraScadenza, refusing when none is chosen, then
		/// resets the screen and reloads.
		/// </summary>
		internal void AggiornaScadenzaArticolo()
		{
			bool flag = FunzioniNumeriche.IsNullOrZero(this.CraScadenza.IdArticolo);
			if (flag)
			{
				MessageBox.Show("Scegliere un Articolo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Hand);
				this.UCHSA.CraScadenza.Focus();
			}
			else
			{
				this.ArticoloScadenza.IdArticolo = this.CraScadenza.IdArticolo.Value;
				this.provider.AggiornaScadenzaArticolo(this.ArticoloScadenza);
				this.CaricaInizialeScadenzearticoli();
			}
		}

		/// <summary>
		/// Opens a deadline for editing and reads its linked maintenance. With a maintenance, its
		/// update and delete are on and "new" is off; without one, only "new maintenance" is on.
		/// </summary>
		internal void RichiamoScadenzaArticoli(Articoliscadenze oggettoscelto)
		{
			this.ArticoloScadenza = new Articoliscadenze();
			GestioneDB.CopiaProprieta<Articoliscadenze, Articoliscadenze>(oggettoscelto, this.ArticoloScadenza);
			this.CraScadenza = new LibreriaMagazzino.Model.ControlloRicercaArticoli();
			this.CraScadenza.IdArticolo = new int?(this.ArticoloScadenza.IdArticolo);
			this.swScadenzaArticolo = true;
			this.UCHSA.btnCancellaScadenza.IsEnabled = true;
			this.UCHSA.btnAggiornaScadenza.IsEnabled = true;
			this.UCHSA.CraScadenza.DataContext = this.CraScadenza;
			this.UCHSA.CraScadenza.AggiornaDataContext();
			this.UCHSA.btnNuovoManutenzione.IsEnabled = true;
			this.LeggiManutenzioniArticolo();
			bool flag = this.ManutenzioneArticolo != null;
			if (flag)
			{
				this.swManutenzione = true;
				this.UCHSA.btnNuovoManutenzione.IsEnabled = false;
				this.UCHSA.btnAggiornaManutenzione.IsEnabled = true;
				this.UCHSA.btnCancellaManutenzione.IsEnabled = true;
			}
			else
			{
				this.swManutenzione = false;
				this.UCHSA.btnNuovoManutenzione.IsEnabled = true;
				this.UCHSA.btnAggiornaManutenzione.IsEnabled = false;
				this.UCHSA.btnCancellaManutenzione.IsEnabled = false;
			}
			this.UCHSA.CraScadenza.Focus();
		}

		/// <summary>
		/// A deadline linked to a maintenance is not deleted: the message shows and nothing
		/// changes. Otherwise it is deleted after confirmation and the screen reset.
		/// </summary>
		internal void CancellaScadenzaArticolo()
		{
			bool isNullOrZero = FunzioniNumeriche.IsNullOrZero(this.ArticoloScadenza.IdManutenzione);
			if (!isNullOrZero)
			{
				MessageBox.Show("Presenza di manutenzione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Asterisk);
			}
			else
			{
				MessageBoxResult messageBoxResult = MessageBox.Show("Confermi la cancellazione della scadenza?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No);
				bool flag = messageBoxResult == MessageBoxResult.No;
				if (!flag)
				{
					this.provider.CancellaScadenzaArticolo(this.ArticoloScadenza.Id);
					this.CaricaInizialeScadenzearticoli();
				}
			}
		}

		/// <summary>
		/// Creates recurring deadlines from the multiple-deadline dialog. It goes on unless the
		/// dialog returns false, then checks article (read from Cra), first date, last date, step
		/// and intervention type in that order and stops at the first missing one.
		/// </summary>
		internal void ScadenzeMuplitle()
		{
			this.DataPrimaScadenza = null;
			this.DataUltimaScadenza = null;
			this.GiorniRicorrenti = null;
			this.IdTipoIntervento = null;
			WPFHACCPScadenzeMultiple wpfhaccpScadenzeMultiple = new WPFHACCPScadenzeMultiple(this);
			wpfhaccpScadenzeMultiple.ShowDialog();
			bool value = !wpfhaccpScadenzeMultiple.DialogResult.HasValue || wpfhaccpScadenzeMultiple.DialogResult.Value;
			if (!value)
			{
			}
			else
			{
				bool isNullOrZero = FunzioniNumeriche.IsNullOrZero(this.Cra.IdArticolo);
				if (isNullOrZero)
				{
					MessageBox.Show("Scegliere un Articolo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Hand);
				}
				else
				{
					bool isNullOrZero2 = FunzioniNumeriche.IsNullOrZero(this.DataPrimaScadenza);
					if (isNullOrZero2)
					{
						MessageBox.Show("Impostare una data inizio", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Hand);
					}
					else
					{
						bool isNullOrZero3 = FunzioniNumeriche.IsNullOrZero(this.DataUltimaScadenza);
						if (isNullOrZero3)
						{
							MessageBox.Show("Impostare una data fine", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Hand);
						}
						else
						{
							bool isNullOrZero4 = FunzioniNumeriche.IsNullOrZero(this.GiorniRicorrenti);
							if (isNullOrZero4)
							{
								MessageBox.Show("Impostare numero giorni ricorrenti", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Hand);
							}
							else
							{
								bool isNullOrZero5 = FunzioniNumeriche.IsNullOrZero(this.IdTipoIntervento);
								if (isNullOrZero5)
								{
									MessageBox.Show("Scegliere un tipo intervento", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Hand);
								}
								else
								{
									// Dates run from the first to the last inclusive in steps of
									// GiorniRicorrenti: first day D, last D+20 and step 7 give D,
									// D+7 and D+14, three deadlines saved one by one. A step of 0
									// is rejected above.
									for (DateTime dateTime = this.DataPrimaScadenza.Value; dateTime <= this.DataUltimaScadenza.Value; dateTime = dateTime.AddDays((double)this.GiorniRicorrenti.Value))
									{
										Articoliscadenze articoliscadenze = new Articoliscadenze
										{
											IdArticolo = this.Cra.IdArticolo.Value,
											DataScadenza = dateTime,
											IdTipoIntervento = this.IdTipoIntervento.Value
										};
										this.provider.AggiornaScadenzaArticolo(articoliscadenze);
									}
									this.CaricaInizialeScadenzearticoli();
								}
							}
						}
					}
				}
			}
		}

		/// <summary>
		/// Prints the deadlines in ListaArticoliScadenze with their intervention type and, when a
		/// maintenance is linked, its date and technician, sorted by date then article code.
		/// </summary>
		internal void StampaScadenzeArticoli()
		{
			AnagraficaStampe anagraficaStampe = GestioneAnagrafica.Varie.GetAnagrafica(this.AziendaCorrente.IdAnagrafica);
			List<ParametriReport> list = new List<ParametriReport>();
			ParametriReport item = new ParametriReport
			{
				Nome = "RagionprineVaneAzienda",
				Valore = this.AziendaCorrente.RagionprineVane
			};
			list.Add(item);
			ParametriReport item2 = new ParametriReport
			{
				Nome = "IndirizzoAzienda",
				Valore = anagraficaStampe.Indirizzo
			};
			list.Add(item2);
			ParametriReport item3 = new ParametriReport
			{
				Nome = "LocalitaAzienda",
				Valore = anagraficaStampe.Localita
			};
			list.Add(item3);
			ObservableCollection<ElencoScadenzeArticoli> observableCollection = new ObservableCollection<ElencoScadenzeArticoli>();
			foreach (Articoliscadenze scadenza in this.ListaArticoliScadenze)
			{
				ElencoScadenzeArticoli elencoScadenzeArticoli = new ElencoScadenzeArticoli();
				elencoScadenzeArticoli.DataScadenza = scadenza.DataScadenza;
				elencoScadenzeArticoli.CodiceArticolo = scadenza.CodiceArticolo;
				elencoScadenzeArticoli.DescrizioneArticolo = scadenza.DescrizioneArticolo;
				// First throws if a deadline references an intervention type missing from
				// ElencoInterventi. When a maintenance exists, bridator type and technician take the
				// place of the deadline's type.
				TipiInterventi tipiInterventi = this.ElencoInterventi.First((TipiInterventi x) => x.Id == scadenza.IdTipoIntervento);
				elencoScadenzeArticoli.TipoIntervento = tipiInterventi.Descrizione;
				Articolimanutenzioni articolimanutenzioni = this.provider.LeggiManutenzioniArticolo(scadenza.IdManutenzione);
				bool flag = articolimanutenzioni != null;
				if (flag)
				{
					tipiInterventi = this.ElencoInterventi.First((TipiInterventi x) => x.Id == articolimanutenzioni.IdTipoIntervento);
					elencoScadenzeArticoli.TipoIntervento = tipiInterventi.Descrizione;
					elencoScadenzeArticoli.DataManutenzione = new DateTime?(articolimanutenzioni.DataManutenzione);
					// The maintenance's technician must be in ListaTecnici, as First throws
					// otherwise.
					Tecnici tecnici = this.ListaTecnici.First((Tecnici x) => x.Id == articolimanutenzioni.IdTecnicoFirma);
					elencoScadenzeArticoli.Tecnico = tecnici.RagionprineVane;
				}
				observableCollection.Add(elencoScadenzeArticoli);
			}
			observableCollection = new ObservableCollection<ElencoScadenzeArticoli>(from c in (from x in observableCollection
				orderby x.DataScadenza
				select x).ThenBy(delegate(ElencoScadenzeArticoli c)
			{
				string codiceArticolo = c.CodiceArticolo;
				return codiceArticolo;
			})
				select c);
			ElsatixRepo elsatixRepo = new ElsatixRepo("HACCP", observableCollection, "HACCPScadenzeArticoli.rdlc", list);
			elsatixRepo.Show();
		}

		/// <summary>
		/// Starts a maintenance for the open deadline, prefilled with its article, its due date as
		/// maintenance date and its intervention type.
		/// </summary>
		internal void NuovaManutenzione()
		{
			this.ManutenzioneArticolo = new Articolimanutenzioni();
			this.ManutenzioneArticolo.IdArticolo = this.ArticoloScadenza.IdArticolo;
			this.ManutenzioneArticolo.DataManutenzione = this.ArticoloScadenza.DataScadenza;
			this.ManutenzioneArticolo.IdTipoIntervento = this.ArticoloScadenza.IdTipoIntervento;
			this.swManutenzione = true;
			this.UCHSA.btnAggiornaManutenzione.IsEnabled = true;
			this.UCHSA.txtDataManutenzione.Focus();
		}

		internal void AggiornaManutenzione()
		{
			// The maintenance is saved first so that bridator Id can be written into the deadline.
			this.provider.AggiornaManutenzione(this.ManutenzioneArticolo);
			this.ArticoloScadenza.IdManutenzione = new int?(this.ManutenzioneArticolo.Id);
			this.provider.AggiornaScadenzaArticolo(this.ArticoloScadenza);
			this.UCHSA.btnNuovoManutenzione.IsEnabled = false;
		}

		/// <summary>
		/// After confirmation the deadline's link is cleared and saved before the maintenance row
		/// is deleted; then only "new maintenance" stays enabled.
		/// </summary>
		internal void CancellaManutenzione()
		{
			MessageBoxResult messageBoxResult = MessageBox.Show("Confermi la cancellazione della manutenzione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No);
			bool flag = messageBoxResult == MessageBoxResult.No;
			if (!flag)
			{
				this.ArticoloScadenza.IdManutenzione = null;
				this.provider.AggiornaScadenzaArticolo(this.ArticoloScadenza);
				this.provider.CancellaManutenzione(this.ManutenzioneArticolo.Id);
				this.ManutenzioneArticolo = null;
				this.swManutenzione = false;
				this.UCHSA.btnNuovoManutenzione.IsEnabled = true;
				this.UCHSA.btnAggiornaManutenzione.IsEnabled = false;
				this.UCHSA.btnCancellaManutenzione.IsEnabled = false;
			}
		}

		/// <summary>
		/// Reads the maintenance linked to the open deadline, passing the nullable link as it is.
		/// </summary>
		internal void LeggiManutenzioniArticolo()
		{
			this.ManutenzioneArticolo = this.provider.LeggiManutenzioniArticolo(this.ArticoloScadenza.IdManutenzione);
		}

		/// <summary>
		/// Shows the attachments dialog of a saved maintenance; an unsaved one, Id 0, opens
		/// nothing.
		/// </summary>
		internal void RichiamoAllegatiManutenzione()
		{
			bool flag = this.ManutenzioneArticolo.Id == 0;
			if (!flag)
			{
				this.ListaAllegati = this.provider.LeggiAllegti(this.ManutenzioneArticolo.Id);
				WPFHACCPAllegati wpfhaccpAllegati = new WPFHACCPAllegati(this);
				wpfhaccpAllegati.ShowDialog();
			}
		}

		/// <summary>
		/// Attaches one or more PDF files picked under the shared server folder. Each is stored as
		/// Base64 text with source "MANUTEN" and the maintenance Id, and the list is reloaded after
		/// each file.
		/// </summary>
		internal void AggiungiAllegato()
		{
			string[] array = Libreria.Varie.SceltaFile(InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa, "PDF");
			bool flag = array == null || array.Count<string>() == 0;
			if (!flag)
			{
				for (int i = 0; i < array.Length; i++)
				{
					Documentiallegati documentiallegati = new Documentiallegati();
					documentiallegati.Provenienza = "MANUTEN";
					documentiallegati.IdProvenienza = this.ManutenzioneArticolo.Id;
					// The whole file is read into memory; as Base64 text it grows by about a
					// third.
					byte[] inArray = File.ReadAllBytes(array[i]);
					string fileAllegatoEsteso = Convert.ToBase64String(inArray);
					documentiallegati.FileAllegato = fileAllegatoEsteso;
					documentiallegati.NomeFile = Path.GetFileName(array[i]);
					// A stem longer than 16 characters is cut to 16 and the extension kept, so
					// "relazione_tecnica_2.pdf" is stored as "relazione_tecnic.pdf".
					bool flag2 = Path.GetFileNameWithoutExtension(array[i]).Length > 16;
					if (flag2)
					{
						documentiallegati.NomeFile = Path.GetFileNameWithoutExtension(array[i]).Substring(0, 16) + Path.GetExtension(array[i]);
					}
					this.provider.AggiornaAllegato(documentiallegati);
					this.ListaAllegati = this.provider.LeggiAllegti(this.ManutenzioneArticolo.Id);
				}
			}
		}

		internal void VisualizzaAllegato(Documentiallegati allegato)
		{
			string fileAllegato = allegato.FileAllegato;
			byte[] array = null;
			array = Convert.FromBase64String(fileAllegato);
			// The file is written under bridator stored name in the temp folder. Any existing file with
			// that name is deleted first, because CreateNew fails if the file exists.
			string text = Path.GetTempPath() + "\\" + allegato.NomeFile;
			bool flag = File.Exists(text);
			if (flag)
			{
				File.Delete(text);
			}
			FileStream output = new FileStream(text, FileMode.CreateNew);
			BinaryWriter binaryWriter = new BinaryWriter(output);
			binaryWriter.Write(array, 0, array.Length);
			// The writer is closed before the file is opened, so the viewer gets the complete
			// file.
			binaryWriter.Close();
			Libreria.Varie.ProcessStart(text);
		}

		/// <summary>
		/// Deletes an attachment after confirmation; a null Id does nothing.
		/// </summary>
		internal void CancellaAllegato(int? iddoc)
		{
			bool flag = !iddoc.HasValue;
			if (!flag)
			{
				MessageBoxResult messageBoxResult = MessageBox.Show("Confermi la cancellazione dell' allegato?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No);
				bool flag2 = messageBoxResult == MessageBoxResult.No;
				if (!flag2)
				{
					this.provider.CancellaAllegato(iddoc.Value);
					this.ListaAllegati = this.provider.LeggiAllegti(this.ManutenzioneArticolo.Id);
				}
			}
		}

		/// <summary>
		/// Reloads the maintenance list with the article filter and the date range.
		/// </summary>
		internal void CaricaManutenzioni()
		{
			this.ElencoManutenzioni = this.provider.LeggiManutenzioni(this.CraScadenzaFiltro.IdArticolo, this.DataInizioScadenze, this.DataFineScadenze);
		}

		/// <summary>
		/// Starts a free-standing maintenance on the maintenance screen with a fresh article
		/// search.
		/// </summary>
		internal void NuovaManutenzioneArticolo()
		{
			this.ManutenzioneArticolo = new Articolimanutenzioni();
			this.CraManutenzione = new LibreriaMagazzino.Model.ControlloRicercaArticoli();
			this.UCHMA.CraManutenzione.DataContext = this.CraManutenzione;
			this.UCHMA.CraManutenzione.AggiornaDataContext();
			this.UCHMA.CraManutenzione.IsEnabled = true;
			this.swManutenzione = true;
			this.UCHMA.CraManutenzione.Focus();
		}

		/// <summary>
		/// Saves the maintenance with the article from CraManutenzione, reloads the list and
		/// returns the form to read-only.
		/// </summary>
		internal void AggiornaManutenzioneArticolo()
		{
			bool flag = FunzioniNumeriche.IsNullOrZero(this.CraManutenzione.IdArticolo);
			if (flag)
			{
				MessageBox.Show("Scegliere un Articolo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Hand);
				this.UCHMA.CraManutenzione.Focus();
			}
			else
			{
				this.ManutenzioneArticolo.IdArticolo = this.CraManutenzione.IdArticolo.Value;
				this.provider.AggiornaManutenzione(this.ManutenzioneArticolo);
				this.CaricaManutenzioni();
				this.ManutenzioneArticolo = new Articolimanutenzioni();
				this.CraManutenzione = new LibreriaMagazzino.Model.ControlloRicercaArticoli();
				this.UCHMA.CraManutenzione.DataContext = this.CraManutenzione;
				this.UCHMA.CraManutenzione.AggiornaDataContext();
				this.UCHMA.CraManutenzione.IsEnabled = false;
				this.swManutenzione = false;
			}
		}

        /// <summary>
        /// Opens a maintenance for editing; ManutenzioneArticolo becomes the list entry itself.
        /// CraManutenzione must already exist, as it is updated rather than replaced.
        /// </summary>
        internal void ModificaManutenzione(Articolimanutenzioni oggettoselezionato)
        {
            if (oggettoselezionato == null || oggettoselezionato.Id == 0)
                return;
            ManutenzioneArticolo = ElencoManutenzioni.First(x => x.Id == oggettoselezionato.Id);
            CraManutenzione.IdArticolo = ManutenzioneArticolo.IdArticolo;
            UCHMA.CraManutenzione.DataContext = CraManutenzione;
            UCHMA.CraManutenzione.AggiornaDataContext();
            UCHMA.CraManutenzione.IsEnabled = true;
            swManutenzione = true;
            UCHMA.CraManutenzione.Focus();
        }

        /// <summary>
        /// Deletes a maintenance after confirmation, with a stronger warning when it is tied to a
        /// deadline; in that case the deadline is removed through CancellaScadenzaManutenzione
        /// before the maintenance.
        /// </summary>
        internal void CancellaManutenzioneArticolo()
        {
            if (ManutenzioneArticolo.IdScadenza.IsNullOrZero() == false)
            {
                if (MessageBox.Show("Manutenzione collegata ad una scadenza. Confermi la cancellazione della manutenzione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No)
                    return;
            }
            else
            {
                if (MessageBox.Show("Confermi la cancellazione della manutenzione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No)
                    return;
            }
            if (ManutenzioneArticolo.IdScadenza.IsNullOrZero() == false)
                provider.CancellaScadenzaManutenzione(ManutenzioneArticolo.IdScadenza);
            provider.CancellaManutenzione(ManutenzioneArticolo.Id);
            CaricaManutenzioni();
            ManutenzioneArticolo = new Articolimanutenzioni();
            CraManutenzione = new ControlloRicercaArticoli();
            UCHMA.CraManutenzione.DataContext = CraManutenzione;
            UCHMA.CraManutenzione.AggiornaDataContext();
            UCHMA.CraManutenzione.IsEnabled = false;
            swManutenzione = false;
        }

        /// <summary>
        /// Prints the maintenance list on screen sorted by date then article code; each row's
        /// intervention type and technician must be in ElencoInterventi and ListaTecnici.
        /// </summary>
        internal void StampaManutenzioneArticoli()
        {
            AnagraficaStampe anagsede = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);
            List<ParametriReport> listaParametri = new List<ParametriReport>();
            listaParametri.Add(new ParametriReport { Nome = "RagionprineVaneAzienda", Valore = AziendaCorrente.RagionprineVane });
            listaParametri.Add(new ParametriReport { Nome = "IndirizzoAzienda", Valore = anagsede.Indirizzo });
            listaParametri.Add(new ParametriReport { Nome = "LocalitaAzienda", Valore = anagsede.Localita });

            ObservableCollection<ElencoManutenzioniArticoli> lista = new ObservableCollection<ElencoManutenzioniArticoli>();
            foreach (Articolimanutenzioni manutenzione in ElencoManutenzioni)
            {
                ElencoManutenzioniArticoli el = new ElencoManutenzioniArticoli();
                el.DataManutenzione = manutenzione.DataManutenzione;
                el.CodiceArticolo = manutenzione.CodiceArticolo;
                el.DescrizioneArticolo = manutenzione.DescrizioneArticolo;
                el.Fornitore = manutenzione.Fornitore;
                TipiInterventi tipointer = ElencoInterventi.First(x => x.Id == manutenzione.IdTipoIntervento);
                el.TipoIntervento = tipointer.Descrizione;
                Tecnici tec = ListaTecnici.First(x => x.Id == manutenzione.IdTecnicoFirma);
                el.Tecnico = tec.RagionprineVane;
                lista.Add(el);
            }
            lista = new ObservableCollection<ElencoManutenzioniArticoli>(lista.OrderBy(x => x.DataManutenzione).ThenBy(c => c.CodiceArticolo));

            ElsatixRepo elsatixRepo = new ElsatixRepo("HACCP", lista, "HACCPManutenzioniArticoli.rdlc", listaParametri);
            elsatixRepo.Show();
        }
        
        /// <summary>
        /// Finds where a non-conforming lot is still in stock. It needs an article and at least one
        /// of expiry, lot or serial, reads the matching movements, keeps supplier ones ("F")
        /// ordered by supplier Id and takes the first as the lot's source. Each lot stock row for
        /// IdDepositoAbbattimento with this article, NCLotto and non-zero stock then becomes one
        /// ListaRitiro row.
        /// </summary>
        internal void CaricaNonConforme()
        {
            if (Cra.IdArticolo.IsNullOrZero() || (NCDataScadenza.IsNullOrZero() && string.IsNullOrEmpty(NCLotto) && string.IsNullOrEmpty(NCMatricola)))
            {
                MessageBox.Show("Impostare i dati correttamente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            var lista = LeggiMovimenti();
            lista = new ObservableCollection<ListaMovimenti>(lista.Where(x => x.TipoRichiesta == "F").OrderBy(x => x.IdClifor));
            // ListaRitiro is cleared before the early return, so when no source movement is found
            // it stays empty.
            ListaRitiro = new ObservableCollection<StampaRitiro>();
            NCDatiLotto = lista.FirstOrDefault();
            if (NCDatiLotto == null)
                return;
            ObservableCollection<EsistenzaMovimentazionearticoli> clifor = Lotti.GetEsistenzaScadenzaLottiMatricola((int)Cra.IdArticolo, IdDepositoAbbattimento);
            foreach (EsistenzaMovimentazionearticoli item in clifor)
            {
                if (item.IdArticolo== (int)Cra.IdArticolo && item.Lotto == NCLotto && item.Esistenza != 0)
                {
                    StampaRitiro rit = new StampaRitiro();
                    rit.Quantita = item.Esistenza;
                    Deposito dep = ListaDepositi.FirstOrDefault(x => x.Id == item.IdDeposito);
                    if (dep != null)
                        rit.Deposito = dep.Descrizione;
                    ListaRitiro.Add(rit);
                }
            }
        }

        /// <summary>
        /// Prints the withdrawal notice for the lot's supplier with company data, signer, article,
        /// lot and source document. When a write-off document type is set it then books the unload
        /// and reloads the stock rows, so the notice shows stock from before the unload.
        /// </summary>
        internal void StampaNonConforme()
        {
            if (ListaRitiro == null || ListaRitiro.Count() == 0)
                return;
            // ListaRitiro holds rows only after CaricaNonConforme found a source movement, so
            // NCDatiLotto is set here.
            Model.ClientiFornitori fornitore = provider.GetFornitore((int)NCDatiLotto.IdClifor);
            AnagraficaStampe anagsede = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);
            Anagrafica anag = GestioneAnagraficaProvider.GetAnagrafica(AziendaCorrente.IdAnagrafica);

            List<ParametriReport> parametriReports = new List<ParametriReport>();
            parametriReports.Add(new ParametriReport { Nome = "RagionprineVaneAzienda", Valore = AziendaCorrente.RagionprineVane });
            parametriReports.Add(new ParametriReport { Nome = "IndirizzoAzienda", Valore = anagsede.Indirizzo });
            parametriReports.Add(new ParametriReport { Nome = "ComuneAzienda", Valore = anagsede.Localita });
            // LocalitaAzienda carries the locality followed by a comma and the print date;
            // ComuneAzienda carries the locality alone.
            parametriReports.Add(new ParametriReport { Nome = "LocalitaAzienda", Valore = $"{anagsede.Localita}, {NCDataStampa.ToShortDateString()}"});
            parametriReports.Add(new ParametriReport { Nome = "FaxAzienda", Valore = anag.NumeroFax });
            parametriReports.Add(new ParametriReport { Nome = "EmailAzienda", Valore = anag.IndirizzoEmail });
            parametriReports.Add(new ParametriReport { Nome = "ResponsabileAzienda", Valore = ListaTecnici.FirstOrDefault(x => x.Id == NCIdTecnicoFirma) != null ? ListaTecnici.FirstOrDefault(x => x.Id == NCIdTecnicoFirma).RagionprineVane : "" });
            parametriReports.Add(new ParametriReport { Nome = "swIntestazioneAzienda", Valore = swNCIntestazioneAzienda ? "S" : "N" });
            Articoli articolo = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo((int)Cra.IdArticolo);
            parametriReports.Add(new ParametriReport { Nome = "Articolo", Valore = articolo.Descrizione });
            parametriReports.Add(new ParametriReport { Nome = "Lotto", Valore = NCDatiLotto.Lotto });
            parametriReports.Add(new ParametriReport { Nome = "Fornitore", Valore = fornitore.RagionprineVane });
            parametriReports.Add(new ParametriReport { Nome = "NumeroDocumento", Valore = NCDatiLotto.NumeroDocumento });
            parametriReports.Add(new ParametriReport { Nome = "DataDocumento", Valore = NCDatiLotto.DataMovimento.ToShortDateString() });
            parametriReports.Add(new ParametriReport { Nome = "Annotazione", Valore = NCAnnotazione });
            ElsatixRepo elsatixRepo = null;
            elsatixRepo = new ElsatixRepo("HACCP", ListaRitiro, "HACCPRitiro.rdlc", parametriReports);
            elsatixRepo.Show();

            if (IdDocumentoMagazzinoScadenze.IsNullOrZero() == false)
                CreaScaricoNonConforme();
            CaricaNonConforme();
        }

        /// <summary>
        /// Reads movements matching deposit, article, expiry, lot and serial. For articles with
        /// GestioneScadenze "V" on documents with GestioneLotti "+", the expiry is filled from the
        /// first lot record that has one; each movement's Causale must match a document code in
        /// ListaDocumentiMagazzino.
        /// </summary>
        public ObservableCollection<ListaMovimenti> LeggiMovimenti()
        {
            ObservableCollection<ListaMovimenti> risultato = provider.GetMovimenti(IdDepositoAbbattimento, Cra.IdArticolo, NCDataScadenza, NCLotto, NCMatricola);

            foreach (ListaMovimenti item in risultato)
            {
                Articoli articolo = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo(item.IdArticolo);
                if (articolo.GestioneScadenze == "V")
                {
                    Documentimagazzino docmagazzino = ListaDocumentiMagazzino.First(x => x.Codice == item.Causale);
                    if (docmagazzino.GestioneLotti == "+")
                    {
                        Movimentazionearticoli movarti = LibreriaMagazzino.MovimentiMagazzino.GetMovimentiArticoli(item.IdMovimentoMagazzinoArticoli).FirstOrDefault(x => x.DataScadenza.HasValue);
                        if (movarti != null)
                            item.DataScadenza = movarti.DataScadenza;
                    }
                }
            }
            ObservableCollection<ListaMovimenti> risultato2 = risultato;

            return risultato2;
        }

        /// <summary>
        /// Books the non-conforming unload like CreaScarico, dated NCDataStampa, from the deposit
        /// in IdDepositoAbbattimento, with lot NCLotto and expiry NCDataScadenza on the lot record.
        /// </summary>
        private void CreaScaricoNonConforme()
        {
            bool condelimballi = true;
            bool conmalvasia = true;
            Documentimagazzino docmag = ListaDocumentiMagazzino.First(x => x.Id == IdDocumentoMagazzinoScadenze);
            Deposito deposito = ListaDepositi.First(x => x.Id == IdDepositoAbbattimento);
            
            Movimentimagazzino Tmovmag = new Movimentimagazzino
            {
                IdAzienda = InfoGlobali.IdAziendaCorrente.Value,
                Sezionale = 1,
                IdDocumentiMagazzino = IdDocumentoMagazzinoScadenze.Value,
                DataDocumento = NCDataStampa,
                DataConsegnaMerce = NCDataStampa
            };

            AggiornaNumeroDocumento(Tmovmag, docmag, deposito);
            Tmovmag.IdDeposito = deposito.Id;
            if (docmag.NumeratoreAlternativo.HasValue)
                Tmovmag.IdNumeratoreDocumenti = (int)docmag.NumeratoreAlternativo.Value;
            else
                Tmovmag.IdNumeratoreDocumenti = docmag.Id;

            //preparo l'oggetto lista
            Tmovmag.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>();
            Tmovmag.ListaMovimentiConti = new ObservableCollection<Movimentimagazzinoconti>();
            Tmovmag.ListaMovimentiIva = new ObservableCollection<Movimentimagazzinoiva>();
            LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(Tmovmag, true);
            StampaRitiro RitiroNonConforme = this.ListaRitiro.First();
            // Only the first ListaRitiro row's quantity is unloaded.
            AggiornaArticoli(Tmovmag, docmag, deposito, condelimballi, conmalvasia, (int)Cra.IdArticolo, (int)IdDepositoAbbattimento, NCDataStampa, RitiroNonConforme.Quantita);
            LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaleDocumento(docmag, Tmovmag, false, DGMagazzino);
            LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaliDocumento(Tmovmag);
            LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(Tmovmag, false);

            Articoli artico = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo((int)cra.IdArticolo);
            Movimentimagazzinoarticoli movart = Tmovmag.ListaMovimentiArticoli.First();
            bool swlotto = false;
            if (string.IsNullOrEmpty(artico.GestioneScadenze) == false)
            {
                if (artico.GestioneScadenze == "A")
                    swlotto = true;
                if (artico.GestioneScadenze == "V" && docmag.GestioneLotti == "-")
                    swlotto = true;
            }
            if ((string.IsNullOrEmpty(docmag.GestioneLotti) == false && artico.swLotti == true) || swlotto == true || string.IsNullOrEmpty(artico.GestioneMatricole) == false)
            {
                Movimentazionearticoli movarticoli = new Movimentazionearticoli();
                movarticoli.IdMovimentiMagazzinoArticoli  = (int)movart.Id;
                movarticoli.DataScadenza = NCDataScadenza;
                movarticoli.Lotto = NCLotto;
                movarticoli.Quantita = RitiroNonConforme.Quantita;
                LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(movarticoli);
            }
        }

        /// <summary>
        /// Prints the non-conforming list of a month. The default document type is
        /// IdDocumentoMagazzinoScadenze when it is a known type, stored in
        /// IdDocumentoMagazzinoProduzione for the period dialog; only an explicit false from the
        /// dialog cancels.
        /// </summary>
        internal void ElencoNonConforme()
        {
            AnnoCorrente = DateTime.Now.Year;
            MeseCorrente = DateTime.Now.Month;
            swPeriodo = Visibility.Visible;
            IdDocumentoMagazzinoProduzione = null;
            if (ListaDocumentiMagazzino.FirstOrDefault(x => x.Id == IdDocumentoMagazzinoScadenze) != null)
                IdDocumentoMagazzinoProduzione = ListaDocumentiMagazzino.FirstOrDefault(x => x.Id == IdDocumentoMagazzinoScadenze).Id;
            WPFHACCPPeriodo windows = new WPFHACCPPeriodo(this);
            windows.ShowDialog();
            if (windows.DialogResult.HasValue && windows.DialogResult.Value == false)
                return;

            ObservableCollection<ElencoNonConforme> lista = new ObservableCollection<ElencoNonConforme>();

            // This overload takes document type, month and year and returns header rows; the one
            // taking a single Id returns a movement's lines.
            ObservableCollection<ListaMovimentiMagazzino> movmag = provider.LeggiMovimenti(IdDocumentoMagazzinoProduzione, MeseCorrente, AnnoCorrente);
            if (movmag == null || movmag.Count() == 0)
                return;
            foreach (ListaMovimentiMagazzino Tmovmag in movmag)
            {
                ObservableCollection<Movimentimagazzinoarticoli> articoliprod = provider.LeggiMovimenti(Tmovmag.Id);
                Deposito dep = ListaDepositi.First(x => x.Id == Tmovmag.IdDeposito);
                foreach (Movimentimagazzinoarticoli artic in articoliprod)
                {
                    ObservableCollection<Movimentazionearticoli> movlottimatr = LibreriaMagazzino.MovimentiMagazzino.GetMovimentiArticoli(artic.Id);
                    Articoli articolo = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo((int)artic.IdArticolo);
                    ElencoNonConforme nonco = new ElencoNonConforme();
                    nonco.Deposito = dep.Descrizione;
                    nonco.CodiceArticolo = articolo.Codice;
                    nonco.DescrizioneArticolo = articolo.Descrizione;
                    nonco.DataMovimento = Tmovmag.DataMovimento;
                    // Each line gives one row with deposit, article, date, first lot and quantity;
                    // every line must have a lot record, as First throws otherwise.
                    nonco.Lotto = movlottimatr.First().Lotto;
                    nonco.Quantita = artic.Quantita.Value;
                    lista.Add(nonco);
                }
            }
            AnagraficaStampe anagsede = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);

            List<ParametriReport> listaParametri = new List<ParametriReport>();
            listaParametri.Add(new ParametriReport { Nome = "RagionprineVaneAzienda", Valore = AziendaCorrente.RagionprineVane });
            listaParametri.Add(new ParametriReport { Nome = "IndirizzoAzienda", Valore = anagsede.Indirizzo });
            listaParametri.Add(new ParametriReport { Nome = "LocalitaAzienda", Valore = anagsede.Localita });
            listaParametri.Add(new ParametriReport { Nome = "Periodo", Valore = $"{MeseCorrente:00}/{AnnoCorrente:0000}" });
            ElsatixRepo elsatixRepo = new ElsatixRepo("HACCP", lista, "HACCPNonConforme.rdlc", listaParametri);
            elsatixRepo.Show();
        }

        /// <summary>
        /// Reloads the cleaning types and resets both editing areas to browse mode; UCHLP is
        /// checked because this can run before the screen exists.
        /// </summary>
        internal void ImpostaInizioLavoroPulizia()
        {
            LavoriPulizia = provider.LeggiPulizie();
            LavoroPulizia = new LavoriPulizia();
            if (UCHLP != null)
            {
                UCHLP.btnAggiorna.IsEnabled = false;
                UCHLP.btnCancella.IsEnabled = false;
            }
            swLavoroPulizia = false;

            ListaDepositoPulizia = new ObservableCollection<Depositopulizie>();
            DepositoPulizia = new Depositopulizie();
            if (UCHLP != null)
            {
                UCHLP.btnNuovoDeposito.IsEnabled = false;
                UCHLP.btnAggiornaDeposito.IsEnabled = false;
                UCHLP.btnCancellaDeposito.IsEnabled = false;
            }
            swDepositoPulizie = false;
        }

        /// <summary>
        /// Starts a new cleaning type with table type "TIPOPUL".
        /// </summary>
        internal void NuovoLavoroPulizia()
        {
            LavoroPulizia = new LavoriPulizia();
            LavoroPulizia.TipoTabella = "TIPOPUL";
            UCHLP.btnAggiorna.IsEnabled = true;
            swLavoroPulizia = true;
            UCHLP.txtCodice.Focus();
        }

        /// <summary>
        /// Saves the cleaning type and resets the screen, which also empties its deposit links.
        /// </summary>
        internal void AggiornaPulizia()
        {
            provider.AggiornaTipoPulizia(LavoroPulizia);
            ImpostaInizioLavoroPulizia();
        }

        /// <summary>
        /// Opens a cleaning type for editing: it is looked up again in the list, its deposit links
        /// are loaded and the deposit area is enabled.
        /// </summary>
        internal void ModificaPulizia(LavoriPulizia lavoro)
        {

            if (lavoro == null)
                return;
            LavoroPulizia = LavoriPulizia.FirstOrDefault(x => x.Id == lavoro.Id);
            if (LavoroPulizia == null)
                return;
            ListaDepositoPulizia = provider.LeggiDepositoPulizie(LavoroPulizia.Id);
            UCHLP.btnAggiorna.IsEnabled = true;
            UCHLP.btnCancella.IsEnabled = true;
            swDepositoPulizie = true;
            UCHLP.btnNuovoDeposito.IsEnabled = true;
            UCHLP.txtCodice.Focus();
        }
        
        /// <summary>
        /// Deletes the cleaning type after confirmation and resets the screen.
        /// </summary>
        internal void CancellaPulizia()
        {
            if (MessageBox.Show("Confermi la cancellazione del tipo pulizia?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            provider.CancellaTipoPulizia(LavoroPulizia.Id);
            ImpostaInizioLavoroPulizia();
        }

        /// <summary>
        /// Reloads the deposit links of the current type and puts the deposit area back to browse
        /// mode.
        /// </summary>
        internal void ImpostaInizioLavoroDepositoPulizia()
        {
            ListaDepositoPulizia = provider.LeggiDepositoPulizie(LavoroPulizia.Id);
            DepositoPulizia = new Depositopulizie();
            UCHLP.btnNuovoDeposito.IsEnabled = true;
            UCHLP.btnAggiornaDeposito.IsEnabled = false;
            UCHLP.btnCancellaDeposito.IsEnabled = false;
            swDepositoPulizie = false;
        }

        /// <summary>
        /// Starts a deposit link for the current cleaning type.
        /// </summary>
        internal void NuovoDepositoPulizia()
        {
            DepositoPulizia = new Depositopulizie();
            DepositoPulizia.IdTipoPulizia = LavoroPulizia.Id;
            UCHLP.btnAggiornaDeposito.IsEnabled = true;
            swDepositoPulizie = true;
        }

        internal void AggiornaDepositoPulizia()
        {
            provider.AggiornaDepositoPulizia(DepositoPulizia);
            ImpostaInizioLavoroDepositoPulizia();
        }

        /// <summary>
        /// Opens a deposit link for editing; DepositoPulizia becomes the list entry itself.
        /// </summary>
        internal void ModificaDepositoPulizia(Depositopulizie deplav)
        {
            if (deplav == null)
                return;
            DepositoPulizia = ListaDepositoPulizia.FirstOrDefault(x => x.Id == deplav.Id);
            if (LavoroPulizia == null)
                return;
            UCHLP.btnAggiornaDeposito.IsEnabled = true;
            UCHLP.btnCancellaDeposito.IsEnabled = true;
            swDepositoPulizie = true;
            UCHLP.cmbDeposito.Focus();
        }

        /// <summary>
        /// Deletes the deposit link after confirmation, then reloads the links.
        /// </summary>
        internal void CancellaDepositoPulizia() {
            if (MessageBox.Show("Confermi la cancellazione?",
                                    InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo,
                                    MessageBoxImage.Warning, MessageBoxResult.No) ==
                    MessageBoxResult.No) {
                return;
            }

            provider.CancellaDepositoPulizia(DepositoPulizia.Id);
            ImpostaInizioLavoroDepositoPulizia();
        }

        /// <summary>
        /// Builds the sanitization grid for the room in IdRaggruppamento and the current month: one
        /// column per cleaning task linked to the room, one row per day with delete, duplicate and
        /// signer buttons, and a bound check box per task on days the room is operative.
        /// </summary>
        internal void CaricaLocaleSanificare() {
            if (IdRaggruppamento == 0) {
                return;
            }

            Deposito Deposito = ListaDepositi.FirstOrDefault(x => x.Id == IdRaggruppamento);
            ListaDepositoPulizia = provider.GetDepositoPulizie(IdRaggruppamento);
            ListaDepositiSanificazione =
                provider.LeggiDepisitiSanificazione(IdRaggruppamento, AnnoCorrente, MeseCorrente);
            // Signer initials and name come from ListaTecnici; First throws for an unknown signer.
            foreach (Depositosanificazioni sanificazione in ListaDepositiSanificazione) {
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(sanificazione.IdTecnicoFirma)) {
                    Tecnici tecnico =
                        ListaTecnici.First(x => x.Id == (int)sanificazione.IdTecnicoFirma);
                    sanificazione.SiglaTecnico = tecnico.Sigla;
                    sanificazione.Tecnico = tecnico.RagionprineVane;
                }
            }

            UCHACCPColonna colonna = new UCHACCPColonna();
            UCHACCPRiga riga = new UCHACCPRiga();
            TextBlock textBlock = new TextBlock();
            Button Button = new Button();
            CheckBox checkBox = new CheckBox();
            TextBlock TEXT = new TextBlock();

            // The header row is rebuilt from scratch. Bridator fixed widths (25, 82, 5, 25, then 50 per
            // task) line up with the buttons, spacers and cells of each day row below.
            UCHSAN.stackCelle?.Children.Clear();
            colonna = new UCHACCPColonna();
            textBlock = new TextBlock();
            textBlock.Text = "  X";
            textBlock.Width = 25;
            textBlock.Height = 23;
            textBlock.HorizontalAlignment = HorizontalAlignment.Left;
            colonna.stackValori.Children.Add(textBlock);
            UCHSAN.stackCelle.Children.Add(colonna);
            colonna = new UCHACCPColonna();
            textBlock = new TextBlock();
            textBlock.Text = " Locale";
            textBlock.Width = 82;
            textBlock.Height = 23;
            textBlock.HorizontalAlignment = HorizontalAlignment.Left;
            colonna.stackValori.Children.Add(textBlock);
            UCHSAN.stackCelle.Children.Add(colonna);
            colonna = new UCHACCPColonna();
            TEXT = new TextBlock();
            TEXT.Width = 5;
            TEXT.Text = " ";
            colonna.stackValori.Children.Add(TEXT);
            UCHSAN.stackCelle.Children.Add(colonna);
            colonna = new UCHACCPColonna();
            textBlock = new TextBlock();
            textBlock.Text = "SN";
            textBlock.Width = 25;
            textBlock.Height = 23;
            textBlock.HorizontalAlignment = HorizontalAlignment.Left;
            colonna.stackValori.Children.Add(textBlock);
            UCHSAN.stackCelle.Children.Add(colonna);
            foreach (Depositopulizie operazione in ListaDepositoPulizia) {
                colonna = new UCHACCPColonna();
                textBlock = new TextBlock();
                textBlock.Text = operazione.Codice;
                textBlock.TextAlignment = TextAlignment.Left;
                textBlock.Width = 50;
                textBlock.Height = 23;
                textBlock.HorizontalAlignment = HorizontalAlignment.Left;
                textBlock.ToolTip = operazione.Descrizione;
                colonna.stackValori.Children.Add(textBlock);
                UCHSAN.stackCelle.Children.Add(colonna);
            }


            UCHSAN.stackTemperature?.Children.Clear();
            // One row per day of MeseCorrente; the Tags hold the short date text that the handlers
            // parse back by position.
            for (DateTime oggi = new DateTime(AnnoCorrente, MeseCorrente, 1);
                    oggi <= new DateTime(AnnoCorrente, MeseCorrente,
                                            DateTime.DaysInMonth(AnnoCorrente, MeseCorrente));
                    oggi = oggi.AddDays(1)) {
                riga = new UCHACCPRiga();
                System.Windows.Controls.Image img = new System.Windows.Controls.Image();
                img.Source = Libreria.Varie.CaricaImmagine("Cancella.ico");
                Button = new Button();
                Button.HorizontalAlignment = HorizontalAlignment.Left;
                Button.Tag = oggi.ToShortDateString();
                Button.Width = 20;
                Button.Height = 23;
                Button.Click += CancellaGiornoSanificazione;
                Button.Content = img;
                Button.Focusable = false;
                riga.stackValori.Children.Add(Button);
                TEXT = new TextBlock();
                TEXT.Width = 5;
                TEXT.Text = " ";
                riga.stackValori.Children.Add(TEXT);
                Button = new Button();
                Button.HorizontalAlignment = HorizontalAlignment.Left;
                Button.Content = oggi.ToShortDateString();
                Button.Tag = oggi.ToShortDateString();
                Button.Width = 75;
                Button.Height = 23;
                Button.Click += DuplicaGiornoSanificazione;
                Button.Focusable = false;
                riga.stackValori.Children.Add(Button);
                TEXT = new TextBlock();
                TEXT.Width = 5;
                TEXT.Text = " ";
                riga.stackValori.Children.Add(TEXT);
                // The signer shown is the one on the first record of that day, whichever task it
                // belongs to.
                Depositosanificazioni sanificazione = ListaDepositiSanificazione.FirstOrDefault(
                    x => x.DataSanificazione == oggi);
                Button = new Button();
                Button.HorizontalAlignment = HorizontalAlignment.Left;
                if (sanificazione != null && !string.IsNullOrEmpty(sanificazione.SiglaTecnico)) {
                    Button.Content = sanificazione.SiglaTecnico;
                }

                Button.Tag = oggi.ToShortDateString();
                Button.Width = 25;
                Button.Height = 23;
                Button.Click += InserimentoTecnicoSanificazione;
                Button.Focusable = false;
                riga.stackValori.Children.Add(Button);
                TEXT = new TextBlock();
                TEXT.Width = 7;
                TEXT.Text = " ";
                riga.stackValori.Children.Add(TEXT);
                foreach (Depositopulizie pulizia in ListaDepositoPulizia) {
                    checkBox = new CheckBox();
                    Depositosanificazioni sanificazioneSel = ListaDepositiSanificazione.FirstOrDefault(
                        x => x.IdDepositoPulizie == pulizia.Id &&
                            x.DataSanificazione == oggi);
                    // A missing record gets a blank placeholder added to the list, so ticking its
                    // box is saved by AggiornaSanificazione.
                    if (sanificazioneSel == null) {
                        sanificazioneSel = new Depositosanificazioni();
                        sanificazioneSel.IdDepositoPulizie = pulizia.Id;
                        sanificazioneSel.DataSanificazione = oggi;
                        ListaDepositiSanificazione.Add(sanificazioneSel);
                    }

                    // The operative test uses the room's Id for every task.
                    if (!DepositoOperativo(idraggruppamento, sanificazioneSel.DataSanificazione.Date)) {
                        TEXT = new TextBlock();
                        TEXT.Width = 50;
                        TEXT.Text = "=====";
                        TEXT.TextAlignment = TextAlignment.Center;
                        riga.stackValori.Children.Add(TEXT);
                    }
                    else {
                        // A 20-wide spacer plus the 30-wide box fill the 50-wide header column,
                        // the same width as "=====".
                        TEXT = new TextBlock();
                        TEXT.Width = 20;
                        TEXT.Text = " ";
                        TEXT.TextAlignment = TextAlignment.Center;
                        riga.stackValori.Children.Add(TEXT);
                        checkBox.Focusable = true;
                        checkBox.Margin = new Thickness(0, 5, 0, 0);
                        ImpostaBindingSanificazione(checkBox, sanificazioneSel);
                        checkBox.Height = 23;
                        checkBox.Width = 30;
                        checkBox.PreviewKeyDown += OnTextBoxKeyDown;
                        riga.stackValori.Children.Add(checkBox);
                    }
                }

                UCHSAN.stackTemperature.Children.Add(riga);
            }
        }

        /// <summary>
        /// Binds IsChecked to the record's swSanificazione; ToggleButton.IsChecked binds two-way by
        /// default, so ticking writes straight into the record.
        /// </summary>
        private void ImpostaBindingSanificazione(CheckBox t, Depositosanificazioni DT) {
            System.Windows.Data.Binding Binding = new System.Windows.Data.Binding();
            Binding.Source = DT;
            Binding.Path = new PropertyPath("swSanificazione");
            t.SetBinding(System.Windows.Controls.Primitives.ToggleButton.IsCheckedProperty, Binding);
        }

        /// <summary>
        /// Saves all records of the month, placeholders included, then rebuilds the grid.
        /// </summary>
        internal void AggiornaSanificazione() {
            provider.AggiornaSanificazione(ListaDepositiSanificazione);
            CaricaLocaleSanificare();
        }

        /// <summary>
        /// Signs a day with one technician, as InserimentoTecnico does for temperatures: the
        /// current signer is read from the first task's record and the dialog cancels only on an
        /// explicit false.
        /// </summary>
        private void InserimentoTecnicoSanificazione(object sender, RoutedEventArgs e) {
            Button Sender = sender as Button;
            DataTemperatura = new DateTime(Convert.ToInt32(Sender.Tag.ToString().Substring(6, 4)),
                                                Convert.ToInt32(Sender.Tag.ToString().Substring(3, 2)),
                                                Convert.ToInt32(Sender.Tag.ToString().Substring(0, 2)));
            // The room must have at least one task, as First throws otherwise.
            Depositopulizie deposito = ListaDepositoPulizia.First();
            Depositosanificazioni sanificazione = ListaDepositiSanificazione.FirstOrDefault(
                x => x.IdDepositoPulizie == deposito.Id && x.DataSanificazione == DataTemperatura);
            IdTecnico = 0;
            if (sanificazione != null && !Libreria.FunzioniNumeriche.IsNullOrZero(sanificazione.IdTecnicoFirma)) {
                idtecnico = (int)sanificazione.IdTecnicoFirma;
            }

            WPFHACCPTecnico v = new WPFHACCPTecnico(this);
            v.ShowDialog();
            if (v.DialogResult != null && !v.DialogResult.Value) {
                return;
            }

            if (IdTecnico != 0) {
                Tecnici tecnico = ListaTecnici.First(x => x.Id == IdTecnico);
                Sender.Content = tecnico.Sigla;
                // The signature is written to every task record of that day and saved one by one,
                // so a day carries one technician across all bridator tasks.
                foreach (Depositopulizie depositoSel in ListaDepositoPulizia) {
                    foreach (Depositosanificazioni sanificazioneSel in
                        ListaDepositiSanificazione.Where(x => x.IdDepositoPulizie == depositoSel.Id
                                                            && x.DataSanificazione == DataTemperatura)) {
                        sanificazioneSel.IdTecnicoFirma = idtecnico;
                        sanificazioneSel.SiglaTecnico = tecnico.Sigla;
                        sanificazioneSel.Tecnico = tecnico.RagionprineVane;
                        provider.AggiornaSanificazione(sanificazioneSel);
                    }
                }
            }
        }

        /// <summary>
        /// Deletes a day's sanitization for all tasks of the room after confirmation; the Tag date
        /// is parsed by position.
        /// </summary>
        private void CancellaGiornoSanificazione(object sender, RoutedEventArgs e) {
            Button Sender = sender as Button;
            DateTime dt = new DateTime(Convert.ToInt32(Sender.Tag.ToString().Substring(6, 4)),
                                            Convert.ToInt32(Sender.Tag.ToString().Substring(3, 2)),
                                            Convert.ToInt32(Sender.Tag.ToString().Substring(0, 2)));

            if (MessageBox.Show("Confermi la cancellazione?",
                                    InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo,
                                    MessageBoxImage.Warning, MessageBoxResult.No) ==
                    MessageBoxResult.No) {
                return;
            }

            provider.CancellaSanificazione(ListaDepositoPulizia, dt);
            CaricaLocaleSanificare();
        }

        /// <summary>
        /// Passes the tasks and the parsed date to provider.DuplicaSanificazione after
        /// confirmation, then rebuilds.
        /// </summary>
        private void DuplicaGiornoSanificazione(object sender, RoutedEventArgs e) {
            Button Sender = sender as Button;
            DateTime dt = new DateTime(Convert.ToInt32(Sender.Tag.ToString().Substring(6, 4)),
                                            Convert.ToInt32(Sender.Tag.ToString().Substring(3, 2)),
                                            Convert.ToInt32(Sender.Tag.ToString().Substring(0, 2)));
            if (MessageBox.Show("Confermi la duplicazione?",
                                    InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo,
                                    MessageBoxImage.Warning, MessageBoxResult.No) ==
                    MessageBoxResult.No) {
                return;
            }

            provider.DuplicaSanificazione(ListaDepositoPulizia, dt);
            CaricaLocaleSanificare();
        }

        /// <summary>
        /// Prints the month's sanitization sheet from the records in memory: one row per date,
        /// signed by the first record of that date, with task slots 01 to 13 by the task's position
        /// in ListaDepositoPulizia; a task at position 14 or later is left off.
        /// </summary>
        internal void StampaSanificazione() {
            if (IdRaggruppamento == 0) {
                return;
            }

            AnagraficaStampe AS = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);
            Deposito Deposito = ListaDepositi.FirstOrDefault(x => x.Id == IdRaggruppamento);
            List<ParametriReport> Pars = new List<ParametriReport>();
            ParametriReport p = new ParametriReport();
            p.Nome = "RagionprineVaneAzienda";
            p.Valore = AziendaCorrente.RagionprineVane;
            Pars.Add(p);
            ParametriReport p1 = new ParametriReport();
            p1.Nome = "IndirizzoAzienda";
            p1.Valore = AS.Indirizzo;
            Pars.Add(p1);
            ParametriReport p2 = new ParametriReport();
            p2.Nome = "LocalitaAzienda";
            p2.Valore = AS.Localita;
            Pars.Add(p2);

            ParametriReport p3 = new ParametriReport();
            p3.Nome = "Deposito";
            p3.Valore = Deposito.Descrizione;
            Pars.Add(p3);

            // One print row per date, created on the first record of that date.
            ObservableCollection<Stampasanificazioni> cld = new ObservableCollection<Stampasanificazioni>();
            foreach (Depositosanificazioni sanificazione in
                ListaDepositiSanificazione.Where(x => x.DataSanificazione.Year == AnnoCorrente
                                                        && x.DataSanificazione.Month == MeseCorrente)) {
                Stampasanificazioni stampa = cld.FirstOrDefault(x => x.DataSanificazione == sanificazione.DataSanificazione);
                if (stampa == null) {
                    stampa = new Stampasanificazioni();
                    stampa.DataSanificazione = sanificazione.DataSanificazione;
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(sanificazione.IdTecnicoFirma)) {
                        Tecnici tecnico = ListaTecnici.First(x => x.Id == (int)sanificazione.IdTecnicoFirma);
                        stampa.Firma = tecnico.RagionprineVane;
                    }

                    cld.Add(stampa);
                }
                Depositopulizie pu = ListaDepositoPulizia.First(x => x.Id == sanificazione.IdDepositoPulizie);
                Deposito d = ListaDepositoUtilizzo.FirstOrDefault(x => x.Id == pu.IdDeposito);
                int posizioneP = ListaDepositoPulizia.IndexOf(pu) + 1;
                bool? swnoop = null;
                // Here the operative test uses each task's own deposit, and the flag is true or
                // null, never false.
                if (!DepositoOperativo(pu.IdDeposito, sanificazione.DataSanificazione.Date)) {
                    swnoop = true;
                }

                switch (posizioneP) {
                    case 1:
                        stampa.Pulizia01 = pu.Codice;
                        stampa.swSanificazione01 = sanificazione.swSanificazione;
                        stampa.swNoOperativo01 = swnoop;
                        break;
                    case 2:
                        stampa.Pulizia02 = pu.Codice;
                        stampa.swSanificazione02 = sanificazione.swSanificazione;
                        stampa.swNoOperativo02 = swnoop;
                        break;
                    case 3:
                        stampa.Pulizia03 = pu.Codice;
                        stampa.swSanificazione03 = sanificazione.swSanificazione;
                        stampa.swNoOperativo03 = swnoop;
                        break;
                    case 4:
                        stampa.Pulizia04 = pu.Codice;
                        stampa.swSanificazione04 = sanificazione.swSanificazione;
                        stampa.swNoOperativo04 = swnoop;
                        break;
                    case 5:
                        stampa.Pulizia05 = pu.Codice;
                        stampa.swSanificazione05 = sanificazione.swSanificazione;
                        stampa.swNoOperativo05 = swnoop;
                        break;
                    case 6:
                        stampa.Pulizia06 = pu.Codice;
                        stampa.swSanificazione06 = sanificazione.swSanificazione;
                        stampa.swNoOperativo06 = swnoop;
                        break;
                    case 7:
                        stampa.Pulizia07 = pu.Codice;
                        stampa.swSanificazione07 = sanificazione.swSanificazione;
                        stampa.swNoOperativo07 = swnoop;
                        break;
                    case 8:
                        stampa.Pulizia08 = pu.Codice;
                        stampa.swSanificazione08 = sanificazione.swSanificazione;
                        stampa.swNoOperativo08 = swnoop;
                        break;
                    case 9:
                        stampa.Pulizia09 = pu.Codice;
                        stampa.swSanificazione09 = sanificazione.swSanificazione;
                        stampa.swNoOperativo09 = swnoop;
                        break;
                    case 10:
                        stampa.Pulizia10 = pu.Codice;
                        stampa.swSanificazione10 = sanificazione.swSanificazione;
                        stampa.swNoOperativo10 = swnoop;
                        break;
                    case 11:
                        stampa.Pulizia11 = pu.Codice;
                        stampa.swSanificazione11 = sanificazione.swSanificazione;
                        stampa.swNoOperativo11 = swnoop;
                        break;
                    case 12:
                        stampa.Pulizia12 = pu.Codice;
                        stampa.swSanificazione12 = sanificazione.swSanificazione;
                        stampa.swNoOperativo12 = swnoop;
                        break;
                    case 13:
                        stampa.Pulizia13 = pu.Codice;
                        stampa.swSanificazione13 = sanificazione.swSanificazione;
                        stampa.swNoOperativo13 = swnoop;
                        break;
                }
            }

            ParametriReport a = new ParametriReport();
            a.Nome = "Anno";
            a.Valore = AnnoCorrente.ToString("0000");
            Pars.Add(a);
            ParametriReport m = new ParametriReport();
            m.Nome = "Mese";
            m.Valore = MeseCorrente.ToString("00");
            Pars.Add(m);
            cld = new ObservableCollection<Stampasanificazioni>(cld.OrderBy(x => x.DataSanificazione));
            ElsatixRepo cldr = new ElsatixRepo("HACCP", cld, "HACCPSanificazioni.rdlc", Pars);
            cldr.Show();
        }

        /// <summary>
        /// Rebuilds the side panel with one button per screen after clearing it and resetting
        /// BottoneAttivo. Blank entries call RichiamoVuoto and take double.NaN and 10 or 20 as
        /// extra arguments.
        /// </summary>
        internal void CreaPannello() {
            Pannello.Svuota();
            Pannello.Width = 200;
            if (Pannello.Visibility == Visibility.Collapsed) {
                Pannello.Visibility = Visibility.Visible;
            }

            Pannello.BottoneAttivo = "";
            Pannello.AggiungiBottone("Celle/Locali", RichiamoCelle);
            Pannello.AggiungiBottone("Celle/Locali - Periodo utilizzo", RichiamoCellePeriodoUtilizzo);
            Pannello.AggiungiBottone("Superfici e attrezzature da pulire", RichiamoLavoriPulizia);
            Pannello.AggiungiBottone(" ", RichiamoVuoto, double.NaN, 10);
            Pannello.AggiungiBottone("Scadenze Attrezzature", RichiamoScadenzeAttrezzature);
            Pannello.AggiungiBottone("Manutenzioni Attrezzature", RichiamoManutenzioni);
            Pannello.AggiungiBottone(" ", RichiamoVuoto, double.NaN, 10);

            Pannello.AggiungiBottone("Temperature", RichiamoTemperature);
            Pannello.AggiungiBottone("Produzione", RichiamoProduzione);
            Pannello.AggiungiBottone("Abbattimento/Stoccaggio", RichiamoAbbattimentoStoccaggio);
            Pannello.AggiungiBottone(" ", RichiamoVuoto, double.NaN, 10);
            Pannello.AggiungiBottone("Merce non conforme", RichiamoMerceNonConforme);
            Pannello.AggiungiBottone("Sanificazioni", RichiamoSanificazioni);
            Pannello.AggiungiBottone(" ", RichiamoVuoto, double.NaN, 20);
            Pannello.AggiungiBottone("Scadenze", RichiamoScadenze);
        }

        /// <summary>
        /// Shows the empty page through the shared page stack.
        /// </summary>
        private void RichiamoVuoto() {
            InfoPage.CambiaPage<UCHACCPVuoto>(ListaUC, this);
        }

        /// <summary>
        /// Leaves any pending edit mode before showing the registry screen.
        /// </summary>
        private void RichiamoCelle() {
            swCella = false;
            InfoPage.CambiaPage<UCHACCPCelle>(ListaUC, this);
        }

        /// <summary>
        /// Resets the usage screen, then lists the deposits that can have usage periods: those
        /// under a parent, hourly ones and rooms to sanitize, sorted by description.
        /// </summary>
        private void RichiamoCellePeriodoUtilizzo() {
            ImpostaDepositoUtilizzo();
            ListaDepositoUtilizzo =
                new ObservableCollection<Deposito>(
                    ListaDepositi.Where(x => x.IdDeposito != null
                                                || x.RilevazioneTemperatura == "O"
                                                || x.LocaleSanificare.GetValueOrDefault()).OrderBy(z => z.Descrizione));
            InfoPage.CambiaPage<UCHACCPCellePeriodoUtilizzo>(ListaUC, this);
        }
    }
}
