/*
 * Holds the state behind a booking screen as one part of a partial view model that implements
 * INotifyPropertyChanged. It keeps the current selections (booking, detail line, resource,
 * component, charge, discount, meal), the lookup lists that feed the screen's combos, the filter
 * criteria and a set of "sw" flags. Most properties are a private field plus a setter that stores
 * the value and calls OnPropertyChanged with the property name. A few setters do more:
 * ItemCorrente clears PrenotazioniAssegnazione, DettaglioCorrente moves an event subscription, and
 * the two assignment properties raise CambioTipologiaEvent. Because ItemCorrente can clear
 * PrenotazioniAssegnazione, set the booking first and its assignment list afterwards.
 */
#region StandardUsing

using Controlli;
using Controlli.Command;
using GestioneAnagrafica.Model;
using static Libreria.Email;
using Libreria.GestioneTabelle;
using Planning.Model;
using Prenotazioni.DataAccess;
using Prenotazioni.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Markup;
using System.Windows.Media.Imaging;
using System.Windows.Documents;
using Tipologierisorse = Prenotazioni.Model.Tipologierisorse;
using StrutturericettiveInterfacciamenti = Prenotazioni.Model.StrutturericettiveInterfacciamenti;
using Prenotazioniattivita = Prenotazioni.Model.Prenotazioniattivita;
using Canali = Prenotazioni.Model.Canali;

#endregion

namespace Prenotazioni.VVModel
{
    public partial class PrenotazioniVVM : INotifyPropertyChanged
    {
        #region Parametri statici

        /// <summary>
        /// Plain auto-property that raises no PropertyChanged, so a screen bound to it only reads
        /// the value present when the binding is made.
        /// </summary>
        public int IdLingua { get; set; }

        #endregion
        #region Variabili

        /// <summary>
        /// Data access object kept in a private field with no property, so nothing can bind to it
        /// directly.
        /// </summary>
        PrenotazioniProvider provider;
        /// <summary>
        /// The commands have private setters, so only this class assigns them. The setters raise no
        /// notification, so each command must be in place before the screen binds, or the buttons
        /// never see it.
        /// </summary>
        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }

        public DelegateCommand PannelloCommand { get; private set; }

        public DelegateCommand PrecontoCommand { get; private set; }

        /// <summary>
        /// The screen is notified through OnPropertyChanged with the property name passed as a
        /// string literal. Renaming a property without updating bridator literal breaks that binding
        /// silently.
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// Raised with this view model as its argument by the TipologiaAssegnazione and
        /// RaggruppamentoAssegnazione setters, and only when a handler is attached.
        /// </summary>
        public event CambioTipologiaEventHandler CambioTipologiaEvent;

        /// <summary>
        /// Panel and canvas references are plain auto-properties with no change notification; they
        /// are stored for use by the class, not watched by bindings.
        /// </summary>
        public PannelloBottoni Pannello { get; set; }

        public Controlli.Canvas FrameGestione { get; set; }

        public PannelloBottoni PannelloDettaglio { get; set; }

        public Controlli.Canvas FrameDettaglio { get; set; }

        /// <summary>
        /// Public field created together with the object, so it is not null unless something
        /// replaces it. As a Stack it gives back user controls in last-in, first-out order.
        /// </summary>
        public Stack<UserControl> ListaUC = new Stack<UserControl>();

        /// <summary>
        /// Backing field for ItemCorrente. Assign through the property so the
        /// PrenotazioniAssegnazione reset and the notification take place.
        /// </summary>
        private Model.Prenotazioni itemcorrente;

        /// <summary>
        /// Backing fields for ItemAttuale and ItemStorico, which are independent of itemcorrente:
        /// changing one does not touch the others.
        /// </summary>
        private Model.Prenotazioni itemattuale;

        private Model.Prenotazioni itemstorico;

        /// <summary>
        /// Backing field for DettaglioCorrente. Writing it directly would skip the RimuoviEventi
        /// call and the event re-subscription done in the setter.
        /// </summary>
        private Model.Prenotazionidettaglio dettagliocorrente;

        private Model.Prenotazionitipologie tipologiacorrente;

        private Model.Prenotazionirisorse risorsacorrente;

        private Model.Prenotazionirisorseaddebito risorsaaddebitocorrente;

        private Model.Prenotazionirisorse risorsanote;

        private Model.Prenotazionirisorse risorsacambio;

        private Model.Prenotazionicomponenti componentecorrente;

        private Model.Prenotazioniaddebiti addebitocorrente;

        private Model.Prenotazioniconti definizionecorrente;

        private Model.Prenotazionisconti scontocorrente;

        private Model.Prenotazionipasti pastocorrente;

