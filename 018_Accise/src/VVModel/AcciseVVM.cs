/*
 * Drives the excise screens of a WPF application. It keeps the bindable state of every page,
 * builds and swaps the page controls, and turns user actions into reads and writes through
 * AcciseProvider, the static excise and stock helpers and the site parameter table. CreaPannello
 * adds one button per page; each Richiamo method preloads the lookup tables and defaults its page
 * needs, switches page, and the page then calls the public methods. Several methods share state
 * instead of passing it: SedeCorrente and SedeValori for the site, RegistroCorrente for row
 * counters and register totals, ListaInterCharge for acquired rows, and MovimentoMagazzino for the
 * stock document being built. A stock document must be built by CreaTestataMovimento, then
 * CreaRigoMovimento once per row, then CalcoloTotaleDocumento.
 */
using Accise.DataAccess;
using Accise.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Runtime.CompilerServices;
using System.Windows.Controls;
using LibreriaMagazzino.DataAccess;
using GestioneAnagrafica.Model;
using System.Windows;
using Controlli;
using Libreria.GestioneTabelle;
using GestioneAnagrafica.DataAccess;
using Libreria;
using LibreriaMagazzino.Model;
using System.Linq;
using System.Windows.Input;
using LibreriaMagazzino;
using Microsoft.Win32;
using System.Windows.Threading;
using System.Net.Mail;
using Main;
using System.Threading;
using System.Windows.Media;
using System.Windows.Data;
using System.Windows.Interop;
using System.Data;
using GestioneAnagrafica;
using System.Security.Principal;
using System.Windows.Automation.Peers;
using System.Windows.Media.Effects;

using Aziendesedi = Accise.Model.Aziendesedi;
using Clifor = Accise.Model.Clifor;
namespace Accise.VVModel
{
    using DataAccess = LibreriaMagazzino.DataAccess;

    public partial class AcciseVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Receives the provider passed to the constructor. Sites, registers, register years,
        /// production rows, stamp lots and movements, and intercharge rows are read and written
        /// through it, while excise tables, stock documents and site parameters go through static
        /// helpers instead.
        /// </summary>
        AcciseProvider provider;
        #region Stack uusercontrol
        /// <summary>
        /// Page stack passed to InfoPage.VediPage and InfoPage.CambiaPage whenever a method changes
        /// page. The code here only hands it on and never creates it, so it must be assigned before
        /// the first page change.
        /// </summary>
        public Stack<UserControl> ListaUC;
        /// <summary>
        /// Host page of the table screen. VisualizzaTabella puts the editor for the chosen table
        /// inside its grdTabella, so this field must be set before a table is shown, saved or
        /// imported.
        /// </summary>
        public UCAcciseTabelle UCAT;
        /// <summary>
        /// Editor for tables that only carry code and description. VisualizzaTabella builds a new
        /// one on every call for TA01, TA03, TA06, TA07, TA15, TA16, TA17, TA22, TA23, TO and TP.
        /// </summary>
        public UCAcciseTabelleDescrizione UCATD;
        /// <summary>
        /// Editor for TA05, TA21C, TA21S, TA25C and TA25S, whose rows also carry the internal and
        /// external movement flags that the import sets from "X" cells.
        /// </summary>
        public UCAcciseTabelle0521 UCAT0521;
        /// <summary>
        /// Editor for TA20, the table whose rows are linked by IdParent into parents and children.
        /// </summary>
        public UCAcciseTabelle20 UCAT20;
        /// <summary>
        /// Editor for TA24, whose rows hold the TagliaDa to TagliaA size range, the stamp value and
        /// the compatibility text edited by CompatibilitaTaglio.
        /// </summary>
        public UCAcciseTabelle24 UCAT24;
        /// <summary>
        /// Editor for the VA table, which is the table the constructor selects.
        /// </summary>
        public UCAcciseTabelleVA UCATVA;
        /// <summary>
        /// Site page; ModificaSede moves focus to its txtCodiceUtente once a site is loaded for
        /// editing.
        /// </summary>
        public UCAcciseAzienda UCAA;
        /// <summary>
        /// Register page; the register and register-year methods move focus to its cmbRegistro or
        /// txtEsercizio when a record is opened for editing.
        /// </summary>
        public UCAcciseRegistri UCAR;
        public UCAcciseEsistenze UCAE;
        public UCAcciseLavorazione UCAL;
        /// <summary>
        /// Production page; CaricaProduzione and RichiamoProduzione draw the capacity and grade
        /// grid into its stackIntesta and stackGriglia panels.
        /// </summary>
        public UCAcciseProduzione UCAP;
        /// <summary>
        /// Production unload page; LeggiProduzioneScarico draws a smaller grid with disabled
        /// quantity boxes into its panels.
        /// </summary>
        public UCAcciseProduzioneScarico UCAPS;
        public UCAcciseStampe UCAS;
        /// <summary>
        /// Stamp page; NuovoContrassegno and the movement methods move focus to its load date
        /// boxes.
        /// </summary>
        public UCAcciseContrassegni UCAC;
        public UCAcciseContrassegniAcquisizione UCACA;
        /// <summary>
        /// Acquisition page; VisualizzaInterCharge places a list control in its grdLista and
        /// VisualizzaInterChargeGestione places an editor in its grdGestione.
        /// </summary>
        public UCAcciseAcquisizione UCAAC;
        /// <summary>
        /// List control for record type "C", recreated each time VisualizzaInterCharge runs with
        /// that record type.
        /// </summary>
        public UCAcciseAcquisizioneListaC UCAACLC;
        /// <summary>
        /// Editor for record type "C"; CtrTipoMovimento swaps its cause list between TA21C and
        /// TA21S and disables most of its fields for day-total rows of type "G".
        /// </summary>
        public UCAcciseAcquisizioneGestioneC UCAACGC;
        /// <summary>
        /// List control for record type "G", recreated by VisualizzaInterCharge.
        /// </summary>
        public UCAcciseAcquisizioneListaG UCAACLG;
        /// <summary>
        /// Editor for record type "G"; CtrTipoMovimento fills its cause list from TA25C or TA25S
        /// according to the movement type.
        /// </summary>
        public UCAcciseAcquisizioneGestioneG UCAACGG;
        public UCAcciseAcquisizioneAcquisisci UCAACA;
        public UCAcciseRegistro UCASR;
        #endregion

        #region variabili generale
        private string tipotabella;
        private Aziendesedi sedecorrente;
        private ValoriSede sedevalori;
        private bool swsede;
        private Acciseregistri registrocorrente;
        private Acciseregistrianno registroannocorrente;
        private bool swregistro;
        private bool swregistroanno;
        private string tiporegistro;
        private ObservableCollection<LibreriaMagazzino.Model.AcciseGiacenze> listaesistenze;
        private DateTime lavorazionedata;
        private LibreriaMagazzino.Model.Documentimagazzino lavorazionedocumento;
        private LibreriaMagazzino.Model.Deposito lavorazionemateriaprima;
        private LibreriaMagazzino.Model.Deposito lavorazionesemilavorati;
        private decimal? lavorazionegradazione;
        private decimal? lavorazionequantita;
        private LibreriaMagazzino.Model.Articoli articoloalcol;
        private DateTime produzionedata;
        private bool produzioneswcontrassegni;
        private ObservableCollection<Utfproduzione> listaproduzione;
        private LibreriaMagazzino.Model.Documentimagazzino produzionelavorazione;
        private DateTime produzionelavorazionedal;
        private DateTime produzionelavorazioneal;
        /// <summary>
        /// Backing fields of the two grade slots. CreaProduzione turns each slot into one dilution
        /// row, and writes the slot 02 row only when its hydrated litres are not null or zero.
        /// </summary>
        private decimal? produzionelavorazionegrado01;
        private decimal? produzionelavorazioneidrati01;
        private decimal? produzionelavorazioneanidri01;
        private decimal? produzionelavorazionegrado02;
        private decimal? produzionelavorazioneidrati02;
        private decimal? produzionelavorazioneanidri02;
        private DateTime produzioneproduzionedata;
        private bool produzioneproduzioneswcontrassegni;
        private bool produzioneproduzioneswgradomedio;
        private LibreriaMagazzino.Model.Documentimagazzino produzionescaricodiluizione;
        private DateTime? produzionescaricodiluizionedata;
        private LibreriaMagazzino.Model.Documentimagazzino produzionecaricodiluizione;
        private DateTime? produzionecaricodiluizionedata;
        private LibreriaMagazzino.Model.Documentimagazzino produzionescaricosemilavorati;
        private DateTime? produzionescaricosemilavoratidata;
        private LibreriaMagazzino.Model.Documentimagazzino produzionecaricoprodottifiniti;
        private DateTime? produzionecaricoprodottifinitidata;
        /// <summary>
        /// Backing fields of the production totals computed by LeggiProduzioneScarico;
        /// CreaProduzione uses them for the single row it writes when the mean grade option is on.
        /// </summary>
        private decimal? produzionescaricototaleidrati;
        private decimal? produzionescaricototaleanidri;
        private decimal? produzionescaricogradomedio;
        private string stampatipo;
        private DateTime stampadatadal;
        private DateTime stampadataal;
        private string stampaesenzioneiva;
        private string stampatotalirg;
        private string stampaigp;
        private bool swrg;
        private bool swcontrassegno;
        private bool swcontrassegnomovimento;
        private DateTime contrassegnodal;
        private DateTime contrassegnoal;
        private bool contrassegniswsoloresidui;
        private string contrassegnotipo;
        private string contrassegnotaglio;
        private ObservableCollection<Contrassegni> listacontrasegni;
        private Contrassegni contrassegnocorrente;
        private Contrassegnimovimenti contrassegnomovimentocorrente;
        private DateTime contrassegnoacqdal;
        private DateTime contrassegnoacqal;
        private string acquisizionetiporecord;
        private string acquisizionetiporichiesta;
        private string acquisizionetiporegistro;
        private DateTime acquisizionedal;
        private DateTime acquisizioneal;
        private ObservableCollection<Utfintercharge> listaintercharge;
        private Utfintercharge interchargecorrente;
        /// <summary>
        /// Id of the TA20 parent row whose children CaricaUtfArticoli lists; null makes it list the
        /// children of every parent.
        /// </summary>
        private int? utfArticoliAccise;
        /// <summary>
        /// The misspelled name is kept by the public property AcqusizioneMese and by its notified
        /// string, so bindings must use that spelling.
        /// </summary>
        private int acqusizionemese;
        private int acquisizioneanno;
        private bool acquisizioneesistenzainiziale;
        private string acquisizionenote;
        private Clifor cliforcorrente;
        private int stamparegistromese;
        private int stamparegistroanno;
        private string stamparegistrotiporegistro;
        private string stamparegistrotipomovimento;
        private DateTime stamparegistrodatastampa;
        private string stamparegistrotipostampa;
        private ObservableCollection<LibreriaMagazzino.Model.Tabelleaccise> tabellaaccise;
        private ObservableCollection<Aziendesedi> listasedi;
        private ObservableCollection<Acciseregistri> listaregistri;
        private ObservableCollection<Acciseregistrianno> listaregistrianno;
        private ObservableCollection<LibreriaMagazzino.Model.Tabelleaccise> listaUtfArticoliCodici;

        /// <summary>
        /// Button panel filled by CreaPannello; it must be assigned before that method runs.
        /// </summary>
        public PannelloBottoni Pannello { get; set; }
        /// <summary>
        /// Azienda corrente del programma
        /// </summary>
        public GestioneAnagrafica.Model.Aziende AziendaCorrente { get; set; }
        /// <summary>
        /// Configurazione di base del magazzino
        /// </summary>
        public LibreriaMagazzino.Model.Dgmagazzino DGMagazzino { get; set; }
        /// <summary>
        /// Codifica del movimento di magazzino
        /// </summary>
        public LibreriaMagazzino.Model.Movimentimagazzino MovimentoMagazzino { get; set; }
        /// <summary>
        /// Articolo corrente in uso
        /// </summary>
        public LibreriaMagazzino.Model.Articoli ArticoloMagazzino { get; set; }
        #endregion

        #region parametri del programma
        /// <summary>
        /// Tipo di tabelle da fare vedere: TA01, TA03, TA05, TA06, TA07, TA15, TA16, TA17, TA20, etc.
        /// </summary>
        public string TipoTabella
        {
            // Chooses the rows read by VisualizzaTabella and the import branch run by
            // ImportTabella. A code that no case matches imports nothing and keeps the editor
            // already shown, although the rows are still reloaded.
            get
            {
                return tipotabella;
            }
            set
            {
                tipotabella = value;
                OnPropertyChanged("TipoTabella");
            }
        }
        #endregion

        #region Configurazione aziendale
        /// <summary>
        /// Sede aziendale corrente in uso nel programma
        /// </summary>
        public Accise.Model.Aziendesedi SedeCorrente
        {
            // Site used as the key of production rows, stamp lots, intercharge rows and site
            // parameters. LeggiSede sets it to the first site read, and many methods read its Id
            // without a null check, so a page must not act before a site is loaded.
            get
            {
                return sedecorrente;
            }
            set
            {
                sedecorrente = value;
                OnPropertyChanged("SedeCorrente");
            }
        }
        /// <summary>
        /// Parametri di calcolo della sede corrente
        /// </summary>
        public ValoriSede SedeValori
        {
            // Holds the slots Capacita01 to Capacita12, Grado01 to Grado12 and Contrassegno01 to
            // Contrassegno12, which VisualizzaGriglia and ContrassegniInizioAcquisizione read by
            // reflection, plus Codice, the key of the site's row in the parameter table.
            get
            {
                return sedevalori;
            }
            set
            {
                sedevalori = value;
                OnPropertyChanged("SedeValori");
            }
        }
        /// <summary>
        /// Abilitatore dei campi di inserimento delle sedi
        /// </summary>
        public bool swSede
        {
            // True while a site is open for editing. ModificaSede sets it, AggiornaSede returns at
            // once without it and clears it after saving, and RichiamoAzienda clears it when the
            // page opens.
            get
            {
                return swsede;
            }
            set
            {
                swsede = value;
                OnPropertyChanged("swSede");
            }
        }
        /// <summary>
        /// Registro corrente della gestione
        /// </summary>
        public Accise.Model.Acciseregistri RegistroCorrente
        {
            // Shared across pages: the register page edits it, CtrTipoMovimento and
            // AcquisizioneAquisisci advance its UltimoRiga, VisualizzaInterCharge and
            // StampaRegistroLeggiRegistro replace it, and StampaRegistro reads and updates its
            // totals and page count. Whichever of these ran last decides which register it holds.
            get
            {
                return registrocorrente;
            }
            set
            {
                registrocorrente = value;
                OnPropertyChanged("RegistroCorrente");
            }
        }
        /// <summary>
        /// Registro come singolo anno di lavorazione
        /// </summary>
        public Acciseregistrianno RegistroAnnoCorrente
        {
            get
            {
                return registroannocorrente;
            }
            // Holds one year of the current register. It is kept separate from RegistroCorrente
            // and has bridator own enabling switch, swRegistroAnno.
            set
            {
                registroannocorrente = value;
                OnPropertyChanged("RegistroAnnoCorrente");
            }
        }
        /// <summary>
        /// Abilitatore dei campi di inserimento dei registri
        /// </summary>
        public bool swRegistro
        {
            // Guard for AggiornaRegistro and CancellaRegistro. NuovoRegistro and ModificaRegistro
            // set it; a save, a delete or opening the register page clears it.
            get
            {
                return swregistro;
            }
            set
            {
                swregistro = value;
                OnPropertyChanged("swRegistro");
            }
        }
        /// <summary>
        /// Abilitatore dei campi di inserimento dei registri per singolo anno
        /// </summary>
        public bool swRegistroAnno
        {
            // Guard for AggiornaRegistroAnno and CancellaRegistroAnno, set when a year is started
            // or opened and cleared after a save, a delete or when the register page opens.
            get
            {
                return swregistroanno;
            }
            set
            {
                swregistroanno = value;
                OnPropertyChanged("swRegistroAnno");
            }
        }
        /// <summary>
        /// Tipo registro selezionato (Produzione, Stoccaggio, Deposito)
        /// </summary>
        public string TipoRegistro
        {
            // Register type used by CaricaEsistenza to pick the register whose DataValoriIniziali
            // is the start date of the stock read; RichiamoEsistenze starts it at "M".
            get
            {
                return tiporegistro;
            }
            set
            {
                tiporegistro = value;
                OnPropertyChanged("TipoRegistro");
            }
        }
        #endregion

        #region gestione UTF
        /// <summary>
        /// Replaced rather than cleared by CaricaEsistenza, so it becomes an empty list when no
        /// register of the chosen type exists.
        /// </summary>
        public ObservableCollection<LibreriaMagazzino.Model.AcciseGiacenze> ListaEsistenze
        {
            get { return listaesistenze; }
            set { listaesistenze = value; OnPropertyChanged("ListaEsistenze"); }
        }

        #region descrizione tabelle (formati TXT)

        /// <summary>
        /// Lista dei campi da stampare negli esenzione iva
        /// </summary>
        public ObservableCollection<ListaStampaDocumenti> ListaStampaDocumenti { get; set; }
        /// <summary>
        /// Column headers of the movement print built by StampaMovimenti: the distinct capacities
        /// in ascending order followed by nulls up to twelve entries. FineStampaMovimenti reads
        /// entries 0 to 11 as report parameters, and the columns Quantita01 to Quantita12 of each
        /// print line follow the same positions.
        /// </summary>
        public ObservableCollection<decimal?> ListaCapacita { get; set; }
        #endregion
        #endregion

        #region parametri lavorazione da magazzino
        /// <summary>
        /// Date of the processing document created by LavorazioneCrea; RichiamoLavorazione starts
        /// it at today.
        /// </summary>
        public DateTime LavorazioneData
        {
            get
            {
                return lavorazionedata;
            }
            set
            {
                lavorazionedata = value;
                OnPropertyChanged("LavorazioneData");
            }
        }
        /// <summary>
        /// Document type of that processing movement, preset to the document with code "LAV";
        /// LavorazioneCrea stops with a message when it is null.
        /// </summary>
        public LibreriaMagazzino.Model.Documentimagazzino LavorazioneDocumento
        {
            get
            {
                return lavorazionedocumento;
            }
            set
            {
                lavorazionedocumento = value;
                OnPropertyChanged("LavorazioneDocumento");
            }
        }
        /// <summary>
        /// Main warehouse of the processing movement, preset to the first warehouse flagged for raw
        /// materials. CreaProduzione reloads it the same way and uses it as the warehouse of the
        /// finished product load.
        /// </summary>
        public LibreriaMagazzino.Model.Deposito LavorazioneMateriaPrima
        {
            get
            {
                return lavorazionemateriaprima;
            }
            set
            {
                lavorazionemateriaprima = value;
                OnPropertyChanged("LavorazioneMateriaPrima");
            }
        }
        /// <summary>
        /// Linked warehouse of the processing movement and the warehouse of the dilution and
        /// semi-finished documents in CreaProduzione, preset to the first warehouse flagged for
        /// semi-finished goods.
        /// </summary>
        public LibreriaMagazzino.Model.Deposito LavorazioneSemilavorati
        {
            get
            {
                return lavorazionesemilavorati;
            }
            set
            {
                lavorazionesemilavorati = value;
                OnPropertyChanged("LavorazioneSemilavorati");
            }
        }
        /// <summary>
        /// Grade written on the processing row; RichiamoLavorazione presets it from the alcohol
        /// article's UtfGrado01.
        /// </summary>
        public decimal? LavorazioneGradazione
        {
            get
            {
                return lavorazionegradazione;
            }
            set
            {
                lavorazionegradazione = value;
                OnPropertyChanged("LavorazioneGradazione");
            }
        }
        /// <summary>
        /// Quantity written on the processing row; RichiamoLavorazione starts it at 1.
        /// </summary>
        public decimal? LavorazioneQuantita
        {
            get
            {
                return lavorazionequantita;
            }
            set
            {
                lavorazionequantita = value;
                OnPropertyChanged("LavorazioneQuantita");
            }
        }
        /// <summary>
        /// Article returned by GetArticoloAlcol. CreaRigoMovimento computes stock for this
        /// article's Id, so it must be set before any row is created.
        /// </summary>
        public LibreriaMagazzino.Model.Articoli ArticoloAlcol
        {
            get
            {
                return articoloalcol;
            }
            set
            {
                articoloalcol = value;
                OnPropertyChanged("ArticoloAlcol");
            }
        }
        #endregion

        #region produzione prodotti
        /// <summary>
        /// Day shown on the production page. CaricaProduzione reads only the rows of this one day,
        /// and grid rows created for empty cells take it as their production date.
        /// </summary>
        public DateTime ProduzioneData
        {
            get
            {
                return produzionedata;
            }
            set
            {
                produzionedata = value;
                OnPropertyChanged("ProduzioneData");
            }
        }
        /// <summary>
        /// Stamp option of the production page: it is passed to every production read here, and
        /// when true the rows created for empty cells copy the stamp type of their capacity slot.
        /// </summary>
        public bool ProduzioneswContrassegni
        {
            get
            {
                return produzioneswcontrassegni;
            }
            set
            {
                produzioneswcontrassegni = value;
                OnPropertyChanged("ProduzioneswContrassegni");
            }
        }
        /// <summary>
        /// One row per capacity and grade pair of the day. VisualizzaGriglia adds a row for every
        /// pair the site defines that has none yet, so after drawing the list covers the whole
        /// grid, and AggiornaProduzione passes all of it, new rows included, to the provider.
        /// </summary>
        public ObservableCollection<Utfproduzione> ListaProduzione
        {
            get
            {
                return listaproduzione;
            }
            set
            {
                listaproduzione = value;
                OnPropertyChanged("ListaProduzione");
            }
        }
        /// <summary>
        /// Processing document whose rows CaricaLavorazione reads between ProduzioneLavorazioneDal
        /// and ProduzioneLavorazioneAl. ScaricoProduzione presets it to the document with code
        /// "LAV", and CaricaLavorazione reads its Id without a null check.
        /// </summary>
        public LibreriaMagazzino.Model.Documentimagazzino ProduzioneLavorazione
        {
            get
            {
                return produzionelavorazione;
            }
            set
            {
                produzionelavorazione = value;
                OnPropertyChanged("ProduzioneLavorazione");
            }
        }
        /// <summary>
        /// Start of the processing period; ScaricoProduzione sets both ends to ProduzioneData, so
        /// by default the period is one day.
        /// </summary>
        public DateTime ProduzioneLavorazioneDal
        {
            get
            {
                return produzionelavorazionedal;
            }
            set
            {
                produzionelavorazionedal = value;
                OnPropertyChanged("ProduzioneLavorazioneDal");
            }
        }
        /// <summary>
        /// End of the processing period; CaricaLavorazione copies it into the production date and
        /// into the document dates it sets.
        /// </summary>
        public DateTime ProduzioneLavorazioneAl
        {
            get
            {
                return produzionelavorazioneal;
            }
            set
            {
                produzionelavorazioneal = value;
                OnPropertyChanged("ProduzioneLavorazioneAl");
            }
        }
        /// <summary>
        /// Grade of slot 01. A null or zero grade means the slot is still free, so the next
        /// processing row read claims it.
        /// </summary>
        public decimal? ProduzioneLavorazioneGrado01
        {
            get
            {
                return produzionelavorazionegrado01;
            }
            set
            {
                produzionelavorazionegrado01 = value;
                OnPropertyChanged("ProduzioneLavorazioneGrado01");
            }
        }
        /// <summary>
        /// Hydrated litres summed into slot 01; it is also the quantity of the first dilution
        /// unload row.
        /// </summary>
        public decimal? ProduzioneLavorazioneIdrati01
        {
            get
            {
                return produzionelavorazioneidrati01;
            }
            set
            {
                produzionelavorazioneidrati01 = value;
                OnPropertyChanged("ProduzioneLavorazioneIdrati01");
            }
        }
        /// <summary>
        /// Anhydrous litres summed into slot 01; CreaProduzione divides them by the mean grade to
        /// get the hydrated litres of the dilution load row.
        /// </summary>
        public decimal? ProduzioneLavorazioneAnidri01
        {
            get
            {
                return produzionelavorazioneanidri01;
            }
            set
            {
                produzionelavorazioneanidri01 = value;
                OnPropertyChanged("ProduzioneLavorazioneAnidri01");
            }
        }
        /// <summary>
        /// Grade of slot 02, filled only by a processing row whose grade differs from slot 01.
        /// </summary>
        public decimal? ProduzioneLavorazioneGrado02
        {
            get
            {
                return produzionelavorazionegrado02;
            }
            set
            {
                produzionelavorazionegrado02 = value;
                OnPropertyChanged("ProduzioneLavorazioneGrado02");
            }
        }
        /// <summary>
        /// Hydrated litres summed into slot 02; a null or zero value makes CreaProduzione skip the
        /// second dilution rows.
        /// </summary>
        public decimal? ProduzioneLavorazioneIdrati02
        {
            get
            {
                return produzionelavorazioneidrati02;
            }
            set
            {
                produzionelavorazioneidrati02 = value;
                OnPropertyChanged("ProduzioneLavorazioneIdrati02");
            }
        }
        /// <summary>
        /// Anhydrous litres summed into slot 02.
        /// </summary>
        public decimal? ProduzioneLavorazioneAnidri02
        {
            get
            {
                return produzionelavorazioneanidri02;
            }
            set
            {
                produzionelavorazioneanidri02 = value;
                OnPropertyChanged("ProduzioneLavorazioneAnidri02");
            }
        }
        /// <summary>
        /// Day whose production rows LeggiProduzioneScarico reads and totals. It starts equal to
        /// ProduzioneData and CaricaLavorazione moves it to the end of the processing period.
        /// </summary>
        public DateTime ProduzioneProduzioneData
        {
            get
            {
                return produzioneproduzionedata;
            }
            set
            {
                produzioneproduzionedata = value;
                OnPropertyChanged("ProduzioneProduzioneData");
            }
        }
        /// <summary>
        /// Chooses the document set in ScaricoContrassegno: true keeps the dilution documents and
        /// loads finished products with "PFC", false drops the dilution documents and uses "PF".
        /// </summary>
        public bool ProduzioneProduzioneswContrassegni
        {
            get
            {
                return produzioneproduzioneswcontrassegni;
            }
            set
            {
                produzioneproduzioneswcontrassegni = value;
                OnPropertyChanged("ProduzioneProduzioneswContrassegni");
            }
        }
        /// <summary>
        /// When true, CreaProduzione writes a single row at the mean grade for both the
        /// semi-finished unload and the finished product load; when false, it writes one row per
        /// production cell with a quantity.
        /// </summary>
        public bool ProduzioneProduzioneswGradoMedio
        {
            get
            {
                return produzioneproduzioneswgradomedio;
            }
            set
            {
                produzioneproduzioneswgradomedio = value;
                OnPropertyChanged("ProduzioneProduzioneswGradoMedio");
            }
        }
        /// <summary>
        /// Document of the dilution unload; when null, CreaProduzione skips that document entirely.
        /// </summary>
        public LibreriaMagazzino.Model.Documentimagazzino ProduzioneScaricoDiluizione
        {
            get
            {
                return produzionescaricodiluizione;
            }
            set
            {
                produzionescaricodiluizione = value;
                OnPropertyChanged("ProduzioneScaricoDiluizione");
            }
        }
        /// <summary>
        /// Date of the dilution unload. CreaProduzione reads its Value, so it must have one
        /// whenever the document is set.
        /// </summary>
        public DateTime? ProduzioneScaricoDiluizioneData
        {
            get
            {
                return produzionescaricodiluizionedata;
            }
            set
            {
                produzionescaricodiluizionedata = value;
                OnPropertyChanged("ProduzioneScaricoDiluizioneData");
            }
        }
        /// <summary>
        /// Document of the dilution load; when null, CreaProduzione skips it.
        /// </summary>
        public LibreriaMagazzino.Model.Documentimagazzino ProduzioneCaricoDiluizione
        {
            get
            {
                return produzionecaricodiluizione;
            }
            set
            {
                produzionecaricodiluizione = value;
                OnPropertyChanged("ProduzioneCaricoDiluizione");
            }
        }
        /// <summary>
        /// Date of the dilution load; it must have a value whenever the document is set.
        /// </summary>
        public DateTime? ProduzioneCaricoDiluizioneData
        {
            get
            {
                return produzionecaricodiluizionedata;
            }
            set
            {
                produzionecaricodiluizionedata = value;
                OnPropertyChanged("ProduzioneCaricoDiluizioneData");
            }
        }
        /// <summary>
        /// Document of the semi-finished unload, preset to code "SSEM"; when null, CreaProduzione
        /// skips it.
        /// </summary>
        public LibreriaMagazzino.Model.Documentimagazzino ProduzioneScaricoSemilavorati
        {
            get
            {
                return produzionescaricosemilavorati;
            }
            set
            {
                produzionescaricosemilavorati = value;
                OnPropertyChanged("ProduzioneScaricoSemilavorati");
            }
        }
        /// <summary>
        /// Date of the semi-finished unload; ScaricoContrassegno copies it into both dilution dates
        /// when stamps are used.
        /// </summary>
        public DateTime? ProduzioneScaricoSemilavoratiData
        {
            get
            {
                return produzionescaricosemilavoratidata;
            }
            set
            {
                produzionescaricosemilavoratidata = value;
                OnPropertyChanged("ProduzioneScaricoSemilavoratiData");
            }
        }
        /// <summary>
        /// Document of the finished product load, "PFC" or "PF" depending on the stamp option and
        /// on whether processing exists.
        /// </summary>
        public LibreriaMagazzino.Model.Documentimagazzino ProduzioneCaricoProdottiFiniti
        {
            get
            {
                return produzionecaricoprodottifiniti;
            }
            set
            {
                produzionecaricoprodottifiniti = value;
                OnPropertyChanged("ProduzioneCaricoProdottiFiniti");
            }
        }
        /// <summary>
        /// Date of the finished product load; it must have a value whenever the document is set.
        /// </summary>
        public DateTime? ProduzioneCaricoProdottiFinitiData
        {
            get
            {
                return produzionecaricoprodottifinitidata;
            }
            set
            {
                produzionecaricoprodottifinitidata = value;
                OnPropertyChanged("ProduzioneCaricoProdottiFinitiData");
            }
        }
        /// <summary>
        /// Sum of capacity times quantity over the production rows, each row rounded before adding.
        /// </summary>
        public decimal? ProduzioneScaricoTotaleIdrati
        {
            get
            {
                return produzionescaricototaleidrati;
            }
            set
            {
                produzionescaricototaleidrati = value;
                OnPropertyChanged("ProduzioneScaricoTotaleIdrati");
            }
        }
        /// <summary>
        /// Sum of capacity times grade / 100 times quantity over the production rows, each row
        /// rounded before adding.
        /// </summary>
        public decimal? ProduzioneScaricoTotaleAnidri
        {
            get
            {
                return produzionescaricototaleanidri;
            }
            set
            {
                produzionescaricototaleanidri = value;
                OnPropertyChanged("ProduzioneScaricoTotaleAnidri");
            }
        }
        /// <summary>
        /// Anhydrous total over hydrated total times 100, rounded to two decimals; it stays null
        /// when the hydrated total is null or zero.
        /// </summary>
        public decimal? ProduzioneScaricoGradoMedio
        {
            get
            {
                return produzionescaricogradomedio;
            }
            set
            {
                produzionescaricogradomedio = value;
                OnPropertyChanged("ProduzioneScaricoGradoMedio");
            }
        }
        #endregion

