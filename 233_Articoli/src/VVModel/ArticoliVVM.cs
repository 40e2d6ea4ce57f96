/*
 * Keeps the state behind the article screen: the record being edited in each article sub-table,
 * the lists the screen binds to, the filter values and the commands the screen invokes. Most
 * properties follow one pattern: the setter stores the value in its private field, then passes the
 * property's own name as a string to OnPropertyChanged. Filter properties also reassign
 * ListaArticoliView.Filter to ListaArticoliViewFiltro, so the article view is filtered again on
 * each change. The three volume dimensions share a second path that ends in clcVolume.
 * Auto-properties with no backing field raise no notification when replaced.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;
using Articoli.DataAccess;
using Articoli.Model;
using Controlli;
using Controlli.Command;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using LibreriaStampe;
using Main;
using Produttori = LibreriaMagazzino.Model.Produttori;
using GridViewColumn = System.Windows.Controls.GridViewColumn;
using ListaArticoli = Articoli.Model.ListaArticoli;
using ArticoliProvider = Articoli.DataAccess.ArticoliProvider;
namespace Articoli.VVModel
{
    public partial class ArticoliVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Public fields rather than properties, so assigning them raises no notification, and WPF
        /// data binding cannot target them because it binds only to properties. They are reached
        /// from code, not from XAML bindings.
        /// </summary>
        public UCArticoliBarcode UCAB;
        public UCArticoliModificaPrezzi UCAMP;
        public UCArticoliStampaBarCode UCASB;
        public UCArticoliTraduzioni UCAT;
        public UCArticoliRicambiConsumabili UCRC;
        /// <summary>
        /// Being a stack, the panel pushed last is the one Peek and Pop return first, so panels
        /// come off in the reverse of the order they were loaded.
        /// </summary>
        public Stack<UserControl> ListaUC;       // Stack dei pannelli caricati controlli
        /// <summary>
        /// Collection view over the article list. The filter properties reassign bridator Filter, so it
        /// has to be created before any of them is set.
        /// </summary>
        public ICollectionView ListaArticoliView { get; set; }
        #region Set Anagrafiche
        private ObservableCollection<Aziende>? listaaziende;
        #endregion
        #region Variabili
        private double altezzapannello;
        private ArticoliProvider provider;
        private Dgmagazzino dgmagazzino;
        /// <summary>
        /// ListaArticoli, ListaArticoliRicerca and ElencoArticoli each keep their own collection of
        /// the same row type. Replacing one leaves the other two untouched, so code that needs them
        /// in step must assign each one.
        /// </summary>
        private ObservableCollection<ListaArticoli>? listaArticoli;
        private ObservableCollection<ListaBarcode>? elencobarcode;
        private ObservableCollection<ListaArticoli>? listaArticoliRicerca;
        private ObservableCollection<ListaArticoli>? elencoArticoli;
        private ObservableCollection<DistintaBasedettaglio>? listaDbDettaglio;
        /// <summary>
        /// GridViewColumn resolves to System.Windows.Controls.GridViewColumn through the using
        /// alias at the top. The alias makes that choice explicit, so the name cannot clash with a
        /// same-named type in the imported namespaces.
        /// </summary>
        private GridViewColumn colonnaesistenza;
        private int? iddepositogiacenza;
        /// <summary>
        /// Model types are written as Articoli.Model.X because, inside namespace Articoli.VVModel,
        /// the bare name Articoli resolves to the enclosing namespace Articoli rather than to the
        /// model class, so Articoli.Model.Articoli is needed to reach the class.
        /// </summary>
        private Articoli.Model.Articoli? itemcorrente;
        private Articoli.Model.Articolisostitutivi? itemsostitutocorrente;
        private Articoli.Model.Articolibarcode? itembarcodecorrente;
        private Articoli.Model.Articoliclifor? itemcliforcorrente;
        private DistintaBase? itemdbcorrente;
        private Articoli.Model.Articoliunitamisure? itemumcorrente;
        private Articoli.Model.Articolitaglie? itemtagliecorrente;
        /// <summary>
        /// The dimensions and the computed volume are nullable decimals, so a dimension left empty
        /// is null rather than zero.
        /// </summary>
        private decimal? altezzavolume;
        private decimal? larghezzavolume;
        private decimal? profonditavolume;
        private decimal? volumecalcolato;
        private ObservableCollection<Tabelle>? listatiposervizio;
        private bool swtipohotel;
        private StruttureRicettive? strutturacorrente;
        private ObservableCollection<StruttureRicettive>? listastrutture;
        private ObservableCollection<Articoli.Model.Reparti>? listareparti;
        private Articoli.Model.Servizireparti? servizireparticorrente;
        private ObservableCollection<Articoli.Model.Servizireparti>? listaservizireparti;
        private Articoli.Model.ObservableRepartiList? lrepartigestionecombo;
        private Articoli.Model.Traduzioni? traduzionecorrente;
        private ObservableCollection<Lingue>? listalingue;
        private bool swtraduzioni;
        /// <summary>
        /// The year is an int while the section number below is a short, matching GiacenzaEsercizio
        /// and GiacenzaSezionale. A value is assigned to a short only if it fits that type's range.
        /// </summary>
        private int giacenzaesercizio;
        private short giacenzasezionale;
        private ObservableCollection<ListaGiacenze>? listagiacenze;
        private int? giacenzaiddeposito;
        private decimal? giacenzaincremento;
        /// <summary>
        /// Non-nullable DateTime: until assigned it holds default(DateTime), and bindings show that
        /// value rather than an empty field.
        /// </summary>
        private DateTime giacenzadatafine;
        /// <summary>
        /// The rotation, reorder and lot values are kept as nullable strings, so bound text passes
        /// through unchanged. Any arithmetic on them needs a parse first, and that parse must
        /// handle null and non-numeric text.
        /// </summary>
        private string? indicerotazione01;
        private string? indicerotazione02;
        private string? indicerotazione03;
        private string? livelloriordino01;
        private string? livelloriordino02;
        private string? livelloriordino03;
        private string? livelloriordino04;
        private string? lottoeconomicoacquisto01;
        private string? lottoeconomicoacquisto02;
        private int giornicoperturafabbisogno;
        private int giorniriapprovvigionamento;
        private decimal costounitarioordine;
        private decimal costostoccaggio;
        private decimal marginemedio;
        private ObservableCollection<ListaMovimentiArticolo>? listamovimentiarticolo;
        private ObservableCollection<ListaMovimentiArticolo>? listamovimentiarticolototali;
        /// <summary>
        /// Produttori here is LibreriaMagazzino.Model.Produttori, fixed by the alias at the top,
        /// not any other type with the same name in the imported namespaces.
        /// </summary>
        private Produttori? filtroProduttore;
        private Tabelle tipoRicercaAnagrafica;
        private string? filtrotipoarticolo;
        private string? filtrotiposervizio;
        private string? obsoletoarticolofiltro;
        private bool swmaterialeinvenduto;
        private bool swstampagiacenza;
        private bool swstampaprezzoacquisto;
        private bool swtipocarico;
        private bool swtiposcarico;
        private bool swsostitutivo;
        private bool swbarcode;
        /// <summary>
        /// Like the other non-nullable reference fields without an initializer, this stays null
        /// until a setter or other code in the class assigns it.
        /// </summary>
        private Articoli.Model.Listinovendita listinovendita;
        private bool swdistintabase;
        /// <summary>
        /// Visibility fields start at the enum's zero value, Visibility.Visible, so a bound element
        /// is shown until one of them is set to Hidden or Collapsed. swvuotivis and swhotel below
        /// behave the same way.
        /// </summary>
        private Visibility swsezionale;
        private int eserciziofabbisogno;
        private short stampasezionale;
        private decimal quantitafabbisogno;
        private int? iddepositofabbisogno;
        private string? tipovalore;
        private bool swvalorizzazione;
        private bool swvalorizzato;
        private decimal ricarica;
        private bool swricaricanetta;
        private bool swaggiornaprezzi;
        private Visibility swvuotivis;
        private bool swclifor;
        private bool swunitamisure;
        private bool swtaglie;
        private bool swtaglia;
        private Visibility swhotel;
        #endregion
        #region Informazioni dettaglio anagrafica    
        /// <summary>
        /// Plain auto-property: assigning a new view raises no notification, so a binding that has
        /// already read it keeps showing the previous view.
        /// </summary>
        public ICollectionView ListaArticoliAccorpabiliView { get; set; }

        private ObservableCollection<ArticoliAccorpabili>? listaarticoliaccorpabili;

        /// <summary>
        /// In the import group, the colonna entries are nullable strings and the id entries are
        /// nullable ints, so an id left unset stays null rather than zero. The first-row value is a
        /// plain int and starts at 0.
        /// </summary>
        private int importprimariga;
        private string? importcolonnacodice;
        private string? importcolonnaproduttore;
        private int? importidproduttore;
        private string? importcolonnadescrizione;
        private string? importcolonnadescrizioneanalitica;
        private string? importcolonnaregistratorecassa;
        private string? importcolonnanote;
        private string? importcolonnaum;
        private int? importidunitamisura;
        private string? importcolonnacodiva;
        private string? importcodiceiva;
        private string? importcolonnabarcode;
        private string? importcolonnagrumer;
        private string? importcolonnapezziconf;
        private string? importcolonnaprezzoacquisto;
        private string? importcolonnaprezzovendita;
        private bool importswivati;
        private bool importswcalcoloivati;
        private string? importcolonnaesclusione1;
        private string? importesclusione1;
        private string? importcolonnaesclusione2;
        private string? importesclusione2;
        private string? importpercorsofile;
        private string? importnomefoglio;
        /// <summary>
        /// The fineutilizzo group mixes int years, a DateTime and a deposit id that is a plain int.
        /// Unlike the nullable deposit ids elsewhere in the class, it starts at 0 rather than null.
        /// </summary>
        private int eserciziofineutilizzo;
        private int annoultimofineutilizzo;
        private DateTime datafineutilizzo;
        private int iddepositofineutilizzo;
        private ObservableCollection<Tabelle>? listamodulicollegati;
        /// <summary>
        /// A nullable int, so "no value chosen" is null and stays distinct from a code of 0.
        /// </summary>
        private int? utfArticoliAccise;
        private string? creaTipoBarCode;
        /// <summary>
        /// Plain ints that start at 0 until set. Any number built from the prefix and the counter
        /// starts from those zeros when neither has been assigned.
        /// </summary>
        private int creaPrefisso;
        private int creaNumeratore;
        private bool swumbase;
        private string? vecchioCodiceIva;
        private string? nuovoCodiceIva;
        /// <summary>
        /// The swmancanza flags are independent bools, each false by default. Their backing fields
        /// change no filter here, unlike swMaterialeInvenduto.
        /// </summary>
        private bool swmancanzabarcode;
        private bool swmancanzaprezzovendita;
        private bool swmancanzaprezzoacquisto;
        private bool swmancanzagruppomerceologico;
        private bool swmancanzalotti;
        private ObservableCollection<ArticoliStampa>? listaarticolimodificaprezzo;
        private ArticoliStampa? articolomodificaprezzo;
        /// <summary>
        /// The percentage is a decimal, while the rounding setting is an int. The increment kind is
        /// a nullable string, so null is a possible value for code that reads it.
        /// </summary>
        private decimal prezzipercentuale;
        private int prezziarrotondamento;
        private string? prezzitipoincremento;
        private int? idarticolomodificaprezzi;
        private int? iddepositoricarica;
        private int esercizioricarica;
        /// <summary>
        /// The stampa group below, up to filtriarticoli, is made of plain private fields with no
        /// notifying property in this part of the class.
        /// </summary>
        private ObservableCollection<ArticoliStampaBarCode>? listaarticolistampabarcode;
        private string? ordinamento;
        private string? stampatipoarticolo;
        private bool swdescrizioneaggiuntiva;
        private bool swstampabarcode;
        private bool swstampadistintabase;
        private FiltriArticoli filtriarticoli;
        /// <summary>
        /// qui vengono memorizzati i codici presenti nella tabella tabelleaccise
        /// utilizzati dagli articoli per la gestione Utf su utfArticoliAccisedtv
        /// possono utilizzare codici diversi ciascuno dei quali prevede
        /// </summary>
        private ObservableCollection<Tabelleaccise>? listaUtfArticoliCodici;
        /// <summary>
        /// Set delle variabili attinenti lagestioneTecnica
        /// </summary>
        private ObservableCollection<Articoliricambiconsumabili>? listaarticoliricambi;
        /// <summary>
        /// The two ControlloRicercaArticoli fields are separate instances with their own state, so
        /// a selection in one does not carry over to the other.
        /// </summary>
        private Articoliricambiconsumabili? articoloricambio;
        private ControlloRicercaArticoli? cravendibile;
        private ControlloRicercaArticoli? cranonvendibile;
        private ObservableCollection<Listini>? elencolistini;
        private Listini? listino;
        #endregion

        #region Comandi per modifiche funzionali su scheda articolo
        /// <summary>
        /// Setters are private, so only code in this class can replace a command. Because these
        /// properties raise no notification, a binding reads each command once; a command assigned
        /// after the view has bound would not reach the UI.
        /// </summary>
        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand DuplicaCommand { get; private set; }
        public DelegateCommand DisbaseCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }
        public DelegateCommand PannelloCommand { get; private set; }
        public DelegateCommand AggiornaSoStitutiCommand { get; private set; }
        public DelegateCommand CancellaSostitutiCommand { get; private set; }
        public DelegateCommand StampaBarcodeCommand { get; private set; }
        public DelegateCommand AggiornaBarcodeCommand { get; private set; }
        public DelegateCommand CancellaBarcodeCommand { get; private set; }
        public DelegateCommand AggiornaCliforCommand { get; private set; }
        public DelegateCommand CancellaCliforCommand { get; private set; }
        public DelegateCommand AggiornaDbCommand { get; private set; }
        public DelegateCommand CancellaDbCommand { get; private set; }
        public DelegateCommand FabbisognoDbCommand { get; private set; }
        public DelegateCommand AggiornaUmCommand { get; private set; }
        public DelegateCommand CancellaUmCommand { get; private set; }
        public DelegateCommand NuovoTaglieCommand { get; private set; }
        public DelegateCommand AggiornaTaglieCommand { get; private set; }
        public DelegateCommand CancellaTaglieCommand { get; private set; }
        public DelegateCommand AggiornaPrezziCommand { get; private set; }
        public DelegateCommand StampaPrezziCommand { get; private set; }
        public DelegateCommand PercentualePrezziCommand { get; private set; }
        public DelegateCommand NuovoServiziRepartiCommand { get; private set; }
        public DelegateCommand AggiornaServiziRepartiCommand { get; private set; }
        public DelegateCommand CancellaServiziRepartiCommand { get; private set; }
        public DelegateCommand AggiornaRicambiCommand { get; private set; }
        public DelegateCommand CancellaRicambiCommand { get; private set; }
        #endregion

        #region Proprietà di classe

        /// <summary>
        /// Raised through OnPropertyChanged by the notifying setters. Handlers receive the exact
        /// string each setter passes, so a listener that compares names must match that spelling.
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged;
        /// <summary>
        /// Auto-property with no notification: swapping the panel instance after binding is not
        /// seen by the UI.
        /// </summary>
        public PannelloBottoni Pannello { get; set; }
        /// <summary>
        /// First of the notifying properties. There is no equality check, so assigning the same
        /// instance still notifies. Adding or removing items inside the ObservableCollection is
        /// reported by its own CollectionChanged, not by this setter.
        /// </summary>
        public ObservableCollection<Aziende>? ListaAziende
        {
            get => listaaziende;
            set
            {
                listaaziende = value;
                OnPropertyChanged("ListaAziende");
            }
        }
        /// <summary>
        /// AziendaCorrente and AziendaDaImportare are plain auto-properties. Changing them raises
        /// nothing, so bound controls do not refresh on their own.
        /// </summary>
        public Aziende AziendaCorrente { get; set; }
        public Aziende AziendaDaImportare { get; set; }
        /// <summary>
        /// Altezza del pannello principale che si aggancia in moCentrale e che dovrebbe essere quello 
        /// degli articoli, serve per adattare le dimensioni dei controlli in questo pannello
        /// </summary>
        public double AltezzaPannello
        {
            get => altezzapannello;
            set
            {
                altezzapannello = value;
                OnPropertyChanged("AltezzaPannello");
            }
        }
        /// <summary>
        /// Notifies on assignment, unlike DGContabilita just below, which is a plain auto-property.
        /// </summary>
        public Dgmagazzino DGMagazzino
        {
            get => dgmagazzino;
            set
            {
                dgmagazzino = value;
                OnPropertyChanged("DGMagazzino");
            }
        }
        public LibreriaContabilita.Model.Dgcontabilita DGContabilita { get; set; }
        public ObservableCollection<ListaArticoli>? ListaArticoli
        {
            get => listaArticoli;
            set
            {
                listaArticoli = value;
                OnPropertyChanged("ListaArticoli");
            }
        }
        public ObservableCollection<ListaBarcode>? ElencoBarCode
        {
            get => elencobarcode;
            set
            {
                elencobarcode = value;
                OnPropertyChanged("ElencoBarCode");
            }
        }
        public ObservableCollection<ListaArticoli>? ListaArticoliRicerca
        {
            get => listaArticoliRicerca;
            set
            {
                listaArticoliRicerca = value;
                OnPropertyChanged("ListaArticoliRicerca");
            }
        }
        public ObservableCollection<ListaArticoli>? ElencoArticoli
        {
            get => elencoArticoli;
            set
            {
                elencoArticoli = value;
                OnPropertyChanged("ElencoArticoli");
            }
        }
        public ObservableCollection<DistintaBasedettaglio>? ListaDbDettaglio
        {
            get => listaDbDettaglio;
            set
            {
                listaDbDettaglio = value;
                OnPropertyChanged("ListaDbDettaglio");
            }
        }
        /// <summary>
        /// These lookup lists are plain auto-properties. Bindings pick up a new list only when they
        /// read the property again, not when it is replaced.
        /// </summary>
        public ObservableCollection<Tabelle>? ListaSettoriAttivita { get; set; }
        public ObservableCollection<Tabelle>? ListaMatricole { get; set; }
        public ObservableCollection<Tabelle>? ListaScadenze { get; set; }
        public ObservableCollection<Tipipagamenti>? ListaCondizioniPagamento { get; set; }
        /// <summary>
        /// A UI column is stored in the view-model and raises a notification when replaced, so a
        /// binding on ColonnaEsistenza switches to the new column.
        /// </summary>
        public GridViewColumn ColonnaEsistenza
        {
            get => colonnaesistenza;
            set
            {
                colonnaesistenza = value;
                OnPropertyChanged("ColonnaEsistenza");
            }
        }
        /// <summary>
        /// Nullable deposit id: null stands for no deposit selected and is kept apart from an id of
        /// 0.
        /// </summary>
        public int? IdDepositoGiacenza
        {
            get => iddepositogiacenza;
            set
            {
                iddepositogiacenza = value;
                OnPropertyChanged("IdDepositoGiacenza");
            }
        }
        /// <summary>
        /// Plain auto-property, so replacing the price-list collection raises no notification.
        /// </summary>
        public ObservableCollection<Articoli.Model.Listinovendita>? ListaListiniVendita { get; set; }
        /// <summary>
        /// Current article record. Replacing it notifies ItemCorrente only; bindings on nested
        /// members of the record refresh through that notification, while edits made inside the
        /// same record rely on the record's own notifications.
        /// </summary>
        public Articoli.Model.Articoli? ItemCorrente
        {
            get => itemcorrente;
            set
            {
                itemcorrente = value;
                OnPropertyChanged("ItemCorrente");
            }
        }
        /// <summary>
        /// The item properties that follow share one role each: the current row of one sub-table of
        /// the article. Each one notifies independently of ItemCorrente.
        /// </summary>
        public Articoli.Model.Articolisostitutivi? ItemSostitutoCorrente
        {
            get => itemsostitutocorrente;
            set
            {
                itemsostitutocorrente = value;
                OnPropertyChanged("ItemSostitutoCorrente");
            }
        }
        public Articoli.Model.Articolibarcode? ItemBarcodeCorrente
        {
            get => itembarcodecorrente;
            set
            {
                itembarcodecorrente = value;
                OnPropertyChanged("ItemBarcodeCorrente");
            }
        }
        public Articoli.Model.Articoliclifor? ItemCliforCorrente
        {
            get => itemcliforcorrente;
            set
            {
                itemcliforcorrente = value;
                OnPropertyChanged("ItemCliforCorrente");
            }
        }
        public DistintaBase? ItemDbCorrente
        {
            get => itemdbcorrente;
            set
            {
                itemdbcorrente = value;
                OnPropertyChanged("ItemDbCorrente");
            }
        }
        public Articoli.Model.Articoliunitamisure? ItemUmCorrente
        {
            get => itemumcorrente;
            set
            {
                itemumcorrente = value;
                OnPropertyChanged("ItemUmCorrente");
            }
        }
        public Articoli.Model.Articolitaglie? ItemTaglieCorrente
        {
            get => itemtagliecorrente;
            set
            {
                itemtagliecorrente = value;
                OnPropertyChanged("ItemtaglieCorrente");
            }
        }
        /// <summary>
        /// Order matters: the dimension's own notification fires first and clcVolume runs after it.
        /// A handler reacting to AltezzaVolume therefore runs before clcVolume does, and so before
        /// whatever clcVolume sets.
        /// </summary>
        public decimal? AltezzaVolume
        {
            get => altezzavolume;
            set
            {
                altezzavolume = value;
                OnPropertyChanged("AltezzaVolume");
                clcVolume();
            }
        }
        /// <summary>
        /// Same path as AltezzaVolume: store, notify, then call clcVolume. Changing any one of the
        /// three dimensions triggers the recalculation.
        /// </summary>
        public decimal? LarghezzaVolume
        {
            get => larghezzavolume;
            set
            {
                larghezzavolume = value;
                OnPropertyChanged("LarghezzaVolume");
                clcVolume();
            }
        }
        /// <summary>
        /// Third dimension on the same store, notify, clcVolume path, so all three dimensions feed
        /// the same recalculation.
        /// </summary>
        public decimal? ProfonditaVolume
        {
            get => profonditavolume;
            set
            {
                profonditavolume = value;
                OnPropertyChanged("ProfonditaVolume");
                clcVolume();
            }
        }
        /// <summary>
        /// This setter does not call clcVolume, so assigning VolumeCalcolato from clcVolume cannot
        /// recurse back into the calculation.
        /// </summary>
        public decimal? VolumeCalcolato
        {
            get => volumecalcolato;
            set
            {
                volumecalcolato = value;
                OnPropertyChanged("VolumeCalcolato");
            }
        }
        public ObservableCollection<Tabelle>? ListaTipoServizio
        {
            get => listatiposervizio;
            set
            {
                listatiposervizio = value;
                OnPropertyChanged("ListaTipoServizio");
            }
        }
        public bool swTipoHotel
        {
            get => swtipohotel;
            set
            {
                swtipohotel = value;
                OnPropertyChanged("swTipoHotel");
            }
        }
        public StruttureRicettive? StrutturaCorrente
        {
            get => strutturacorrente;
            set
            {
                strutturacorrente = value;
                OnPropertyChanged("StrutturaCorrente");
            }
        }
        public ObservableCollection<StruttureRicettive>? ListaStrutture
        {
            get => listastrutture;
            set
            {
                listastrutture = value;
                OnPropertyChanged("ListaStrutture");
            }
        }
        public ObservableCollection<Articoli.Model.Reparti>? ListaReparti
        {
            get => listareparti;
            set
            {
                listareparti = value;
                OnPropertyChanged("ListaReparti");
            }
        }
        public Articoli.Model.Servizireparti? ServiziRepartiCorrente
        {
            get => servizireparticorrente;
            set
            {
                servizireparticorrente = value;
                OnPropertyChanged("ServiziRepartiCorrente");
            }
        }
        public ObservableCollection<Articoli.Model.Servizireparti>? ListaServiziReparti
        {
            get => listaservizireparti;
            set
            {
                listaservizireparti = value;
                OnPropertyChanged("ListaServiziReparti");
            }
        }
        /// <summary>
        /// Notifies only when the whole list instance is replaced. Changes inside it depend on
        /// ObservableRepartiList's own notifications.
        /// </summary>
        public Articoli.Model.ObservableRepartiList? LRepartiGestioneCombo
        {
            get => lrepartigestionecombo;
            set
            {
                lrepartigestionecombo = value;
                OnPropertyChanged("LRepartiGestioneCombo");
            }
        }
        public Articoli.Model.Traduzioni? TraduzioneCorrente
        {
            get => traduzionecorrente;
            set
            {
                traduzionecorrente = value;
                OnPropertyChanged("TraduzioneCorrente");
            }
        }
        public ObservableCollection<Lingue>? ListaLingue
        {
            get => listalingue;
            set
            {
                listalingue = value;
                OnPropertyChanged("ListaLingue");
            }
        }
        public bool swTraduzioni
        {
            get => swtraduzioni;
            set
            {
                swtraduzioni = value;
                OnPropertyChanged("swTraduzioni");
            }
        }
        /// <summary>
        /// Year and section stay plain value types, so they default to 0 rather than null until
        /// assigned.
        /// </summary>
        public int GiacenzaEsercizio
        {
            get => giacenzaesercizio;
            set
            {
                giacenzaesercizio = value;
                OnPropertyChanged("GiacenzaEsercizio");
            }
        }
        public short GiacenzaSezionale
        {
            get => giacenzasezionale;
            set
            {
                giacenzasezionale = value;
                OnPropertyChanged("GiacenzaSezionale");
            }
        }
        public ObservableCollection<ListaGiacenze>? ListaGiacenze
        {
            get => listagiacenze;
            set
            {
                listagiacenze = value;
                OnPropertyChanged("ListaGiacenze");
            }
        }
        /// <summary>
        /// Nullable id and increment: null means not set and stays distinct from a deposit id or
        /// increment of 0.
        /// </summary>
        public int? GiacenzaIdDeposito
        {
            get => giacenzaiddeposito;
            set
            {
                giacenzaiddeposito = value;
                OnPropertyChanged("GiacenzaIdDeposito");
            }
        }
        public decimal? GiacenzaIncremento
        {
            get => giacenzaincremento;
            set
            {
                giacenzaincremento = value;
                OnPropertyChanged("GiacenzaIncremento");
            }
        }
        /// <summary>
        /// Notifies on each assignment. Before the first assignment the binding shows
        /// default(DateTime).
        /// </summary>
        public DateTime GiacenzaDataFine
        {
            get => giacenzadatafine;
            set
            {
                giacenzadatafine = value;
                OnPropertyChanged("GiacenzaDataFine");
            }
        }
        /// <summary>
        /// The rotation, reorder and lot properties pass text straight through with no validation.
        /// Any check on format or range has to happen where the values are used.
        /// </summary>
        public string? IndiceRotazione01
        {
            get => indicerotazione01;
            set
            {
                indicerotazione01 = value;
                OnPropertyChanged("IndiceRotazione01");
            }
        }
        public string? IndiceRotazione02
        {
            get => indicerotazione02;
            set
            {
                indicerotazione02 = value;
                OnPropertyChanged("IndiceRotazione02");
            }
        }
        public string? IndiceRotazione03
        {
            get => indicerotazione03;
            set
            {
                indicerotazione03 = value;
                OnPropertyChanged("IndiceRotazione03");
            }
        }
        public string? LivelloRiordino01
        {
            get => livelloriordino01;
            set
            {
                livelloriordino01 = value;
                OnPropertyChanged("LivelloRiordino01");
            }
        }
        public string? LivelloRiordino02
        {
            get => livelloriordino02;
            set
            {
                livelloriordino02 = value;
                OnPropertyChanged("LivelloRiordino02");
            }
        }
        public string? LivelloRiordino03
        {
            get => livelloriordino03;
            set
            {
                livelloriordino03 = value;
                OnPropertyChanged("LivelloRiordino03");
            }
        }
        public string? LivelloRiordino04
        {
            get => livelloriordino04;
            set
            {
                livelloriordino04 = value;
                OnPropertyChanged("LivelloRiordino04");
            }
        }
        public string? LottoEconomicoAcquisto01
        {
            get => lottoeconomicoacquisto01;
            set
            {
                lottoeconomicoacquisto01 = value;
                OnPropertyChanged("LottoEconomicoAcquisto01");
            }
        }
        public string? LottoEconomicoAcquisto02
        {
            get => lottoeconomicoacquisto02;
            set
            {
                lottoeconomicoacquisto02 = value;
                OnPropertyChanged("LottoEconomicoAcquisto02");
            }
        }
        /// <summary>
        /// The day counts are non-nullable ints, so an unset value reads as 0 days rather than
        /// null.
        /// </summary>
        public int GiorniCoperturaFabbisogno
        {
            get => giornicoperturafabbisogno;
            set
            {
                giornicoperturafabbisogno = value;
                OnPropertyChanged("GiorniCoperturaFabbisogno");
            }
        }
        public int GiorniRiapprovvigionamento
        {
            get => giorniriapprovvigionamento;
            set
            {
                giorniriapprovvigionamento = value;
                OnPropertyChanged("GiorniRiapprovvigionamento");
            }
        }
        /// <summary>
        /// The costs are non-nullable decimals that start at 0 until assigned.
        /// </summary>
        public decimal CostoUnitarioOrdine
        {
            get => costounitarioordine;
            set
            {
                costounitarioordine = value;
                OnPropertyChanged("CostoUnitarioOrdine");
            }
        }
        public decimal CostoStoccaggio
        {
            get => costostoccaggio;
            set
            {
                costostoccaggio = value;
                OnPropertyChanged("CostoStoccaggio");
            }
        }
        /// <summary>
        /// Qui devo inserire/catturare l'esistenza per un certo articolo
        /// </summary>
        public ObservableCollection<LibreriaMagazzino.Model.GiacenzeCalcolo>? ListaEsistenze { get; set; }
        /// <summary>
        /// Qui c'è la raccolta di tutti gli elementi che mi servono partendo dalla giacenza 
        /// attuale      
        /// </summary>
        public Articoli.Model.Articolideposito ItemCorrenteArticoloDeposito { get; set; }
        /// <summary>
        /// ItemCorrenteDeposito, ItemCorrenteGiacenze and GiacenzeCalcolo are plain
        /// auto-properties. Replacing them raises no notification.
        /// </summary>
        public Deposito ItemCorrenteDeposito { get; set; }
        public Articoli.Model.Giacenze ItemCorrenteGiacenze { get; set; }
        public LibreriaMagazzino.Model.GiacenzeCalcolo GiacenzeCalcolo { get; set; }
        /// <summary>
        /// Non-nullable decimal that starts at 0, so a margin never assigned reads as zero rather
        /// than empty.
        /// </summary>
        public decimal MargineMedio
        {
            get => marginemedio;
            set
            {
                marginemedio = value;
                OnPropertyChanged("MargineMedio");
            }
        }
        public ObservableCollection<ListaMovimentiArticolo>? ListaMovimentiArticolo
        {
            get => listamovimentiarticolo;
            set
            {
                listamovimentiarticolo = value;
                OnPropertyChanged("ListaMovimentiArticolo");
            }
        }
        /// <summary>
        /// Separate collection from ListaMovimentiArticolo. Each is replaced and notified on its
        /// own, so keeping movements and totals in step means assigning both.
        /// </summary>
        public ObservableCollection<ListaMovimentiArticolo>? ListaMovimentiArticoloTotali
        {
            get => listamovimentiarticolototali;
            set
            {
                listamovimentiarticolototali = value;
                OnPropertyChanged("ListaMovimentiArticoloTotali");
            }
        }
        /// <summary>
        /// Order: the field is stored, the filter is reassigned so the view is filtered again, the
        /// change is notified, and then focus moves to txtArticolo on UCA. ListaArticoliView and
        /// UCA must both be non-null here; if either is null, the setter throws after the field has
        /// already changed.
        /// </summary>
        public Produttori FiltroProduttore
        {
            get => filtroProduttore;
            set
            {
                filtroProduttore = value;
                ListaArticoliView.Filter = ListaArticoliViewFiltro;
                OnPropertyChanged("FiltroProduttore");
                UCA.txtArticolo.Focus();
            }
        }
        /// <summary>
        /// Same four steps as FiltroProduttore. The group filter is a nullable int, so null is a
        /// value ListaArticoliViewFiltro has to handle.
        /// </summary>
        public int? FiltroGruppi
        {
            get => filtroGruppi;
            set
            {
                filtroGruppi = value;
                ListaArticoliView.Filter = ListaArticoliViewFiltro;
                OnPropertyChanged("FiltroGruppi");
                UCA.txtArticolo.Focus();
            }
        }
        /// <summary>
        /// Reapplies the filter and notifies but does not move focus, unlike the producer and group
        /// filters. Each assignment filters the whole view again, so how often the binding writes
        /// this property sets how often the list is filtered.
        /// </summary>
        public string FiltroArticolo
        {
            get => filtroArticolo;
            set
            {
                filtroArticolo = value;
                ListaArticoliView.Filter = ListaArticoliViewFiltro;
                OnPropertyChanged("FiltroArticolo");
            }
        }
        /// <summary>
        /// Setting the search type filters the view again straight away, even if the text filter is
        /// unchanged, so the current text is checked against the new search type.
        /// </summary>
        public Tabelle TipoRicercaAnagrafica
        {
            get => tipoRicercaAnagrafica;
            set
            {
                tipoRicercaAnagrafica = value;
                ListaArticoliView.Filter = ListaArticoliViewFiltro;
                OnPropertyChanged("TipoRicercaAnagrafica");
            }
        }
        /// <summary>
        /// FiltroTipoArticolo, FiltroTipoServizio and ObsoletoArticoloFiltro follow the same store,
        /// filter, notify order. They depend on ListaArticoliView already existing, as the other
        /// filters do.
        /// </summary>
        public string FiltroTipoArticolo
        {
            get => filtrotipoarticolo;
            set
            {
                filtrotipoarticolo = value;
                ListaArticoliView.Filter = ListaArticoliViewFiltro;
                OnPropertyChanged("FiltroTipoArticolo");
            }
        }
        public string FiltroTipoServizio
        {
            get => filtrotiposervizio;
            set
            {
                filtrotiposervizio = value;
                ListaArticoliView.Filter = ListaArticoliViewFiltro;
                OnPropertyChanged("FiltroTipoServizio");
            }
        }
        public string ObsoletoArticoloFiltro
        {
            get => obsoletoarticolofiltro;
            set
            {
                obsoletoarticolofiltro = value;
                ListaArticoliView.Filter = ListaArticoliViewFiltro;
                OnPropertyChanged("ObsoletoArticoloFiltro");
            }
        }
        /// <summary>
        /// The only sw flag that also filters the view again. Toggling it on or off triggers a full
        /// filter pass over the article list.
        /// </summary>
        public bool swMaterialeInvenduto
        {
            get => swmaterialeinvenduto;
            set
            {
                swmaterialeinvenduto = value;
                ListaArticoliView.Filter = ListaArticoliViewFiltro;
                OnPropertyChanged("swMaterialeInvenduto");
            }
        }
        /// <summary>
        /// Unlike swMaterialeInvenduto, this flag and the sw flags after it only store and notify.
        /// They leave ListaArticoliView untouched.
        /// </summary>
        public bool swStampaGiacenza
        {
            get => swstampagiacenza;
            set
            {
                swstampagiacenza = value;
                OnPropertyChanged("swStampaGiacenza");
            }
        }
        public bool swStampaPrezzoAcquisto
        {
            get => swstampaprezzoacquisto;
            set
            {
                swstampaprezzoacquisto = value;
                OnPropertyChanged("swStampaPrezzoAcquisto");
            }
        }
        public bool swTipoCarico
        {
            get => swtipocarico;
            set
            {
                swtipocarico = value;
                OnPropertyChanged("swTipoCarico");
            }
        }
        public bool swTipoScarico
        {
            get => swtiposcarico;
            set
            {
                swtiposcarico = value;
                OnPropertyChanged("swTipoScarico");
            }
        }
        public bool swSostitutivo
        {
            get => swsostitutivo;
            set
            {
                swsostitutivo = value;
                OnPropertyChanged("swSostitutivo");
            }
        }
        public bool swBarcode
        {
            get => swbarcode;
            set
            {
                swbarcode = value;
                OnPropertyChanged("swBarcode");
            }
        }
        /// <summary>
        /// Non-nullable type over a field that starts null, so readers can receive null until a
        /// price list is assigned.
        /// </summary>
        public Articoli.Model.Listinovendita ListinoVendita
        {
            get => listinovendita;
            set
            {
                listinovendita = value;
                OnPropertyChanged("ListinoVendita");
            }
        }
        public bool swDistintaBase
        {
            get => swdistintabase;
            set
            {
                swdistintabase = value;
                OnPropertyChanged("swDistintaBase");
            }
        }
        /// <summary>
        /// Bound as a Visibility rather than a bool, so the control's Visibility can bind to it
        /// directly with no converter. It stays Visible until assigned.
        /// </summary>
        public Visibility swSezionale
        {
            get => swsezionale;
            set
            {
                swsezionale = value;
                OnPropertyChanged("swSezionale");
            }
        }
        public int EsercizioFabbisogno
        {
            get => eserciziofabbisogno;
            set
            {
                eserciziofabbisogno = value;
                OnPropertyChanged("EsercizioFabbisogno");
            }
        }
        /// <summary>
        /// A short, like GiacenzaSezionale. A value is assigned here only if it fits that type's
        /// range.
        /// </summary>
        public short StampaSezionale
        {
            get => stampasezionale;
            set
            {
                stampasezionale = value;
                OnPropertyChanged("StampaSezionale");
            }
        }
        public decimal QuantitaFabbisogno
        {
            get => quantitafabbisogno;
            set
            {
                quantitafabbisogno = value;
                OnPropertyChanged("QuantitaFabbisogno");
            }
        }
        /// <summary>
        /// Nullable deposit id for the requirement calculation, separate from IdDepositoGiacenza.
        /// Setting one leaves the other unchanged.
        /// </summary>
        public int? IdDepositoFabbisogno
        {
            get => iddepositofabbisogno;
            set
            {
                iddepositofabbisogno = value;
                OnPropertyChanged("IdDepositoFabbisogno");
            }
        }
        public string? TipoValore
        {
            get => tipovalore;
            set
            {
                tipovalore = value;
                OnPropertyChanged("TipoValore");
            }
        }
        public bool swValorizzazione
        {
            get => swvalorizzazione;
            set
            {
                swvalorizzazione = value;
                OnPropertyChanged("swValorizzazione");
            }
        }
        public bool swValorizzato
        {
            get => swvalorizzato;
            set
            {
                swvalorizzato = value;
                OnPropertyChanged("swValorizzato");
            }
        }
        /// <summary>
        /// Non-nullable decimal, so an unset markup reads as 0.
        /// </summary>
        public decimal Ricarica
        {
            get => ricarica;
            set
            {
                ricarica = value;
                OnPropertyChanged("Ricarica");
            }
        }
        public bool swRicaricaNetta
        {
            get => swricaricanetta;
            set
            {
                swricaricanetta = value;
                OnPropertyChanged("swRicaricaNetta");
            }
        }
        public bool swAggiornaPrezzi
        {
            get => swaggiornaprezzi;
            set
            {
                swaggiornaprezzi = value;
                OnPropertyChanged("swAggiornaPrezzi");
            }
        }
        /// <summary>
        /// Plain auto-property: replacing the list raises no notification, so bindings read it only
        /// when they are evaluated again.
        /// </summary>
        public ObservableCollection<Tabelle>? ListaTipoValore {  get; set; }
        #endregion

    }
}