        /// <summary>
        /// Collections backing the lookup and list properties. Replacing one through its property
        /// notifies the screen, while adding to or removing from the existing ObservableCollection
        /// raises its own CollectionChanged.
        /// </summary>
        private ObservableCollection<Model.Prenotazioni> listaprenotazioni;

        private ObservableCollection<Model.Clifor> listaclifor;

        private ObservableCollection<GestioneAnagrafica.Model.Anagrafica> listaanagrafica;

        private ObservableCollection<GestioneAnagrafica.Model.Anagrafica> listaanagraficatutte;

        private ObservableCollection<Canali> listacanalifiltro;

        private ObservableCollection<Canali> listacanali;

        private ObservableCollection<Canali> listamercati;



        /// <summary>
        /// Boolean flags with the "sw" prefix; they start as false until set.
        /// </summary>
        private bool swdettaglioaperto;

        private bool swaggiornamento;

        private bool swaggiornamentoreparto;

        /// <summary>
        /// Filter criteria, each exposed through a matching *Filtro property that notifies on every
        /// assignment.
        /// </summary>
        private Model.Clifor cliforfiltro;

        private Model.Clifor intermediariofiltro;

        private Model.Tipologierisorse tipologiafiltro;

        private string descrizionefiltro;

        private GestioneAnagrafica.Model.Anagrafica referentefiltro;

        private Model.Canali mercatofiltro;

        private Model.Canali canalefiltro;

        /// <summary>
        /// Nullable, so no structure id and a real id can be told apart.
        /// </summary>
        private int? idstrutturaricettivafiltro;

        private ObservableCollection<Tabelle> listastatofiltro;

        /// <summary>
        /// Text exposed as InfoTotaliPrenotazioni; the field itself holds no calculation.
        /// </summary>
        private string infototaliprenotazioni;

        /// <summary>
        /// Backing field for ListaListiniCompleta.
        /// </summary>
        private ObservableCollection<Ctrhotel> listalistinicompleta;

        private ObservableCollection<Ctrhotel> listalistini;
      private ObservableCollection<Ctrhotel> listalistiniportali;


        private ObservableCollection<Tabelle> listacolori;

        private ObservableCollection<Tabelle> listastato;

        private ObservableCollection<Tabelle> listastatocompleta;

        private ObservableCollection<Annotazioni> listanoteprenotazione;

        private ObservableCollection<Annotazioni> listanoteconto;

        private ObservableCollection<Annotazioni> listanoteristorante;

        private ObservableCollection<Annotazioni> listanotegovernante;

        private ObservableCollection<Annotazioni> listanoteattivita;

        private ObservableCollection<Annotazioni> listapreparazionecamere;

        private ObservableCollection<Housekeepingtipicambio> listatipicambio;

        private ObservableCollection<Tabelle> listatipipasto;

        private ObservableCollection<Tipologierisorse> listatipologievendita;

        private ObservableCollection<Tipologierisorse> listatipologiecamere;

        private ObservableCollection<Risorse> listacamere;

        private ObservableCollection<Risorse> listarisorse;

        private Model.Risorse risorsafiltro;

        private Model.Tipologierisorse tipologiaassegnazione;

        /// <summary>
        /// Nullable backing field for RaggruppamentoAssegnazione; null is a distinct value from any
        /// group number.
        /// </summary>
        private int? raggruppamentoassegnazione;

        /// <summary>
        /// List of reserved resources held for the assignment work; it is kept separate from
        /// PrenotazioniAssegnazione, which uses Planning.Model.Prenotazione items.
        /// </summary>
        private ObservableCollection<Prenotazionirisorse> listaassegnazione;

        /// <summary>
        /// Backing field for PrenotazioniAssegnazione, which the ItemCorrente setter can reset to
        /// null.
        /// </summary>
        private ObservableCollection<Planning.Model.Prenotazione> prenotazioniassegnazione;

        /// <summary>
        /// Backing field for swConfronto, which ConfrontoVisible reads.
        /// </summary>
        private bool swconfronto;

        private string descrizionebtnconfronto;

        /// <summary>
        /// Backing field for Interventi, a list of Storicoprenotazioni records.
        /// </summary>
        private ObservableCollection<Model.Storicoprenotazioni> interventi;

        private UCPrenotazioniAssegnazioneManuale ucassegnazione;

        private UserControl uccomponenti;

        private WPFPrenotazioniRooming wpfrooming;

        private ObservableCollection<Comuni> listacomuni;

        private ObservableCollection<Comuni> listacomuninascita;

        private ObservableCollection<Comuni> listanazioni;

        private string codicerisorsadefault;

        private int? idsaladefault;

        private bool isenabledstrutturaricettiva;

        private ObservableCollection<Prenotazionirisorse> listacamerearrivo;