        #region parametri di stampa
        /// <summary>
        /// Print type from ListaTipoStampa: "DD" keeps one line per document and grade, "RG" merges
        /// the documents of a day. RichiamoStampe starts it at "DD", and it is also passed to
        /// LeggiMovimenti.
        /// </summary>
        public string StampaTipo
        {
            get
            {
                return stampatipo;
            }
            set
            {
                stampatipo = value;
                OnPropertyChanged("StampaTipo");
            }
        }
        /// <summary>
        /// First day of the movements printed, passed to LeggiMovimenti and printed in the heading.
        /// </summary>
        public DateTime StampaDataDal
        {
            get
            {
                return stampadatadal;
            }
            set
            {
                stampadatadal = value;
                OnPropertyChanged("StampaDataDal");
            }
        }
        /// <summary>
        /// Last day of the movements printed, passed to LeggiMovimenti and printed in the heading.
        /// </summary>
        public DateTime StampaDataAl
        {
            get
            {
                return stampadataal;
            }
            set
            {
                stampadataal = value;
                OnPropertyChanged("StampaDataAl");
            }
        }
        /// <summary>
        /// Filter from ListaEsenzioneIva: "T" keeps every movement, "E" only those whose
        /// EsenzioneIVA equals DGMagazzino.CodiceIvaEsenzioneAccise, "N" only those that differ.
        /// With no exemption code configured, "E" and "N" both drop every movement.
        /// </summary>
        public string StampaEsenzioneIva
        {
            get
            {
                return stampaesenzioneiva;
            }
            set
            {
                stampaesenzioneiva = value;
                OnPropertyChanged("StampaEsenzioneIva");
            }
        }
        /// <summary>
        /// Used only with print type "RG": "G" also drops the date so lines merge by grade alone,
        /// "N" multiplies quantities by capacity and hides the date column, and "T" keeps daily
        /// totals.
        /// </summary>
        public string StampaTotaliRG
        {
            get
            {
                return stampatotalirg;
            }
            set
            {
                stampatotalirg = value;
                OnPropertyChanged("StampaTotaliRG");
            }
        }
        /// <summary>
        /// Filter from ListaIgp: "I" keeps only movements whose Igp is true, "N" drops those whose
        /// Igp is true, so a null flag counts as not IGP.
        /// </summary>
        public string StampaIgp
        {
            get
            {
                return stampaigp;
            }
            set
            {
                stampaigp = value;
                OnPropertyChanged("StampaIgp");
            }
        }
        /// <summary>
        /// Switch bound by the print page; RichiamoStampe clears it.
        /// </summary>
        public bool swRG
        {
            get
            {
                return swrg;
            }
            set
            {
                swrg = value;
                OnPropertyChanged("swRG");
            }
        }
        #endregion

        #region modulo contrassegni
        /// <summary>
        /// The tax stamp switches enable the input fields of the stamp header and of bridator movement,
        /// respectively.
        /// </summary>
        public bool swContrassegno
        {
            // Cleared by every save and delete of a lot and by every refresh of the lot list.
            get
            {
                return swcontrassegno;
            }
            set
            {
                swcontrassegno = value;
                OnPropertyChanged("swContrassegno");
            }
        }
        /// <summary>
        /// NuovoContrassegnoMovimento and ModificaContrassegnoMovimento set it and clear
        /// swContrassegno; saving or deleting a movement clears it and sets swContrassegno again.
        /// </summary>
        public bool swContrassegnoMovimento
        {
            get
            {
                return swcontrassegnomovimento;
            }
            set
            {
                swcontrassegnomovimento = value;
                OnPropertyChanged("swContrassegnoMovimento");
            }
        }
        /// <summary>
        /// Load date range applied by VisualizzaContrassegni. RichiamoContrassegni sets it to the
        /// whole year after DGMagazzino.AnnoUltimaChiusura, and ContrassegniInizioAcquisizione
        /// widens it to reach today.
        /// </summary>
        public DateTime ContrassegnoDal
        {
            get
            {
                return contrassegnodal;
            }
            set
            {
                contrassegnodal = value;
                OnPropertyChanged("ContrassegnoDal");
            }
        }
        /// <summary>
        /// End of the load date range used by VisualizzaContrassegni and printed by
        /// StampaGiecenzeContrassegni.
        /// </summary>
        public DateTime ContrassegnoAl
        {
            get
            {
                return contrassegnoal;
            }
            set
            {
                contrassegnoal = value;
                OnPropertyChanged("ContrassegnoAl");
            }
        }
        /// <summary>
        /// When true, VisualizzaContrassegni keeps only lots that still have stamps left;
        /// RichiamoContrassegni starts it at true.
        /// </summary>
        public bool ContrassegniswSoloResidui
        {
            get
            {
                return contrassegniswsoloresidui;
            }
            set
            {
                contrassegniswsoloresidui = value;
                OnPropertyChanged("ContrassegniswSoloResidui");
            }
        }
        /// <summary>
        /// Stamp type filter passed to LeggiContrassegni; an empty string is passed when no type is
        /// chosen.
        /// </summary>
        public string ContrassegnoTipo
        {
            get
            {
                return contrassegnotipo;
            }
            set
            {
                contrassegnotipo = value;
                OnPropertyChanged("ContrassegnoTipo");
            }
        }
        /// <summary>
        /// Stamp cut filter passed to LeggiContrassegni; an empty string is passed when no cut is
        /// chosen.
        /// </summary>
        public string ContrassegnoTaglio
        {
            get
            {
                return contrassegnotaglio;
            }
            set
            {
                contrassegnotaglio = value;
                OnPropertyChanged("ContrassegnoTaglio");
            }
        }
        /// <summary>
        /// The property name and bridator notified string both read "Contrasegni" with a single s.
        /// Bindings must use this spelling.
        /// </summary>
        public ObservableCollection<Contrassegni> ListaContrasegni
        {
            get
            {
                return listacontrasegni;
            }
            set
            {
                listacontrasegni = value;
                OnPropertyChanged("ListaContrasegni");
            }
        }
        /// <summary>
        /// Lot under edit. Its ListaMovimenti must not be null, because the save, delete and count
        /// methods walk it; every reset here gives the new lot an empty list.
        /// </summary>
        public Contrassegni ContrassegnoCorrente
        {
            get
            {
                return contrassegnocorrente;
            }
            set
            {
                contrassegnocorrente = value;
                OnPropertyChanged("ContrassegnoCorrente");
            }
        }
        /// <summary>
        /// Movement under edit. For a lot opened with ModificaContrassegno it is the lot's load
        /// movement of type "C", which AggiornaContrassegno keeps aligned with the lot.
        /// </summary>
        public Contrassegnimovimenti ContrassegnoMovimentoCorrente
        {
            get
            {
                return contrassegnomovimentocorrente;
            }
            set
            {
                contrassegnomovimentocorrente = value;
                OnPropertyChanged("ContrassegnoMovimentoCorrente");
            }
        }
        /// <summary>
        /// Production period from which ContrassegniInizioAcquisizione draws stamps;
        /// ContrassegniAcquisizione starts both ends at today.
        /// </summary>
        public DateTime ContrassegnoAcqDal
        {
            get
            {
                return contrassegnoacqdal;
            }
            set
            {
                contrassegnoacqdal = value;
                OnPropertyChanged("ContrassegnoAcqDal");
            }
        }
        /// <summary>
        /// End of the production period used by the stamp acquisition and by the delete of earlier
        /// stamp movements.
        /// </summary>
        public DateTime ContrassegnoAcqAl
        {
            get
            {
                return contrassegnoacqal;
            }
            set
            {
                contrassegnoacqal = value;
                OnPropertyChanged("ContrassegnoAcqAl");
            }
        }
        #endregion

        #region parametri gestione intercharge
        /// <summary>
        /// Record type of the acquisition page: "C" rows carry quantities and litres, "G" rows
        /// carry stamps. It chooses the list control, the editor and the cause tables.
        /// </summary>
        public string AcquisizioneTipoRecord
        {
            get
            {
                return acquisizionetiporecord;
            }
            set
            {
                acquisizionetiporecord = value;
                OnPropertyChanged("AcquisizioneTipoRecord");
            }
        }
        /// <summary>
        /// Request type filter of the list and default for new rows; RichiamoAcquisizioni starts it
        /// at "I".
        /// </summary>
        public string AcquisizioneTipoRichiesta
        {
            get
            {
                return acquisizionetiporichiesta;
            }
            set
            {
                acquisizionetiporichiesta = value;
                OnPropertyChanged("AcquisizioneTipoRichiesta");
            }
        }
        /// <summary>
        /// Register type of the rows listed. VisualizzaInterCharge also makes the first register of
        /// this type current, so a type with no register makes it throw.
        /// </summary>
        public string AcquisizioneTipoRegistro
        {
            get
            {
                return acquisizionetiporegistro;
            }
            set
            {
                acquisizionetiporegistro = value;
                OnPropertyChanged("AcquisizioneTipoRegistro");
            }
        }
        /// <summary>
        /// Date range of the rows listed. RichiamoAcquisizioni sets it to the site's last acquired
        /// month when one is stored, otherwise to today only.
        /// </summary>
        public DateTime AcquisizioneDal
        {
            get
            {
                return acquisizionedal;
            }
            set
            {
                acquisizionedal = value;
                OnPropertyChanged("AcquisizioneDal");
            }
        }
        /// <summary>
        /// End of the listed date range; for a whole month it is the month's last day.
        /// </summary>
        public DateTime AcquisizioneAl
        {
            get
            {
                return acquisizioneal;
            }
            set
            {
                acquisizioneal = value;
                OnPropertyChanged("AcquisizioneAl");
            }
        }
        /// <summary>
        /// Rows of the acquisition page. It is replaced by new sorted copies many times, so code
        /// that kept an old instance does not see later changes; CalcoloTotaliGiornalieri works on
        /// whatever it holds when called.
        /// </summary>
        public ObservableCollection<Utfintercharge> ListaInterCharge
        {
            get
            {
                return listaintercharge;
            }
            set
            {
                listaintercharge = value;
                OnPropertyChanged("ListaInterCharge");
            }
        }
        /// <summary>
        /// Row under edit in the acquisition editor; CtrDataMovimento, CtrTipoMovimento and
        /// CalcoloContrassegni change it in place.
        /// </summary>
        public Utfintercharge InterChargeCorrente
        {
            get
            {
                return interchargecorrente;
            }
            set
            {
                interchargecorrente = value;
                OnPropertyChanged("InterChargeCorrente");
            }
        }
        /// <summary>
        /// Selected TA20 parent Id; RichiamoAcquisizioni starts it at the parent whose code is
        /// "1025".
        /// </summary>
        public int? UtfArticoliAccise
        {
            get
            {
                return utfArticoliAccise;
            }
            set
            {
                utfArticoliAccise = value;
                OnPropertyChanged("UtfArticoliAccise");
            }
        }
        #endregion

        #region parametri acquisizione
        /// <summary>
        /// Month to acquire, 1 to 12; InizioAcquisizione sets it to the month after the site's last
        /// acquisition.
        /// </summary>
        public int AcqusizioneMese
        {
            get
            {
                return acqusizionemese;
            }
            set
            {
                acqusizionemese = value;
                OnPropertyChanged("AcqusizioneMese");
            }
        }
        /// <summary>
        /// Year of the month to acquire, advanced by one when the month rolls past 12.
        /// </summary>
        public int AcquisizioneAnno
        {
            get
            {
                return acquisizioneanno;
            }
            set
            {
                acquisizioneanno = value;
                OnPropertyChanged("AcquisizioneAnno");
            }
        }
        /// <summary>
        /// When true, AcquisizioneAquisisci first writes an opening stock row for each register not
        /// yet flagged as sent.
        /// </summary>
        public bool AcquisizioneEsistenzaIniziale
        {
            get
            {
                return acquisizioneesistenzainiziale;
            }
            set
            {
                acquisizioneesistenzainiziale = value;
                OnPropertyChanged("AcquisizioneEsistenzaIniziale");
            }
        }
        /// <summary>
        /// Copied into the notes of the rows built by the acquisition; NCC documents append their
        /// own notes to it, and stamp movements use it only when they have no note.
        /// </summary>
        public string AcquisizioneNote
        {
            get
            {
                return acquisizionenote;
            }
            set
            {
                acquisizionenote = value;
                OnPropertyChanged("AcquisizioneNote");
            }
        }
        /// <summary>
        /// Customer or supplier of the movement being converted in CaricaAccise. It is a blank
        /// instance when the movement has none, so its fields read as empty instead of throwing.
        /// </summary>
        public Accise.Model.Clifor CliforCorrente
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
        #endregion

        #region parametri di stampa del data register
        /// <summary>
        /// Month printed by StampaRegistro and reset by SbloccaRegistro; RichiamoStampaRegistri
        /// starts it at the month after the site's last acquisition.
        /// </summary>
        public int StampaRegistroMese
        {
            get
            {
                return stamparegistromese;
            }
            set
            {
                stamparegistromese = value;
                OnPropertyChanged("StampaRegistroMese");
            }
        }
        /// <summary>
        /// Year of the month printed; StampaRegistro also needs a register year whose Esercizio
        /// equals it.
        /// </summary>
        public int StampaRegistroAnno
        {
            get
            {
                return stamparegistroanno;
            }
            set
            {
                stamparegistroanno = value;
                OnPropertyChanged("StampaRegistroAnno");
            }
        }
        /// <summary>
        /// Register printed. "Z" selects stamp rows of record type "G" and the stamp layout; any
        /// other value selects rows of record type "C" printed with running totals.
        /// </summary>
        public string StampaRegistroTipoRegistro
        {
            get
            {
                return stamparegistrotiporegistro;
            }
            set
            {
                stamparegistrotiporegistro = value;
                OnPropertyChanged("StampaRegistroTipoRegistro");
            }
        }
        /// <summary>
        /// Optional movement type filter; an empty value keeps every type except the "G" day
        /// totals.
        /// </summary>
        public string StampaRegistroTipoMovimento
        {
            get
            {
                return stamparegistrotipomovimento;
            }
            set
            {
                stamparegistrotipomovimento = value;
                OnPropertyChanged("StampaRegistroTipoMovimento");
            }
        }
        /// <summary>
        /// Print date shown in the register heading; RichiamoStampaRegistri starts it at today.
        /// </summary>
        public DateTime StampaRegistroDataStampa
        {
            get
            {
                return stamparegistrodatastampa;
            }
            set
            {
                stamparegistrodatastampa = value;
                OnPropertyChanged("StampaRegistroDataStampa");
            }
        }
        /// <summary>
        /// "P" is a trial print shown without changing the register; "D" is the final print, after
        /// which the page count, last date, totals and last row number are saved on the register.
        /// </summary>
        public string StampaRegistroTipoStampa
        {
            get
            {
                return stamparegistrotipostampa;
            }
            set
            {
                stamparegistrotipostampa = value;
                OnPropertyChanged("StampaRegistroTipoStampa");
            }
        }
        #endregion

        #region parametri delle combobox
        /// <summary>
        /// Lista delle tabelle delle accise
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipiTabelle { get; set; }
        /// <summary>
        /// Tabella delle tabelle delle accise
        /// </summary>
        public ObservableCollection<LibreriaMagazzino.Model.Tabelleaccise> TabellaAccise
        {
            get
            {
                return tabellaaccise;
            }
            // Every assignment raises the notification, even when the same collection is assigned
            // again. That makes the bound grid refresh bridator rows.
            set
            {
                tabellaaccise = value;
                OnPropertyChanged("TabellaAccise");
            }
        }
        /// <summary>
        /// Lista delle sedi aziendali
        /// </summary>
        public ObservableCollection<Aziendesedi> ListaSedi
        {
            // Filled by LeggiSede. ModificaSede edits the instance found in it, so the list shows
            // changes as they are typed.
            get
            {
                return listasedi;
            }
            set
            {
                listasedi = value;
                OnPropertyChanged("ListaSedi");
            }
        }
        /// <summary>
        /// Lista dei registri di magazzino
        /// </summary>
        public ObservableCollection<Acciseregistri> ListaRegistri
        {
            // Reloaded by LeggiRegistri, which also fills each register's description from
            // ListaTA15; the acquisition and printing code look registers up in it by type.
            get
            {
                return listaregistri;
            }
            set
            {
                listaregistri = value;
                OnPropertyChanged("ListaRegistri");
            }
        }
        /// <summary>
        /// Years of RegistroCorrente. StampaRegistro needs the row whose Esercizio equals
        /// StampaRegistroAnno for the protocol and year it prints.
        /// </summary>
        public ObservableCollection<Acciseregistrianno> ListaRegistriAnno
        {
            get
            {
                return listaregistrianno;
            }
            set
            {
                listaregistrianno = value;
                OnPropertyChanged("ListaRegistriAnno");
            }
        }
        /// <summary>
        /// Lista TA01
        /// </summary>
        public ObservableCollection<LibreriaMagazzino.Model.Tabelleaccise> ListaTA01 { get; set; }
        /// <summary>
        /// Lista TA03
        /// </summary>
        public ObservableCollection<LibreriaMagazzino.Model.Tabelleaccise> ListaTA03 { get; set; }
        /// <summary>
        /// Lista delle TA05
        /// </summary>
        public ObservableCollection<LibreriaMagazzino.Model.Tabelleaccise> ListaTA05 { get; set; }
        /// <summary>
        /// Lista delle TA06
        /// </summary>
        public ObservableCollection<LibreriaMagazzino.Model.Tabelleaccise> ListaTA06 { get; set; }
        /// <summary>
        /// Lista delle TA07
        /// </summary>
        public ObservableCollection<LibreriaMagazzino.Model.Tabelleaccise> ListaTA07 { get; set; }
        /// <summary>
        /// Lista delle tabella TA15
        /// </summary>
        public ObservableCollection<LibreriaMagazzino.Model.Tabelleaccise> ListaTA15 { get; set; }
        /// <summary>
        /// Lista delle tabella TA16
        /// </summary>
        public ObservableCollection<LibreriaMagazzino.Model.Tabelleaccise> ListaTA16 { get; set; }
        /// <summary>
        /// Lista delle tabella TA17
        /// </summary>
        public ObservableCollection<LibreriaMagazzino.Model.Tabelleaccise> ListaTA17 { get; set; }
        /// <summary>
        /// Lista delle tabella TA20
        /// </summary>
        public ObservableCollection<LibreriaMagazzino.Model.Tabelleaccise> ListaTA20 { get; set; }
        /// <summary>
        /// Lista degli articoli di accise
        /// </summary>
        public ObservableCollection<LibreriaMagazzino.Model.Tabelleaccise> ListaUtfArticoliAccise { get; set; }
        /// <summary>
        /// Lista degli articoli HS
        /// </summary>
        public ObservableCollection<LibreriaMagazzino.Model.Tabelleaccise> ListaUtfArticoliCodici
        {
            // TA20 child rows offered for the selected parent, filled by CaricaUtfArticoli.
            get
            {
                return listaUtfArticoliCodici;
            }
            set
            {
                listaUtfArticoliCodici = value;
                OnPropertyChanged("ListaUtfArticoliCodici");
            }
        }
        /// <summary>
        /// Lista delle TA21
        /// </summary>
        public ObservableCollection<LibreriaMagazzino.Model.Tabelleaccise> ListaTA21C { get; set; }
        /// <summary>
        /// Lista delle Ta21
        /// </summary>
        public ObservableCollection<LibreriaMagazzino.Model.Tabelleaccise> ListaTA21S { get; set; }
        /// <summary>
        /// Lista delle TA22
        /// </summary>
        public ObservableCollection<LibreriaMagazzino.Model.Tabelleaccise> ListaTA22 { get; set; }
        /// <summary>
        /// Lista delle TA23
        /// </summary>
        public ObservableCollection<LibreriaMagazzino.Model.Tabelleaccise> ListaTA23 { get; set; }
        /// <summary>
        /// Lista delle TA24
        /// </summary>
        public ObservableCollection<LibreriaMagazzino.Model.Tabelleaccise> ListaTA24 { get; set; }
        /// <summary>
        /// Lista delle TA25
        /// </summary>
        public ObservableCollection<LibreriaMagazzino.Model.Tabelleaccise> ListaTA25C { get; set; }
        /// <summary>
        /// Lista delle TA25
        /// </summary>
        public ObservableCollection<LibreriaMagazzino.Model.Tabelleaccise> ListaTA25S { get; set; }
        /// <summary>
        /// Lista delle tipologie di prodotto
        /// </summary>
        public ObservableCollection<LibreriaMagazzino.Model.Tabelleaccise> ListaTATP { get; set; }
        /// <summary>
        /// Lista delle tipologie di stampa documenti
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoStampa { get; set; }
        /// <summary>
        /// Lista delle esenzioni IVA
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaEsenzioneIva { get; set; }
        /// <summary>
        /// Lista dei totali del registro di carico e scarico
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTotaliRG { get; set; }
        /// <summary>
        /// Lista delle indicazioni geografiche protette
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaIgp { get; set; }
        /// <summary>
        /// Lista delle tipologie di stampa per il registro di carico e scarico
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoStampaRegistro { get; set; }
        /// <summary>
        /// Lista dei documenti di magazzino esistenti per le sedi
        /// </summary>
        public ObservableCollection<LibreriaMagazzino.Model.Documentimagazzino> ListaDocumenti { get; set; }
        /// <summary>
        /// Lista dei depositi di magazzino per le sedi
        /// </summary>
        public ObservableCollection<LibreriaMagazzino.Model.Deposito> ListaDepositi { get; set; }

        #endregion
        /// <summary>
        /// Raised by the setters through OnPropertyChanged with the property name as a string. A
        /// binding listens for that exact name, so renaming a property without renaming bridator string
        /// leaves the screens stale with no compile error.
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// Loads the current company, every stock document type and warehouse and the stock
        /// settings, builds the fixed option lists and selects the VA table.
        /// InfoGlobali.IdAziendaCorrente must have a value, since the cast to int throws otherwise.
        /// </summary>
        public AcciseVVM(AcciseProvider provider)
        {
            this.provider = provider;

            AziendaCorrente = RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente);

            ListaDocumenti = ArchiviProvider.GetDocumentiMagazzino();
            ListaDepositi = ArchiviProvider.GetDepositi();
            DGMagazzino = ArchiviProvider.GetDgMagazzino();

            #region Tabelle

            // Codes offered on the table page. Each is a TipoTabelle value read by
            // VisualizzaTabella, and every code except VA and TP also has its own branch in
            // ImportTabella.
            ListaTipiTabelle = new ObservableCollection<Tabelle>();
            ListaTipiTabelle.Add(new Tabelle() { Codice = "TA01", Descrizione = "Tipi richiesta" });
            ListaTipiTabelle.Add(new Tabelle() { Codice = "TA03", Descrizione = "Uffici" });
            ListaTipiTabelle.Add(new Tabelle() { Codice = "TA05", Descrizione = "Tipi documenti" });
            ListaTipiTabelle.Add(new Tabelle() { Codice = "TA06", Descrizione = "Tabella paesi" });
            ListaTipiTabelle.Add(new Tabelle() { Codice = "TA07", Descrizione = "Tipi movimentazione" });
            ListaTipiTabelle.Add(new Tabelle() { Codice = "TA15", Descrizione = "Tipi registri" });
            ListaTipiTabelle.Add(new Tabelle() { Codice = "TA16", Descrizione = "Tipi stoccaggio alcoli" });
            ListaTipiTabelle.Add(new Tabelle() { Codice = "TA17", Descrizione = "Tipi record" });
            ListaTipiTabelle.Add(new Tabelle() { Codice = "TA20", Descrizione = "Prodotti alcolici" });
            ListaTipiTabelle.Add(new Tabelle() { Codice = "TA21C", Descrizione = "Causali movimentazione (Carico)" });
            ListaTipiTabelle.Add(new Tabelle() { Codice = "TA21S", Descrizione = "Causali movimentazione (Scarico)" });
            ListaTipiTabelle.Add(new Tabelle() { Codice = "TA22", Descrizione = "Posizioni fiscali" });
            ListaTipiTabelle.Add(new Tabelle() { Codice = "TA23", Descrizione = "Tipi contrassegno" });
            ListaTipiTabelle.Add(new Tabelle() { Codice = "TA24", Descrizione = "Tagli contrassegno" });
            ListaTipiTabelle.Add(new Tabelle() { Codice = "TA25C", Descrizione = "Causali carico contrassegno" });
            ListaTipiTabelle.Add(new Tabelle() { Codice = "TA25S", Descrizione = "Causali scarico contrassegno" });
            ListaTipiTabelle.Add(new Tabelle() { Codice = "VA", Descrizione = "Valori accise" });
            ListaTipiTabelle.Add(new Tabelle() { Codice = "TP", Descrizione = "Tipo invio" });