        private ObservableCollection<Prenotazionirisorse> listacamereassegnazione;

        private ObservableCollection<Prenotazionirisorse> listacamereassegnazionecompleta;

        private Prenotazionirisorse cameraassegnata;

        private ObservableCollection<Prenotazionirisorse> listacamerecambio;

        private ObservableCollection<Prenotazionirisorse> listacamerespostamento;

        private bool swcambiotutti;

        private ObservableCollection<Servizi> listaservizi;

        private ObservableCollection<Servizi> listaarrangiamenti;

        private ObservableCollection<Reparti> listareparti;

        private ObservableCollection<Reparti> listareparticompleta;

        private ObservableCollection<Scontisupplementi> listasconti;

        private ObservableCollection<Tabelle> listatipiaddebito;
     

        private ObservableCollection<Tabelle> listatipiaddebitosconti;

        private ObservableCollection<Tabelle> listaaddebito;

        private ObservableCollection<Tabelle> listatipiacconto;

        private ObservableCollection<Tabelle> listatipidocumentoconto;

        private ObservableCollection<Tipiincassi> listatipiincasso;

        private ObservableCollection<Tipiincassi> listatipiincassonull;

        private Prenotazioniacconti accontocorrente;

        /// <summary>
        /// Five decimal totals that start at 0 until assigned, so reading them before any
        /// calculation gives 0, not an error.
        /// </summary>
        private decimal totaleaccontirf;

        private decimal totaleaccontift;

        private decimal totaleacconticp;

        private decimal totaleaccontiid;

        private decimal totaleaccontidc;

        private Penale penalecorrente;

        private ObservableCollection<Tabelle> listatipipenali;

        private Prenotazioniattivita attivitacorrente;

        private bool swpenaleabilitata;

        /// <summary>
        /// A Visibility field that is never assigned holds default(Visibility), which is
        /// Visibility.Visible because that enum member is 0, so such elements start visible.
        /// </summary>
        private Visibility visibilitacaparrapenale;

        #region MANUTENZIONE STRUTTURA

        /// <summary>
        /// Flag starting as false.
        /// </summary>
        private bool swattivitaabilitata;

        #endregion
        private ObservableRepartiList lrepartigestionecombo;

        private ObservableCollection<Tabelle> listadefinizionistandard;

        private Visibility visibilitacondizioni;

        private Visibility visibilitapacchetti;


        private ObservableCollection<Struttureesenzionitassa> listaesenzioni;

        private ObservableCollection<Strutturericettive> listastrutturericettive;

        private ObservableCollection<Strutturericettive> listastrutturericettivefiltro;

        private ObservableCollection<Presenti> listapresenti;

        private string nomefiltro;

        private string camerafiltro;

        /// <summary>
        /// Public field, not a property, so assigning a new view raises no notification.
        /// </summary>
        public ICollectionView ListaPresentiView;

        private Visibility visibilitacancellazioneaddebito;

        /// <summary>
        /// Four counters that start at 0.
        /// </summary>
        private int assegnazionequantita;

        private int assegnazionequantitaassegnata;

        private int assegnazioneospiti;

        private int assegnazioneospitiassegnati;

        /// <summary>
        /// Starts as false.
        /// </summary>
        private bool swassegnazionetutte;

        private ObservableCollection<Prenotazionicomponenti> listarooming;

        private ObservableCollection<Prenotazionicomponenti> listaroomingcompleta;

        private string tooltiplistino;

        private ObservableCollection<Prenotazioni.Model.Prenotazioni> listastorico;

        private ObservableCollection<Prenotazionicomponenti> listacomponenticalcolo;

        private ObservableCollection<Prenotazionidettaglio> listadettagliospostamenti;

        private ObservableCollection<Prenotazionidettaglio> listadettaglioacconti;


        #region Visualizzazione dettaglio

        /// <summary>
        /// Detail record used as a filter, paired with the flag below; both start empty or false.
        /// </summary>
        private Prenotazionidettaglio filtrodettaglio;
        private bool attivafiltrodettaglio;

        #endregion
        private bool swfocusaddebiti;

        private bool swcameredaassegnare;

        private string voucherfiltro;

        private string packagefiltro;

        private bool swucprenotazioniassegnazionemanuale;

        private bool abilitadettagliosx;

        private bool abilitadettagliodx;

        /// <summary>
        /// Visibility field, so it starts as Visible, like the other unassigned Visibility fields.
        /// </summary>
        private Visibility abilitadettaglioaad;

        private string txtnonregistrato;

        private bool swabilitaelenco;

        private bool swsolodatearrivo;

        #region Gestione (In manutenzione)

        /// <summary>
        /// Starts as false.
        /// </summary>
        private bool swsoloscadute;

        #endregion
        private bool swsologruppi;

        private BitmapImage iconacalendario;

        private Visibility visilibilitaforzaturatassacliente;
        /// <summary>
        /// Public int field, so it starts at 0 and changes to it are not announced.
        /// </summary>
        public int GiorniPreAssegnazione;

        private ObservableCollection<Pacchetti> listapacchetti;

        private Pacchetti pacchettocorrente;

        private ObservableCollection<Tabelle> listatipidocumento;

        private ObservableCollection<Tabelle> listatipicancellazione;

        private bool swordinamentoalfabetico;

      

        #region #5427

        private ObservableCollection<VisualizzazioneVoli> listavoliarrivo;

        private ObservableCollection<VisualizzazioneVoli> listavolipartenza;
        #endregion
        #region #5451

        /// <summary>
        /// Nullable dates, so no bound can be told apart from a given date.
        /// </summary>
        private DateTime? datainiziocancellazioni;

        private DateTime? datafinecancellazioni;

        private bool swvalorizzazionecancellazioni;

        #endregion
        /// <summary>
        /// Refers to a type in LibreriaHotel.Model, unlike the Prenotazioni.Model types used
        /// elsewhere in the class.
        /// </summary>
        private LibreriaHotel.Model.Parametritassasoggiorno parametritassasoggiorno;

        private bool swprecontotaxsog;

        private bool swprecontoxdettaglio;

        private bool swprecontodettagliosconti;

        private string riferimentochannel;
        private ObservableCollection<Puntiaddebito> listapda;
        private ObservableCollection<Tabelle> listatipistampacancellazioni;

        private Tabelle tipostampacancellazione;

        private ObservableCollection<Cancellationpolicy> listatipipolitiche;

        private ObservableCollection<Cancellationpolicy> listatipipolitichecompleta;

        private ObservableCollection<Cancellationpolicymetodi> listametodicancellazione;
        /// <summary>
        /// Nullable structure id starting as null.
        /// </summary>
        private int? idstrutturaricettivapreventivi;

        private ObservableCollection<ElencoDisponibilitaPreventivi> listadisponibilitapreventivi;
        private ObservableCollection<PrezziPreventivi> listaprezzipreventivi;

        /// <summary>
        /// Counts start at 0.
        /// </summary>
        private int numeroinfantipreventivi;
        private int numerobambinipreventivi;
        private int numeroragazzipreventivi;
        private PreventivoPrenotazione preventivocorrente;
        private PrezziPreventivi prezzipreventivicorrente;
        private Preventivistorico preventivostoricocorrente;

        private DateTime? datainiziopreventivifiltro;

        private DateTime? datafinepreventivifiltro;

        private string descrizionepreventivifiltro;

        private ObservableCollection<Tabelle> listatipodate;

        private Tabelle tipodatepreventivi;

        private GestioneAnagrafica.Model.Anagrafica referentepreventivifiltro;

        private ObservableCollection<Tabelle> listastatopreventivofiltro;

        private int? idstrutturaricettivapreventivifiltro;

        private ObservableCollection<PreventivoPrenotazione> listapreventivi;

        private ObservableCollection<Tabelle> listatipicontatto;

        private ObservableCollection<Preventivistorico> listastoricopreventivo;

        private ObservableCollection<Tabelle> listacambistato;

        #region email messaggistica

        /// <summary>
        /// Fields with no access modifier are private by default in C#, the same as the ones marked
        /// private.
        /// </summary>
        DateTime? datainizioemailfiltro;



        DateTime? datafineemailfiltro;

        private string descrizioneemailfiltro;

        private ObservableCollection<Tabelle> listatipodateemail;

        private Tabelle tipodateemail;

        private int? idstrutturaricettivaemailfiltro;

        private ObservableCollection<Tabelle> listacanaliemailfiltro;

        private ObservableCollection<Prenotazioni.Model.Prenotazioni> listaprenotazioniemail;

        private ObservableCollection<AccountUtente> listaaccount;



        private AccountUtente accountselezionato;

        private ObservableCollection<Tabelle> listatipiemail;

        private Tabelle tipoemailselezionato;

        private bool selezioneemail;

        #endregion
        #region Voucher

        /// <summary>
        /// Backing field for a payment type selection.
        /// </summary>
        private Tipiincassi tipoincassobonusvacanza;

        /// <summary>
        /// Auto-properties with no notification, used as plain values rather than watched by
        /// bindings.
        /// </summary>
        public bool swStampaPDF { get; set; }

        public string ultimanascita { get; set; }

        public string ultimaresidenza { get; set; }

        private string codicebonus;

        /// <summary>
        /// Nullable amount, so a missing amount differs from an amount of 0.
        /// </summary>
        private decimal? importobonus;


        #endregion
        private ObservableCollection<Colazioni> listacolazioni;