            // Print types for StampaTipo: per document, daily summary, or stamp use.
            ListaTipoStampa = new ObservableCollection<Tabelle>();
            ListaTipoStampa.Add(new Tabelle() { Codice = "DD", Descrizione = "Dettaglio documenti" });
            ListaTipoStampa.Add(new Tabelle() { Codice = "RG", Descrizione = "Riepilogo giornaliero" });
            ListaTipoStampa.Add(new Tabelle() { Codice = "UC", Descrizione = "Utilizzo contrassegni" });

            ListaEsenzioneIva = new ObservableCollection<Tabelle>();
            ListaEsenzioneIva.Add(new Tabelle() { Codice = "T", Descrizione = "Tutti" });
            ListaEsenzioneIva.Add(new Tabelle() { Codice = "E", Descrizione = "Solo clienti esenti" });
            ListaEsenzioneIva.Add(new Tabelle() { Codice = "N", Descrizione = "Solo clienti non esenti" });

            ListaTotaliRG = new ObservableCollection<Tabelle>();
            ListaTotaliRG.Add(new Tabelle() { Codice = "T", Descrizione = "Totali giornalieri" });
            ListaTotaliRG.Add(new Tabelle() { Codice = "G", Descrizione = "Totali per grado" });
            ListaTotaliRG.Add(new Tabelle() { Codice = "N", Descrizione = "Totali per confezione" });

            ListaIgp = new ObservableCollection<Tabelle>();
            ListaIgp.Add(new Tabelle() { Codice = "T", Descrizione = "Tutti" });
            ListaIgp.Add(new Tabelle() { Codice = "I", Descrizione = "Solo articoli IGP" });
            ListaIgp.Add(new Tabelle() { Codice = "N", Descrizione = "Solo articoli non IGP" });

            // Register print modes for StampaRegistroTipoStampa: trial or final.
            ListaTipoStampaRegistro = new ObservableCollection<Tabelle>();
            ListaTipoStampaRegistro.Add(new Tabelle() { Codice = "P", Descrizione = "Prova" });
            ListaTipoStampaRegistro.Add(new Tabelle() { Codice = "D", Descrizione = "Definitiva" });

            #endregion