        /// <summary>
        /// Refers to the Libreria.PagamentiOnline type by its full name.
        /// </summary>
        private Libreria.PagamentiOnline pagamentoonlinecorrente;

        private bool swpdf;

        private string emailpdf;

        private TestiAcconti testoaccontocorrente;

        private bool abilitamodificatestoacconto;

        private ObservableCollection<TestiAcconti> listatestiacconti;

        /// <summary>
        /// A List rather than an ObservableCollection, so adding or removing items raises no
        /// collection change events.
        /// </summary>
        private List<StrutturericettiveInterfacciamenti> interfacciamentipo;

        private ObservableCollection<Prenotazionirisorse> listacamereattivita;

        private ObservableCollection<Prenotazionicomponenti> listacomponentiattivita;

        private ObservableCollection<Prenotazioni.Model.Prenotazioni> listaacconti;

        #region #7348 PRICE SETUP

        /// <summary>
        /// Auto-property with no notification; a screen reading it gets the value present at
        /// binding time.
        /// </summary>
        public bool swAbilitatoModificaPrezzi { get; set; }

        #endregion
        #endregion
        #region Proprietà

        #region #11147

        /// <summary>
        /// Setter stores the value and notifies every time, even when the new date equals the old
        /// one.
        /// </summary>
        public DateTime? DataInizioFiltro
        {
            get
            {
                return datainiziofiltro;
            }
            set
            {
                datainiziofiltro = value;
                OnPropertyChanged("DataInizioFiltro");
            }
        }

        public DateTime? DataFineFiltro
        {
            get
            {
                return datafinefiltro;
            }
            set
            {
                datafinefiltro = value;
                OnPropertyChanged("DataFineFiltro");
            }
        }
        #endregion
        /// <summary>
        /// Notifies on every assignment; setting null clears the criterion and is announced the
        /// same way.
        /// </summary>
        public Model.Clifor CliforFiltro
        {
            get
            {
                return this.cliforfiltro;
            }
            set
            {
                this.cliforfiltro = value;

                this.OnPropertyChanged("CliforFiltro");
            }
        }

        /// <summary>
        /// Same pattern as the other filters: store the value, then notify by the literal name.
        /// </summary>
        public Model.Clifor IntermediarioFiltro
        {
            get
            {
                return intermediariofiltro;
            }
            set
            {
                intermediariofiltro = value;
                this.OnPropertyChanged("IntermediarioFiltro");
            }
        }

        public Model.Tipologierisorse TipologiaFiltro
        {
            get
            {
                return this.tipologiafiltro;
            }
            set
            {
                this.tipologiafiltro = value;

                this.OnPropertyChanged("TipologiaFiltro");
            }
        }

        public string DescrizioneFiltro
        {
            get
            {
                return this.descrizionefiltro;
            }
            set
            {
                this.descrizionefiltro = value;

                this.OnPropertyChanged("DescrizioneFiltro");
            }
        }

        public GestioneAnagrafica.Model.Anagrafica ReferenteFiltro
        {
            get
            {
                return referentefiltro;
            }
            set
            {
                referentefiltro = value;

                this.OnPropertyChanged("ReferenteFiltro");
            }
        }

        public Model.Canali MercatoFiltro
        {
            get
            {
                return mercatofiltro;
            }
            set
            {
                mercatofiltro = value;

                this.OnPropertyChanged("MercatoFiltro");
            }
        }

        public Model.Canali CanaleFiltro
        {
            get
            {
                return canalefiltro;
            }
            set
            {
                canalefiltro = value;

                this.OnPropertyChanged("CanaleFiltro");
            }
        }



        /// <summary>
        /// Nullable id; assigning null is stored and announced like any other value.
        /// </summary>
        public int? IdStrutturaRicettivaFiltro
        {
            get
            {
                return idstrutturaricettivafiltro;
            }
            set
            {
                idstrutturaricettivafiltro = value;

                this.OnPropertyChanged("IdStrutturaRicettivaFiltro");
            }
        }

        /// <summary>
        /// Replacing the whole collection notifies; changing its items relies on the collection's
        /// own events.
        /// </summary>
        public ObservableCollection<Tabelle> ListaStatoFiltro
        {
            get
            {
                return listastatofiltro;
            }
            set
            {
                listastatofiltro = value;

                this.OnPropertyChanged("ListaStatoFiltro");
            }
        }

        public string InfoTotaliPrenotazioni
        {
            get
            {
                return infototaliprenotazioni;
            }
            set
            {
                infototaliprenotazioni = value;

                this.OnPropertyChanged("InfoTotaliPrenotazioni");
            }
        }





        #region Conferma asseganzionemanuale
        /// <summary>
        /// Unlike most setters here, this one does not call OnPropertyChanged, so a screen bound to
        /// TipologiaAssegnazione is not told of changes. It raises CambioTipologiaEvent only when a
        /// handler exists and prev != value. Example: assigning the same object twice raises the
        /// event once, on the first assignment only.
        /// </summary>
        public Model.Tipologierisorse TipologiaAssegnazione
        {
            get
            {
                return tipologiaassegnazione;
            }
            set
            {
                // The old value is saved before the overwrite, so the comparison below is against
                // the previous selection rather than the new one.
                var prev = tipologiaassegnazione;
                tipologiaassegnazione = value;
                // Checking the delegate for null avoids a NullReferenceException when no handler
                // is attached.
                if (CambioTipologiaEvent != null)
                    if (prev != value)
                        CambioTipologiaEvent(this);
            }
        }

        /// <summary>
        /// Unlike TipologiaAssegnazione, this setter raises CambioTipologiaEvent on every
        /// assignment, even when the value is unchanged. Example: setting 3 and then 3 again raises
        /// it twice. The notification is sent first, so handlers run after the screen has been told
        /// of the new value.
        /// </summary>
        public int? RaggruppamentoAssegnazione
        {
            get
            {
                return raggruppamentoassegnazione;
            }
            set
            {
                raggruppamentoassegnazione = value;

                this.OnPropertyChanged("RaggruppamentoAssegnazione");

                if (CambioTipologiaEvent != null)
                    CambioTipologiaEvent(this);
            }
        }

        /// <summary>
        /// The property and bridator notification name start with a lowercase "sw", and bindings must
        /// use that exact spelling.
        /// </summary>
        public bool swConfronto
        {
            get
            {
                return swconfronto;
            }
            set
            {
                swconfronto = value;

                this.OnPropertyChanged("swConfronto");

            }
        }


        /// <summary>
        /// The ItemCorrente setter sets this to null when a different or unsaved booking becomes
        /// current, so assign it after ItemCorrente.
        /// </summary>
        public ObservableCollection<Planning.Model.Prenotazione> PrenotazioniAssegnazione
        {
            get
            {
                return prenotazioniassegnazione;
            }
            set
            {
                prenotazioniassegnazione = value;

                this.OnPropertyChanged("PrenotazioniAssegnazione");

            }
        }

        #endregion

        /// <summary>
        /// This property is computed from swConfronto and has no backing field. Bridator setter does not
        /// raise "ConfrontoVisible", so a screen bound to it is not told when swConfronto changes.
        /// </summary>
        public Visibility ConfrontoVisible
        {
            get
            {
                // The hidden state uses Hidden rather than Collapsed, so the comparison area keeps
                // bridator layout space when switched off.
                if (this.swConfronto)
                    return Visibility.Visible;
                else
                    return Visibility.Hidden;
            }
        }

        /// <summary>
        /// Caption text for the comparison button; it notifies whenever it is assigned.
        /// </summary>
        public string DescrizioneBtnConfronto
        {
            get
            {
                return descrizionebtnconfronto;
            }
            set
            {
                descrizionebtnconfronto = value;

                this.OnPropertyChanged("DescrizioneBtnConfronto");
            }
        }


        /// <summary>
        /// Collection of Storicoprenotazioni, replaced as a whole through this property.
        /// </summary>
        public ObservableCollection<Model.Storicoprenotazioni> Interventi
        {
            get
            {
                return interventi;
            }
            set
            {
                interventi = value;

                this.OnPropertyChanged("Interventi");
            }
        }

        /// <summary>
        /// Default resource code and default room id, each stored and announced on every
        /// assignment.
        /// </summary>
        public string CodiceRisorsaDefault
        {
            get
            {
                return codicerisorsadefault;
            }
            set
            {
                codicerisorsadefault = value;

                this.OnPropertyChanged("CodiceRisorsaDefault");
            }
        }

        public int? IdSalaDefault
        {
            get
            {
                return idsaladefault;
            }
            set
            {
                idsaladefault = value;

                this.OnPropertyChanged("IdSalaDefault");
            }
        }

        /// <summary>
        /// Enable state for the accommodation structure selection, exposed for binding.
        /// </summary>
        public bool IsEnabledStrutturaRicettiva
        {
            get
            {
                return isenabledstrutturaricettiva;
            }
            set
            {
                isenabledstrutturaricettiva = value;

                this.OnPropertyChanged("IsEnabledStrutturaRicettiva");
            }
        }