            // The VA table is selected by default; its rows are not read until VisualizzaTabella
            // runs.
            TipoTabella = "VA";
        }

        /// <summary>
        /// Reloads the rows of the selected table and replaces the editor inside the table page
        /// with a newly built control for that table's layout, built with this object.
        /// </summary>
        public void VisualizzaTabella()
        {
            // Rows are read before the editor is built, so the new control is created with
            // TabellaAccise already holding the rows of this table.
            TabellaAccise = LibreriaMagazzino.DataAccess.Accise.GetTabelleaccise(TipoTabella, false);

            switch (TipoTabella)
            {
                case "TA01":
                case "TA03":
                case "TA23":
                case "TA06":
                case "TA16":
                case "TA07":
                case "TA17":
                case "TA15":
                case "TA22":
                case "TO":
                    UCATD = new UCAcciseTabelleDescrizione(this);

                    if (UCAT.grdTabella != null)
                        UCAT.grdTabella.Children.Clear();
                    UCAT.grdTabella.Children.Add(UCATD);
                    break;
                case "TA20":
                    UCAT20 = new UCAcciseTabelle20(this);

                    if (UCAT.grdTabella != null)
                        UCAT.grdTabella.Children.Clear();
                    UCAT.grdTabella.Children.Add(UCAT20);
                    break;
                case "TA05":
                case "TA21C":
                case "TA21S":
                case "TA25C":
                case "TA25S":
                    UCAT0521 = new UCAcciseTabelle0521(this);

                    if (UCAT.grdTabella != null)
                        UCAT.grdTabella.Children.Clear();
                    UCAT.grdTabella.Children.Add(UCAT0521);
                    break;
                case "TA24":
                    UCAT24 = new UCAcciseTabelle24(this);

                    if (UCAT.grdTabella != null)
                        UCAT.grdTabella.Children.Clear();
                    UCAT.grdTabella.Children.Add(UCAT24);
                    break;
                case "VA":
                    UCATVA = new UCAcciseTabelleVA(this);

                    if (UCAT.grdTabella != null)
                        UCAT.grdTabella.Children.Clear();
                    UCAT.grdTabella.Children.Add(UCATVA);
                    break;
                case "TP":
                    UCATD = new UCAcciseTabelleDescrizione(this);

                    if (UCAT.grdTabella != null)
                        UCAT.grdTabella.Children.Clear();
                    UCAT.grdTabella.Children.Add(UCATD);
                    break;
            }
        }


        #region importazione
        /// <summary>
        /// Replaces the rows of the selected table with those of a spreadsheet. Each branch deletes
        /// every stored row of its table type, opens its sheet, and reads one row per call from a
        /// fixed first row until a row whose first cell is empty. The table shown is refreshed at
        /// the end, even when no branch matched.
        /// </summary>
        public void ImportTabella()
        {
            FunzioniExcel foglio = null;
            string colonnaini = string.Empty;
            string colonnafin = string.Empty;
            int riga = 0;
            string Codice = string.Empty;
            string Descrizione = string.Empty;
            string CodiceParent = string.Empty;

            switch (TipoTabella)
            {

                case "TA01":
                    {
                        // Deletion comes first, so an import that stops part way leaves only the
                        // rows read up to that point.
                        DataAccess.Accise.CancellaTabelleaccise(TipoTabella.ToString());
                        // The wait cursor is set back to the arrow only in the branch that ends
                        // the loop.
                        Mouse.OverrideCursor = Cursors.Wait;
                        foglio = new FunzioniExcel(@"\\fileserver.example\esterno\Archivio\Accise\Tabelle\TA01_TabellaTipirichiesta.xls");
                        // Rows above row 4 hold the sheet heading. Each call reads columns B and C
                        // of one row, returned with 1-based indexes, so [1, 1] is column B and [1,
                        // 2] is column C.
                        riga = 4;
                        while (true)
                        {
                            colonnaini = "B" + riga.ToString();
                            colonnafin = "C" + riga.ToString();
                            // One read per sheet row; the loop has no other way out than an empty
                            // first cell.
                            object[,] valori = foglio.LeggiCelle(colonnaini, colonnafin);
                            if (valori[1, 1] != null && !string.IsNullOrEmpty(valori[1, 1].ToString()))
                            {
                                Codice = valori[1, 1].ToString();
                                // The second column must hold a value on every row that has a
                                // code, because bridator ToString is called without a null check.
                                Descrizione = valori[1, 2].ToString();

                                var record = new Tabelleaccise();
                                record.TipoTabelle = "TA01";
                                record.Codice = Codice;
                                record.Descrizione = Descrizione;
                                DataAccess.Accise.AggiornaTabelleaccise(record);
                                riga = riga + 1;
                            }
                            else
                            {
                                foglio.Close();
                                Mouse.OverrideCursor = Cursors.Arrow;
                                MessageBox.Show("Importazione terminata!");
                                break;
                            }
                        }
                        break;
                    }
                case "TA03":
                    {
                        DataAccess.Accise.CancellaTabelleaccise(TipoTabella.ToString());
                        Mouse.OverrideCursor = Cursors.Wait;
                        foglio = new FunzioniExcel(@"\\fileserver.example\esterno\Archivio\Accise\Tabelle\TA03_tabella_uffici_12_2014.xls");
                        // Data in this sheet starts at row 6, below a longer heading.
                        riga = 6;
                        while (true)
                        {
                            colonnaini = "B" + riga.ToString();
                            colonnafin = "C" + riga.ToString();
                            object[,] valori = foglio.LeggiCelle(colonnaini, colonnafin);
                            if (valori[1, 1] != null && !string.IsNullOrEmpty(valori[1, 1].ToString()))
                            {
                                Codice = valori[1, 1].ToString();
                                Descrizione = valori[1, 2].ToString();

                                var record = new Tabelleaccise();
                                record.TipoTabelle = "TA03";
                                record.Codice = Codice;
                                record.Descrizione = Descrizione;
                                DataAccess.Accise.AggiornaTabelleaccise(record);
                                riga = riga + 1;
                            }
                            else
                            {
                                foglio.Close();
                                Mouse.OverrideCursor = Cursors.Arrow;
                                MessageBox.Show("Importazione terminata!");
                                break;
                            }
                        }
                        break;
                    }
                case "TA05":
                    {
                        DataAccess.Accise.CancellaTabelleaccise(TipoTabella.ToString());
                        Mouse.OverrideCursor = Cursors.Wait;
                        foglio = new FunzioniExcel(@"\\fileserver.example\esterno\Archivio\Accise\Tabelle\TA05- Tabella Tipi documento_17052018.xls");
                        riga = 4;
                        while (true)
                        {
                            colonnaini = "B" + riga.ToString();
                            // Columns B to E: code, description, then two columns where an "X"
                            // marks internal and external movements; any other content or an empty
                            // cell leaves the flag unset.
                            colonnafin = "E" + riga.ToString();
                            object[,] valori = foglio.LeggiCelle(colonnaini, colonnafin);
                            if (valori[1, 1] != null && !string.IsNullOrEmpty(valori[1, 1].ToString()))
                            {
                                Codice = valori[1, 1].ToString();
                                Descrizione = valori[1, 2].ToString();

                                var record = new Tabelleaccise();
                                record.TipoTabelle = "TA05";
                                record.Codice = Codice;
                                record.Descrizione = Descrizione;
                                if (valori[1, 3] != null && valori[1, 3].ToString().Trim() == "X")
                                    record.MovimentiInterni = true;
                                if (valori[1, 4] != null && valori[1, 4].ToString().Trim() == "X")
                                    record.MovimentiEsterni = true;
                                DataAccess.Accise.AggiornaTabelleaccise(record);
                                riga = riga + 1;
                            }
                            else
                            {
                                foglio.Close();
                                Mouse.OverrideCursor = Cursors.Arrow;
                                MessageBox.Show("Importazione terminata!");
                                break;
                            }
                        }
                        break;
                    }
                case "TA06":
                    {
                        DataAccess.Accise.CancellaTabelleaccise(TipoTabella.ToString());
                        Mouse.OverrideCursor = Cursors.Wait;
                        foglio = new FunzioniExcel(@"\\fileserver.example\esterno\Archivio\Accise\Tabelle\TA06_tabella_paesi.xls");
                        riga = 4;
                        while (true)
                        {
                            colonnaini = "B" + riga.ToString();
                            colonnafin = "C" + riga.ToString();
                            object[,] valori = foglio.LeggiCelle(colonnaini, colonnafin);
                            if (valori[1, 1] != null && !string.IsNullOrEmpty(valori[1, 1].ToString()))
                            {
                                Codice = valori[1, 1].ToString();
                                Descrizione = valori[1, 2].ToString();

                                var record = new Tabelleaccise();
                                record.TipoTabelle = "TA06";
                                record.Codice = Codice;
                                record.Descrizione = Descrizione;
                                DataAccess.Accise.AggiornaTabelleaccise(record);
                                riga = riga + 1;
                            }
                            else
                            {
                                foglio.Close();
                                Mouse.OverrideCursor = Cursors.Arrow;
                                MessageBox.Show("Importazione terminata!");
                                break;
                            }
                        }
                        break;
                    }
                case "TA07":
                    {
                        DataAccess.Accise.CancellaTabelleaccise(TipoTabella.ToString());
                        Mouse.OverrideCursor = Cursors.Wait;
                        foglio = new FunzioniExcel(@"\\fileserver.example\esterno\Archivio\Accise\Tabelle\TA07 - Tabella Tipi movimentazione.xls");
                        riga = 4;
                        while (true)
                        {
                            colonnaini = "B" + riga.ToString();
                            colonnafin = "C" + riga.ToString();
                            object[,] valori = foglio.LeggiCelle(colonnaini, colonnafin);
                            if (valori[1, 1] != null && !string.IsNullOrEmpty(valori[1, 1].ToString()))
                            {
                                Codice = valori[1, 1].ToString();
                                Descrizione = valori[1, 2].ToString();

                                var record = new Tabelleaccise();
                                record.TipoTabelle = "TA07";
                                record.Codice = Codice;
                                record.Descrizione = Descrizione;
                                DataAccess.Accise.AggiornaTabelleaccise(record);
                                riga = riga + 1;
                            }
                            else
                            {
                                foglio.Close();
                                Mouse.OverrideCursor = Cursors.Arrow;
                                MessageBox.Show("Importazione terminata!");
                                break;
                            }
                        }
                        break;
                    }
                case "TA15":
                    {
                        DataAccess.Accise.CancellaTabelleaccise(TipoTabella.ToString());
                        Mouse.OverrideCursor = Cursors.Wait;
                        foglio = new FunzioniExcel(@"\\fileserver.example\esterno\Archivio\Accise\Tabelle\TA15 - Tabella Tipi registro - prodotto.xls");
                        riga = 4;
                        while (true)
                        {
                            colonnaini = "B" + riga.ToString();
                            colonnafin = "C" + riga.ToString();
                            object[,] valori = foglio.LeggiCelle(colonnaini, colonnafin);
                            if (valori[1, 1] != null && !string.IsNullOrEmpty(valori[1, 1].ToString()))
                            {
                                Codice = valori[1, 1].ToString();
                                Descrizione = valori[1, 2].ToString();

                                var record = new Tabelleaccise();
                                record.TipoTabelle = "TA15";
                                record.Codice = Codice;
                                record.Descrizione = Descrizione;
                                DataAccess.Accise.AggiornaTabelleaccise(record);
                                riga = riga + 1;
                            }
                            else
                            {
                                // After the last sheet row, a row with code "Z" is added to TA15;
                                // AcquisizioneAquisisci and StampaRegistro look for a register of
                                // type "Z" for stamp movements.
                                foglio.Close();
                                var contrassegni = new Tabelleaccise();
                                contrassegni.TipoTabelle = "TA15";
                                contrassegni.Codice = "Z";
                                contrassegni.Descrizione = "Contrassegni";
                                DataAccess.Accise.AggiornaTabelleaccise(contrassegni);
                                Mouse.OverrideCursor = Cursors.Arrow;
                                MessageBox.Show("Importazione terminata!");
                                break;
                            }
                        }
                        break;
                    }
                case "TA16":
                    {
                        DataAccess.Accise.CancellaTabelleaccise(TipoTabella.ToString());
                        Mouse.OverrideCursor = Cursors.Wait;
                        foglio = new FunzioniExcel(@"\\fileserver.example\esterno\Archivio\Accise\Tabelle\TA16 - Tabella Tipi stoccaggio alcoli.xls");
                        riga = 4;
                        while (true)
                        {
                            colonnaini = "B" + riga.ToString();
                            colonnafin = "C" + riga.ToString();
                            object[,] valori = foglio.LeggiCelle(colonnaini, colonnafin);
                            if (valori[1, 1] != null && !string.IsNullOrEmpty(valori[1, 1].ToString()))
                            {
                                Codice = valori[1, 1].ToString();
                                Descrizione = valori[1, 2].ToString();

                                var record = new Tabelleaccise();
                                record.TipoTabelle = "TA16";
                                record.Codice = Codice;
                                record.Descrizione = Descrizione;
                                DataAccess.Accise.AggiornaTabelleaccise(record);
                                riga = riga + 1;
                            }
                            else
                            {
                                foglio.Close();
                                Mouse.OverrideCursor = Cursors.Arrow;
                                MessageBox.Show("Importazione terminata!");
                                break;
                            }
                        }
                        break;
                    }
                case "TA17":
                    {
                        DataAccess.Accise.CancellaTabelleaccise(TipoTabella.ToString());
                        Mouse.OverrideCursor = Cursors.Wait;
                        foglio = new FunzioniExcel(@"\\fileserver.example\esterno\Archivio\Accise\Tabelle\TA17 - Tabella Tipi record.xls");
                        riga = 4;
                        while (true)
                        {
                            colonnaini = "B" + riga.ToString();
                            // Columns B to D: the third column becomes DescrizioneAggiuntiva and,
                            // like the description, is read with ToString, so it must hold a value
                            // on every row with a code.
                            colonnafin = "D" + riga.ToString();
                            object[,] valori = foglio.LeggiCelle(colonnaini, colonnafin);
                            if (valori[1, 1] != null && !string.IsNullOrEmpty(valori[1, 1].ToString()))
                            {
                                Codice = valori[1, 1].ToString();
                                Descrizione = valori[1, 2].ToString();
                                string DescrizioneAggiuntiva = valori[1, 3].ToString();

                                var record = new Tabelleaccise();
                                record.TipoTabelle = "TA17";
                                record.Codice = Codice;
                                record.Descrizione = Descrizione;
                                record.DescrizioneAggiuntiva = DescrizioneAggiuntiva;
                                DataAccess.Accise.AggiornaTabelleaccise(record);
                                riga = riga + 1;
                            }
                            else
                            {
                                foglio.Close();
                                Mouse.OverrideCursor = Cursors.Arrow;
                                MessageBox.Show("Importazione terminata!");
                                break;
                            }
                        }
                        break;
                    }
                case "TA20":
                    {
                        DataAccess.Accise.CancellaTabelleaccise(TipoTabella.ToString());
                        Mouse.OverrideCursor = Cursors.Wait;
                        foglio = new FunzioniExcel(@"\\fileserver.example\esterno\Archivio\Accise\Tabelle\TA20 20180131.xlsx");
                        // Id of the last parent row saved; each child row read after it is
                        // attached to it.
                        int Idparente = 0;
                        riga = 4;
                        while (true)
                        {
                            colonnaini = "A" + riga.ToString();
                            colonnafin = "L" + riga.ToString();
                            object[,] valori = foglio.LeggiCelle(colonnaini, colonnafin);
                            if (valori[1, 1] != null && !string.IsNullOrEmpty(valori[1, 1].ToString()))
                            {
                                Codice = valori[1, 1].ToString();
                                Descrizione = valori[1, 2].ToString();
                                CodiceParent = string.Empty;
                                if (valori[1, 9] != null)
                                    CodiceParent = valori[1, 9].ToString(); // Um

                                var record = new Tabelleaccise();
                                record.TipoTabelle = "TA20";
                                if (string.IsNullOrEmpty(CodiceParent))
                                {
                                    record.Codice = Codice;
                                    record.Descrizione = Descrizione;
                                    DataAccess.Accise.AggiornaTabelleaccise(record);
                                    // The Id is read from the record right after it is saved, and
                                    // the child rows that follow use it as their IdParent.
                                    Idparente = record.Id;
                                }
                                else
                                {
                                    // A child's code joins the trimmed values of columns C, D, E
                                    // and F in that order, skipping empty cells; for example "12",
                                    // "345" and empty E and F give "12345".
                                    Codice = string.Empty;
                                    if (valori[1, 3] != null)
                                    {
                                        record.Cpa = valori[1, 3].ToString();
                                        Codice += record.Cpa.Trim();
                                    }
                                    if (valori[1, 4] != null)
                                    {
                                        record.Nc = valori[1, 4].ToString();
                                        Codice += record.Nc.Trim();
                                    }
                                    if (valori[1, 5] != null)
                                    {
                                        record.Taric = valori[1, 5].ToString();
                                        Codice += record.Taric.Trim();
                                    }
                                    if (valori[1, 6] != null)
                                    {
                                        record.Cadd = valori[1, 6].ToString();
                                        Codice += record.Cadd.Trim();
                                    }
                                    record.Codice = Codice;
                                    // Column G gives the description, falling back to column B
                                    // when G is empty; column H, when present, is appended after "
                                    // - ".
                                    if (valori[1, 7] == null)
                                        record.Descrizione = valori[1, 2].ToString();
                                    else
                                        record.Descrizione = valori[1, 7].ToString();
                                    if (valori[1, 8] != null)
                                        record.Descrizione = record.Descrizione + " - " + valori[1, 8].ToString();
                                    if (valori[1, 9] != null)
                                        record.Um = valori[1, 9].ToString();
                                    if (valori[1, 10] != null)
                                        record.Capitolo = valori[1, 10].ToString();
                                    if (valori[1, 11] != null)
                                    {
                                        string data = valori[1, 11].ToString();
                                        // The date is taken by character position: characters 1
                                        // and 2 as the day, 4 and 5 as the month and 7 to 10 as
                                        // the year, so the cell text must have that layout.
                                        record.ValiditaDal = new DateTime(Convert.ToInt32(data.Substring(6, 4)), Convert.ToInt32(data.Substring(3, 2)), Convert.ToInt32(data.Substring(0, 2)));
                                    }
                                    if (valori[1, 12] != null)
                                    {
                                        string data = valori[1, 12].ToString();
                                        record.ValiditaAl = new DateTime(Convert.ToInt32(data.Substring(6, 4)), Convert.ToInt32(data.Substring(3, 2)), Convert.ToInt32(data.Substring(0, 2)));
                                    }
                                    record.IdParent = Idparente;

                                    DataAccess.Accise.AggiornaTabelleaccise(record);
                                }

                                riga = riga + 1;
                            }
                            else
                            {
                                foglio.Close();
                                Mouse.OverrideCursor = Cursors.Arrow;
                                MessageBox.Show("Importazione terminata!");
                                break;
                            }
                        }
                        break;
                    }
                case "TA21C": //CARICO
                    {
                        DataAccess.Accise.CancellaTabelleaccise(TipoTabella.ToString());
                        Mouse.OverrideCursor = Cursors.Wait;
                        foglio = new FunzioniExcel(@"\\fileserver.example\esterno\Archivio\Accise\Tabelle\TA21 - Tabella Causali di movimentazione (Carico)v08-07-10.xls");
                        riga = 4;
                        while (true)
                        {
                            // This sheet starts at column C: C is the code, D the description, E
                            // and F the internal and external flags.
                            colonnaini = "C" + riga.ToString();
                            colonnafin = "F" + riga.ToString();
                            object[,] valori = foglio.LeggiCelle(colonnaini, colonnafin);
                            if (valori[1, 1] != null && !string.IsNullOrEmpty(valori[1, 1].ToString()))
                            {
                                Codice = valori[1, 1].ToString();
                                Descrizione = valori[1, 2].ToString();

                                var record = new Tabelleaccise();
                                record.TipoTabelle = "TA21C";
                                record.Codice = Codice;
                                record.Descrizione = Descrizione;
                                if (valori[1, 3] != null && valori[1, 3].ToString().Trim() == "X")
                                    record.MovimentiInterni = true;
                                if (valori[1, 4] != null && valori[1, 4].ToString().Trim() == "X")
                                    record.MovimentiEsterni = true;
                                DataAccess.Accise.AggiornaTabelleaccise(record);
                                riga = riga + 1;
                            }
                            else
                            {
                                foglio.Close();
                                Mouse.OverrideCursor = Cursors.Arrow;
                                MessageBox.Show("Importazione terminata!");
                                break;
                            }
                        }

                        break;
                    }
                case "TA21S": //SCARICO
                    {
                        DataAccess.Accise.CancellaTabelleaccise(TipoTabella.ToString());
                        Mouse.OverrideCursor = Cursors.Wait;
                        foglio = new FunzioniExcel(@"\\fileserver.example\esterno\Archivio\Accise\Tabelle\TA21(S) - Tabella Causali di movimentazione (Scarico) v08-07-10.xls");
                        riga = 4;
                        while (true)
                        {
                            // Range B to F: B is the code, C the description, and the flags come
                            // from E and F, skipping column D.
                            colonnaini = "B" + riga.ToString();
                            colonnafin = "F" + riga.ToString();
                            object[,] valori = foglio.LeggiCelle(colonnaini, colonnafin);
                            if (valori[1, 1] != null && !string.IsNullOrEmpty(valori[1, 1].ToString()))
                            {
                                Codice = valori[1, 1].ToString();
                                Descrizione = valori[1, 2].ToString();

                                var record = new Tabelleaccise();
                                record.TipoTabelle = "TA21S";
                                record.Codice = Codice;
                                record.Descrizione = Descrizione;
                                if (valori[1, 4] != null && valori[1, 4].ToString().Trim() == "X")
                                    record.MovimentiInterni = true;
                                if (valori[1, 5] != null && valori[1, 5].ToString().Trim() == "X")
                                    record.MovimentiEsterni = true;
                                DataAccess.Accise.AggiornaTabelleaccise(record);
                                riga = riga + 1;
                            }
                            else
                            {
                                foglio.Close();
                                Mouse.OverrideCursor = Cursors.Arrow;
                                MessageBox.Show("Importazione terminata!");
                                break;
                            }
                        }

                        break;
                    }
                case "TA22":
                    {
                        DataAccess.Accise.CancellaTabelleaccise(TipoTabella.ToString());
                        Mouse.OverrideCursor = Cursors.Wait;
                        foglio = new FunzioniExcel(@"\\fileserver.example\esterno\Archivio\Accise\Tabelle\TA22 - Tabella Posizioni fiscali v16-12-2008.xls");
                        riga = 4;
                        while (true)
                        {
                            colonnaini = "B" + riga.ToString();
                            colonnafin = "C" + riga.ToString();
                            object[,] valori = foglio.LeggiCelle(colonnaini, colonnafin);
                            if (valori[1, 1] != null && !string.IsNullOrEmpty(valori[1, 1].ToString()))
                            {
                                Codice = valori[1, 1].ToString();
                                Descrizione = valori[1, 2].ToString();

                                var record = new Tabelleaccise();
                                record.TipoTabelle = "TA22";
                                record.Codice = Codice;
                                record.Descrizione = Descrizione;
                                DataAccess.Accise.AggiornaTabelleaccise(record);
                                riga = riga + 1;
                            }
                            else
                            {
                                foglio.Close();
                                Mouse.OverrideCursor = Cursors.Arrow;
                                MessageBox.Show("Importazione terminata!");
                                break;
                            }
                        }
                        break;
                    }
                case "TA23":
                    {
                        DataAccess.Accise.CancellaTabelleaccise(TipoTabella.ToString());
                        Mouse.OverrideCursor = Cursors.Wait;
                        foglio = new FunzioniExcel(@"\\fileserver.example\esterno\Archivio\Accise\Tabelle\TA23 - Tabella Tipi contrassegno.xls");
                        riga = 4;
                        while (true)
                        {
                            colonnaini = "B" + riga.ToString();
                            colonnafin = "C" + riga.ToString();
                            object[,] valori = foglio.LeggiCelle(colonnaini, colonnafin);
                            if (valori[1, 1] != null && !string.IsNullOrEmpty(valori[1, 1].ToString()))
                            {
                                Codice = valori[1, 1].ToString();
                                Descrizione = valori[1, 2].ToString();

                                var record = new Tabelleaccise();
                                record.TipoTabelle = "TA23";
                                record.Codice = Codice;
                                record.Descrizione = Descrizione;
                                DataAccess.Accise.AggiornaTabelleaccise(record);
                                riga = riga + 1;
                            }
                            else
                            {
                                foglio.Close();
                                Mouse.OverrideCursor = Cursors.Arrow;
                                MessageBox.Show("Importazione terminata!");
                                break;
                            }
                        }
                        break;
                    }
                case "TA24":
                    {
                        DataAccess.Accise.CancellaTabelleaccise(TipoTabella.ToString());
                        Mouse.OverrideCursor = Cursors.Wait;
                        foglio = new FunzioniExcel(@"\\fileserver.example\esterno\Archivio\Accise\Tabelle\TA24 - Tabella Tagli contrassegni.xls");
                        // Data starts at row 5. Range B to E: B is the cut number, C and D the
                        // size range, E the stamp value.
                        riga = 5;
                        while (true)
                        {
                            colonnaini = "B" + riga.ToString();
                            colonnafin = "E" + riga.ToString();
                            object[,] valori = foglio.LeggiCelle(colonnaini, colonnafin);
                            if (valori[1, 1] != null && !string.IsNullOrEmpty(valori[1, 1].ToString()))
                            {
                                // The cut number becomes a two-digit code, for example 5 becomes
                                // "05", while the description keeps the cell text as read.
                                int app = Convert.ToInt32(valori[1, 1]);
                                Codice = app.ToString("00");
                                Descrizione = valori[1, 1].ToString();

                                var record = new Tabelleaccise();
                                record.TipoTabelle = "TA24";
                                record.Codice = Codice;
                                record.Descrizione = Descrizione;
                                // Size range and value are converted as decimals in the current
                                // culture; an empty or non-numeric cell throws.
                                record.TagliaDa = Convert.ToDecimal(valori[1, 2].ToString());
                                record.TagliaA = Convert.ToDecimal(valori[1, 3].ToString());
                                record.Valore = Convert.ToDecimal(valori[1, 4].ToString());
                                DataAccess.Accise.AggiornaTabelleaccise(record);
                                riga = riga + 1;
                            }
                            else
                            {
                                foglio.Close();
                                Mouse.OverrideCursor = Cursors.Arrow;
                                MessageBox.Show("Importazione terminata!");
                                break;
                            }
                        }
                        break;
                    }
                case "TA25C": //CARICO
                    {
                        DataAccess.Accise.CancellaTabelleaccise(TipoTabella.ToString());
                        Mouse.OverrideCursor = Cursors.Wait;
                        foglio = new FunzioniExcel(@"\\fileserver.example\esterno\Archivio\Accise\Tabelle\TA25 - Tabella Causali di carico contrassegni_22-08-2016.xlsx");
                        riga = 5;
                        while (true)
                        {
                            colonnaini = "B" + riga.ToString();
                            // Range B to K from row 5: B is the code, D the description, G and J
                            // the internal and external flags.
                            colonnafin = "K" + riga.ToString();
                            object[,] valori = foglio.LeggiCelle(colonnaini, colonnafin);
                            if (valori[1, 1] != null && !string.IsNullOrEmpty(valori[1, 1].ToString()))
                            {
                                Codice = valori[1, 1].ToString();
                                Descrizione = valori[1, 3].ToString();

                                var record = new Tabelleaccise();
                                record.TipoTabelle = "TA25C";
                                record.Codice = Codice;
                                record.Descrizione = Descrizione;
                                if (valori[1, 6] != null && valori[1, 6].ToString().Trim() == "X")
                                    record.MovimentiInterni = true;
                                if (valori[1, 9] != null && valori[1, 9].ToString().Trim() == "X")
                                    record.MovimentiEsterni = true;
                                DataAccess.Accise.AggiornaTabelleaccise(record);
                                riga = riga + 1;
                            }
                            else
                            {
                                foglio.Close();
                                Mouse.OverrideCursor = Cursors.Arrow;
                                MessageBox.Show("Importazione terminata!");
                                break;
                            }
                        }

                        break;
                    }
                case "TA25S": //Scarico
                    {
                        DataAccess.Accise.CancellaTabelleaccise(TipoTabella.ToString());
                        Mouse.OverrideCursor = Cursors.Wait;
                        foglio = new FunzioniExcel(@"\\fileserver.example\esterno\Archivio\Accise\Tabelle\TA25 - Tabella causali di scarico contrassegni_05_01_2017.xlsx");
                        riga = 3;
                        while (true)
                        {
                            colonnaini = "B" + riga.ToString();
                            colonnafin = "M" + riga.ToString();
                            object[,] valori = foglio.LeggiCelle(colonnaini, colonnafin);
                            if (valori[1, 1] != null && !string.IsNullOrEmpty(valori[1, 1].ToString()))
                            {
                                Codice = valori[1, 1].ToString();
                                Descrizione = valori[1, 5].ToString();

                                var record = new Tabelleaccise();
                                record.TipoTabelle = "TA25S";
                                record.Codice = Codice;
                                record.Descrizione = Descrizione;
                                if (valori[1, 8] != null && valori[1, 8].ToString().Trim() == "X")
                                    record.MovimentiInterni = true;
                                if (valori[1, 10] != null && valori[1, 10].ToString().Trim() == "X")
                                    record.MovimentiEsterni = true;
                                DataAccess.Accise.AggiornaTabelleaccise(record);
                                riga = riga + 1;
                            }
                            else
                            {
                                foglio.Close();
                                Mouse.OverrideCursor = Cursors.Arrow;
                                MessageBox.Show("Importazione terminata!");
                                break;
                            }
                        }

                        break;
                    }
                default:
                    {
                        break;
                    }

            }
            // Runs for every table type, including one without an import branch, so the page
            // always shows the stored rows afterwards.
            VisualizzaTabella();
        }

        /// <summary>
        /// Saves the rows of the table shown as they were edited in its list; a row added there
        /// takes the table's type.
        /// </summary>
        public void AggiornaTabella()
        {
            foreach (var riga in TabellaAccise)
            {
                if (string.IsNullOrEmpty(riga.TipoTabelle)) riga.TipoTabelle = TipoTabella;
                DataAccess.Accise.AggiornaTabelleaccise(riga);
            }
            // Reloading rebuilds the editor from the stored rows, so the grid shows each row as
            // saved.
            VisualizzaTabella();
        }
        /// <summary>
        /// Lets the user edit, in a 4-character box, the stamp types a cut is compatible with, and
        /// saves the row at once. ContrassegniInizioAcquisizione checks this text with Contains, so
        /// a cut serves a stamp type whose code appears inside it.
        /// </summary>
        public void CompatibilitaTaglio(Tabelleaccise tabella)
        {
            // The row is looked up again by Id in the shown list so the change lands on the
            // instance bound to the grid; First throws when it is no longer there.
            Tabelleaccise r = TabellaAccise.First(x => x.Id == tabella.Id);

            InputBox imp = new InputBox("Compatibilità", TipoTexbox.Testo, 4);
            imp.Valore = r.CompatibilitaTipoContrassegno;
            imp.ShowDialog();

            // An empty answer keeps the old value, so this dialog cannot clear the compatibility
            // text.
            if (!string.IsNullOrEmpty(imp.Valore.ToString()))
            {
                r.CompatibilitaTipoContrassegno = imp.Valore.ToString();
                DataAccess.Accise.AggiornaTabelleaccise(r);
            }
        }

        #endregion
        /// <summary>
        /// Rebuilds the tree from TabellaAccise: top-level rows are those with a null IdParent in
        /// Id order, and treenodi adds each one's children beneath it, all expanded.
        /// </summary>
        public void CaricaTreeView(Controlli.TreeView TreeGruppiMerceologici)
        {
            TreeGruppiMerceologici.Items.Clear();

            var gruppiprincipali = from o in TabellaAccise where o.IdParent == null orderby o.Id select o;

            foreach (var item in gruppiprincipali)
            {
                // A row with Id 0 has not been saved, so no child can point to it and it is left
                // out of the tree.
                if (item.Id != 0)
                {
                    TreeViewItem Tree = new TreeViewItem();
                    Tree.Name = "Tree" + item.Id.ToString();
                    Tree.Header = item.Descrizione;
                    Tree.IsExpanded = true;
                    treenodi(Tree, item.Id);
                    TreeGruppiMerceologici.Items.Add(Tree);
                }
            }
        }

        // ******************************************
        // ** controlli
        // ******************************************

        // treeview
        private void treenodi(TreeViewItem li, int idparent)
        {
            // Child nodes are added in Id order, and each node is filled with bridator own subtree
            // before it is attached. Cycles in IdParent would cause endless recursion.
            var listanodi = TabellaAccise.Where(x => x.IdParent == idparent).OrderBy(o => o.Id);
            foreach (var nodo in listanodi)
            {
                var atrib = new TreeViewItem();
                atrib.Name = "Tree" + nodo.Id.ToString();
                atrib.Header = nodo.Descrizione;
                atrib.IsExpanded = true;
                this.treenodi(atrib, nodo.Id);
                li.Items.Add(atrib);
            }
        }

        // ******************************************
        // ** AZIENDA / SEDE PAGE
        // ******************************************
        public void ModificaSede(Aziendesedi? sede)
        {
            // Opens a site for editing: it takes the matching instance from ListaSedi, loads that
            // site's parameter row or starts a blank one, enables the fields and moves focus to
            // the first of them.
            if (sede == null) return;

            SedeCorrente = ListaSedi.FirstOrDefault(x => x.Id == sede.Id);
            // A site no longer in ListaSedi leaves SedeCorrente null and the fields disabled.
            if (SedeCorrente == null) return;

            // The parameter table is read with the key "UTFSEDE " (with a trailing space) but
            // written with "UTFSEDE" in AggiornaSede. The site row is matched by bridator Id padded to
            // six digits, for example Id 42 becomes "000042".
            SedeValori = Libreria.TabellaParametri.LetturaTabella<ValoriSede>("UTFSEDE ", new ValoriSede()).FirstOrDefault(x => x.Codice == SedeCorrente.Id.ToString("000000"));
            // imposto se mancante
            if (SedeValori == null)
            {
                // A blank parameter row carries only the site key, so AggiornaSede saves it under
                // this site.
                SedeValori = new ValoriSede();
                SedeValori.Codice = SedeCorrente.Id.ToString("000000");
            }

            swSede = true;
            UCAA.txtCodiceUtente.Focus();
        }
        public void AggiornaSede()
        {
            // Nothing is saved unless a site was opened with ModificaSede.
            if (!swSede) return;

            provider.AggiornaSede(SedeCorrente);
            // The site record and bridator parameter row are saved as two separate writes. If the
            // second write fails, the site has already been saved.
            Libreria.TabellaParametri.AggiornaTabella(SedeValori, "UTFSEDE");

            // imposti di partenza
            SedeValori = new ValoriSede();
            // Clearing the switch makes a second save, without reopening a site, do nothing.
            swSede = false;
        }
        private void LeggiSede()
        {
            // Reloads every site, selects the first and loads its parameter row, starting a blank
            // one keyed by the site when none is stored. Several Richiamo methods call it first so
            // SedeCorrente and SedeValori are ready before their page opens.
            ListaSedi = provider.LeggiSedi();
            SedeCorrente = ListaSedi.FirstOrDefault();
            // This assumes ListaSedi is not empty. With no sites, SedeCorrente is null and reading
            // bridator Id throws.
            SedeValori = Libreria.TabellaParametri.LetturaTabella<ValoriSede>("UTFSEDE ", new ValoriSede()).FirstOrDefault(x => x.Codice == SedeCorrente.Id.ToString("000000"));
            // imposto se mancante
            if (SedeValori == null)
            {
                SedeValori = new ValoriSede();
                SedeValori.Codice = SedeCorrente.Id.ToString("000000");
            }
        }

        // ******************************************
        // ** REGISTRI PAGE
        // ******************************************
        public void NuovoRegistro()
        {
            // Starts a blank register and empties the year list, since a new register has no years
            // yet.
            RegistroCorrente = new Acciseregistri();
            ListaRegistriAnno = new ObservableCollection<Acciseregistrianno>();
            swRegistro = true;
            UCAR.cmbRegistro.Focus();
        }
        /// <summary>
        /// Saves the open register and reloads the list so its type description is filled in.
        /// </summary>
        public void AggiornaRegistro()
        {
            if (!swRegistro) return;
            // A register without a type is not saved and its fields stay open.
            if (string.IsNullOrEmpty(RegistroCorrente.TipoRegistro)) return;

            provider.AggiornaRegistro(RegistroCorrente);

            swRegistro = false;
            RegistroCorrente = new Acciseregistri();

            LeggiRegistri();
        }
        public void ModificaRegistro(Acciseregistri? registro)
        {
            if (registro == null) return;

            // Editing works on the instance held by ListaRegistri, so the list shows changes as
            // they are typed.
            RegistroCorrente = ListaRegistri.FirstOrDefault(x => x.Id == registro.Id);
            if (RegistroCorrente == null) return;

            swRegistro = true;
            // Years are read by the register's Id, so an unsaved register shows none.
            ListaRegistriAnno = provider.LeggiRegistriAnno(RegistroCorrente.Id);

            UCAR.cmbRegistro.Focus();
        }
        public void CancellaRegistro()
        {

            if (RegistroCorrente == null) return;
            if (!swRegistro) return;
            // An unsaved register has nothing stored to delete.
            if (RegistroCorrente.Id == 0) return;

            // No is the default button, so pressing Enter keeps the register.
            var result = MessageBox.Show("Confermi la cancellazione del registro?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No);
            if (result == MessageBoxResult.No) return;

            provider.CancellaRegistro(RegistroCorrente);

            swRegistro = false;
            RegistroCorrente = new Acciseregistri();
            ListaRegistriAnno = new ObservableCollection<Acciseregistrianno>();

            LeggiRegistri();
        }
        public void NuovoRegistroAnno()
        {
            // A year needs a saved parent register, since it stores that register's Id.
            if (RegistroCorrente == null || RegistroCorrente.Id == 0) return;

            RegistroAnnoCorrente = new Acciseregistrianno();
            RegistroAnnoCorrente.IdAcciseRegistro = RegistroCorrente.Id;
            swRegistroAnno = true;
            // The year list is emptied while the new year is edited; AggiornaRegistroAnno reads it
            // again after saving.
            ListaRegistriAnno = new ObservableCollection<Acciseregistrianno>();

            UCAR.txtEsercizio.Focus();
        }
        public void AggiornaRegistroAnno()
        {
            if (!swRegistroAnno) return;
            // A year needs an Esercizio, a protocol and an AnnoRegistro; without any of them
            // nothing happens and the fields stay open.
            if (RegistroAnnoCorrente.Esercizio == 0 || string.IsNullOrEmpty(RegistroAnnoCorrente.ProtocolloRegistro) || RegistroAnnoCorrente.AnnoRegistro == 0) return;

            provider.AggiornaRegistroAnno(RegistroAnnoCorrente);

            swRegistroAnno = false;
            RegistroAnnoCorrente = new Acciseregistrianno();
            // The years are reread from the store so the list shows the saved row.
            ListaRegistriAnno = provider.LeggiRegistriAnno(RegistroCorrente.Id);
        }
        public void ModificaRegistroAnno(Acciseregistrianno? registroanno)
        {
            if (registroanno == null) return;

            // Editing works on the instance held by ListaRegistriAnno.
            RegistroAnnoCorrente = ListaRegistriAnno.FirstOrDefault(x => x.Id == registroanno.Id);
            if (RegistroAnnoCorrente == null) return;

            swRegistroAnno = true;

            UCAR.txtEsercizio.Focus();
        }
        public void CancellaRegistroAnno()
        {

            if (RegistroAnnoCorrente == null) return;
            if (!swRegistroAnno) return;
            if (RegistroAnnoCorrente.Id == 0) return;

            var result = MessageBox.Show("Confermi la cancellazione del registro/esercizio?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No);
            if (result == MessageBoxResult.No) return;

            provider.CancellaRegistroAnno(RegistroAnnoCorrente);

            swRegistroAnno = false;
            RegistroAnnoCorrente = new Acciseregistrianno();
            ListaRegistriAnno = provider.LeggiRegistriAnno(RegistroCorrente.Id);
        }
        /// <summary>
        /// Reloads every register and copies each one's type description from ListaTA15. ListaTA15
        /// must already be loaded; a type missing from it leaves the description as read.
        /// </summary>
        private void LeggiRegistri()
        {
            ListaRegistri = provider.LeggiRegistri();
            foreach (var item in ListaRegistri)
                if (ListaTA15.FirstOrDefault(x => x.Codice == item.TipoRegistro) != null) item.DescrizioneRegistro = ListaTA15.First(x => x.Codice == item.TipoRegistro).Descrizione;
        }
        /// <summary>
        /// Reads stock for the register type in TipoRegistro, starting from the date of that
        /// register's initial values; only the first register of that type counts.
        /// </summary>
        public void CaricaEsistenza()
        {
            // prendo l'anno del registro
            var regsitro = ListaRegistri.FirstOrDefault(x => x.TipoRegistro == TipoRegistro);

            ListaEsistenze = new ObservableCollection<AcciseGiacenze>();

            if (regsitro != null)
                ListaEsistenze = LibreriaMagazzino.DataAccess.Accise.GiacenzeAccise(regsitro.DataValoriIniziali, TipoRegistro);
        }

        // ******************************************
        // ** LAVORAZIONE PAGE
        // ******************************************
        public void LavorazioneCrea()
        {
            // devo avere documento sia di carico che di scarico
            if (LavorazioneDocumento == null)
            {
                // Each missing input stops the method with a message before anything is written;
                // the checks run in the order document, raw material warehouse, semi-finished
                // warehouse, alcohol article.
                MessageBox.Show("Inserire il tipo documenti", InfoGlobali.TitoloMessaggio,MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            if (LavorazioneMateriaPrima == null)
            {
                MessageBox.Show("Inserire deposito materia prima", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            if (LavorazioneSemilavorati == null)
            {
                MessageBox.Show("Inserire deposito semilavorati", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            if (ArticoloAlcol == null || ArticoloAlcol.Id == 0)
            {
                MessageBox.Show("Manca articolo alcole", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            // Builds one processing document: a header in the raw material warehouse with the
            // semi-finished warehouse linked, one row for the alcohol article, then the totals.
            // ArticoloMagazzino is loaded before the row because CreaRigoMovimento takes the
            // article from it.
            CreaTestataMovimento(LavorazioneDocumento, LavorazioneData, LavorazioneMateriaPrima, LavorazioneSemilavorati);

            ArticoloMagazzino = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo(ArticoloAlcol.Id);

            // No litres are passed, so CreaRigoMovimento leaves the excise values to
            // DataAccess.Accise.ValoriAccise.
            CreaRigoMovimento(LavorazioneDocumento, 1, LavorazioneQuantita, LavorazioneGradazione, null, null);

            CalcoloTotaleDocumento(LavorazioneDocumento);

            MessageBox.Show("Fine creazione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }
        /// <summary>
        /// Prices a row at cost: it fills a CalcoloPrezzi request with the article, date, quantity
        /// and the stock costs from the giacenza passed in, lets Prezzi.CalcoloPrezzoDepositi
        /// choose the price, adjusts for VAT, and stores price and discounts on the row. IdArticolo
        /// and Quantita must have values, since their Value is read.
        /// </summary>
        private void CalcoloPrezzoUnitario(Movimentimagazzinoarticoli movimentoarticolo, Movimentimagazzino movimento, Documentimagazzino documentomagazzinocorrente, GiacenzeCalcolo giacenza)
        {
            var prezzi = new CalcoloPrezzi
            {
                IdCliente = 0,
                Listino = null,
                IdArticolo = movimentoarticolo.IdArticolo.Value,
                DataDocumento = movimento.DataDocumento,
                Quantita = movimentoarticolo.Quantita.Value,
                IdCategoria = null,
                IdProduttore = null,
                IdUnitaMisura = 0,
                CostoUltimo = giacenza.CostoUltimo,
                CostoMedio = giacenza.CarichiMedia,
                CostoMedioInterno = giacenza.CarichiPassaggiMedia,
                CostoMedioIniziale = giacenza.InizialeMedia,
                CostoMedioPonderato = giacenza.Cmp,
                TipoCalcolo = string.Empty,
                Prezzo = 0,
                Sconto01 = null,
                Sconto02 = null,
                Sconto03 = null,
                ScontoImporto = null,
                QuantitaPromozione = 0,
                QuantitaSconto = 0,
                TipoSconto = null,
                OrdineCalcoloPrezzo = documentomagazzinocorrente.OrdineCalcoloPrezzo
            };

            // calcolo prezzo di listino fornitore
            prezzi = LibreriaMagazzino.Prezzi.CalcoloPrezzoDepositi(prezzi, DGMagazzino);

            // scorporo iva se necessario
            if (prezzi.swPrezzoIvato == true)
            {
                // When the price found and the document disagree on including VAT, the result of
                // CalcoloImposta is subtracted, with its third argument true when the price came
                // VAT-inclusive and false otherwise; when they agree the price is kept.
                if (documentomagazzinocorrente.swPrezzoIvato != true)
                    prezzi.Prezzo = prezzi.Prezzo - Libreria.Varie.CalcoloImposta(prezzi.Prezzo, movimentoarticolo.CodiceIva, true);
            }
            else if (documentomagazzinocorrente.swPrezzoIvato == true)
                prezzi.Prezzo = prezzi.Prezzo - Libreria.Varie.CalcoloImposta(prezzi.Prezzo, movimentoarticolo.CodiceIva, false);

            // assegno il costo riga
            movimentoarticolo.PrezzoUnitarioImputato = prezzi.Prezzo;
            movimentoarticolo.Sconto01 = prezzi.Sconto01;
            movimentoarticolo.Sconto02 = prezzi.Sconto02;
            movimentoarticolo.Sconto03 = prezzi.Sconto03;
            movimentoarticolo.ScontoImporto = prezzi.ScontoImporto;
        }

        // ******************************************
        // ** PRODUZIONE PAGE
        // ******************************************
        public void CaricaProduzione()
        {
            // Loads the day's production for the current site and draws the editable grid.
            // SedeValori is reread first because the grid's columns and rows come from its
            // capacity and grade slots.
            SedeValori = Libreria.TabellaParametri.LetturaTabella<ValoriSede>("UTFSEDE ", new ValoriSede()).FirstOrDefault(x => x.Codice == SedeCorrente.Id.ToString("000000"));
            // imposto se mancante
            if (SedeValori == null)
            {
                SedeValori = new ValoriSede();
                SedeValori.Codice = SedeCorrente.Id.ToString("000000");
            }
            ListaProduzione = provider.LeggiProduzione(SedeCorrente.Id, ProduzioneData, ProduzioneData, ProduzioneswContrassegni);

            // Mode "T" with font size 20 draws the headers and editable quantity boxes.
            VisualizzaGriglia("T", 20, this.UCAP.stackIntesta, this.UCAP.stackGriglia);
        }
        public void AggiornaProduzione()
        {
            // Until CaricaProduzione has run the list is null and nothing is saved.
            if (ListaProduzione is not null)
                provider.AggiornaProduzione(ListaProduzione);
        }
        public void CancellaProduzione()
        {
            // No is the default button.
            var result = MessageBox.Show("Conferma la cancellazione della produzione ?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No);
            if (result == MessageBoxResult.No) return;

            // Passes the whole list as loaded, including rows created for empty grid cells, then
            // reloads the day.
            provider.CancellaProduzione(ListaProduzione);

            // aggiorno lista
            CaricaProduzione();

            MessageBox.Show("Fine cancellazione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }
        public void CambioDataProduzione()
        {
            // Moves the day's production to another date: the rows already stored on the target
            // date for this site and stamp option are deleted, then every row of the list takes
            // the new date and is saved. A target day that already had rows ends up with the
            // current rows, not a sum of both.
            InputBox box = new InputBox("Nuova data", TipoTexbox.Data);
            box.ShowDialog();
            if (!string.IsNullOrEmpty(box.Valore.ToString()))
            {
                var result = MessageBox.Show("Confermi il cambio data?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No);
                if (result == MessageBoxResult.No) return;

                // Convert.ToDateTime uses the current culture, so the text typed must be in its
                // date format.
                DateTime val = Convert.ToDateTime(box.Valore.ToString());
                // vedo se esiste già una produzione
                var ricerca = provider.LeggiProduzione(SedeCorrente.Id, val, val, ProduzioneswContrassegni);
                provider.CancellaProduzione(ricerca);
                // aggiorno la data
                foreach (var item in ListaProduzione)
                {
                    item.DataProduzione = val;
                }

                provider.AggiornaProduzione(ListaProduzione);

                ProduzioneData = val;
            }
        }
        /// <summary>
        /// Reads the site's production over a date range with the page's stamp option.
        /// </summary>
        internal ObservableCollection<Utfproduzione> LeggiCalendario(DateTime datainizio, DateTime datafine)
        {
            return provider.LeggiProduzione(SedeCorrente.Id, datainizio, datafine, ProduzioneswContrassegni); 
        }
        public void ScaricoProduzione()
        {
            // carico da scaricare
            ProduzioneLavorazione = ListaDocumenti.FirstOrDefault(x => x.Codice == "LAV");
            // Prepares the unload page. Document types are looked up by code, so a missing code
            // leaves that document null; every period and document date starts at the production
            // day, and both the stamp and mean grade options start on.
            ProduzioneLavorazioneDal = ProduzioneData;
            ProduzioneLavorazioneAl = ProduzioneData;
            ProduzioneLavorazioneGrado01 = null;
            ProduzioneLavorazioneIdrati01 = null;
            ProduzioneLavorazioneAnidri01 = null;
            ProduzioneLavorazioneGrado02 = null;
            ProduzioneLavorazioneIdrati02 = null;
            ProduzioneLavorazioneAnidri02 = null;
            ProduzioneProduzioneData = ProduzioneData;
            ProduzioneProduzioneswContrassegni = true;
            ProduzioneProduzioneswGradoMedio = true;
            ProduzioneScaricoDiluizione = ListaDocumenti.FirstOrDefault(x => x.Codice == "DILS");
            ProduzioneScaricoDiluizioneData = ProduzioneData;
            ProduzioneCaricoDiluizione = ListaDocumenti.FirstOrDefault(x => x.Codice == "DILC");
            ProduzioneCaricoDiluizioneData = ProduzioneData;
            ProduzioneScaricoSemilavorati = ListaDocumenti.FirstOrDefault(x => x.Codice == "SSEM");
            ProduzioneScaricoSemilavoratiData = ProduzioneData;
            ProduzioneCaricoProdottiFiniti = ListaDocumenti.FirstOrDefault(x => x.Codice == "PFC");
            ProduzioneCaricoProdottiFinitiData= ProduzioneData;

            // carico distillati
            InfoPage.VediPage<UCAcciseProduzioneScarico>(ListaUC, this);

            // Runs after the page change because it ends in LeggiProduzioneScarico, which draws
            // into the unload page's panels.
            CaricaLavorazione();
        }
        public void ScaricoContrassegno()
        {
            // Switches the document set when the stamp option changes: with stamps, dilution
            // documents come back dated as the semi-finished unload and finished products use
            // "PFC"; without, dilution is dropped and finished products use "PF". The production
            // totals are then read again for the new option.
            if (ProduzioneProduzioneswContrassegni)
            {
                ProduzioneScaricoDiluizione = ListaDocumenti.FirstOrDefault(x => x.Codice == "DILS");
                ProduzioneScaricoDiluizioneData = ProduzioneScaricoSemilavoratiData;
                ProduzioneCaricoDiluizione = ListaDocumenti.FirstOrDefault(x => x.Codice == "DILC");
                ProduzioneCaricoDiluizioneData = ProduzioneScaricoSemilavoratiData;
                ProduzioneCaricoProdottiFiniti = ListaDocumenti.FirstOrDefault(x => x.Codice == "PFC");
            }
            else
            {
                ProduzioneScaricoDiluizione = null;
                ProduzioneScaricoDiluizioneData = null;
                ProduzioneCaricoDiluizione = null;
                ProduzioneCaricoDiluizioneData = null;
                ProduzioneCaricoProdottiFiniti = ListaDocumenti.FirstOrDefault(x => x.Codice == "PF");
            }

            LeggiProduzioneScarico();
        }

        //
        // Alcuni valori sono memorizzati in tabella con la dovuta arrotondatura, nelle stampe non si deve fare ulteriore arrotondatura
        //
        //
        // Lavorazione
        //
        /// <summary>
        /// Carica da documento di carico lavorazione
        /// </summary>
        public void CaricaLavorazione()
        {
            // Clears both grade slots, sums the processing rows of the period into them, copies
            // the period end into the production and document dates, and recomputes the production
            // totals. With no anhydrous litres in either slot it drops dilution and falls back to
            // "PF"; otherwise it fills any missing dilution document and replaces "PF" with "PFC".
            ProduzioneLavorazioneGrado01 = null;
            ProduzioneLavorazioneIdrati01 = null;
            ProduzioneLavorazioneAnidri01 = null;
            ProduzioneLavorazioneGrado02 = null;
            ProduzioneLavorazioneIdrati02 = null;
            ProduzioneLavorazioneAnidri02 = null;
            ObservableCollection<Movimentimagazzinoarticoli> listaavorazione;
            // ProduzioneLavorazione must be set, since its Id is read directly.
            listaavorazione = provider.LeggiLavorazione(ProduzioneLavorazione.Id,ProduzioneLavorazioneDal, ProduzioneLavorazioneAl);
            foreach (Movimentimagazzinoarticoli ma in listaavorazione)
            {
                // Each movement is grouped by bridator strength into one of two slots. The first
                // strength seen fills slot 01 and the first different one fills slot 02. A
                // movement whose strength matches neither slot adds to no total.
                if (FunzioniNumeriche.IsNullOrZero(ProduzioneLavorazioneGrado01) ||
                    ProduzioneLavorazioneGrado01 == ma.utifGrado01)
                {
                    // For example rows at grades 95, 95 and 40, in that order, give slot 01 grade
                    // 95 with the first two rows' litres and slot 02 grade 40; a later row at
                    // grade 60 would add to neither.
                    ProduzioneLavorazioneGrado01 = ma.utifGrado01;
                    ProduzioneLavorazioneIdrati01 = FunzioniNumeriche.AggiungiValore(ProduzioneLavorazioneIdrati01, ma.utifLitriIdrati);
                    ProduzioneLavorazioneAnidri01 = FunzioniNumeriche.AggiungiValore(ProduzioneLavorazioneAnidri01, ma.utifLitriAnidri);
                }
                else
                {
                    if (FunzioniNumeriche.IsNullOrZero(ProduzioneLavorazioneGrado02) ||
                        ProduzioneLavorazioneGrado02 == ma.utifGrado01)
                    {
                        ProduzioneLavorazioneGrado02 = ma.utifGrado01;
                        ProduzioneLavorazioneIdrati02 = FunzioniNumeriche.AggiungiValore(ProduzioneLavorazioneIdrati02, ma.utifLitriIdrati);
                        ProduzioneLavorazioneAnidri02 = FunzioniNumeriche.AggiungiValore(ProduzioneLavorazioneAnidri02, ma.utifLitriAnidri);
                    }
                }
            }
            ProduzioneProduzioneData = ProduzioneLavorazioneAl;
            // Dilution dates follow the period only when stamps are used; otherwise they keep
            // their current values.
            if (ProduzioneProduzioneswContrassegni)
            {
                ProduzioneScaricoDiluizioneData = ProduzioneLavorazioneAl;
                ProduzioneCaricoDiluizioneData = ProduzioneLavorazioneAl;
            }
            ProduzioneScaricoSemilavoratiData = ProduzioneLavorazioneAl;
            ProduzioneCaricoProdottiFinitiData = ProduzioneLavorazioneAl;

            // Scarico e Carico Produzione
            LeggiProduzioneScarico();

            //
            // Documenti
            //

            // Se non ci sono non genero nulla
            if (FunzioniNumeriche.IsNullOrZero(ProduzioneLavorazioneAnidri01) &&
                FunzioniNumeriche.IsNullOrZero(ProduzioneLavorazioneAnidri02))
            {
                MessageBox.Show("Nel periodo non risultano lavorazioni", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                ProduzioneScaricoDiluizione = null;
                ProduzioneScaricoDiluizioneData = null;
                ProduzioneCaricoDiluizione = null;
                ProduzioneCaricoDiluizioneData = null;
                ProduzioneCaricoProdottiFiniti = ListaDocumenti.FirstOrDefault(x => x.Codice == "PF");
                return;
            }

            //
            // Assegna i documenti alla destinazione delle diluizioni e dei prodotti finiti
            //
            if (ProduzioneScaricoDiluizione == null)
                ProduzioneScaricoDiluizione = ListaDocumenti.FirstOrDefault(x => x.Codice == "DILS");
            if (ProduzioneCaricoDiluizione == null)
                ProduzioneCaricoDiluizione = ListaDocumenti.FirstOrDefault(x => x.Codice == "DILC");
            if (ProduzioneCaricoProdottiFiniti == null ||
                (ProduzioneCaricoProdottiFiniti != null && (ProduzioneCaricoProdottiFiniti.Codice == "PF")))
                ProduzioneCaricoProdottiFiniti = ListaDocumenti.FirstOrDefault(x => x.Codice == "PFC");
        }

        /// <summary>
        /// Carico e Scarico produzione
        /// </summary>
        private void LeggiProduzioneScarico()
        {
            // Reads the production of ProduzioneProduzioneData, draws the read-only grid, and
            // totals hydrated and anhydrous litres over the rows with a quantity; cgf is 100,
            // which turns the anhydrous share into a grade.
            int cgf = 100;
            // Lettura automatica delle produzioni operate per la data richiesta
            ListaProduzione = provider.LeggiProduzione(SedeCorrente.Id, ProduzioneProduzioneData, ProduzioneProduzioneData, ProduzioneProduzioneswContrassegni);
            VisualizzaGriglia("T", 15, UCAPS.stackIntesta, UCAPS.stackGriglia);

            decimal vti, vta;
            vti = 0;
            vta = 0;
            ProduzioneScaricoTotaleIdrati = null;
            ProduzioneScaricoTotaleAnidri = null;
            ProduzioneScaricoGradoMedio = null;
            foreach (Utfproduzione up in ListaProduzione)
            {
                if (FunzioniNumeriche.IsNullOrZero(up.Quantita) == false)
                {
                    // For example capacity 0.70 at grade 40 with quantity 10 gives 7.00 hydrated
                    // and 2.80 anhydrous litres.
                    vti = up.Capacita * up.Quantita.Value;
                    vta = (up.Capacita * up.Grado / 100) * up.Quantita.Value;
                    // Each row is rounded to DGMagazzino.CifreDecimaliValoriAccise decimals before
                    // it is added, so the totals are sums of rounded rows; that setting must have
                    // a value.
                    vti = FunzioniNumeriche.Arrotonda(vti, (int)DGMagazzino.CifreDecimaliValoriAccise.Value);
                    vta = FunzioniNumeriche.Arrotonda(vta, (int)DGMagazzino.CifreDecimaliValoriAccise.Value);
                    ProduzioneScaricoTotaleIdrati = FunzioniNumeriche.AggiungiValore(ProduzioneScaricoTotaleIdrati, vti);
                    ProduzioneScaricoTotaleAnidri = FunzioniNumeriche.AggiungiValore(ProduzioneScaricoTotaleAnidri, vta);
                }
            }
            if (FunzioniNumeriche.IsNullOrZero(ProduzioneScaricoTotaleIdrati) == false)
            {
                // For example 7.00 and 2.80 plus a row of 5.00 and 1.90 give totals 12.00 and
                // 4.70, so the mean grade is 4.70 / 12.00 × 100 = 39.17 after rounding.
                ProduzioneScaricoGradoMedio = FunzioniNumeriche.Arrotonda(((ProduzioneScaricoTotaleAnidri / ProduzioneScaricoTotaleIdrati) * cgf).Value, 2);
            }
        }

        //
        // Produzione
        //
        /// <summary>
        /// Memorizza i dati creando i movimenti di magazzino
        /// </summary>
        public void CreaProduzione()
        {
            // Writes up to four stock documents from the page: dilution unload and load and
            // semi-finished unload in the semi-finished warehouse, then finished product load in
            // the raw material warehouse; a null document is skipped. The alcohol article and both
            // warehouses are reloaded first, replacing values left by the processing page.
            int cgf = 100;
            // Answering No writes nothing.
            if (MessageBox.Show("Confermi la creazione dei movimenti di magazzino?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;

            //
            // Inizializzazioni
            //
            ArticoloAlcol = LibreriaMagazzino.DataAccess.Accise.GetArticoloAlcol();
            // ArticoloMagazzino feeds every row written below; GetArticoloAlcol must return an
            // article, since its Id is read.
            ArticoloMagazzino = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo(ArticoloAlcol.Id);
            LavorazioneSemilavorati = ListaDepositi.FirstOrDefault(x => x.swDepositoSemilavorati == true);
            LavorazioneMateriaPrima = ListaDepositi.FirstOrDefault(x => x.swDepositoMateriePrime == true);

            decimal? tmp = null;
            decimal? tmp2 = null;

            // SCARICO DILUIZIONI
            if (ProduzioneScaricoDiluizione != null)
            {
                // Dilution movements are written in the semi-finished goods warehouse. The header
                // is created before bridator rows, and the document total is computed after them.
                CreaTestataMovimento(ProduzioneScaricoDiluizione, ProduzioneScaricoDiluizioneData.Value, LavorazioneSemilavorati);
                CreaRigoMovimento(ProduzioneScaricoDiluizione, 1, ProduzioneLavorazioneIdrati01, ProduzioneLavorazioneGrado01, ProduzioneLavorazioneIdrati01, ProduzioneLavorazioneAnidri01);
                if (FunzioniNumeriche.IsNullOrZero(ProduzioneLavorazioneIdrati02)==false)
                    CreaRigoMovimento(ProduzioneScaricoDiluizione, 2, ProduzioneLavorazioneIdrati02, ProduzioneLavorazioneGrado02, ProduzioneLavorazioneIdrati02, ProduzioneLavorazioneAnidri02);
                CalcoloTotaleDocumento(ProduzioneScaricoDiluizione);
            }
            // CARICO DILUIZIONI
            if (ProduzioneCaricoDiluizione != null)
            {
                CreaTestataMovimento(ProduzioneCaricoDiluizione, ProduzioneCaricoDiluizioneData.Value, LavorazioneSemilavorati);
                // The dilution load brings the anhydrous litres back at the mean grade: hydrated =
                // anhydrous × 100 / mean grade, rounded. For example 4.70 anhydrous at mean grade
                // 39.17 gives 12.00 hydrated litres.
                tmp2 = (ProduzioneLavorazioneAnidri01 * cgf) / ProduzioneScaricoGradoMedio;
                tmp = FunzioniNumeriche.Arrotonda(tmp2.Value, (int)DGMagazzino.CifreDecimaliValoriAccise.Value);
                CreaRigoMovimento(ProduzioneCaricoDiluizione, 1, tmp, ProduzioneScaricoGradoMedio, tmp, ProduzioneLavorazioneAnidri01);
                if (FunzioniNumeriche.IsNullOrZero(ProduzioneLavorazioneIdrati02) == false)
                {
                    // Slot 02 anhydrous litres are divided by the same mean grade, and that row is
                    // written only when slot 02 has hydrated litres.
                    tmp2 = (ProduzioneLavorazioneAnidri02 * cgf) / ProduzioneScaricoGradoMedio;
                    tmp = FunzioniNumeriche.Arrotonda(tmp2.Value, (int)DGMagazzino.CifreDecimaliValoriAccise.Value);
                    CreaRigoMovimento(ProduzioneCaricoDiluizione, 2, tmp, ProduzioneLavorazioneGrado02, tmp, ProduzioneLavorazioneAnidri02);
                }
                CalcoloTotaleDocumento(ProduzioneCaricoDiluizione);
            }

            // SCARICO SEMILAVORATI
            int nre;
            decimal vti, vta;
            if (ProduzioneScaricoSemilavorati != null)
            {
                CreaTestataMovimento(ProduzioneScaricoSemilavorati, ProduzioneScaricoSemilavoratiData.Value, LavorazioneSemilavorati);
                // With the mean grade option the whole production becomes one row at the mean
                // grade, using the totals left by LeggiProduzioneScarico.
                if (ProduzioneProduzioneswGradoMedio)
                {
                    CreaRigoMovimento(ProduzioneScaricoSemilavorati, 1, ProduzioneScaricoTotaleIdrati, ProduzioneScaricoGradoMedio, ProduzioneScaricoTotaleIdrati, ProduzioneScaricoTotaleAnidri);
                }
                else
                {
                    // Otherwise rows are numbered from 1 and only production cells with a quantity
                    // produce a row, each with its own grade and its own litres computed as in
                    // LeggiProduzioneScarico.
                    nre = 0;
                    foreach (Utfproduzione up in ListaProduzione)
                    {
                        if (FunzioniNumeriche.IsNullOrZero(up.Quantita) == false)
                        {
                            nre++;
                            vti = up.Capacita * (decimal)up.Quantita;
                            vta = (up.Capacita * (decimal)(up.Quantita) * up.Grado) / 100;
                            tmp = FunzioniNumeriche.Arrotonda(vti, (int)DGMagazzino.CifreDecimaliValoriAccise.Value);
                            tmp2 = FunzioniNumeriche.Arrotonda(vta, (int)DGMagazzino.CifreDecimaliValoriAccise.Value);
                            CreaRigoMovimento(ProduzioneScaricoSemilavorati, nre, tmp, up.Grado, tmp, tmp2);
                        }
                    }
                }
                CalcoloTotaleDocumento(ProduzioneScaricoSemilavorati);
            }

            // CARICO PRODOTTI FINITI
            if (ProduzioneCaricoProdottiFiniti != null)
            {
                // Finished products are loaded into the raw material warehouse, unlike the three
                // documents before.
                CreaTestataMovimento(ProduzioneCaricoProdottiFiniti, ProduzioneCaricoProdottiFinitiData.Value, LavorazioneMateriaPrima);
                if (ProduzioneProduzioneswGradoMedio)
                {
                    CreaRigoMovimento(ProduzioneCaricoProdottiFiniti, 1, ProduzioneScaricoTotaleIdrati, ProduzioneScaricoGradoMedio, ProduzioneScaricoTotaleIdrati, ProduzioneScaricoTotaleAnidri);
                }
                else
                {
                    nre = 0;
                    foreach (Utfproduzione up in ListaProduzione)
                    {
                        if (FunzioniNumeriche.IsNullOrZero(up.Quantita) == false)
                        {
                            nre++;
                            vti = up.Capacita * (decimal)up.Quantita;
                            vta = (up.Capacita * (decimal)(up.Quantita) * up.Grado) / 100;
                            tmp = FunzioniNumeriche.Arrotonda(vti, (int)DGMagazzino.CifreDecimaliValoriAccise.Value);
                            tmp2 = FunzioniNumeriche.Arrotonda(vta, (int)DGMagazzino.CifreDecimaliValoriAccise.Value);
                            CreaRigoMovimento(ProduzioneCaricoProdottiFiniti, nre, tmp, up.Grado, tmp, tmp2);
                        }
                    }
                }
                CalcoloTotaleDocumento(ProduzioneCaricoProdottiFiniti);
            }
            MessageBox.Show("Fine creazione scarichi", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }

        /// <summary>
        /// Draws the production grid into two panels: a header row with a label and one column per
        /// non-zero capacity slot, a grade column listing every non-zero grade slot, and, unless
        /// mode is "G", one quantity box per capacity and grade. Slots 01 to 12 of SedeValori are
        /// read by reflection, so ValoriSede must have Capacita, Grado and Contrassegno properties
        /// with those suffixes.
        /// </summary>
        private void VisualizzaGriglia(string tipo, int carattere, Controlli.StackPanel intesta, Controlli.StackPanel griglia)
        {
            UCAcciseColonna stack = new UCAcciseColonna();
            Controlli.TextBlock txt = new Controlli.TextBlock();
            int altezza = 30;
            // Font 15 pairs with height 23 and narrower cells, other sizes with height 30, so
            // header, grade and quantity cells line up.
            if (carattere == 15) altezza = 23;

            if (intesta != null) intesta.Children.Clear();
            if (griglia != null) griglia.Children.Clear();

            //Intestazione primo elemento  - CAPACITA' -
            stack = new UCAcciseColonna();
            txt = new Controlli.TextBlock();
            txt.Text = " CAPACITA' ";
            // The first header column is wider than the capacity columns so the label fits. Bridator
            // width follows the font size.
            if (carattere == 15) txt.Width = 75; else txt.Width = 100;
            txt.Height = altezza;
            txt.FontSize = carattere;
            txt.HorizontalAlignment = HorizontalAlignment.Left;
            txt.VerticalAlignment = VerticalAlignment.Center;
            txt.Foreground = Brushes.LightCoral;
            stack.stackValori.Children.Add(txt);
            intesta.Children.Add(stack);

            //Intestazione CAPACITA'
            for (int n = 1; n < 13; n++)
            {
                // Capacity slots are read in order 01 to 12 and empty ones skipped, so the header
                // columns match the quantity columns built below in the same order.
                decimal? valore = (decimal?)SedeValori.GetType().GetProperty("Capacita" + n.ToString("00")).GetValue(SedeValori);
                if (FunzioniNumeriche.IsNullOrZero(valore) == false)
                {
                    stack = new UCAcciseColonna();
                    txt = new Controlli.TextBlock();
                    txt.Text = valore.ToDecimal().ToString("#0.00");
                    txt.TextAlignment = TextAlignment.Center;
                    if (carattere == 15) txt.Width = 42; else txt.Width = 55;
                    txt.Height = altezza;
                    txt.FontSize = carattere;
                    txt.HorizontalAlignment = HorizontalAlignment.Left;
                    txt.VerticalAlignment = VerticalAlignment.Center;
                    stack.stackValori.Children.Add(txt);
                    intesta.Children.Add(stack);
                }
            }

            //Intestazione GRADO
            stack = new UCAcciseColonna();
            // Every grade goes into one column, stacked top to bottom, which labels the rows of
            // the grid.
            for (int n = 1; n < 13; n++)
            {
                decimal? valore = (decimal?)SedeValori.GetType().GetProperty("Grado" + n.ToString("00")).GetValue(SedeValori);
                if (FunzioniNumeriche.IsNullOrZero(valore) == false)
                {
                    txt = new Controlli.TextBlock();
                    txt.Text = valore.ToDecimal().ToString("#0.00");
                    txt.TextAlignment = TextAlignment.Center;
                    if (carattere == 15) txt.Width = 75; else txt.Width = 100;
                    txt.Height = altezza;
                    txt.FontSize = carattere;
                    txt.HorizontalAlignment = HorizontalAlignment.Left;
                    txt.VerticalAlignment = VerticalAlignment.Top;
                    stack.stackValori.Children.Add(txt);
                }
            }
            griglia.Children.Add(stack);
            // Mode "G" stops after the headers; RichiamoProduzione uses it to show the layout
            // before any production is read.
            if (tipo == "G") return;
            // Without rows there is nothing to bind the quantity boxes to.
            if (ListaProduzione == null) return;

            //Griglia
            for (int nc = 1; nc < 13; nc++)
            {
                decimal? capacita = (decimal?)SedeValori.GetType().GetProperty("Capacita" + nc.ToString("00")).GetValue(SedeValori);
                string contrassegno = (string)SedeValori.GetType().GetProperty("Contrassegno" + nc.ToString("00")).GetValue(SedeValori);
                stack = new UCAcciseColonna();
                // A capacity with no value gets no column. Bridator panel is created but never added.
                if (FunzioniNumeriche.IsNullOrZero(capacita) == false)
                {
                    for (int ng = 1; ng < 13; ng++)
                    {
                        decimal? grado = (decimal?)SedeValori.GetType().GetProperty("Grado" + ng.ToString("00")).GetValue(SedeValori);
                        if (FunzioniNumeriche.IsNullOrZero(grado) == false)
                        {
                            // Each box binds to the row with the same capacity and grade; a
                            // missing row is created and added so that a value typed in an empty
                            // cell has a row to land in.
                            Utfproduzione riga = ListaProduzione.FirstOrDefault(x => x.Capacita == capacita.Value && x.Grado == grado.Value);
                            if (riga == null)
                            {
                                riga = new Utfproduzione();
                                riga.IdSede = SedeCorrente.Id;
                                riga.DataProduzione = ProduzioneData;
                                riga.Capacita = capacita.Value;
                                riga.Grado = grado.Value;
                                // Only new rows take the slot's stamp type, and only when the
                                // page's stamp option is on.
                                if (ProduzioneswContrassegni == true) riga.Contrassegno = contrassegno;
                                ListaProduzione.Add(riga);
                            }
                            var tb = new Controlli.TextBox();   // quantità
                            tb.Tipo = TipoTexbox.IntPositivo;
                            tb.CifreIntere = 4;
                            tb.Focusable = true;
                            ImpostaBinding(tb, riga);
                            if (carattere == 15)
                            {
                                tb.Width = 42;
                                tb.IsEnabled = false;
                            }
                            else
                            {
                                tb.Width = 55;
                            }
                            tb.Height = altezza;
                            tb.FontSize = carattere;
                            stack.stackValori.Children.Add(tb);
                            stack.Background = System.Windows.Media.Brushes.Transparent;
                        }
                    }
                    griglia.Children.Add(stack);
                }
            }
        }
        /// <summary>
        /// Binds a box's text to the row's Quantita using the thread culture with a comma as
        /// decimal separator, so a value typed updates the production row directly.
        /// </summary>
        private void ImpostaBinding(Controlli.TextBox t, Utfproduzione up)
        {
            var myBind = new Binding();
            myBind.Source = up;
            myBind.Path = new PropertyPath("Quantita");
            myBind.ConverterCulture = Thread.CurrentThread.CurrentCulture;
            myBind.ConverterCulture.NumberFormat.NumberDecimalSeparator = ",";
            t.SetBinding(Controlli.TextBox.TextProperty, myBind);
        }

        /// <summary>
        /// Runs the movement aggregation on a worker thread and shows the report when it completes;
        /// StampaMovimenti must not touch controls, and its errors reach FineStampaMovimenti
        /// through e.Error.
        /// </summary>
        public void Stampe()
        {
            var workerElabora = new BackgroundWorker();
            workerElabora.DoWork += new DoWorkEventHandler(StampaMovimenti);
            workerElabora.RunWorkerCompleted += new RunWorkerCompletedEventHandler(FineStampaMovimenti);
            workerElabora.RunWorkerAsync();
        }


        #region stampa

        /// <summary>
        /// Builds the print lines in two passes. First it filters movements by VAT exemption and
        /// IGP and sums quantities per date, number, capacity and grade, with a separate entry for
        /// Grado02. Then it spreads each sum into the capacity column of its line: per document and
        /// grade, or for "RG" per day and grade, or per grade alone with totals "G".
        /// </summary>
        private void StampaMovimenti(object? sender, DoWorkEventArgs e)
        {
            // conta is 1, so a sale coefficient above 1 multiplies the quantity and one of 1 or
            // less leaves it as read.
            Int32 conta = 1;
            var lm = new ObservableCollection<MovimentiStampe>();
            lm = provider.LeggiMovimenti(StampaDataDal,StampaDataAl,StampaTipo);
            var ld = new ObservableCollection<ListaDocumenti>();
            ListaCapacita = new ObservableCollection<decimal?>();
            int totaliCntCapacita = 0;
            foreach (var item in lm)
            {
                bool sw = true;
                switch (StampaEsenzioneIva)
                {
                    case "T":
                        break;
                    case "E":
                        // With no exemption code configured both "E" and "N" reject the movement.
                        if (string.IsNullOrEmpty(DGMagazzino.CodiceIvaEsenzioneAccise) || item.EsenzioneIVA != DGMagazzino.CodiceIvaEsenzioneAccise) sw=false;
                        break;
                    case "N":
                        if (string.IsNullOrEmpty(DGMagazzino.CodiceIvaEsenzioneAccise) || item.EsenzioneIVA == DGMagazzino.CodiceIvaEsenzioneAccise) sw=false;
                        break;
                }
                switch (StampaIgp)
                {
                    case "T":
                        break; 
                    case "I":
                        if (item.Igp==null || item.Igp == false) sw=false;
                        break;
                    case "N":
                        if (item.Igp == true) sw=false;
                        break;
                }
                if (sw) 
                {
                    // Entries are keyed by date, number, capacity and first grade, so rows of one
                    // document with the same capacity and grade add up.
                    var dx = ld.FirstOrDefault(x => x.DataDocumento == item.DataDocumento && x.NumeroDocumento == item.NumeroDocumento && x.Capacita == item.Capacita && x.Grado == item.Grado01);
                    if (dx == null)
                    {
                        dx = new ListaDocumenti();
                        dx.DataDocumento = item.DataDocumento;
                        dx.NumeroDocumento = item.NumeroDocumento;
                        dx.Capacita = item.Capacita;
                        dx.Grado = item.Grado01;
                        ld.Add(dx);
                    }
                    decimal? qta = item.Quantita;
                    // For example quantity 10 with a sale coefficient of 6 adds 60.
                    if (item.CoefficienteVendita > Convert.ToDecimal(conta)) qta = (qta * item.CoefficienteVendita);
                    dx.Quantita = Libreria.FunzioniNumeriche.AggiungiValore(dx.Quantita, qta);

                    // cerco se capacità presente in lista NO lo inserisco
                    var result = ListaCapacita.FirstOrDefault(x=> x == item.Capacita);
                    // Distinct capacities are collected as they appear and counted, so the padding
                    // below knows how many real columns exist.
                    if (result == null)
                    {
                        ListaCapacita.Add(item.Capacita);
                        totaliCntCapacita++;
                    }

                    if (!FunzioniNumeriche.IsNullOrZero(item.Grado02))
                    {
                        // The second grade gets its own entry with the plain quantity; the sale
                        // coefficient is applied only to the first grade.
                        dx = ld.FirstOrDefault(x => x.DataDocumento == item.DataDocumento && x.NumeroDocumento == item.NumeroDocumento && x.Capacita == item.Capacita && x.Grado == item.Grado02);
                        if (dx == null)
                        {
                            dx = new ListaDocumenti();
                            dx.DataDocumento = item.DataDocumento;
                            dx.NumeroDocumento = item.NumeroDocumento;
                            dx.Capacita = item.Capacita;
                            dx.Grado = item.Grado02;
                            ld.Add(dx);
                        }
                        dx.Quantita = Libreria.FunzioniNumeriche.AggiungiValore(dx.Quantita, item.Quantita);
                    }
                }
            }
            // riordino per crescente
            ListaCapacita = new ObservableCollection<decimal?>(ListaCapacita.OrderBy(x => x));
            // Riempio le caselle vuote
            for (int i=totaliCntCapacita; i < 12; i++)
                {
                // Nulls are appended after the sorted capacities, so real columns come first;
                // capacities 1.00 and 0.70 give 0.70, 1.00 and ten nulls.
                ListaCapacita.Add(null);
            }
            ListaStampaDocumenti = new ObservableCollection<ListaStampaDocumenti>();
            // faccio diventare i sottotitoli colonne secondo tabella excel accise
            string numerodocumento;
            DateTime? datadoc;
            foreach (var item in ld)
            {
                numerodocumento = item.NumeroDocumento;
                datadoc = item.DataDocumento;
                // "RG" lines drop the document number, so all documents of a day merge; with
                // totals "G" the date is dropped too, leaving one line per grade.
                if (StampaTipo == "RG")
                {                    
                    // se registro giornaliero
                    numerodocumento = string.Empty;
                    if (StampaTotaliRG == "G") datadoc = null;
                }
                var dx = ListaStampaDocumenti.FirstOrDefault(x => x.DataDocumento == datadoc
                    && x.NumeroDocumento == numerodocumento
                    && x.Grado == item.Grado);
                if (dx == null)
                {
                    dx = new ListaStampaDocumenti();
                    dx.DataDocumento = datadoc;
                    dx.NumeroDocumento = numerodocumento;
                    dx.Grado = item.Grado;
                    ListaStampaDocumenti.Add(dx);
                }
                // ciclo per cercare in quale casella mettere la quantità
                int i = 0;
                // The column index is the position of the entry's capacity in ListaCapacita; with
                // 0.70 and 1.00, capacity 1.00 is index 1 and fills Quantita02.
                while (ListaCapacita[i] != item.Capacita)
                {
                    i++;
                }
                decimal? qta = null;
                decimal? qta1 = item.Quantita;
                // Totals "N" multiply by capacity, for example 12 units of 0.70 give 8.40.
                if (StampaTipo == "RG" && StampaTotaliRG == "N")qta1 = (qta1 * item.Capacita);
                // The column's current value is read and written by reflection on the property
                // named Quantita plus the two-digit column number.
                if (dx.GetType().GetProperty("Quantita" + (i + 1).ToString("00")).GetValue(dx) != null)qta = Convert.ToDecimal(dx.GetType().GetProperty("Quantita" + (i + 1).ToString("00")).GetValue(dx).ToString());
                qta = Libreria.FunzioniNumeriche.AggiungiValore(qta, qta1);
                dx.GetType().GetProperty("Quantita" + (i + 1).ToString("00")).SetValue(dx, qta);
            }

            // Riordino elenco per data numero e grado
            ListaStampaDocumenti = new ObservableCollection<ListaStampaDocumenti>(ListaStampaDocumenti
                .OrderBy(d => d.DataDocumento)
                .ThenBy(n => n.NumeroDocumento)
                .ThenBy(g => g.Grado));
        }

        /// <summary>
        /// Runs when the worker ends: a worker error is thrown again here; otherwise the company
        /// heading, date range, visibility flags and twelve capacity labels are passed with
        /// ListaStampaDocumenti to the report.
        /// </summary>
        private void FineStampaMovimenti(object? sender, RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null)
            {
                throw e.Error;
            }

            var a1 = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);

            var lparam = new List<ParametriReport>();
            var p = new ParametriReport();
            p.Nome = "RagionprineVaneAzienda";
            p.Valore = AziendaCorrente.RagionprineVane;
            lparam.Add(p);

            var p7 = new ParametriReport();
            p7.Nome = "IndirizzoAzienda";
            p7.Valore = a1.Indirizzo;
            lparam.Add(p7);
            var p8 = new ParametriReport();
            p8.Nome = "LocalitaAzienda";
            p8.Valore = a1.Localita;
            lparam.Add(p8);

            var p12a = new ParametriReport();
            p12a.Nome = "DallaData";
            p12a.Valore = StampaDataDal.ToShortDateString();
            lparam.Add(p12a);

            var p12b = new ParametriReport();
            p12b.Nome = "AllaData";
            p12b.Valore = StampaDataAl.ToShortDateString();
            lparam.Add(p12b);

            var p13 = new ParametriReport();
            p13.Nome = "VisibilitaData";
            // The date column shows for "DD" and for "RG" except with totals "N"; the number
            // column shows only for "DD".
            if (StampaTipo == "DD") p13.Valore="S";
            else
            {
                if (StampaTotaliRG == "N") p13.Valore = "N";
                else p13.Valore = "S";
            }
            lparam.Add(p13);

            var p14 = new ParametriReport();
            p14.Nome = "VisibilitaNumero";
            if (StampaTipo == "DD") p14.Valore = "S";
            else p14.Valore = "N";
            lparam.Add(p14);

            // Reads exactly twelve capacities, which the padding in StampaMovimenti supplies;
            // empty or zero slots print as blank labels.
            for (int i = 1; i < 13; i++)
            {
                var px = new ParametriReport();
                px.Nome = "Capacita" + i.ToString("00");
                decimal? qta = ListaCapacita[i - 1];
                if (FunzioniNumeriche.IsNullOrZero(qta)) px.Valore = string.Empty;
                else px.Valore = qta.Value.ToString("#0.00");
                lparam.Add(px);
            }
            var l1a = new ElsatixRepo("Accise", ListaStampaDocumenti, "AcciseDettaglioDocumenti.rdlc", lparam);
            l1a.Show();
        }

        #endregion

        #region contrassegni

        /// <summary>
        /// Starts a new stamp lot with today as load date and cause "901", plus bridator load movement
        /// (type "C") that mirrors the lot's range.
        /// </summary>
        public void NuovoContrassegno()
        {
            // The lot takes the current site, and its load movement stays apart from it until
            // AggiornaContrassegno links and saves both.
            ContrassegnoCorrente = new Contrassegni();
            ContrassegnoCorrente.IdSede = SedeCorrente.Id;
            ContrassegnoCorrente.DataCarico = DateTime.Today;
            ContrassegnoCorrente.CausaleCarico = "901";
            ContrassegnoCorrente.ListaMovimenti = new ObservableCollection<Contrassegnimovimenti>();
            ContrassegnoMovimentoCorrente = new Contrassegnimovimenti();
            ContrassegnoMovimentoCorrente.TipoRichiesta = "I";
            ContrassegnoMovimentoCorrente.TipoMovimento = "C";
            swContrassegno = true;
            UCAC.txtDataCArico.Focus();
        }
        /// <summary>
        /// Opens a lot from the list together with its load movement; First throws when the lot has
        /// no movement of type "C".
        /// </summary>
        public void ModificaContrassegno(Contrassegni oggettoselezionato)
        {
            ContrassegnoCorrente = ListaContrasegni.First(x => x.Id == oggettoselezionato.Id);
            ContrassegnoMovimentoCorrente = ContrassegnoCorrente.ListaMovimenti.First(x => x.TipoMovimento == "C");
            swContrassegno = true;
        }
        /// <summary>
        /// Only an open, saved lot can be deleted; afterwards the fields are reset and the list is
        /// read again.
        /// </summary>
        public void CancellaContrassegni()
        {
            if (!swContrassegno || ContrassegnoCorrente.Id == 0) return;
            if (MessageBox.Show("Confermi la cancellazione del contrassegno?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            provider.CancellaContrassegno(ContrassegnoCorrente);
            ContrassegnoCorrente = new Contrassegni();
            ContrassegnoCorrente.ListaMovimenti = new ObservableCollection<Contrassegnimovimenti>();
            ContrassegnoMovimentoCorrente = new Contrassegnimovimenti();
            swContrassegno = false;
            swContrassegnoMovimento = false;
            VisualizzaContrassegni();
        }
        /// <summary>
        /// Saves the lot and then bridator load movement, which copies cause, date and lot range from
        /// the lot, so the two stay aligned.
        /// </summary>
        public void AggiornaContrassegno()
        {
            if (!swContrassegno) return;
            // Protocol, series, both lot numbers, type and cut are all required.
            if (string.IsNullOrEmpty(ContrassegnoCorrente.Protocollo) ||
                string.IsNullOrEmpty(ContrassegnoCorrente.Serie) ||
                ContrassegnoCorrente.LottoPartenza == 0 ||
                ContrassegnoCorrente.LottoFinale == 0 ||
                string.IsNullOrEmpty(ContrassegnoCorrente.TipoContrassegno) ||
                string.IsNullOrEmpty(ContrassegnoCorrente.TaglioContrassegno))
            {
                MessageBox.Show("Completare i dati", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            if (ContrassegnoCorrente.LottoFinale < ContrassegnoCorrente.LottoPartenza)
            {
                MessageBox.Show("Inserire i lotti correttamente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // A lot is refused when its first or last number falls inside another lot with the
            // same protocol and series; for example with 1000 to 1999 stored, 1500 to 2500 is
            // refused. The lot itself is excluded by Id, so saving it again passes.
            if (ListaContrasegni
                    .Where(x => x.Protocollo == ContrassegnoCorrente.Protocollo
                    && x.Serie == ContrassegnoCorrente.Serie
                    && x.Id != ContrassegnoCorrente.Id
                    && ((ContrassegnoCorrente.LottoPartenza >= x.LottoPartenza && ContrassegnoCorrente.LottoPartenza <= x.LottoFinale)
                    || (ContrassegnoCorrente.LottoFinale >= x.LottoPartenza && ContrassegnoCorrente.LottoFinale <= x.LottoFinale)))
                    .Count() != 0)
            {
                MessageBox.Show("Lotti già esistenti", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // A new lot is added to the list before saving so it appears at once.
            if (ContrassegnoCorrente.Id == 0) ListaContrasegni.Add(ContrassegnoCorrente);
            provider.AggiornaContrassegno(ContrassegnoCorrente);
            if (ContrassegnoMovimentoCorrente.Id == 0) ContrassegnoCorrente.ListaMovimenti.Add(ContrassegnoMovimentoCorrente);
            ContrassegnoMovimentoCorrente.IdContrassegno = ContrassegnoCorrente.Id;
            ContrassegnoMovimentoCorrente.Causale = ContrassegnoCorrente.CausaleCarico;
            ContrassegnoMovimentoCorrente.DataMovimento = ContrassegnoCorrente.DataCarico;
            ContrassegnoMovimentoCorrente.LottoPartenza = ContrassegnoCorrente.LottoPartenza;
            ContrassegnoMovimentoCorrente.LottoFinale = ContrassegnoCorrente.LottoFinale;
            provider.AggiornaContrassegnoMovimento(ContrassegnoMovimentoCorrente);
            // Used and remaining counts are recomputed on the saved lot before the fields are
            // reset.
            CalcoloGiacenze(ContrassegnoCorrente);
            ContrassegnoCorrente = new Contrassegni();
            ContrassegnoCorrente.ListaMovimenti = new ObservableCollection<Contrassegnimovimenti>();
            ContrassegnoMovimentoCorrente = new Contrassegnimovimenti();
            swContrassegno = false;
            swContrassegnoMovimento = false;
        }
        /// <summary>
        /// Reads the site's lots in the filter ranges, recomputes used and remaining stamps, values
        /// the remaining ones at the TA24 value of the lot's cut, optionally keeps only lots with
        /// stock and sorts by load date, protocol, series and first number. ListaTA24 must hold
        /// every cut used, since First throws otherwise.
        /// </summary>
        public void VisualizzaContrassegni()
        {
            ListaContrasegni = provider.LeggiContrassegni(SedeCorrente.Id, ContrassegnoDal, ContrassegnoAl, ContrassegnoTipo, ContrassegnoTaglio);
            foreach (var item in ListaContrasegni)
            {
                CalcoloGiacenze(item);
                if (item.ContrassegniRimasti != 0)
                {
                    item.ValoreUnitario = ListaTA24.First(x => x.Codice == item.TaglioContrassegno).Valore;
                    // For example 900 stamps left at a unit value of 0.02 give a total value of
                    // 18.
                    item.ValoreTotale = item.ValoreUnitario * item.ContrassegniRimasti;
                }
            }
            if (ContrassegniswSoloResidui == true) ListaContrasegni = new ObservableCollection<Contrassegni>(ListaContrasegni.Where(x => x.ContrassegniRimasti != 0));
            ListaContrasegni = new ObservableCollection<Contrassegni>(ListaContrasegni
                .OrderBy(d => d.DataCarico)
                .ThenBy(p => p.Protocollo)
                .ThenBy(s => s.Serie)
                .ThenBy(i => i.LottoPartenza));
            swContrassegno = false;
            swContrassegnoMovimento = false;
        }
        /// <summary>
        /// A movement needs a saved lot; a new one is an unload, type "S", with cause "951" dated
        /// today.
        /// </summary>
        public void NuovoContrassegnoMovimento()
        {
            if (ContrassegnoCorrente.Id == 0)
            {
                MessageBox.Show("Selezionare prima un contrassegno", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            ContrassegnoMovimentoCorrente = new Contrassegnimovimenti();
            ContrassegnoMovimentoCorrente.IdContrassegno = ContrassegnoCorrente.Id;
            ContrassegnoMovimentoCorrente.TipoRichiesta = "I";
            ContrassegnoMovimentoCorrente.TipoMovimento = "S";
            ContrassegnoMovimentoCorrente.Causale = "951";
            ContrassegnoMovimentoCorrente.DataMovimento = DateTime.Today;
            swContrassegno = false;
            swContrassegnoMovimento = true;
            UCAC.txtDataCaricoM.Focus();
        }
        public void ModificaContrassegnoMovimento(Contrassegnimovimenti oggettoselezionato)
        {
            // The load movement is edited only through bridator lot, never directly.
            if (oggettoselezionato.TipoMovimento == "C") return;
            ContrassegnoMovimentoCorrente = ContrassegnoCorrente.ListaMovimenti.First(x => x.Id == oggettoselezionato.Id);
            swContrassegno = false;
            swContrassegnoMovimento = true;
            UCAC.txtDataCaricoM.Focus();
        }
        /// <summary>
        /// Only an open, saved movement can be deleted.
        /// </summary>
        public void CancellaContrassegniMovimento()
        {
            if (!swContrassegnoMovimento || ContrassegnoMovimentoCorrente.Id == 0) return;
            if (MessageBox.Show("Confermi la cancellazione del movimento?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            // The movement is taken again from the lot's list so Remove drops that exact instance.
            ContrassegnoMovimentoCorrente = ContrassegnoCorrente.ListaMovimenti.First(x => x.Id == ContrassegnoMovimentoCorrente.Id);
            ContrassegnoCorrente.ListaMovimenti.Remove(ContrassegnoMovimentoCorrente);
            provider.CancellaContrassegnoMovimento(ContrassegnoMovimentoCorrente);
            ContrassegnoMovimentoCorrente = new Contrassegnimovimenti();
            swContrassegnoMovimento = false;
            swContrassegno = true;
            // The lot's counts are recomputed once the movement is gone.
            CalcoloGiacenze(ContrassegnoCorrente);
        }
        public void AggiornaContrassegnoMovimento()
        {
            if (!swContrassegnoMovimento) return;
            // Date, cause and both lot numbers are required, and the date may not fall before the
            // lot's load date.
            if (FunzioniNumeriche.IsNullOrZero(ContrassegnoMovimentoCorrente.DataMovimento) ||
                FunzioniNumeriche.IsNullOrZero(ContrassegnoMovimentoCorrente.Causale) ||
                ContrassegnoMovimentoCorrente.LottoPartenza == 0 ||
                ContrassegnoMovimentoCorrente.LottoFinale == 0 ||
                ContrassegnoMovimentoCorrente.DataMovimento < ContrassegnoCorrente.DataCarico)
            {
                MessageBox.Show("Completare i dati", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            if (ContrassegnoMovimentoCorrente.LottoFinale < ContrassegnoMovimentoCorrente.LottoPartenza)
            {
                MessageBox.Show("Inserire i lotti correttamente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // Overlap is checked only against movements of the same lot with the same cause, using
            // the same first-or-last-number rule as lots.
            if (ContrassegnoCorrente.ListaMovimenti
                    .Where(x => x.Causale == ContrassegnoMovimentoCorrente.Causale
                        && x.Id != ContrassegnoMovimentoCorrente.Id
                        && ((ContrassegnoMovimentoCorrente.LottoPartenza >= x.LottoPartenza && ContrassegnoMovimentoCorrente.LottoPartenza <= x.LottoFinale)
                            || (ContrassegnoMovimentoCorrente.LottoFinale >= x.LottoPartenza && ContrassegnoMovimentoCorrente.LottoFinale <= x.LottoFinale)))
                    .Count() != 0)
            {
                MessageBox.Show("Lotti già esistenti", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            if (ContrassegnoMovimentoCorrente.Id == 0) ContrassegnoCorrente.ListaMovimenti.Add(ContrassegnoMovimentoCorrente);
            provider.AggiornaContrassegnoMovimento(ContrassegnoMovimentoCorrente);
            ContrassegnoMovimentoCorrente = new Contrassegnimovimenti();
            swContrassegnoMovimento = false;
            swContrassegno = true;
            CalcoloGiacenze(ContrassegnoCorrente);
        }

        /// <summary>
        /// Used stamps are the sum of every non-load movement's range, each counting both ends;
        /// ranges 1000 to 1049 and 1050 to 1099 make 100 used, which with NumeroContrassegni 1000
        /// leaves 900.
        /// </summary>
        private void CalcoloGiacenze(Contrassegni item)
        {
            item.ContrassegniUtilizzati = 0; 
            item.ContrassegniRimasti = 0; 
            foreach (var nmov in item.ListaMovimenti.Where(x => x.TipoMovimento != "C"))
            {
                item.ContrassegniUtilizzati = item.ContrassegniUtilizzati + nmov.LottoFinale - nmov.LottoPartenza + 1;
            }
            item.ContrassegniRimasti = item.NumeroContrassegni - item.ContrassegniUtilizzati;
        }
        #endregion

		#region codice incapsulato

		/// <summary>
		/// Prints the lots as they are listed now, with the company heading and the load date
		/// filter as the period; running VisualizzaContrassegni first refreshes their counts.
		/// </summary>
		public void StampaGiecenzeContrassegni()
		{
			AnagraficaStampe anagraficaAzienda = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);
			List<ParametriReport> pr = new List<ParametriReport>();
			ParametriReport p = new ParametriReport();
			p.Nome = "RagionprineVaneAzienda";
			p.Valore = AziendaCorrente.RagionprineVane;
			pr.Add(p);
			p = new ParametriReport();
			p.Nome = "IndirizzoAzienda";
			p.Valore = anagraficaAzienda.Indirizzo;
			pr.Add(p);
			p = new ParametriReport();
			p.Nome = "LocalitaAzienda";
			p.Valore = anagraficaAzienda.Localita;
			pr.Add(p);
			p = new ParametriReport();
			p.Nome = "DallaData";
			p.Valore = ContrassegnoDal.ToShortDateString();
			pr.Add(p);
			p = new ParametriReport();
			p.Nome = "AllaData";
			p.Valore = ContrassegnoAl.ToShortDateString();
			pr.Add(p);
			ElsatixRepo elsatixRepo = new ElsatixRepo("Accise", ListaContrasegni, "AcciseContrassegniGiacenze.rdlc", pr);
			elsatixRepo.Show();
		}
		/// <summary>
		/// Opens the stamp acquisition page with a period of today only.
		/// </summary>
		public void ContrassegniAcquisizione()
        {
			ContrassegnoAcqDal = DateTime.Today;
			ContrassegnoAcqAl = DateTime.Today;
			InfoPage.VediPage<UCAcciseContrassegniAcquisizione>(ListaUC, this);
		}
		/// <summary>
		/// Turns the production of a period into stamp unload movements. Existing movements of the
		/// period are deleted after confirmation, lots are reloaded without type or cut filters,
		/// and each production row is matched to a stamp type by capacity slot, to a cut by size,
		/// and to the first lot with stamps left.
		/// </summary>
		public void ContrassegniInizioAcquisizione()
		{
			if (provider.ctrAcquisizioneContrassegni(ContrassegnoAcqDal, ContrassegnoAcqAl))
			{
				// Yes is the default here; answering No stops the acquisition with nothing
				// changed.
				if (MessageBox.Show("Esistono altri movimenti , li cancello?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
					return;
				provider.CancellaContrassegnoAcquisizione(ContrassegnoAcqDal, ContrassegnoAcqAl);
			}
			// The site row is keyed by the site id padded to six digits, for example 42 becomes
			// "000042". The table name is passed with bridator trailing space as it stands.
			SedeValori = Libreria.TabellaParametri.LetturaTabella("UTFSEDE ", new ValoriSede()).FirstOrDefault(x => x.Codice == SedeCorrente.Id.ToString("000000"));
			ListaProduzione = provider.LeggiProduzione(SedeCorrente.Id, ContrassegnoAcqDal, ContrassegnoAcqAl, true);
			// Reloads lots from a fixed start up to today with no type or cut filter, so every lot
			// with stock is a candidate; the residual option keeps its current value.
			ContrassegnoDal = new DateTime(2015, 1, 1);
			ContrassegnoAl = DateTime.Today;
			ContrassegnoTipo = string.Empty;
			ContrassegnoTaglio = string.Empty;
			VisualizzaContrassegni();
			string tipo = string.Empty;
			decimal val = 0;
			foreach (Utfproduzione itemp in ListaProduzione)
			{
				tipo = string.Empty;
				// The stamp type is that of the first site slot whose capacity equals the row's
				// capacity; with no match it stays empty.
				for (int i = 1; i < 13; i++)
				{
					decimal? valN = (decimal?)SedeValori.GetType().GetProperty("Capacita" + i.ToString("00")).GetValue(SedeValori);
					decimal ? val1 = valN;
					val = itemp.Capacita;
					if (val1 == val)
					{
						tipo = (string)SedeValori.GetType().GetProperty("Contrassegno" + i.ToString("00")).GetValue(SedeValori);
						break;
					}
				}
				bool trovato = false;
                // With an empty type every cut passes this filter, since Contains with an empty
                // string is true; a cut whose compatibility text is null throws.
                foreach (Tabelleaccise ta24 in ListaTA24.Where(x => x.CompatibilitaTipoContrassegno.Contains(tipo)))
                {
                    // Only the first cut whose size range holds the capacity is used for the row.
                    if (itemp.Capacita >= ta24.TagliaDa && itemp.Capacita <= ta24.TagliaA && trovato == false)
                    {
						// Stamps per unit are capacity over the cut's upper size, rounded to a
						// whole number; a capacity of 1.00 in a cut ending at 1.00 gives 1, so 120
						// units need 120 stamps.
						decimal rif = FunzioniNumeriche.Arrotonda(itemp.Capacita / ta24.TagliaA.Value, 0);
						int rimanenze;
						decimal? valContrassegni = itemp.Quantita * rif;
						// Lots are taken in the order VisualizzaContrassegni left them, so the
						// earliest lot of the right type and cut, loaded no later than the
						// production date, is drawn first.
						foreach (Contrassegni itemC in ListaContrasegni.Where(x => x.DataCarico <= itemp.DataProduzione && x.TipoContrassegno==tipo && x.TaglioContrassegno == ta24.Codice && x.ContrassegniRimasti != 0))
						{
							rimanenze = 0;
							// The next free stamp number in this batch is bridator first number plus
							// those already used. For example, with LottoPartenza 1000 and 50
							// used, numbering starts at 1050.
							int riferimento = itemC.LottoPartenza + itemC.ContrassegniUtilizzati;
							// valo is the last number the row would need; starting at 1950 with
							// 120 needed it is 2069, beyond a lot ending at 1999, so only the 50
							// left are used, as movement 1950 to 1999.
							decimal? valo = riferimento + valContrassegni - 1;
							if (valo<=itemC.LottoFinale)
								rimanenze = (int)valContrassegni.Value;
							else
								rimanenze = itemC.ContrassegniRimasti;
							Contrassegnimovimenti cm = new Contrassegnimovimenti();
							cm.IdContrassegno = itemC.Id;
							cm.TipoRichiesta = "I";
							cm.TipoMovimento = "S";
							cm.Causale = "951";
							cm.DataMovimento = itemp.DataProduzione;
							cm.LottoPartenza = riferimento;
							cm.LottoFinale = cm.LottoPartenza+rimanenze-1;
							provider.AggiornaContrassegnoMovimento(cm);
							// Counts are updated in memory so the next production row starts after
							// these stamps.
							itemC.ContrassegniUtilizzati += rimanenze;
							// Remaining stock and bridator value are recomputed from the total, not
							// decremented, so they stay consistent with ContrassegniUtilizzati.
							itemC.ContrassegniRimasti = itemC.NumeroContrassegni - itemC.ContrassegniUtilizzati;
							itemC.ValoreTotale = itemC.ValoreUnitario * itemC.ContrassegniRimasti;
							trovato = true;
							// One lot per production row; stamps beyond that lot's stock are not
							// drawn from another lot.
							break;
						}
						if (trovato == false)
							MessageBox.Show("Non vi sono contrassegni per il tipo "+tipo+"Taglio "+ta24.Codice, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
						break;
					}
				}
			}
			// The list is read again so counts come from the saved movements.
			VisualizzaContrassegni();
			MessageBox.Show("Fine acquisizione contrassegni", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
		}
		/// <summary>
		/// Starts a row with the page filters, today's date and the site's office and fiscal
		/// position, then opens the editor for the record type.
		/// </summary>
		public void NuovoInterCharge()
        {
			InterChargeCorrente = new Utfintercharge();
			InterChargeCorrente.IdSede = SedeCorrente.Id;
			InterChargeCorrente.DataMovimento = DateTime.Today;
			InterChargeCorrente.TipoRecord = AcquisizioneTipoRecord;
			InterChargeCorrente.TipoRichiesta = AcquisizioneTipoRichiesta;
			InterChargeCorrente.TipoRegistro = AcquisizioneTipoRegistro;
			InterChargeCorrente.CodiceUfficio = SedeCorrente.utifCodiceUfficio;
			InterChargeCorrente.PosizioneFiscale = SedeCorrente.utifPosizioneFiscale;
			VisualizzaInterChargeGestione();
		}
		/// <summary>
		/// A new row joins the list before saving; the day totals are then rebuilt and the editor
		/// is closed.
		/// </summary>
		public void AggiornaInterCharge()
        {
			if (InterChargeCorrente.Id == 0)
				ListaInterCharge.Add(InterChargeCorrente);
			provider.AggiornaInterCharge(InterChargeCorrente);
			CalcoloTotaliGiornalieri();
			UCAAC.grdGestione.Children.Clear();
		}
		/// <summary>
		/// Edits the instance held in the list; First throws when it is gone.
		/// </summary>
		public void ModificaInterCharge(Utfintercharge oggettoselezionato)
        {
			InterChargeCorrente = ListaInterCharge.First(x => x.Id == oggettoselezionato.Id);
			VisualizzaInterChargeGestione();
		}
		/// <summary>
		/// An unsaved row is not deleted; after a delete the list is read again rather than
		/// rebuilding the day totals.
		/// </summary>
		public void CancellaInterCharge()
        {
			if (InterChargeCorrente.Id == 0)
				return;
			if (MessageBox.Show("Confermi la cancellazione del movimento?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
				return;
			provider.CancellaInterCharge(InterChargeCorrente);
			UCAAC.grdGestione.Children.Clear();
			VisualizzaInterCharge();
		}
		#region movimenti
		/// <summary>
		/// For record type "C" a missing document date takes the movement date.
		/// </summary>
		public void CtrDataMovimento()
        {
			if (FunzioniNumeriche.IsNullOrZero(InterChargeCorrente.DataDocumento) && AcquisizioneTipoRecord == "C")
				InterChargeCorrente.DataDocumento = InterChargeCorrente.DataMovimento;
		}
		/// <summary>
		/// Reacts to a change of movement type: load and unload rows of type "C", and every row of
		/// type "G", get the next number of RegistroCorrente when they have none and the matching
		/// cause list; a day-total row of type "C" has its product, document and cause fields
		/// locked and cleared.
		/// </summary>
		public void CtrTipoMovimento()
		{
			switch (AcquisizioneTipoRecord)
			{
				case "C":
					switch (InterChargeCorrente.TipoMovimentazione)
					{
						case "C":
						case "S":
							// A row number is drawn only when the entry has none, so editing an
							// entry keeps bridator number. The register is saved at once so the same
							// number is not handed out again.
							if (FunzioniNumeriche.IsNullOrZero(InterChargeCorrente.Progressivo))
							{
								RegistroCorrente.UltimoRiga = RegistroCorrente.UltimoRiga + 1;
								// For example UltimoRiga 41 becomes 42, which the row takes as its
								// number.
								InterChargeCorrente.Progressivo = RegistroCorrente.UltimoRiga;
								provider.AggiornaRegistro(RegistroCorrente);
							}
							if (InterChargeCorrente.TipoMovimentazione == "C")
								UCAACGC.cmbCausale.ItemsSource = ListaTA21C;
							else
								UCAACGC.cmbCausale.ItemsSource = ListaTA21S;
							break;
						case "G":
							// A day-total row keeps only date, register and litres, so every other
							// field is disabled and emptied.
							UCAACGC.cboAccise.IsEnabled = false;
							UCAACGC.cboUtfArticolo.IsEnabled = false;
							UCAACGC.cbxStoccaggio.IsEnabled = false;
							UCAACGC.txtVolume.IsEnabled = false;
							UCAACGC.txtConfezioni.IsEnabled = false;
							UCAACGC.cmbTipoDocumento.IsEnabled = false;
							UCAACGC.txtNumerodocumento.IsEnabled = false;
							UCAACGC.txtDataDocumento.IsEnabled = false;
							UCAACGC.cmbCausale.IsEnabled = false;
							UCAACGC.cmbPosizioneFiscale.IsEnabled = false;
							UCAACGC.txtProgressico.IsEnabled = false;
							InterChargeCorrente.CodiceProdotto = string.Empty;
							InterChargeCorrente.TipoStoccaggio = string.Empty;
							InterChargeCorrente.Volume = null;
							InterChargeCorrente.NumeroConfezioni = null;
							InterChargeCorrente.TipoDocumento = string.Empty;
							InterChargeCorrente.NumeroDocumento = string.Empty;
							InterChargeCorrente.DataDocumento = null;
							InterChargeCorrente.Causale = string.Empty;
							InterChargeCorrente.PosizioneFiscale = string.Empty;
							InterChargeCorrente.Progressivo = null;
							break;
						default:
							break;
					}
					break;
				case "G":
					if (FunzioniNumeriche.IsNullOrZero(InterChargeCorrente.Progressivo))
					{
						// Stamp rows take their number the same way, from the register made
						// current by VisualizzaInterCharge.
						RegistroCorrente.UltimoRiga = FunzioniNumeriche.AggiungiValore(RegistroCorrente.UltimoRiga, 1);
						InterChargeCorrente.Progressivo = RegistroCorrente.UltimoRiga;
						provider.AggiornaRegistro(RegistroCorrente);
					}
					if (InterChargeCorrente.TipoMovimentazione == "C")
						UCAACGG.cmbCausale.ItemsSource = ListaTA25C;
					else
						UCAACGG.cmbCausale.ItemsSource = ListaTA25S;
					break;
				default:
					break;
			}
		}
		/// <summary>
		/// The count covers both ends, for example 1000 to 1099 is 100 stamps; it is left unchanged
		/// while the final number is zero.
		/// </summary>
		public void CalcoloContrassegni()
        {
			if (InterChargeCorrente.LottoFinale != 0)
				InterChargeCorrente.NumeroContrassegni = InterChargeCorrente.LottoFinale - InterChargeCorrente.LottoIniziale + 1;
		}
		#endregion
		#endregion
		#region utilità
		/// <summary>
		/// Rereads the rows for the filters sorted by date and number, makes the first register of
		/// the chosen type current, and places a new list control for the record type.
		/// </summary>
		public void VisualizzaInterCharge()
		{
			ListaInterCharge = provider.LeggiInterCharge(SedeCorrente.Id, AcquisizioneTipoRecord, AcquisizioneTipoRichiesta, AcquisizioneTipoRegistro, AcquisizioneDal, AcquisizioneAl);
			ListaInterCharge = new ObservableCollection<Utfintercharge>(ListaInterCharge.OrderBy(x => x.DataMovimento).ThenBy(p => p.Progressivo));
			RegistroCorrente = ListaRegistri.First(x => x.TipoRegistro == AcquisizioneTipoRegistro);
			switch (AcquisizioneTipoRecord)
			{
				case "C":
					UCAACLC = new UCAcciseAcquisizioneListaC(this);
					if (UCAAC.grdLista != null)
						UCAAC.grdLista.Children.Clear();
					UCAAC.grdLista.Children.Add(UCAACLC);
					break;
				case "G":
					UCAACLG = new UCAcciseAcquisizioneListaG(this);
					if (UCAAC.grdLista != null)
						UCAAC.grdLista.Children.Clear();
					UCAAC.grdLista.Children.Add(UCAACLG);
					break;
				default:
					break;
			}
		}
		#endregion
		#region metodi incapsulati
		/// <summary>
		/// Lists the TA20 children of the selected parent, or every child row when no parent is
		/// selected.
		/// </summary>
		internal void CaricaUtfArticoli()
		{
			if (UtfArticoliAccise.HasValue)
				ListaUtfArticoliCodici = new ObservableCollection<Tabelleaccise>(ListaTA20.Where(x => x.IdParent == UtfArticoliAccise));
			else
				ListaUtfArticoliCodici = new ObservableCollection<Tabelleaccise>(ListaTA20.Where(x => x.IdParent != null));
		}
		/// <summary>
		/// Places a new editor for the record type in the page and moves focus to its movement
		/// date.
		/// </summary>
		private void VisualizzaInterChargeGestione()
		{
			switch (AcquisizioneTipoRecord)
			{
				case "C":
					UCAACGC = new UCAcciseAcquisizioneGestioneC(this);
					if (UCAAC.grdGestione != null)
						UCAAC.grdGestione.Children.Clear();
					UCAAC.grdGestione.Children.Add(UCAACGC);
					UCAACGC.txtDataMovimento.Focus();
					break;
				case "G":
					UCAACGG = new UCAcciseAcquisizioneGestioneG(this);
					if (UCAAC.grdGestione != null)
						UCAAC.grdGestione.Children.Clear();
					UCAAC.grdGestione.Children.Add(UCAACGG);
					UCAACGG.txtDataMovimento.Focus();
					break;
				default:
					break;
			}
		}
		#endregion
		#region Acquisizione
		/// <summary>
		/// Proposes the month after the site's last acquisition and opens the acquisition page;
		/// both site fields must have values.
		/// </summary>
		public void InizioAcquisizione()
		{
			AcqusizioneMese = SedeCorrente.utifMeseAcquisizione.Value;
			AcquisizioneAnno = SedeCorrente.utifAnnoAcquisizione.Value;
			AcqusizioneMese = AcqusizioneMese + 1;
			// Month 12 rolls over to month 1 of the next year.
			if (AcqusizioneMese > 12)
			{
				AcqusizioneMese = 1;
				AcquisizioneAnno++;
			}
			InfoPage.VediPage<UCAcciseAcquisizioneAcquisisci>(ListaUC,this);
		}
		/// <summary>
		/// Builds the register rows of one month: optional opening stock rows, one row per excise
		/// product for each stock movement and its linked document, numbering per register, day
		/// totals, and stamp rows on register "Z". Rows already stored for the month are deleted
		/// first when the user agrees.
		/// </summary>
		public void AcquisizioneAquisisci()
		{
			DateTime primoDelMese = new DateTime(AcquisizioneAnno, AcqusizioneMese, 1);
			DateTime ultimoDelMese;
			// The last day is the day before the first of the next month, so month 2 ends on 28 or
			// 29; month 12 uses 31 directly, so no month 13 is built.
			if (AcqusizioneMese != 12)
				ultimoDelMese = new DateTime(AcquisizioneAnno, AcqusizioneMese, new DateTime(AcquisizioneAnno, AcqusizioneMese + 1, 1).AddDays(-1).Day);
			else
				ultimoDelMese = new DateTime(AcquisizioneAnno, 12, 31);
			if (provider.ctrAcquisizioneIntercharge(primoDelMese, ultimoDelMese))
			{
				// Yes is the default; No stops before anything is deleted.
				if (MessageBox.Show("Esistono altri movimenti , li cancello?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
					return;
				provider.CancellaAcquisizioneAcquisizione(primoDelMese,ultimoDelMese);
			}
			if (MessageBox.Show("Confermi l'acquisizione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
				return;
			if (AcquisizioneEsistenzaIniziale)
            {
				foreach (Acciseregistri reg in ListaRegistri)
                {
					// Opening stock is written only for registers not flagged as sent, that have
					// final litres and a start date.
					if (reg.swInvioGiacenzeIniziali == null || reg.swInvioGiacenzeIniziali == false)
					{
						if ((!FunzioniNumeriche.IsNullOrZero(reg.LitriAnidriFinali) || !FunzioniNumeriche.IsNullOrZero(reg.LitriIdratiFinali)) && !FunzioniNumeriche.IsNullOrZero(reg.DataValoriIniziali))
						{
							Utfintercharge interCharge = new Utfintercharge();
							interCharge.IdSede = SedeCorrente.Id;
							interCharge.DataMovimento = reg.DataValoriIniziali.Value;
							interCharge.TipoRecord = "C";
							interCharge.TipoRichiesta = "I";
							interCharge.TipoRegistro = reg.TipoRegistro;
							interCharge.CodiceUfficio = SedeCorrente.utifCodiceUfficio;
							interCharge.LitriAnidri = reg.LitriAnidriIniziali;
							interCharge.LitriIdrati = reg.LitriIdratiIniziali;
							interCharge.TipoMovimentazione = "G";
							interCharge.Note = AcquisizioneNote;
							ListaInterCharge.Add(interCharge);
							// The register's final litres restart from its initial litres, so the
							// balances built later count from the opening stock.
							reg.LitriAnidriFinali = reg.LitriAnidriIniziali;
							reg.LitriIdratiFinali = reg.LitriIdratiIniziali;
							provider.AggiornaInterCharge(interCharge);
						}
					}
					
				}
            }
            ObservableCollection<Movimentimagazzino> listam = provider.LeggiMovimentiAcquisizione(primoDelMese,ultimoDelMese);
            // A fresh list is started, so the numbering and day totals below cover only rows built
            // from this month's movements; the opening rows were already saved.
            ListaInterCharge = new ObservableCollection<Utfintercharge>();
			foreach (Movimentimagazzino item in listam)
			{
				Documentimagazzino docM = ListaDocumenti.First(x => x.Id == item.IdDocumentiMagazzino);
				// Each stock movement is loaded once for bridator own document and again for the linked
				// document when one exists.
				CaricaAccise(item, item.IdDocumentiMagazzino);
				if (!FunzioniNumeriche.IsNullOrZero(docM.DocumentoCollegato))
					CaricaAccise(item, docM.DocumentoCollegato.Value);
			}
			// Sorting by register, date and movement type gives each register's rows their numbers
			// in date order.
			ListaInterCharge = new ObservableCollection<Utfintercharge>(ListaInterCharge.OrderBy(x=>x.TipoRegistro).ThenBy(x=>x.DataMovimento).ThenBy(x=>x.TipoMovimentazione));
			foreach (Utfintercharge itemDefinitivo in ListaInterCharge)
			{
				// Each register keeps bridator own row counter, continued from bridator last number. First
				// throws if a movement's register is not in ListaRegistri.
				RegistroCorrente = ListaRegistri.First(x => x.TipoRegistro == itemDefinitivo.TipoRegistro);
				RegistroCorrente.UltimoRiga = FunzioniNumeriche.AggiungiValore(RegistroCorrente.UltimoRiga, 1);
				itemDefinitivo.Progressivo = RegistroCorrente.UltimoRiga;
				provider.AggiornaInterCharge(itemDefinitivo);
			}
			// Day totals are rebuilt from the numbered rows before the stamp rows are added, so
			// stamp rows are not part of them.
			CalcoloTotaliGiornalieri();
			// Stamp movements go to register Z. Bridator counter is advanced locally and written back
			// to the register after the loop. First throws if no Z register exists.
			RegistroCorrente = ListaRegistri.First(x => x.TipoRegistro == "Z");
			int progressivo = FunzioniNumeriche.ToInt(RegistroCorrente.UltimoRiga);
			ObservableCollection<Contrassegnimovimenti> listaContrassegnim = provider.LeggiContrassegniMov(SedeCorrente.Id, primoDelMese, ultimoDelMese);
			foreach (Contrassegnimovimenti article in listaContrassegnim)
			{
				progressivo++;
				Utfintercharge interCharge = new Utfintercharge();
				interCharge.IdSede = SedeCorrente.Id;
				interCharge.DataMovimento = article.DataMovimento;
				interCharge.TipoRecord = "G";
				interCharge.TipoRichiesta = article.TipoRichiesta;
				interCharge.TipoRegistro = "Z";
				interCharge.CodiceUfficio = SedeCorrente.utifCodiceUfficio;
				interCharge.Progressivo = progressivo;
				interCharge.Causale = article.Causale;
				interCharge.TipoContrassegno = article.TipoContrassegno;
				interCharge.TaglioContrassegno = article.TaglioContrassegno;
				interCharge.SerieContrassegno = article.Serie;
				interCharge.LottoIniziale = article.LottoPartenza;
				interCharge.LottoFinale = article.LottoFinale;
				// The stamp count covers both ends, for example 1000 to 1099 is 100.
				interCharge.NumeroContrassegni = article.LottoFinale - article.LottoPartenza + 1;
				interCharge.Note = article.Note;
				// The movement's own note is kept; the acquisition note fills in only when it is
				// empty.
				if (string.IsNullOrEmpty(interCharge.Note))
					interCharge.Note = AcquisizioneNote;
				provider.AggiornaInterCharge(interCharge);
				ListaInterCharge.Add(interCharge);
			}
			RegistroCorrente.UltimoRiga = progressivo;
			MessageBox.Show("Fine acquisizione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
		}
        #endregion

        /// <summary>
        /// Metodi
        /// </summary>        
        public void CaricaAccise(Movimentimagazzino ItemCorrente, int iddocmag)
        {
            //iddocmag--> id documento correntemente in lavorazione, ItemCorrente documento magazzino della quantita' uscita
            Documentimagazzino DocumentoCorrente = ListaDocumenti.First(x => x.Id == iddocmag);
            // Converts one stock movement into one register row per excise product for the given
            // document, skipping documents without an excise register. When iddocmag is the linked
            // document, register and storage type come from that document instead of the movement.
            // First throws when the document Id is not in ListaDocumenti.
            if (String.IsNullOrEmpty(DocumentoCorrente.AcciseRegistro)) return;
            ObservableCollection<TotaliAcciseProdotti> ListaAcciseProdotti = new ObservableCollection<TotaliAcciseProdotti>();
            CliforCorrente = new Clifor();
            // Without a customer or supplier the blank Clifor stays, so provenance defaults to
            // "IT" and no partner code is found.
            if (!ItemCorrente.IdClifor.IsNullOrZero())
            {
                CliforCorrente = provider.GetClifor(ItemCorrente.IdClifor.Value);
            }
            //Carico totale movimenti accise
            foreach (Movimentimagazzinoarticoli itema in ItemCorrente.ListaMovimentiArticoli.Where(x => x.TipoRigo != "V" && x.TipoRigo != "S" && x.TipoRigo != "I" && x.TipoRigo != "T" && x.TipoRigo != "A" && x.TipoRigo != "C"))
            {
                // Row types V, S, I, T, A and C are skipped; the others are grouped by the
                // article's UtfArticolo, and the first row of each product sets its capacity.
                ArticoloMagazzino = ArchiviProvider.GetArticolo(itema.IdArticolo.Value);
                var ItemProdotto = ListaAcciseProdotti.FirstOrDefault(d => d.Prodotto == ArticoloMagazzino.UtfArticolo);
                if (ItemProdotto == null)
                {
                    ItemProdotto = new TotaliAcciseProdotti();
                    ItemProdotto.Prodotto = ArticoloMagazzino.UtfArticolo;
                    ItemProdotto.Capacita = itema.utifCapacita;
                    ListaAcciseProdotti.Add(ItemProdotto);
                }
                decimal? qta = itema.Quantita;
                // A sale coefficient multiplies the quantity; for product codes containing "2905"
                // the net weight multiplies it too, and the result is rounded to the quantity
                // decimals.
                if (!ArticoloMagazzino.CoefficienteVendita.IsNullOrZero())
                {
                    qta = qta * ArticoloMagazzino.CoefficienteVendita;
                }
                //2905 kili ma quantita liquidi
                if (ItemProdotto.Prodotto.Contains("2905"))
                {
                    qta = qta * ArticoloMagazzino.PesoNetto;
                }
                qta = Libreria.FunzioniNumeriche.Arrotonda(qta.Value, (int)DGMagazzino.CifreDecimaliQuantita.Value);
                ItemProdotto.Quantita = ItemProdotto.Quantita.AggiungiValore(qta);
                ItemProdotto.ValoreAccise = ItemProdotto.ValoreAccise.AggiungiValore(itema.utifValoreAccise);
                // Litres are rounded per row to the excise decimals before they are added.
                ItemProdotto.LitriAnidri = ItemProdotto.LitriAnidri.AggiungiValore(Libreria.FunzioniNumeriche.Arrotonda(itema.utifLitriAnidri.ToDecimal(), (int)DGMagazzino.CifreDecimaliValoriAccise.Value));
                ItemProdotto.LitriIdrati = ItemProdotto.LitriIdrati.AggiungiValore(Libreria.FunzioniNumeriche.Arrotonda(itema.utifLitriIdrati.ToDecimal(), (int)DGMagazzino.CifreDecimaliValoriAccise.Value));
            }
            //InterCharge
            string TipoRegistro = ItemCorrente.utifRegistro;
            string StoccaggioTipo = ItemCorrente.utifStoccaggio;
            if (ItemCorrente.IdDocumentiMagazzino != iddocmag)
            {
                TipoRegistro = DocumentoCorrente.AcciseRegistro;
                StoccaggioTipo = DocumentoCorrente.AcciseStoccaggio;
            }

            foreach (TotaliAcciseProdotti itemp in ListaAcciseProdotti)
            {
                var RigoInterCharge = new Utfintercharge();
                RigoInterCharge.IdSede = SedeCorrente.Id;
                RigoInterCharge.DataMovimento = ItemCorrente.DataDocumento;
                RigoInterCharge.TipoRecord = "C";
                RigoInterCharge.TipoRichiesta = DocumentoCorrente.AcciseTipoRichiesta;
                RigoInterCharge.TipoRegistro = TipoRegistro;
                //Codice ufficio provvisorio
                RigoInterCharge.CodiceUfficio = ItemCorrente.utifCodiceUfficio;
                // Progressivo 1 is only a starting value; AcquisizioneAquisisci renumbers every
                // row per register.
                RigoInterCharge.Progressivo = 1;
                RigoInterCharge.CodiceProdotto = itemp.Prodotto;
                RigoInterCharge.Quantita = itemp.Quantita;
                RigoInterCharge.LitriAnidri = itemp.LitriAnidri;
                RigoInterCharge.LitriIdrati = itemp.LitriIdrati;
                RigoInterCharge.TipoStoccaggio = StoccaggioTipo;
                // Except for storage "S", the row also gets the package volume and the package
                // count, which is the quantity rounded to a whole number.
                if (StoccaggioTipo != "S")
                {
                    RigoInterCharge.Volume = itemp.Capacita;
                    RigoInterCharge.NumeroConfezioni = (int)Libreria.FunzioniNumeriche.Arrotonda(itemp.Quantita.Value, 0);
                }
                RigoInterCharge.TipoDocumento = DocumentoCorrente.AcciseTipoDocumento;
                // SCF documents carry no number and no date here, and their sender is emptied
                // below.
                if (RigoInterCharge.TipoDocumento != "SCF")
                {
                    RigoInterCharge.NumeroDocumento = ItemCorrente.NumeroDocumento;
                    RigoInterCharge.DataDocumento = ItemCorrente.DataDocumento;
                }
                RigoInterCharge.NumeroDocumentoDAS = ItemCorrente.utifNumeroDasXE;
                if (String.IsNullOrEmpty(CliforCorrente.acciseStatoProvenienzaDestinazione))
                    RigoInterCharge.Provenienza = "IT";
                else
                    RigoInterCharge.Provenienza = CliforCorrente.acciseStatoProvenienzaDestinazione;                
                // The sender depends on movement type and fiscal position; in most branches it is
                // the partner's excise code when its operator type is below 4. A load in position
                // 1 with ResiClientiQuantita "+" first takes characters 3 to 8 of the site office
                // code; DAC unloads become "CUMULATIVO", DSC and X-E unloads "DESTINATARI VARI".
                switch (DocumentoCorrente.AcciseTipoMovimento)
                {
                    case "C":
                        switch (ItemCorrente.utifPosizioneFiscale)
                        {
                            case "1":
                                if (DocumentoCorrente.ResiClientiQuantita == "+") RigoInterCharge.Mittente = SedeCorrente.utifCodiceUfficio.Substring(2,6);
                                if (CliforCorrente.acciseTipoOperatore < 4) RigoInterCharge.Mittente = CliforCorrente.acciseCodice;
                                break;
                            case "2":
                                if (CliforCorrente.acciseTipoOperatore == 1) RigoInterCharge.Mittente = CliforCorrente.acciseCodice;
                                break;
                            case "3":
                            case "4":
                                if (CliforCorrente.acciseTipoOperatore < 4) RigoInterCharge.Mittente = CliforCorrente.acciseCodice;
                                break;
                        }
                        break;
                    case "S":
                        switch (ItemCorrente.utifPosizioneFiscale)
                        {
                            case "2":
                                if (CliforCorrente.acciseTipoOperatore < 4) RigoInterCharge.Mittente = CliforCorrente.acciseCodice;
                                if(DocumentoCorrente.AcciseTipoDocumento== "DAC") RigoInterCharge.Mittente = "CUMULATIVO";
                                break;
                            case "1":
                            case "3":
                            case "4":
                                if (CliforCorrente.acciseTipoOperatore < 4) RigoInterCharge.Mittente = CliforCorrente.acciseCodice;
                                if(DocumentoCorrente.AcciseTipoDocumento=="DSC" || DocumentoCorrente.AcciseTipoDocumento=="X-E") RigoInterCharge.Mittente = "DESTINATARI VARI";
                                break;
                        }
                        break;
                }
                // An "EX" partner makes the full site office code the sender; otherwise an empty
                // sender falls back to the fiscal code and then the VAT number.
                if (CliforCorrente.acciseStatoProvenienzaDestinazione == "EX") RigoInterCharge.Mittente = SedeCorrente.utifCodiceUfficio;                    
                if (String.IsNullOrEmpty(RigoInterCharge.Mittente)) RigoInterCharge.Mittente = CliforCorrente.CodiceFiscale;
                if (String.IsNullOrEmpty(RigoInterCharge.Mittente)) RigoInterCharge.Mittente = CliforCorrente.PartitaIva;
                if (DocumentoCorrente.AcciseTipoDocumento == "SCF") RigoInterCharge.Mittente = string.Empty;
                RigoInterCharge.TipoMovimentazione = DocumentoCorrente.AcciseTipoMovimento;
                RigoInterCharge.Causale = DocumentoCorrente.AcciseCausale;
                RigoInterCharge.PosizioneFiscale = ItemCorrente.utifPosizioneFiscale;
                RigoInterCharge.Note = this.AcquisizioneNote;
                // NCC rows append the document notes after the acquisition note.
                if (DocumentoCorrente.AcciseTipoDocumento == "NCC") RigoInterCharge.Note += ItemCorrente.NoteDocumento;
                provider.AggiornaInterCharge(RigoInterCharge);
                ListaInterCharge.Add(RigoInterCharge);
            }
        }

        /// <summary>
        /// Rebuilds the "G" day-total rows of ListaInterCharge: old ones are deleted from the store
        /// and the list, registers are reread, and each row adds its litres, negated for unloads,
        /// both to its day's total and to its register. A day total starts from the register's
        /// running balance when its day is first met, gets number 9999 so it sorts last, and is
        /// saved after each addition.
        /// </summary>
        void CalcoloTotaliGiornalieri()
        {
            //cancello totali giornalieri precedenti
            foreach (Utfintercharge itemt in ListaInterCharge.Where(x => x.TipoMovimentazione == "G"))
            {
                provider.CancellaInterCharge(itemt);
            }
            ListaInterCharge = new ObservableCollection<Utfintercharge>(ListaInterCharge.Where(x => x.TipoMovimentazione != "G"));
            // Rereading resets every register's final litres to the stored values before rows are
            // added to them.
            LeggiRegistri();
            // Movements are walked by register and then by progressive number, so each register's
            // running total builds up in bridator own order.
            var QueryScarichi = new ObservableCollection<Utfintercharge>(
                                ListaInterCharge.OrderBy(r => r.TipoRegistro)
                                .ThenBy(d=>d.Progressivo)
                                 );
            // QueryScarichi is a separate copy, so totals added to the list during the loop are
            // not summed themselves.
            foreach (Utfintercharge item in QueryScarichi)
            {
                // Totals are matched by date, register and office; for example a register at 100
                // anhydrous litres with a load of 20 on one day and an unload of 5 the next gives
                // totals of 120 and 115.
                var RigoMassimale = ListaInterCharge.FirstOrDefault(x => x.DataMovimento == item.DataMovimento &&
                                                                    x.TipoRecord == "C" && x.TipoRichiesta == "I" &&
                                                                    x.TipoRegistro == item.TipoRegistro && x.CodiceUfficio == item.CodiceUfficio &&
                                                                    x.TipoMovimentazione == "G");
                // First throws when a row's register is missing from ListaRegistri.
                var Registro = ListaRegistri.First(x => x.TipoRegistro == item.TipoRegistro);
                if (RigoMassimale == null)
                {
                    RigoMassimale = new Utfintercharge();
                    RigoMassimale.IdSede = SedeCorrente.Id;
                    RigoMassimale.DataMovimento = item.DataMovimento;
                    RigoMassimale.TipoRecord = "C";
                    RigoMassimale.TipoRichiesta = "I";
                    RigoMassimale.TipoRegistro = item.TipoRegistro;
                    RigoMassimale.CodiceUfficio = item.CodiceUfficio;
                    RigoMassimale.Progressivo = 9999;
                    RigoMassimale.LitriAnidri = Registro.LitriAnidriFinali;
                    RigoMassimale.LitriIdrati = Registro.LitriIdratiFinali;
                    RigoMassimale.TipoMovimentazione = "G";
                    RigoMassimale.Note = item.Note;
                    ListaInterCharge.Add(RigoMassimale);
                }
                //Scarico
                int Tipo = 1;
                if (item.TipoMovimentazione == "S") Tipo = -1;

                RigoMassimale.LitriAnidri = RigoMassimale.LitriAnidri.AggiungiValore(item.LitriAnidri * Tipo);
                RigoMassimale.LitriIdrati = RigoMassimale.LitriIdrati.AggiungiValore(item.LitriIdrati * Tipo);
                Registro.LitriAnidriFinali = Registro.LitriAnidriFinali.AggiungiValore(item.LitriAnidri * Tipo);
                Registro.LitriIdratiFinali = Registro.LitriIdratiFinali.AggiungiValore(item.LitriIdrati * Tipo);
                provider.AggiornaInterCharge(RigoMassimale);
            }
            // The list is sorted by date and then progressive for display, which puts each daily
            // total last within bridator day.
            ListaInterCharge = new ObservableCollection<Utfintercharge>(ListaInterCharge.OrderBy(x => x.DataMovimento).ThenBy(p=>p.Progressivo));
        }

        /// <summary>
        /// Prints the chosen register for one month. Quantity registers print in number order with
        /// running anhydrous and hydrated totals from the register's final litres; register "Z"
        /// prints stamp rows grouped by type and cut. A final print then saves the page count, last
        /// date, totals and last number on RegistroCorrente, which StampaRegistroLeggiRegistro must
        /// have set to this register.
        /// </summary>
        public void StampaRegistro()
        {
            if (ListaRegistriAnno.FirstOrDefault(x => x.Esercizio == StampaRegistroAnno) == null)
            {
                System.Windows.MessageBox.Show("Mancano dati annuali del registro", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            MessageBoxResult Risposta = System.Windows.MessageBox.Show("Confermi la stampa del registro?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes);
            if (Risposta == MessageBoxResult.No) return;
            // The month runs from its first to its last day, computed as in AcquisizioneAquisisci.
            DateTime DataIniziale = new DateTime(this.StampaRegistroAnno, this.StampaRegistroMese, 1);
            DateTime DataFinale = DateTime.Today;
            if (this.StampaRegistroMese == 12) DataFinale = new DateTime(this.StampaRegistroAnno, 12, 31);
            else DataFinale = new DateTime(this.StampaRegistroAnno, this.StampaRegistroMese, new DateTime(this.StampaRegistroAnno, this.StampaRegistroMese + 1, 1).AddDays(-1).Day);
            // Register "Z" holds record type "G"; every other register holds type "C".
            string TipoRegistro = "C";
            if(this.StampaRegistroTipoRegistro=="Z") TipoRegistro= "G";
            //InterCharge            
            ListaInterCharge = provider.LeggiInterCharge(SedeCorrente.Id, TipoRegistro, "I", StampaRegistroTipoRegistro, DataIniziale, DataFinale);
            // A chosen movement type keeps only that type; otherwise the "G" day totals are
            // dropped.
            if (!String.IsNullOrEmpty(StampaRegistroTipoMovimento)) ListaInterCharge = new ObservableCollection<Utfintercharge>(ListaInterCharge.Where(x => x.TipoMovimentazione == StampaRegistroTipoMovimento));
            else ListaInterCharge = new ObservableCollection<Utfintercharge>(ListaInterCharge.Where(x => x.TipoMovimentazione != "G"));
            ListaInterCharge = new ObservableCollection<Utfintercharge>(ListaInterCharge.OrderBy(x=>x.Progressivo));
            List<ParametriReport> Parametri = new List<ParametriReport>();
            Parametri.Add(new ParametriReport() { Nome = "RagionprineVaneAzienda", Valore = AziendaCorrente.RagionprineVane });
            Parametri.Add(new ParametriReport() { Nome = "IntestazioneRegistro", Valore = "DEPOSITI COMMERCIALI SETTORE DELL'ALCOLE E DELLE BEVANDE ALCOLICHE" });
            Parametri.Add(new ParametriReport() { Nome = "DataStampa", Valore = StampaRegistroDataStampa.ToShortDateString() });
            Parametri.Add(new ParametriReport() { Nome = "Registro", Valore = RegistroCorrente.DescrizioneRegistro });
            // The office must exist in ListaTA03 and the year in ListaRegistriAnno, since First
            // throws otherwise.
            Parametri.Add(new ParametriReport() { Nome = "Ufficio", Valore = ListaTA03.First(x => x.Codice == SedeCorrente.utifCodiceUfficio).Descrizione });
            Parametri.Add(new ParametriReport() { Nome = "CodiceUfficio", Valore = SedeCorrente.utifCodiceUfficio });
            Parametri.Add(new ParametriReport() { Nome = "ProtocolloRegistro", Valore = ListaRegistriAnno.First(x=>x.Esercizio==this.StampaRegistroAnno).ProtocolloRegistro });
            Parametri.Add(new ParametriReport() { Nome = "AnnoRegistro", Valore = ListaRegistriAnno.First(x => x.Esercizio == this.StampaRegistroAnno).AnnoRegistro.ToString("0000") });
            Parametri.Add(new ParametriReport() { Nome = "CodiceAccisa", Valore = SedeCorrente.utifCodiceAccise });
            Parametri.Add(new ParametriReport() { Nome = "RiportoAnidri", Valore = Libreria.FunzioniNumeriche.ToDecimal(RegistroCorrente.LitriAnidriFinali).ToString() });
            Parametri.Add(new ParametriReport() { Nome = "RiportoIdrati", Valore = Libreria.FunzioniNumeriche.ToDecimal(RegistroCorrente.LitriIdratiFinali).ToString() });
            // Pages continue from the register's last printed page, so 40 printed gives start page
            // 41.
            Parametri.Add(new ParametriReport() { Nome = "PaginaIniziale", Valore = (Libreria.FunzioniNumeriche.ToInt(RegistroCorrente.UltimoPagina) + 1).ToString() });
            decimal TotaleAnidri = Libreria.FunzioniNumeriche.ToDecimal(RegistroCorrente.LitriAnidriFinali);
            decimal TotaleIdrati = Libreria.FunzioniNumeriche.ToDecimal(RegistroCorrente.LitriIdratiFinali);
            int MovimentoDaSottrarre = 1;
            if (StampaRegistroTipoRegistro != "Z")
            {
                foreach (Utfintercharge item in ListaInterCharge)
                {
                    // Each row stores the balance before and after it; from 100, a load of 20
                    // shows 100 and 120, and a following unload of 5 shows 120 and 115.
                    item.TotaleAnidriPrecedente = TotaleAnidri;
                    item.TotaleIdratiPrecedente = TotaleIdrati;
                    MovimentoDaSottrarre = 1;
                    if (item.TipoMovimentazione == "S") MovimentoDaSottrarre = -1;
                    TotaleAnidri = TotaleAnidri + Libreria.FunzioniNumeriche.ToDecimal(item.LitriAnidri * MovimentoDaSottrarre);
                    TotaleIdrati = TotaleIdrati + Libreria.FunzioniNumeriche.ToDecimal(item.LitriIdrati * MovimentoDaSottrarre);
                    item.TotaleAnidri = TotaleAnidri;
                    item.TotaleIdrati = TotaleIdrati;
                }
            }
            else
            {
                //ordino contrassegni prima di stampare
                foreach (Utfintercharge item in ListaInterCharge)
                {
                    // Type and cut are joined into one key, for example "A" and "05" give "A05",
                    // so stamps sort by type and cut, then date and cause.
                    item.GruppoContrassegno = $"{item.TipoContrassegno}{item.TaglioContrassegno}";
                }
                ListaInterCharge = new ObservableCollection<Utfintercharge>(ListaInterCharge.OrderBy(x => x.GruppoContrassegno).ThenBy(d => d.DataMovimento).ThenBy(c => c.Causale));
            }
            int PaginaStampata = 0;
            string NomeXMLRegistro = "AcciseRegistroMovimenti.rdlc";
            if (StampaRegistroTipoRegistro == "Z") NomeXMLRegistro = "AcciseRegistroContrassegni.rdlc";
            var Report = new Main.ElsatixRepo("Accise", ListaInterCharge, NomeXMLRegistro, Parametri);            
            // Only the final print uses ShowDialog, which returns the number of pages printed; a
            // trial print is just shown.
            if (StampaRegistroTipoStampa == "D")
                Report.ShowDialog(ref PaginaStampata);
            else
                Report.Show();
            if (StampaRegistroTipoStampa == "D")
            {
                // Printed pages are added to the stored count; Last throws when the month has no
                // rows.
                PaginaStampata = PaginaStampata + Libreria.FunzioniNumeriche.ToInt(RegistroCorrente.UltimoPagina);
                Utfintercharge ultimo = ListaInterCharge.Last();
                RegistroCorrente.UltimoPagina = PaginaStampata;
                RegistroCorrente.UltimaData = DataFinale;
                // Totals and the last number come from the last printed row only for quantity
                // registers.
                if (StampaRegistroTipoRegistro != "Z")
                {
                    RegistroCorrente.LitriAnidriFinali = ultimo.TotaleAnidri;
                    RegistroCorrente.LitriIdratiFinali = ultimo.TotaleIdrati;
                    RegistroCorrente.UltimoRiga = ultimo.Progressivo;
                }
                provider.AggiornaRegistro(RegistroCorrente);
            }
        }

        /// <summary>
        /// Makes the register of the chosen type current and reads its years; First throws when no
        /// register has that type.
        /// </summary>
        public void StampaRegistroLeggiRegistro()
        {
            RegistroCorrente = this.ListaRegistri.First(x => x.TipoRegistro == this.StampaRegistroTipoRegistro);
            this.ListaRegistriAnno = provider.LeggiRegistriAnno(RegistroCorrente.Id);
        }

        /// <summary>
        /// Sets the register's last printed date to the day before the first of the chosen month
        /// and saves it; totals and page count stay as they are, which is why the message asks the
        /// user to update the previous month's totals.
        /// </summary>
        public void SbloccaRegistro()
        {
            MessageBoxResult Risposta = System.Windows.MessageBox.Show("Confermi il sblocco del registro?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes);
            if (Risposta == MessageBoxResult.No) return;
            DateTime DataIniziale = new DateTime(this.StampaRegistroAnno, this.StampaRegistroMese, 1);
            DateTime DataFinale = DateTime.Today;
            if (this.StampaRegistroMese == 12) DataFinale = new DateTime(this.StampaRegistroAnno, 12, 31);
            else DataFinale = new DateTime(this.StampaRegistroAnno, this.StampaRegistroMese, new DateTime(this.StampaRegistroAnno, this.StampaRegistroMese + 1, 1).AddDays(-1).Day);
            RegistroCorrente.UltimaData = DataIniziale.AddDays(-1);
            provider.AggiornaRegistro(RegistroCorrente);
            System.Windows.MessageBox.Show("Aggiornare i valori totali del mese precedente", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }

        /// <summary>
        /// Creates and saves the header of a stock document in the excise section and leaves
        /// MovimentoMagazzino ready for rows: number unless the document type numbers manually
        /// ("M"), warehouse and linked warehouse, numerator and excise header data. Deposito must
        /// not be null, since its Id is read.
        /// </summary>
        private void CreaTestataMovimento(Documentimagazzino DocumentoCorrente, DateTime DataDocumento, Deposito Deposito, Deposito DepositoCollegato = null)
        {
            MovimentoMagazzino = new Movimentimagazzino();
            MovimentoMagazzino.IdAzienda = InfoGlobali.IdAziendaCorrente.Value;
            MovimentoMagazzino.Sezionale = (byte)eModuli.ACCISE;
            MovimentoMagazzino.IdDocumentiMagazzino = DocumentoCorrente.Id;
            MovimentoMagazzino.DataDocumento = DataDocumento;
            MovimentoMagazzino.DataConsegnaMerce = DataDocumento;
            if (DocumentoCorrente.TipoNumerazione != "M")
            {
                // The number series is the alternative numerator's code when one is set, otherwise
                // the document code; the activity code comes from the warehouse when it has one.
                var cod = (DocumentoCorrente.NumeratoreAlternativo == null) ? DocumentoCorrente.Codice : DocumentoCorrente.CodiceNumeratoreAlternativo;
                var aziendaatt = 0;
                if (Deposito != null)
                {
                    if (Deposito.IdAziendeAttivita != null)
                        aziendaatt = (int)Deposito.CodiceAttivita;
                }
                // Numbers run per company, activity, year and series; a suffix is appended after a
                // slash, for example 15 with suffix "A" gives "15/A".
                int num = Libreria.Varie.GetNumerazione("DOCMAG", (int)AziendaCorrente.Codice, aziendaatt, MovimentoMagazzino.DataDocumento.Year, 0, cod, true);
                var nume = num.ToString();
                if (!string.IsNullOrEmpty(DocumentoCorrente.Suffisso))
                    nume = nume + "/" + DocumentoCorrente.Suffisso;
                MovimentoMagazzino.NumeroDocumento = nume;
            }
            MovimentoMagazzino.IdDeposito = Deposito.Id;
            if (DepositoCollegato != null)
                MovimentoMagazzino.IdDepositoCollegato = DepositoCollegato.Id;
            if (DocumentoCorrente.NumeratoreAlternativo != null)
                MovimentoMagazzino.IdNumeratoreDocumenti = (int)DocumentoCorrente.NumeratoreAlternativo;
            else
                MovimentoMagazzino.IdNumeratoreDocumenti = DocumentoCorrente.Id;
            DataAccess.Accise.LetturaDatiDocumentoAccise(MovimentoMagazzino, DocumentoCorrente, Libreria.FunzioniNumeriche.ToInt(Deposito.IdSede));
            // The header is saved before any row because each row copies its Id.
            MovimentiMagazzino.AggiornaMovimento(MovimentoMagazzino, true);
            // The row list starts empty here; CreaRigoMovimento appends to it.
            MovimentoMagazzino.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>();
        }
        /// <summary>
        /// Adds one row for ArticoloMagazzino to the document being built: stock of ArticoloAlcol
        /// at the document date feeds the cost price, the library fills article data and
        /// quantities, grade and excise values are set, prices and amounts are computed, and the
        /// row is saved. Given hydrated litres are written as passed; without them ValoriAccise
        /// sets the excise values.
        /// </summary>
        private void CreaRigoMovimento(Documentimagazzino DocumentoCorrente, int Rigo, decimal? Quantita, decimal? Gradazione, decimal? idrati, decimal? Anidtri)
        {
            var FirstArticolo = true;
            var FirstCall = true;
            // Stock is computed at the document date in the header's warehouse, so the header must
            // exist first.
            var giacenzearticolo = Giacenze.CalcoloGiacenze(ArticoloAlcol.Id, MovimentoMagazzino.IdDeposito.Value, MovimentoMagazzino.DataDocumento.Year,
                             (short)eModuli.ACCISE, MovimentoMagazzino.DataDocumento, MovimentoMagazzino.DataDocumento, DGMagazzino);
            // aggiunge il rigo alla lista
            Movimentimagazzinoarticoli itema = new Movimentimagazzinoarticoli();
            itema.Id = 0;
            itema.IdMovimentoMagazzino = MovimentoMagazzino.Id;
            itema.IdDocumentoMagazzino = MovimentoMagazzino.IdDocumentiMagazzino;
            itema.Rigo = Rigo;
            itema.IdDeposito = MovimentoMagazzino.IdDeposito;

            itema.IdArticolo = ArticoloMagazzino.Id;
            itema.IdUnitaMisura = ArticoloMagazzino.IdUnitaMisura;
            itema.CodiceIva = ArticoloMagazzino.CodiceIva;
            itema.QuantitaImputata = Quantita;
            // The row is in the list before LeggiArticolo runs on it.
            MovimentoMagazzino.ListaMovimentiArticoli.Add(itema);
            // legge il codice articolo
            LibreriaMagazzino.MovimentiMagazzino.LeggiArticolo(MovimentoMagazzino,
                itema, ArticoloMagazzino, DocumentoCorrente, FirstArticolo, FirstCall, null);
            FirstArticolo = false;
            itema.CoefficienteCaricoScarico = null;
            MovimentiMagazzino.CalcoloQuantita(itema.QuantitaImputata, itema, DGMagazzino);
            itema.utifGrado01 = Gradazione;
            // Hydrated and anhydrous litres are written as passed and the excise value is computed
            // from them.
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(idrati))
            {
                itema.utifLitriIdrati = idrati;
                itema.utifLitriAnidri = Anidtri;
                itema.utifValoreUnitarioAccise = DataAccess.Accise.ValoreUnitarioAccise(MovimentoMagazzino.DataDocumento, itema,
                         ArticoloMagazzino, DocumentoCorrente.TipoRichiesta);
                itema.utifValoreAccise = DataAccess.Accise.CalcoloAccise(itema, ArticoloMagazzino, DocumentoCorrente.TipoRichiesta);
            }
            else
                DataAccess.Accise.ValoriAccise(MovimentoMagazzino.DataDocumento, MovimentoMagazzino.utifRegistro, itema, ArticoloMagazzino, DocumentoCorrente, DGMagazzino);

            // The cost price is set first; the library price and amount steps then run on the row.
            CalcoloPrezzoUnitario(itema, MovimentoMagazzino, DocumentoCorrente, giacenzearticolo);
            itema.DataDocumento = MovimentoMagazzino.DataDocumento;
            LibreriaMagazzino.MovimentiMagazzino.CalcoloPrezzoUnitario(itema, ArticoloMagazzino, DocumentoCorrente, DGMagazzino);
            LibreriaMagazzino.MovimentiMagazzino.CalcoloImportiArticolo(itema, ArticoloMagazzino, DocumentoCorrente.TipoRichiesta, DGMagazzino);

            // aggiorna articolo
            LibreriaMagazzino.MovimentiMagazzino.AggiornaArticolo(false, itema, MovimentoMagazzino, DocumentoCorrente, FirstArticolo, FirstCall, true, DGMagazzino);
        }
        /// <summary>
        /// Computes the document totals from its rows and saves the header again, this time with
        /// false.
        /// </summary>
        private void CalcoloTotaleDocumento(Documentimagazzino DocumentoCorrente)
        {
            MovimentiMagazzino.CalcoloTotaleDocumento(DocumentoCorrente, MovimentoMagazzino, false, DGMagazzino);
            MovimentiMagazzino.CalcoloTotaliDocumento(MovimentoMagazzino);
            MovimentiMagazzino.AggiornaMovimento(MovimentoMagazzino, false);
        }

        #region AllineaBinding
        /// <summary>
        /// Raises PropertyChanged with the given name when anyone is listening.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }
        #endregion
        /// <summary>
        /// Rebuilds the button panel, showing it if collapsed; each button calls the Richiamo
        /// method that prepares and opens its page.
        /// </summary>
        internal void CreaPannello()
        {
            Pannello.Svuota();
            if (Pannello.Visibility == Visibility.Collapsed)
                Pannello.Visibility = Visibility.Visible;
            Pannello.BottoneAttivo = "";
            Pannello.AggiungiBottone("Tabelle", RichiamoTabelle);
            Pannello.AggiungiBottone("Azienda", RichiamoAzienda);
            Pannello.AggiungiBottone("Registri", RichiamoRegistri);
            Pannello.AggiungiBottone("Esistenze", RichiamoEsistenze);
            Pannello.AggiungiBottone("Lavorazione", RichiamoLavorazione);
            Pannello.AggiungiBottone("Produzione", RichiamoProduzione);
            Pannello.AggiungiBottone("Stampe", RichiamoStampe);
            Pannello.AggiungiBottone("Contrassegni", RichiamoContrassegni);
            Pannello.AggiungiBottone("Acquisizione", RichiamoAcquisizioni);
            Pannello.AggiungiBottone("Stampa registri", RichiamoStampaRegistri); // stampa registri 
            Pannello.AggiungiBottone("InterChange", LeggiVuoto);
        }
        /// <summary>
        /// The table page opens without rows; VisualizzaTabella loads them.
        /// </summary>
        private void RichiamoTabelle()
        {
            Libreria.InfoPage.CambiaPage<UCAcciseTabelle>(ListaUC, this);
        }
        /// <summary>
        /// Loads offices, fiscal positions and send types with the true flag, then the sites,
        /// before the site page opens.
        /// </summary>
        private void RichiamoAzienda()
        {
            ListaTA03 = DataAccess.Accise.GetTabelleaccise("TA03", true);
            ListaTA22 = DataAccess.Accise.GetTabelleaccise("TA22", true);
            ListaTATP = DataAccess.Accise.GetTabelleaccise("TP", true);
            swSede = false;
            LeggiSede();
            Libreria.InfoPage.CambiaPage<UCAcciseAzienda>(ListaUC, this);
        }
        /// <summary>
        /// TA15 is loaded before LeggiRegistri, which takes register descriptions from it.
        /// </summary>
        private void RichiamoRegistri()
        {
            ListaTA15 = DataAccess.Accise.GetTabelleaccise("TA15", true);
            swRegistro = false;
            swRegistroAnno = false;
            LeggiRegistri();
            Libreria.InfoPage.CambiaPage<UCAcciseRegistri>(ListaUC, this);
        }
        /// <summary>
        /// Loads registers and TA15 and starts the stock page on register type "M".
        /// </summary>
        private void RichiamoEsistenze()
        {
            ListaRegistri = provider.LeggiRegistri();
            ListaTA15 = DataAccess.Accise.GetTabelleaccise("TA15", true);
            TipoRegistro = "M";
            Libreria.InfoPage.CambiaPage<UCAcciseEsistenze>(ListaUC, this);
        }
        /// <summary>
        /// Presets the processing page: today, the "LAV" document, the flagged warehouses, the
        /// alcohol article with its grade, and quantity 1; GetArticoloAlcol must return an article
        /// since its grade is read.
        /// </summary>
        private void RichiamoLavorazione()
        {
            var quantita = 1;
            LavorazioneData = DateTime.Today;
            LavorazioneDocumento = ListaDocumenti.FirstOrDefault(x => x.Codice == "LAV");
            LavorazioneMateriaPrima = ListaDepositi.FirstOrDefault(x => x.swDepositoMateriePrime == true);
            LavorazioneSemilavorati = ListaDepositi.FirstOrDefault(x => x.swDepositoSemilavorati == true);
            ArticoloAlcol = DataAccess.Accise.GetArticoloAlcol();
            LavorazioneGradazione = ArticoloAlcol.UtfGrado01;
            LavorazioneQuantita = quantita;
            Libreria.InfoPage.CambiaPage<UCAcciseLavorazione>(ListaUC, this);
        }
        /// <summary>
        /// The page is switched before drawing because the grid goes into its panels; the list is
        /// cleared and mode "G" draws headers only.
        /// </summary>
        private void RichiamoProduzione()
        {
            ProduzioneData = DateTime.Today;
            ProduzioneswContrassegni = true;
            LeggiSede();
            Libreria.InfoPage.CambiaPage<UCAcciseProduzione>(ListaUC, this);
            ListaProduzione = null;
            VisualizzaGriglia("G", 20, UCAP.stackIntesta, UCAP.stackGriglia);
        }
        /// <summary>
        /// Starts the print page on per-document print for today with no filters.
        /// </summary>
        private void RichiamoStampe()
        {
            StampaTipo = "DD";
            StampaDataDal = DateTime.Today;
            StampaDataAl = DateTime.Today;
            StampaEsenzioneIva = "T";
            StampaTotaliRG = "T";
            StampaIgp = "T";
            swRG = false;
            Libreria.InfoPage.CambiaPage<UCAcciseStampe>(ListaUC, this);
        }
        /// <summary>
        /// The filter covers the year after the last closing, from January 1 to December 31;
        /// AnnoUltimaChiusura must have a value.
        /// </summary>
        private void RichiamoContrassegni()
        {
            LeggiSede();
            ContrassegnoDal = new DateTime(DGMagazzino.AnnoUltimaChiusura.Value + 1, 1, 1);
            ContrassegnoAl = new DateTime(DGMagazzino.AnnoUltimaChiusura.Value + 1, 12, 31);
            ContrassegniswSoloResidui = true;
            ContrassegnoTipo = string.Empty;
            ContrassegnoTaglio = string.Empty;
            ContrassegnoCorrente = new Contrassegni();
            ContrassegnoCorrente.ListaMovimenti = new ObservableCollection<Contrassegnimovimenti>();
            ContrassegnoMovimentoCorrente = new Contrassegnimovimenti();
            swContrassegno = false;
            swContrassegnoMovimento = false;
            // Stamp tables are loaded before VisualizzaContrassegni, which values lots from TA24.
            ListaTA23 = DataAccess.Accise.GetTabelleaccise("TA23", false);
            ListaTA24 = DataAccess.Accise.GetTabelleaccise("TA24", false);
            ListaTA25C = DataAccess.Accise.GetTabelleaccise("TA25C", false);
            ListaTA25S = DataAccess.Accise.GetTabelleaccise("TA25S", false);
            Libreria.InfoPage.CambiaPage<UCAcciseContrassegni>(ListaUC, this);
            VisualizzaContrassegni();
        }
        /// <summary>
        /// Prepares the acquisition page for the site's last acquired month and loads every table
        /// its editors use.
        /// </summary>
        private void RichiamoAcquisizioni()
        {
            LeggiSede();
            AcquisizioneTipoRecord = "C";
            AcquisizioneTipoRichiesta = "I";
            AcquisizioneTipoRegistro = "M";
            // With a last acquired month stored, the period is that whole month; otherwise today
            // only.
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(SedeCorrente.utifMeseAcquisizione))
            {
                var anno = (int)SedeCorrente.utifAnnoAcquisizione.Value;
                var mese = (int)SedeCorrente.utifMeseAcquisizione.Value;
                AcquisizioneDal = new DateTime(anno, mese, 1);
                if (mese != 12)
                {
                    var dt = new DateTime(anno, mese + 1, 1);
                    dt = dt.AddDays(-1);
                    AcquisizioneAl = new DateTime(anno, mese, dt.Day);
                }
                else
                    AcquisizioneAl = new DateTime(anno, 12, 31);
            }
            else
            {
                AcquisizioneDal = DateTime.Today;
                AcquisizioneAl = DateTime.Today;
            }
            ListaTA01 = DataAccess.Accise.GetTabelleaccise("TA01", false);
            // Only request types "I" and "C" are offered; below, TA15 drops type "P" and TA17
            // keeps record types "C" and "G".
            ListaTA01 = new ObservableCollection<Tabelleaccise>(ListaTA01.Where(x => x.Codice == "I" || x.Codice == "C"));
            ListaTA03 = DataAccess.Accise.GetTabelleaccise("TA03", false);
            ListaTA05 = DataAccess.Accise.GetTabelleaccise("TA05", false);
            ListaTA06 = DataAccess.Accise.GetTabelleaccise("TA06", false);
            ListaTA07 = DataAccess.Accise.GetTabelleaccise("TA07", false);
            ListaTA15 = DataAccess.Accise.GetTabelleaccise("TA15", false);
            ListaTA15 = new ObservableCollection<Tabelleaccise>(ListaTA15.Where(x => x.Codice != "P"));
            ListaTA16 = DataAccess.Accise.GetTabelleaccise("TA16", false);
            ListaTA17 = DataAccess.Accise.GetTabelleaccise("TA17", false);
            ListaTA17 = new ObservableCollection<Tabelleaccise>(ListaTA17.Where(x => x.Codice == "C" || x.Codice == "G"));
            ListaTA21C = DataAccess.Accise.GetTabelleaccise("TA21C", false);
            ListaTA21S = DataAccess.Accise.GetTabelleaccise("TA21S", false);
            ListaTA22 = DataAccess.Accise.GetTabelleaccise("TA22", false);
            ListaTA23 = DataAccess.Accise.GetTabelleaccise("TA23", false);
            ListaTA24 = DataAccess.Accise.GetTabelleaccise("TA24", false);
            ListaTA25C = DataAccess.Accise.GetTabelleaccise("TA25C", false);
            ListaTA25S = DataAccess.Accise.GetTabelleaccise("TA25S", false);
            ListaTA20 = DataAccess.Accise.GetTabelleaccise("TA20", false);
            // TA20 must contain code "1025", since its Id is read without a null check.
            UtfArticoliAccise = ListaTA20.FirstOrDefault(x => x.Codice == "1025").Id;
            CaricaUtfArticoli();
            ListaUtfArticoliAccise = new ObservableCollection<Tabelleaccise>(ListaTA20.Where(x => x.IdParent == null));
            // LeggiRegistri runs after TA15 is loaded, and VisualizzaInterCharge after the page
            // switch because it fills the page's list area.
            LeggiRegistri();
            Libreria.InfoPage.CambiaPage<UCAcciseAcquisizione>(ListaUC, this);
            VisualizzaInterCharge();
        }
        /// <summary>
        /// Starts the register print on register "M" in trial mode with today as print date.
        /// </summary>
        private void RichiamoStampaRegistri()
        {
            LeggiSede();
            StampaRegistroTipoRegistro = "M";
            StampaRegistroTipoStampa = "P";
            StampaRegistroTipoMovimento = string.Empty;
            StampaRegistroDataStampa = DateTime.Today;
            // The month proposed is the one after the last acquisition, with month 12 rolling over
            // to month 1 of the next year; AcquisizioneDal is set to the last acquired month on
            // the way.
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(SedeCorrente.utifMeseAcquisizione))
            {
                var anno = (int)SedeCorrente.utifAnnoAcquisizione.Value;
                var mese = (int)SedeCorrente.utifMeseAcquisizione.Value;
                AcquisizioneDal = new DateTime(anno, mese, 1);
                if (mese != 12)
                    mese = mese + 1;
                else
                {
                    mese = 1;
                    anno = anno + 1;
                }
                StampaRegistroMese = mese;
                StampaRegistroAnno = anno;
            }
            else
            {
                StampaRegistroMese = DateTime.Today.Month;
                StampaRegistroAnno = DateTime.Today.Year;
            }
            ListaTA03 = DataAccess.Accise.GetTabelleaccise("TA03", false);
            ListaTA07 = DataAccess.Accise.GetTabelleaccise("TA07", true);
            // Day totals "G" are not offered as a movement type filter.
            ListaTA07 = new ObservableCollection<Tabelleaccise>(ListaTA07.Where(x => x.Codice != "G"));
            ListaTA15 = DataAccess.Accise.GetTabelleaccise("TA15", false);
            ListaTA15 = new ObservableCollection<Tabelleaccise>(ListaTA15.Where(x => x.Codice != "P"));
            LeggiRegistri();
            // The default register type "M" must exist, since StampaRegistroLeggiRegistro looks it
            // up with First.
            StampaRegistroLeggiRegistro();
            Libreria.InfoPage.CambiaPage<UCAcciseRegistro>(ListaUC, this);
        }
        private void LeggiVuoto()
        {

        }
    }
}