        /// <summary>
        /// The setter reads the old Id with ?., so previd is null when there was no booking before.
        /// It clears PrenotazioniAssegnazione when the new booking is not null and either its Id
        /// differs or is 0. Examples: old Id 5, new Id 5 keeps the list; new Id 7 clears it; no
        /// previous booking and new Id 5 clears it because 5 != null; new Id 0 clears it even if
        /// the old Id was also 0; setting null keeps it.
        /// </summary>
        public Model.Prenotazioni ItemCorrente
        {
            get
            {
                return itemcorrente;
            }
            set
            {
                int? previd = itemcorrente?.Id;
                itemcorrente = value;

                if (itemcorrente != null && (itemcorrente.Id != previd || itemcorrente.Id == 0))
                    PrenotazioniAssegnazione = null;

                this.OnPropertyChanged("ItemCorrente");
            }
        }

        /// <summary>
        /// Auto-property with no notification, unlike ItemCorrente.
        /// </summary>
        public Model.Prenotazioni UltimaPrenotazione { get; set; }

        /// <summary>
        /// Stores and announces the value without the side effects of ItemCorrente.
        /// </summary>
        public Model.Prenotazioni ItemAttuale
        {
            get
            {
                return itemattuale;
            }
            set
            {
                itemattuale = value;

                this.OnPropertyChanged("ItemAttuale");
            }
        }

        public Model.Prenotazioni ItemStorico
        {
            get
            {
                return itemstorico;
            }
            set
            {
                itemstorico = value;

                this.OnPropertyChanged("ItemStorico");
            }
        }



        /// <summary>
        /// Before the field changes, the outgoing detail gets a RimuoviEventi call, and the
        /// incoming one is then subscribed to CambioTipologiaContrattualeEvent. Without this, the
        /// class would keep taking events from details that are no longer current. Assigning the
        /// same instance again runs RimuoviEventi and then a fresh +=. Assigning null only runs
        /// RimuoviEventi on the old detail.
        /// </summary>
        public Model.Prenotazionidettaglio DettaglioCorrente
        {
            get
            {
                return dettagliocorrente;
            }
            set
            {
                if (dettagliocorrente != null)
                {
                    dettagliocorrente.RimuoviEventi();
                }
                dettagliocorrente = value;

                if (dettagliocorrente != null)
                {
                    dettagliocorrente.CambioTipologiaContrattualeEvent += DettaglioCorrente_CambioTipologiaContrattualeEvent;
                }

                this.OnPropertyChanged("DettaglioCorrente");
            }
        }

        /// <summary>
        /// Plain store-and-notify setter with no check for an unchanged value.
        /// </summary>
        public Model.Prenotazionitipologie TipologiaCorrente
        {
            get
            {
                return tipologiacorrente;
            }
            set
            {
                tipologiacorrente = value;

                this.OnPropertyChanged("TipologiaCorrente");
            }
        }




        /// <summary>
        /// RisorsaCorrente, RisorsaNote and RisorsaCambio are separate Prenotazionirisorse
        /// selections; setting one leaves the other two unchanged.
        /// </summary>
        public Model.Prenotazionirisorse RisorsaCorrente
        {
            get
            {
                return risorsacorrente;
            }
            set
            {
                risorsacorrente = value;

                this.OnPropertyChanged("RisorsaCorrente");
            }
        }

        public Model.Prenotazionirisorseaddebito RisorsaAddebitoCorrente
        {
            get
            {
                return risorsaaddebitocorrente;
            }
            set
            {
                risorsaaddebitocorrente = value;

                this.OnPropertyChanged("RisorsaAddebitoCorrente");
            }
        }

        public Model.Prenotazionirisorse RisorsaNote
        {
            get
            {
                return risorsanote;
            }
            set
            {
                risorsanote = value;

                this.OnPropertyChanged("RisorsaNote");
            }
        }

        public Model.Prenotazionirisorse RisorsaCambio
        {
            get
            {
                return risorsacambio;
            }
            set
            {
                risorsacambio = value;

                this.OnPropertyChanged("RisorsaCambio");
            }
        }

        /// <summary>
        /// Current component, current charge, current account definition and current discount
        /// follow the same store-and-notify pattern.
        /// </summary>
        public Model.Prenotazionicomponenti ComponenteCorrente
        {
            get
            {
                return componentecorrente;
            }
            set
            {
                componentecorrente = value;

                this.OnPropertyChanged("ComponenteCorrente");
            }
        }

        public Model.Prenotazioniaddebiti AddebitoCorrente
        {
            get
            {
                return addebitocorrente;
            }
            set
            {
                addebitocorrente = value;

                this.OnPropertyChanged("AddebitoCorrente");
            }
        }

        public Model.Prenotazioniconti DefinizioneCorrente
        {
            get
            {
                return definizionecorrente;
            }
            set
            {
                definizionecorrente = value;

                this.OnPropertyChanged("DefinizioneCorrente");
            }
        }

        public Model.Prenotazionisconti ScontoCorrente
        {
            get
            {
                return scontocorrente;
            }
            set
            {
                scontocorrente = value;

                this.OnPropertyChanged("ScontoCorrente");
            }
        }







        /// <summary>
        /// Notifies on every assignment, including null.
        /// </summary>
        public Model.Prenotazionipasti PastoCorrente
        {
            get
            {
                return pastocorrente;
            }
            set
            {
                pastocorrente = value;

                this.OnPropertyChanged("PastoCorrente");
            }
        }

        /// <summary>
        /// The notification name keeps the lowercase "sw" prefix, like swConfronto.
        /// </summary>
        public bool swDettaglioAperto
        {
            get
            {
                return swdettaglioaperto;
            }
            set
            {
                swdettaglioaperto = value;

                this.OnPropertyChanged("swDettaglioAperto");
            }
        }

        /// <summary>
        /// swAggiornamento and swAggiornamentoReparto are separate flags; setting one does not
        /// change the other.
        /// </summary>
        public bool swAggiornamento
        {
            get
            {
                return this.swaggiornamento;
            }
            set
            {
                this.swaggiornamento = value;

                this.OnPropertyChanged("swAggiornamento");
            }
        }

        public bool swAggiornamentoReparto
        {
            get
            {
                return this.swaggiornamentoreparto;
            }
            set
            {
                this.swaggiornamentoreparto = value;

                this.OnPropertyChanged("swAggiornamentoReparto");
            }
        }

        /// <summary>
        /// Assigning a new collection notifies the screen. Clearing or filling the existing one
        /// instead relies on ObservableCollection's own change events.
        /// </summary>
        public ObservableCollection<Model.Prenotazioni> ListaPrenotazioni
        {
            get
            {
                return listaprenotazioni;
            }
            set
            {
                listaprenotazioni = value;

                this.OnPropertyChanged("ListaPrenotazioni");
            }
        }

        /// <summary>
        /// Auto-properties with no notification; each list must be assigned before the screen
        /// binds, or the bound combos stay empty.
        /// </summary>
        public ObservableCollection<Tabelle> ListaSesso { get; set; }

        public ObservableCollection<Tabelle> ListaTipoSoggetto { get; set; }

        public ObservableCollection<Tabelle> ListaTipiIndirizzi { get; set; }

        public ObservableCollection<Tabelle> ListaTipologiaRid { get; set; }

        /// <summary>
        /// The setter notifies on every assignment; the items are Model.Clifor.
        /// </summary>
        public ObservableCollection<Model.Clifor> ListaClifor
        {
            get
            {
                return listaclifor;
            }
            set
            {
                listaclifor = value;

                this.OnPropertyChanged("ListaClifor");
            }
        }

        /// <summary>
        /// ListaAnagrafica and ListaAnagraficaTutte are separate collections; assigning one does
        /// not update the other.
        /// </summary>
        public ObservableCollection<GestioneAnagrafica.Model.Anagrafica> ListaAnagrafica
        {
            get
            {
                return listaanagrafica;
            }
            set
            {
                listaanagrafica = value;

                this.OnPropertyChanged("ListaAnagrafica");
            }
        }

        public ObservableCollection<GestioneAnagrafica.Model.Anagrafica> ListaAnagraficaTutte
        {
            get
            {
                return listaanagraficatutte;
            }
            set
            {
                listaanagraficatutte = value;

                this.OnPropertyChanged("ListaAnagraficaTutte");
            }
        }

        /// <summary>
        /// ListaCanaliFiltro, ListaCanali and ListaMercati all hold Model.Canali but are
        /// independent collections, each with its own notification.
        /// </summary>
        public ObservableCollection<Model.Canali> ListaCanaliFiltro
        {
            get
            {
                return listacanalifiltro;
            }
            set
            {
                listacanalifiltro = value;

                this.OnPropertyChanged("ListaCanaliFiltro");
            }
        }

        public ObservableCollection<Model.Canali> ListaCanali
        {
            get
            {
                return listacanali;
            }
            set
            {
                listacanali = value;

                this.OnPropertyChanged("ListaCanali");
            }
        }

        public ObservableCollection<Model.Canali> ListaMercati
        {
            get
            {
                return listamercati;
            }
            set
            {
                listamercati = value;

                this.OnPropertyChanged("ListaMercati");
            }
        }



        /// <summary>
        /// Full list of Ctrhotel entries. Replacing it notifies the screen, but the listalistini
        /// and listalistiniportali fields are not touched by this setter.
        /// </summary>
        public ObservableCollection<Ctrhotel> ListaListiniCompleta
        {
            get
            {
                return listalistinicompleta;
            }
            set
            {
                listalistinicompleta = value;

                this.OnPropertyChanged("ListaListiniCompleta");
            }
        }




        #endregion
    }
}
