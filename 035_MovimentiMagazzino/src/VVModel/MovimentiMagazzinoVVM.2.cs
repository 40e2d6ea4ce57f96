/*
 * Holds the state that the warehouse-movement window binds to. This includes lookup lists, filter
 * values, switches that enable or show fields, the current article, substitute, due date and
 * totals, and the switches for each SIAN register code. Most members pair a private field with a
 * property whose setter stores the value and then passes the property's name to OnPropertyChanged,
 * so bound controls can refresh. Auto-properties send no notification, so a binding does not see
 * later code-side assignments to them. Three filter setters run logic instead of notifying: they
 * reload destinations, apply the request type, or check the worksite against the contract.
 */
using LibreriaMagazzino.Model;
using LibreriaModelStampe.Model;
using Libreria.GestioneTabelle;
using LibreriaContabilita.Model;
using LibreriaContabilita.Contabilizzazioni.Codici;
using MovimentiMagazzino.Model;
using System;
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Controls;
using Libreria;
using Libreria.PartiteAperte;
using MovimentiMagazzino.Prelevamenti;
using Libreria.Automazioni;
using static Libreria.Automazioni.AutomazioniMM.AutomazioniMovimentiMagazzino;
using LibreriaModelStampe.Model.Vrp;
using LibreriaMagazzino.ModelOggetti;
using Microsoft.Office.Interop.Excel;
using Libreria.Criptazione;
using static MovimentiMagazzino.ControlllliMovimentiMagazzino;
using Application = System.Windows.Application;
using System.Windows.Threading;
using Libreria.Calcoli;
using System.Security.Cryptography;
using LibreriaMagazzino.ScaricoMagazzino;
using LibreriaContabilita.Codici;
using static LibreriaMagazzino.Codici;
using FatturazioneElettronica.Model;
using Excel = Microsoft.Office.Interop.Excel;

namespace MovimentiMagazzino.VVModel
{
    public partial class MovimentiMagazzinoVVM : ZENRELORModel
    {
        #region Globale

        /// <summary>
        /// The lookup lists are plain auto-properties, so assigning a new collection raises no
        /// notification. A binding that has already read the old instance keeps showing it. Adding
        /// or removing items on the same ObservableCollection still raises its own
        /// collection-changed events, so filling an existing instance refreshes the view.
        /// </summary>
        public ObservableCollection<Tabelle> ListaSettoriAttivita { get; set; }
        public ObservableCollection<Tabelle> ListaTributi { get; set; }
        public ObservableCollection<Tabelle> ListaCausali770 { get; set; }
        public ObservableCollection<Tabelle> ListaTipoArticolo { get; set; }
        public ObservableCollection<Tabelle> ListaTipoCaricoScarico { get; set; }
        public ObservableCollection<Tabelle> ListaMatricole { get; set; }
        public ObservableCollection<Tabelle> ListaTipoScadenze { get; set; }
        /// <summary>
        /// The private setter means only this class can replace the commission categories. Outside
        /// code can still add or remove items on the collection it returns.
        /// </summary>
        public ObservableCollection<CategoriaProvvigioni> ListaCategoriaProvvigioni { get; private set; }

        /// <summary>
        /// Replacing this collection also raises no notification. Fill it before the window binds,
        /// or change its items rather than swapping the instance.
        /// </summary>
        public ObservableCollection<GruppiMerceologici> ListaGruppiMerceologici { get; set; }

        public ObservableCollection<Tabelle> GiorniSettimana { get; set; }

        /// <summary>
        /// Both FE section lists are Tabelle collections without notification, like the other
        /// lookup lists above.
        /// </summary>
        public ObservableCollection<Tabelle> ListaSezioniFE { get; set; }

        public ObservableCollection<Tabelle> ElencoSezioniFE { get; set; }

        private ObservableCollection<LibreriaModelStampe.Model.Etichette> listaetichette;
        /// <summary>
        /// Unlike the lookup lists, the label list notifies on replacement, so it can be swapped
        /// after the window is open. Every assignment notifies, even one that sets the same
        /// instance again, because the setter does not compare values.
        /// </summary>
        public ObservableCollection<LibreriaModelStampe.Model.Etichette> ListaEtichette
        {
            get => listaetichette;
            set
            {
                listaetichette = value;
                OnPropertyChanged(nameof(ListaEtichette));
            }
        }

        private ObservableCollection<Tabelle> listaproduttorecliente;
        /// <summary>
        /// This list notifies on replacement, so it can be reloaded while the window is shown.
        /// </summary>
        public ObservableCollection<Tabelle> ListaProduttoreCliente
        {
            get => listaproduttorecliente;
            set
            {
                listaproduttorecliente = value;
                OnPropertyChanged(nameof(ListaProduttoreCliente));
            }
        }

        /// <summary>
        /// The transfer document and deposit lists are plain auto-properties. A newly assigned
        /// collection is seen only by bindings that read the property after the assignment.
        /// </summary>
        public ObservableCollection<Documentimagazzino> ListaDocumentiMagazzinoTrasferimento { get; set; }
        public ObservableCollection<Deposito> ListaDepositiTrasferimento { get; set; }

        private int iddocumentomagazzinotrasferimento;
        /// <summary>
        /// This id is a non-nullable int, so it reads 0 until something assigns it. The deposit id
        /// below is nullable and reads null in the same situation.
        /// </summary>
        public int IdDocumentoMagazzinoTrasferimento
        {
            get => iddocumentomagazzinotrasferimento;
            set
            {
                iddocumentomagazzinotrasferimento = value;
                OnPropertyChanged(nameof(IdDocumentoMagazzinoTrasferimento));
            }
        }
        private int? iddepositotrasferimento;
        /// <summary>
        /// A nullable id, so "no deposit chosen" is null rather than 0.
        /// </summary>
        public int? IdDepositoTrasferimento
        {
            get => iddepositotrasferimento;
            set
            {
                iddepositotrasferimento = value;
                OnPropertyChanged(nameof(IdDepositoTrasferimento));
            }
        }

        private string numerodocumentotrasferimento;
        /// <summary>
        /// The transfer document number is kept as a string, not as a number.
        /// </summary>
        public string NumeroDocumentoTrasferimento
        {
            get => numerodocumentotrasferimento;
            set
            {
                numerodocumentotrasferimento = value;
                OnPropertyChanged(nameof(NumeroDocumentoTrasferimento));
            }
        }
        
        /// <summary>
        /// The contract id for a passage is a plain auto-property, while the worksite id beside it
        /// notifies. Code that changes only the contract will not refresh controls bound to it.
        /// </summary>
        public int? IdAppaltoCommessaPassaggio { get; set; }
        private int? idcantierepassaggio;
        public int? IdCantierePassaggio
        {
            get => idcantierepassaggio;
            set
            {
                idcantierepassaggio = value;
                OnPropertyChanged(nameof(IdCantierePassaggio));
            }
        }
        /// <summary>
        /// The cost centre for a passage is also a plain auto-property with no notification.
        /// </summary>
        public int? IdCentroCostoPassaggio { get; set; }

        private DateTime datapassaggio;
        /// <summary>
        /// A DateTime that is not nullable, so it holds DateTime.MinValue until it is first
        /// assigned.
        /// </summary>
        public DateTime DataPassaggio
        {
            get => datapassaggio;
            set
            {
                datapassaggio = value;
                OnPropertyChanged(nameof(DataPassaggio));
            }
        }
        private int iddocumentomagazzinopassaggio;
        /// <summary>
        /// The same pattern as the transfer id: 0 until set, and a notification on every
        /// assignment.
        /// </summary>
        public int IdDocumentoMagazzinoPassaggio
        {
            get => iddocumentomagazzinopassaggio;
            set
            {
                iddocumentomagazzinopassaggio = value;
                OnPropertyChanged(nameof(IdDocumentoMagazzinoPassaggio));
            }
        }

        private int? iddepositocarico;
        /// <summary>
        /// The load deposit and the unload deposit are stored and notified separately. Setting one
        /// never changes the other.
        /// </summary>
        public int? IdDepositoCarico
        {
            get => iddepositocarico;
            set
            {
                iddepositocarico = value;
                OnPropertyChanged(nameof(IdDepositoCarico));
            }
        }
        private int? iddepositoscarico;
        public int? IdDepositoScarico
        {
            get => iddepositoscarico;
            set
            {
                iddepositoscarico = value;
                OnPropertyChanged(nameof(IdDepositoScarico));
            }
        }
        #endregion

        #region Filtri
        private FiltriArticoli filtriarticoli;
        /// <summary>
        /// Replacing the filter object notifies. Edits to members inside an existing FiltriArticoli
        /// are seen only if that type raises notifications of its own.
        /// </summary>
        public FiltriArticoli FiltriArticoli
        {
            get => filtriarticoli;
            set
            {
                filtriarticoli = value;
                OnPropertyChanged(nameof(FiltriArticoli));
            }
        }
        /// <summary>
        /// Both ends of the date range are nullable auto-properties. Code that resets them does not
        /// refresh bound date pickers.
        /// </summary>
        public DateTime? DallaDataFiltro { get; set; }
        public DateTime? AllaDataFiltro { get; set; }
        /// <summary>
        /// The number range uses long and defaults to 0 at both ends until assigned.
        /// </summary>
        public long DalNumeroFiltro { get; set; }
        public long AlNumeroFiltro { get; set; }

        private string tiporichiestafiltro;
        /// <summary>
        /// This setter sends no property notification. It stores the value first and then calls
        /// FiltroTipoRichiesta, so that method sees the new request type through the property.
        /// Every assignment, including one with the same value, runs the filter logic again.
        /// </summary>
        public string TipoRichiestaFiltro
        {
            get => tiporichiestafiltro;
            set
            {
                tiporichiestafiltro = value;
                FiltroTipoRichiesta();
            }
        }
        public string TipoEvasioneFiltro { get; set; }
        public string TipoDocumentoFiltro { get; set; }
        public int? IdDepositoFiltro { get; set; }

        private int? idcliforfiltro;
        /// <summary>
        /// The setter stores the customer/supplier id and then calls LeggiDestinazioneFiltri, so
        /// the destination lookup runs with the new id. No property notification is sent.
        /// IdCliforPrecedente is not touched here, so any comparison with the previous id depends
        /// on other code updating that property.
        /// </summary>
        public int? IdCliforFiltro
        {
            get => idcliforfiltro;
            set
            {
                idcliforfiltro = value;
                LeggiDestinazioneFiltri();
            }
        }

        /// <summary>
        /// Plain storage for the earlier customer/supplier id. Nothing in this part assigns it.
        /// </summary>
        public int? IdCliforPrecedente { get; set; }
        /// <summary>
        /// The destination picked for the filter. It is a plain auto-property, so replacing it does
        /// not notify.
        /// </summary>
        public Clifordestinazioni DestinazioneCorrenteFiltro { get; set; }

        public int? IdDocumentoMagazzinoFiltro { get; set; }

        

        public bool DocumentiSospesiFiltro { get; set; }
        /// <summary>
        /// Set the contract before the worksite. The worksite setter checks the pair using whatever
        /// contract value is stored at that moment.
        /// </summary>
        public int? IdAppaltoCommessaFiltro { get; set; }
        private int? idcantierefiltro;
        /// <summary>
        /// The setter keeps the new worksite id even when the check fails. A failed check only
        /// moves keyboard focus to the worksite combo box.
        /// </summary>
        public int? IdCantiereFiltro
        {
            get => idcantierefiltro;
            set
            {
                idcantierefiltro = value;
                // ctrCantiere receives the contract id, the worksite id and the literal "T". When
                // it returns false, focus goes to UCMM.cmbCantiere. That path needs UCMM and its
                // combo box to exist when the property is assigned.
                if (!ctrCantiere(IdAppaltoCommessaFiltro, IdCantiereFiltro, "T"))
                    UCMM.cmbCantiere.Focus();
            }
        }
        /// <summary>
        /// Filter cost centre, plain storage without notification.
        /// </summary>
        public int? IdCentroCostoFiltro { get; set; }
        public bool swSplitPayment { get; set; }
        public bool swDocumentiFirmati { get; set; }
        public bool swNonFatturare { get; set; }
        /// <summary>
        /// A nullable bool, so this filter has three states: true, false and null. Null is a
        /// separate value that code reading it must handle.
        /// </summary>
        public bool? swGiaFatturato { get; set; }
        /// <summary>
        /// Free text for filtering on row description, with no notification.
        /// </summary>
        public string DescrizioneRigo { get; set; }
        public bool swFeNoninviate { get; set; }

        #endregion

        #region Gestione Finestra

        /// <summary>
        /// These field-check switches are plain auto-properties. They hold state for the window's
        /// logic, and changing them from code does not refresh any binding that reads them.
        /// </summary>
        public bool swctrTipoDocumento { get; set; }
        public bool swctrDeposito { get; set; }
        public bool swDepositoObbl { get; set; }
        public bool swctrClifor { get; set; }
        public bool swctrDestinazione { get; set; }
        public bool swctrListino { get; set; }
        public bool swctrTippag { get; set; }
        public bool swctrReferente { get; set; }
        public bool swctrDepositoCollegato { get; set; }
        
        private bool swcodiceiva;
        /// <summary>
        /// The VAT code switch notifies on change, so it can drive a bound enabled or visible state
        /// live.
        /// </summary>
        public bool swCodiceIVA
        {
            get => swcodiceiva;
            set
            {
                swcodiceiva = value;
                OnPropertyChanged(nameof(swCodiceIVA));
            }
        }

        private bool swsottoconto;
        /// <summary>
        /// The sub-account switch notifies and sits alongside VisibilitySottoconto. Each of the two
        /// is set on its own.
        /// </summary>
        public bool swSottoconto
        {
            get => swsottoconto;
            set
            {
                swsottoconto = value;
                OnPropertyChanged(nameof(swSottoconto));
            }
        }

        /// <summary>
        /// Barcode, external-call and serial-number switches are plain auto-properties, read by
        /// code rather than refreshed through bindings.
        /// </summary>
        public bool swBarcode { get; set; }
        public bool swRichiamoEsterno { get; set; }
        public bool swMatricole { get; set; }

        private bool swdataconsegna;

        /// <summary>
        /// Every assignment notifies, because the setter does not compare old and new values.
        /// </summary>
        public bool swDataConsegna
        {
            get => swdataconsegna;
            set
            {
                swdataconsegna = value;
                OnPropertyChanged(nameof(swDataConsegna));
            }
        }

        /// <summary>
        /// A WPF Visibility field that is not initialised starts as Visible, since Visible is the
        /// enum's zero value.
        /// </summary>
        private Visibility swtiporichiesta;

        public Visibility swTipoRichiesta
        {
            get => swtiporichiesta;
            set
            {
                swtiporichiesta = value;
                OnPropertyChanged(nameof(swTipoRichiesta));
            }
        }

        private string lblincassopagamento;
        /// <summary>
        /// The label text notifies, so the caption can be switched at run time between its receipt
        /// and payment wordings.
        /// </summary>
        public string lblIncassoPagamento
        {
            get => lblincassopagamento;
            set
            {
                lblincassopagamento = value;
                OnPropertyChanged(nameof(lblIncassoPagamento));
            }
        }
        /// <summary>
        /// The direct-print switches are plain storage with no notification.
        /// </summary>
        public bool swStampaDiretta { get; set; }
        public bool swStampaDirettaDialog { get; set; }
        public bool swHaccp { get; set; }
        private bool swsospeso;
        /// <summary>
        /// The suspended switch notifies, so bound controls follow it while the window is open.
        /// </summary>
        public bool swSospeso
        {
            get => swsospeso;
            set
            {
                swsospeso = value;
                OnPropertyChanged(nameof(swSospeso));
            }
        }

        /// <summary>
        /// A nullable bool, so null is a third state beside true and false.
        /// </summary>
        public bool? swArticoloMovimento { get; set; }
        /// <summary>
        /// An int document id that reads 0 until it is assigned.
        /// </summary>
        public int IdDocumentoCollegato { get; set; }

        private bool swcentrocosto;

        /// <summary>
        /// The cost-centre switch notifies on every assignment.
        /// </summary>
        public bool swCentroCosto
        {
            get => swcentrocosto;
            set
            {
                swcentrocosto = value;
                OnPropertyChanged(nameof(swCentroCosto));
            }
        }

        private bool swappdata;

        /// <summary>
        /// This switch notifies whenever it is assigned.
        /// </summary>
        public bool swAppData
        {
            get => swappdata;
            set
            {
                swappdata = value;
                OnPropertyChanged(nameof(swAppData));
            }
        }

        private bool swbarcoderigo;

        /// <summary>
        /// Each row field has a bool switch and a separate Visibility property. The switch and the
        /// visibility are set independently, so code must update both when one should follow the
        /// other.
        /// </summary>
        public bool swBarCodeRigo
        {
            get => swbarcoderigo;
            set
            {
                swbarcoderigo = value;
                OnPropertyChanged(nameof(swBarCodeRigo));
            }
        }

        private Visibility visibilitybarcoderigo;

        /// <summary>
        /// This field is never initialised, so it starts as Visible until code assigns it.
        /// </summary>
        public Visibility VisibilityBarCodeRigo
        {
            get => visibilitybarcoderigo;
            set
            {
                visibilitybarcoderigo = value;
                OnPropertyChanged(nameof(VisibilityBarCodeRigo));
            }
        }

        private bool swcodicearticolo;

        /// <summary>
        /// The article code switch is paired with VisibilityCodiceArticolo, and each is set on its
        /// own.
        /// </summary>
        public bool swCodiceArticolo
        {
            get => swcodicearticolo;
            set
            {
                swcodicearticolo = value;
                OnPropertyChanged(nameof(swCodiceArticolo));
            }
        }

        private Visibility visibilitycodicearticolo;

        public Visibility VisibilityCodiceArticolo
        {
            get => visibilitycodicearticolo;
            set
            {
                visibilitycodicearticolo = value;
                OnPropertyChanged(nameof(VisibilityCodiceArticolo));
            }
        }

        private bool swquantita;

        /// <summary>
        /// The quantity switch is paired with VisibilityQuantita, with no link between the two
        /// setters.
        /// </summary>
        public bool swQuantita
        {
            get => swquantita;
            set
            {
                swquantita = value;
                OnPropertyChanged(nameof(swQuantita));
            }
        }

        private Visibility visibilityquantita;

        public Visibility VisibilityQuantita
        {
            get => visibilityquantita;
            set
            {
                visibilityquantita = value;
                OnPropertyChanged(nameof(VisibilityQuantita));
            }
        }

        private bool swprezzo;

        /// <summary>
        /// The price switch is paired with VisibilityPrezzo and set independently of it.
        /// </summary>
        public bool swPrezzo
        {
            get => swprezzo;
            set
            {
                swprezzo = value;
                OnPropertyChanged(nameof(swPrezzo));
            }
        }

        private Visibility visibilityprezzo;
        public Visibility VisibilityPrezzo
        {
            get => visibilityprezzo;
            set
            {
                visibilityprezzo = value;
                OnPropertyChanged(nameof(VisibilityPrezzo));
            }
        }

        private Visibility visibilitysottoconto;
        /// <summary>
        /// The sub-account visibility is independent of swSottoconto above. Setting one does not
        /// set the other.
        /// </summary>
        public Visibility VisibilitySottoconto
        {
            get => visibilitysottoconto;
            set
            {
                visibilitysottoconto = value;
                OnPropertyChanged(nameof(VisibilitySottoconto));
            }
        }

        private bool swdescrizione;
        /// <summary>
        /// The description and comment switches notify on every assignment, like the other row
        /// switches.
        /// </summary>
        public bool swDescrizione
        {
            get => swdescrizione;
            set
            {
                swdescrizione = value;
                OnPropertyChanged(nameof(swDescrizione));
            }
        }

        private bool swcommento;
        public bool swCommento
        {
            get => swcommento;
            set
            {
                swcommento = value;
                OnPropertyChanged(nameof(swCommento));
            }
        }

        

        

        /// <summary>
        /// Replacing the search control raises a notification, so bound controls switch to the new
        /// instance. Changing members inside it notifies only if ControlloRicercaArticoli raises
        /// bridator own events.
        /// </summary>
        private ControlloRicercaArticoli cra;
        public ControlloRicercaArticoli Cra
        {
            get => cra;
            set
            {
                cra = value;
                OnPropertyChanged(nameof(Cra));
            }
        }

        /// <summary>
        /// Plain storage for the earlier article id, kept apart from ArticoloCorrente. No setter
        /// here fills it automatically.
        /// </summary>
        public int? IdArticoloPrecedente { get; set; }

        private Articoli articolocorrente;
        /// <summary>
        /// Replacing the current article notifies. Changes to members of the same Articoli instance
        /// notify only if that type raises its own notifications.
        /// </summary>
        public Articoli ArticoloCorrente
        {
            get => articolocorrente;
            set
            {
                articolocorrente = value;
                OnPropertyChanged(nameof(ArticoloCorrente));
            }
        }

        private bool swunitamisura;
        /// <summary>
        /// The unit, coefficient, measure and deposit switches each notify on their own, with no
        /// dependency between them.
        /// </summary>
        public bool swUnitaMisura
        {
            get => swunitamisura;
            set
            {
                swunitamisura = value;
                OnPropertyChanged(nameof(swUnitaMisura));
            }
        }

        private bool swcoefficiente;
        public bool swCoefficiente
        {
            get => swcoefficiente;
            set
            {
                swcoefficiente = value;
                OnPropertyChanged(nameof(swCoefficiente));
            }
        }

        private bool swmisura;

        public bool swMisura
        {
            get => swmisura;
            set
            {
                swmisura = value;
                OnPropertyChanged(nameof(swMisura));
            }
        }

        private bool swdeposito;
        public bool swDeposito
        {
            get => swdeposito;
            set
            {
                swdeposito = value;
                OnPropertyChanged(nameof(swDeposito));
            }
        }

        private ObservableCollection<LibreriaMagazzino.Model.GiacenzeCalcolo> listagiacenze;
        /// <summary>
        /// The stock list notifies when it is replaced, so a reload shows in bound grids.
        /// </summary>
        public ObservableCollection<LibreriaMagazzino.Model.GiacenzeCalcolo> ListaGiacenze
        {
            get => listagiacenze;
            set
            {
                listagiacenze = value;
                OnPropertyChanged(nameof(ListaGiacenze));
            }
        }
        /// <summary>
        /// Initialised at construction, so this is not null until something assigns null. Replacing
        /// it sends no notification.
        /// </summary>
        public CalcoloPrezzi CalcoloPrezzi { get; set; } = new();

        /// <summary>
        /// The three message visibilities are initialised explicitly to Visible, which is the same
        /// value an uninitialised Visibility field would have.
        /// </summary>
        private Visibility swmessaggiarticoli = Visibility.Visible;

        public Visibility swMessaggiArticoli
        {
            get => swmessaggiarticoli;
            set
            {
                swmessaggiarticoli = value;
                OnPropertyChanged(nameof(swMessaggiArticoli));
            }
        }

        private Visibility swmessaggitestata = Visibility.Visible;

        public Visibility swMessaggiTestata
        {
            get => swmessaggitestata;
            set
            {
                swmessaggitestata = value;
                OnPropertyChanged(nameof(swMessaggiTestata));
            }
        }

        private Visibility swmessaggiscadenza = Visibility.Visible;

        public Visibility swMessaggiScadenza
        {
            get => swmessaggiscadenza;
            set
            {
                swmessaggiscadenza = value;
                OnPropertyChanged(nameof(swMessaggiScadenza));
            }
        }





        #endregion

        #region Taglie/Colori

        /// <summary>
        /// The size/colour object is created at construction, so code can use it before assigning
        /// it. Replacing it raises no notification.
        /// </summary>
        public ArticoliTaglie ArticoloTaglie { get; set; } = new();

        private int quantitatc;
        /// <summary>
        /// The size/colour quantity is an int, so it holds whole units only and starts at 0.
        /// </summary>
        public int QuantitaTC
        {
            get => quantitatc;
            set
            {
                quantitatc = value;
                OnPropertyChanged(nameof(QuantitaTC));
            }
        }
        #endregion

        #region Sostitutivi

        private int eserciziocorrente;

        /// <summary>
        /// The current fiscal year is an int that reads 0 until it is set.
        /// </summary>
        public int EsercizioCorrente
        {
            get => eserciziocorrente;
            set
            {
                eserciziocorrente = value;
                OnPropertyChanged(nameof(EsercizioCorrente));
            }
        }

        private Deposito depositosostitutivi;
        /// <summary>
        /// The deposit used for the substitute lookup notifies when it is replaced.
        /// </summary>
        public Deposito DepositoSostitutivi
        {
            get => depositosostitutivi;
            set
            {
                depositosostitutivi = value;
                OnPropertyChanged(nameof(DepositoSostitutivi));
            }
        }

        private string articolosostitutivi;
        /// <summary>
        /// The article code or text for the substitute search notifies on change.
        /// </summary>
        public string ArticoloSostitutivi
        {
            get => articolosostitutivi;
            set
            {
                articolosostitutivi = value;
                OnPropertyChanged(nameof(ArticoloSostitutivi));
            }
        }

        private ObservableCollection<ArticoliSostitutivi> listagiacenzesostitutivi;
        /// <summary>
        /// Replacing the substitute stock list notifies. Item changes rely on the collection's own
        /// events.
        /// </summary>
        public ObservableCollection<ArticoliSostitutivi> ListaGiacenzeSostitutivi
        {
            get => listagiacenzesostitutivi;
            set
            {
                listagiacenzesostitutivi = value;
                OnPropertyChanged(nameof(ListaGiacenzeSostitutivi));
            }
        }

        private ArticoliSostitutivi sostitutocorrente;
        /// <summary>
        /// The notification is sent only for a non-null value. If an article A is selected and then
        /// null is assigned, the field is cleared silently and ListaSostitutoCorrente still holds
        /// A's list.
        /// </summary>
        public ArticoliSostitutivi SostitutoCorrente
        {
            get => sostitutocorrente;
            set
            {
                sostitutocorrente = value;
                if (SostitutoCorrente != null)
                {
                    // The detail list is assigned before this property notifies, so bound views
                    // already have the matching detail collection when the selection change
                    // arrives. That assignment sends its own notification through
                    // ListaSostitutoCorrente.
                    ListaSostitutoCorrente = SostitutoCorrente.ListaArticoliSostitutivi;
                    OnPropertyChanged(nameof(SostitutoCorrente));
                }
            }
        }

        private ObservableCollection<GiacenzeSostitutivi> listasostitutocorrente;
        /// <summary>
        /// Normally filled by the SostitutoCorrente setter, but direct assignment also works and
        /// notifies.
        /// </summary>
        public ObservableCollection<GiacenzeSostitutivi> ListaSostitutoCorrente
        {
            get => listasostitutocorrente;
            set
            {
                listasostitutocorrente = value;
                OnPropertyChanged(nameof(ListaSostitutoCorrente));
            }
        }
        #endregion

        #region Movimenti

        private ObservableCollection<ElencoMovimentimagazzino> elencomovimenti;
        /// <summary>
        /// The movement list notifies when it is replaced, so a new query result shows in bound
        /// grids.
        /// </summary>
        public ObservableCollection<ElencoMovimentimagazzino> ElencoMovimenti
        {
            get => elencomovimenti;
            set
            {
                elencomovimenti = value;
                OnPropertyChanged(nameof(ElencoMovimenti));
            }
        }

        /// <summary>
        /// ListaArticoliMovimenti is a plain auto-property, while ElencoArticoliMovimenti below
        /// notifies. Only replacing the second collection refreshes bindings.
        /// </summary>
        public ObservableCollection<ElencoArticoli> ListaArticoliMovimenti { get; set; }

        private ObservableCollection<ElencoArticoli> elencoarticolimovimenti;
        public ObservableCollection<ElencoArticoli> ElencoArticoliMovimenti
        {
            get => elencoarticolimovimenti;
            set
            {
                elencoarticolimovimenti = value;
                OnPropertyChanged(nameof(ElencoArticoliMovimenti));
            }
        }

        private ObservableCollection<Movimentiarticolo> elencomovimentiarticolo;
        /// <summary>
        /// The per-article movement list notifies when it is replaced.
        /// </summary>
        public ObservableCollection<Movimentiarticolo> ElencoMovimentiArticolo
        {
            get => elencomovimentiarticolo;
            set
            {
                elencomovimentiarticolo = value;
                OnPropertyChanged(nameof(ElencoMovimentiArticolo));
            }
        }

        private ObservableCollection<Giacenzaarticolo> listagiacenzearticolo;
        /// <summary>
        /// The per-article stock list notifies when it is replaced.
        /// </summary>
        public ObservableCollection<Giacenzaarticolo> ListaGiacenzeArticolo
        {
            get => listagiacenzearticolo;
            set
            {
                listagiacenzearticolo = value;
                OnPropertyChanged(nameof(ListaGiacenzeArticolo));
            }
        }

        private string depositomovimenti;
        /// <summary>
        /// The deposit for the movement view is kept as a string, not as an id.
        /// </summary>
        public string DepositoMovimenti
        {
            get => depositomovimenti;
            set
            {
                depositomovimenti = value;
                OnPropertyChanged(nameof(DepositoMovimenti));
            }
        }

        #endregion

        #region Evasione Ordini OF

        private ObservableCollection<ListaMovimentimagazzino> listapreventiviordini;
        /// <summary>
        /// The quote and order list notifies when it is replaced, so a new load shows immediately.
        /// </summary>
        public ObservableCollection<ListaMovimentimagazzino> ListaPreventiviOrdini
        {
            get => listapreventiviordini;
            set
            {
                listapreventiviordini = value;
                OnPropertyChanged(nameof(ListaPreventiviOrdini));
            }
        }

        private ObservableCollection<LibreriaMagazzino.Model.ArticoliEvadere> listaarticolievadere;

        /// <summary>
        /// The list of articles to fulfil notifies when it is replaced.
        /// </summary>
        public ObservableCollection<LibreriaMagazzino.Model.ArticoliEvadere> ListaArticoliEvadere
        {
            get => listaarticolievadere;
            set
            {
                listaarticolievadere = value;
                OnPropertyChanged(nameof(ListaArticoliEvadere));
            }
        }

        private DateTime datadocumentoevasione;
        /// <summary>
        /// A DateTime that is not nullable, so it reads DateTime.MinValue until it is set.
        /// </summary>
        public DateTime DataDocumentoEvasione
        {
            get => datadocumentoevasione;
            set
            {
                datadocumentoevasione = value;
                OnPropertyChanged(nameof(DataDocumentoEvasione));
            }
        }

        private string numerodocumentoevasione;
        /// <summary>
        /// The fulfilment document number is kept as text.
        /// </summary>
        public string NumeroDocumentoEvasione
        {
            get => numerodocumentoevasione;
            set
            {
                numerodocumentoevasione = value;
                OnPropertyChanged(nameof(NumeroDocumentoEvasione));
            }
        }

        private string tipogiornoconsegnaevasione;
        /// <summary>
        /// The delivery day type is a string, kept apart from the nullable delivery date below. The
        /// two are set independently.
        /// </summary>
        public string TipoGiornoConsegnaEvasione
        {
            get => tipogiornoconsegnaevasione;
            set
            {
                tipogiornoconsegnaevasione = value;
                OnPropertyChanged(nameof(TipoGiornoConsegnaEvasione));
            }
        }


        private DateTime? giornoconsegnaevasione;
        /// <summary>
        /// Nullable, so "no delivery day" is null rather than a date.
        /// </summary>
        public DateTime? GiornoConsegnaEvasione
        {
            get => giornoconsegnaevasione;
            set
            {
                giornoconsegnaevasione = value;
                OnPropertyChanged(nameof(GiornoConsegnaEvasione));
            }
        }
        #endregion

        #region stampaarticoli

        private GridViewColumn colonnaesistenza;
        /// <summary>
        /// Holds a WPF GridViewColumn object itself, and replacing it notifies. A column can belong
        /// to only one GridView at a time, which matters if the same instance is reused.
        /// </summary>
        public GridViewColumn ColonnaEsistenza
        {
            get => colonnaesistenza;
            set
            {
                colonnaesistenza = value;
                OnPropertyChanged(nameof(ColonnaEsistenza));
            }
        }

        /// <summary>
        /// The print margins are doubles with no notification, and they default to 0.
        /// </summary>
        public double MarginLeft { get; set; }
        public double MarginTop { get; set; }
        #endregion

        #region Bozze

        /// <summary>
        /// The backing field is public, so code can assign it directly. Doing that skips the
        /// OnPropertyChanged call that the ListaBozze setter makes.
        /// </summary>
        public ObservableCollection<ListaBozze> listabozze;
        public ObservableCollection<ListaBozze> ListaBozze
        {
            get => listabozze;
            set
            {
                listabozze = value;
                OnPropertyChanged(nameof(ListaBozze));
            }
        }
        #endregion

        #region Fatturazione

        /// <summary>
        /// The articles list for invoicing is a plain auto-property, so replacing it does not
        /// notify.
        /// </summary>
        public ObservableCollection<LibreriaMagazzino.Model.ArticoliEvadere> ListaArticoliAF { get; set; }
        /// <summary>
        /// The to-invoice switch is plain storage without notification.
        /// </summary>
        public bool swDafatturare { get; set; }

        #endregion

        #region Partite aperte e scadenze

        private Partite partitaaperta;
        /// <summary>
        /// Replacing the open item notifies. Changes inside the same Partite instance rely on that
        /// type.
        /// </summary>
        public Partite PartitaAperta
        {
            get => partitaaperta;
            set
            {
                partitaaperta = value;
                OnPropertyChanged(nameof(PartitaAperta));
            }
        }

        private Partitescadenze scadenzacorrente;
        /// <summary>
        /// Every assignment to the current due date notifies. Its earlier value is overwritten, not
        /// kept anywhere.
        /// </summary>
        public Partitescadenze ScadenzaCorrente
        {
            get => scadenzacorrente;
            set
            {
                scadenzacorrente = value;
                OnPropertyChanged(nameof(ScadenzaCorrente));
            }
        }

        /// <summary>
        /// The earlier due-date row, kept beside ScadenzaCorrente. Assigning ScadenzaCorrente does
        /// not copy bridator old value here, so the caller must save it first if it needs it.
        /// </summary>
        public Partitescadenze ScadenzaPrecedente { get; set; }

        private ObservableCollection<Libreria.PartiteAperte.Scadenze> listascadenze;
        /// <summary>
        /// The due-date list notifies when it is replaced, so a recalculated schedule refreshes
        /// bound grids.
        /// </summary>
        public ObservableCollection<Libreria.PartiteAperte.Scadenze> ListaScadenze
        {
            get => listascadenze;
            set
            {
                listascadenze = value;
                OnPropertyChanged(nameof(ListaScadenze));
            }
        }

        private DateTime? datadecorrenzascadenze;
        /// <summary>
        /// Nullable, so the start date for due dates can be left unset.
        /// </summary>
        public DateTime? DataDecorrenzaScadenze
        {
            get => datadecorrenzascadenze;
            set
            {
                datadecorrenzascadenze = value;
                OnPropertyChanged(nameof(DataDecorrenzaScadenze));
            }
        }

        /// <summary>
        /// Replacing the totals object notifies, but changes inside an existing TotaliScadenze are
        /// seen only if that type raises bridator own events.
        /// </summary>
        private TotaliScadenze totaliscadenze;
        public TotaliScadenze TotaliScadenze
        {
            get => totaliscadenze;
            set
            {
                totaliscadenze = value;
                OnPropertyChanged(nameof(TotaliScadenze));
            }
        }

        private Libreria.PartiteAperte.Scadenze incpagcorrente;
        /// <summary>
        /// The current receipt/payment row is a Scadenze item, the same type as the ListaScadenze
        /// entries, and it notifies on change.
        /// </summary>
        public Libreria.PartiteAperte.Scadenze IncPagCorrente
        {
            get => incpagcorrente;
            set
            {
                incpagcorrente = value;
                OnPropertyChanged(nameof(IncPagCorrente));
            }
        }

        private bool swscadenza;

        /// <summary>
        /// The due-date switch notifies on every assignment.
        /// </summary>
        public bool swScadenza
        {
            get => swscadenza;
            set
            {
                swscadenza = value;
                OnPropertyChanged(nameof(swScadenza));
            }
        }
        #endregion

        #region Provvigioni

        private decimal importototale;
        /// <summary>
        /// A decimal total, so amounts keep exact cents. It reads 0 until it is assigned.
        /// </summary>
        public decimal ImportoTotale
        {
            get => importototale;
            set
            {
                importototale = value;
                OnPropertyChanged(nameof(ImportoTotale));
            }
        }

        private ObservableCollection<Provvigioni> listaprovvigioni;
        /// <summary>
        /// The commission list notifies when it is replaced.
        /// </summary>
        public ObservableCollection<Provvigioni> ListaProvvigioni
        {
            get => listaprovvigioni;
            set
            {
                listaprovvigioni = value;
                OnPropertyChanged(nameof(ListaProvvigioni));
            }
        }
        #endregion

        #region Accise

        /// <summary>
        /// The VAT journals, the journal entry and the cash-sale lists are plain auto-properties,
        /// so replacing them raises no notification.
        /// </summary>
        public Sezionaliiva SezionaleCorrente { get; set; }
        public Sezionaliiva SezionaleCorrenteCEE { get; set; }
        public Primanota PNCorrente { get; set; }
        public ObservableCollection<Corrispettivi> ListaCorrispettivi { get; set; }
        public ObservableCollection<Corrispettiviconti> ListaCorrispettiviConti { get; set; }

        /// <summary>
        /// The excise register lists are Tabelleaccise collections without notification. The same
        /// holds for ListaTA03 and ListaTA22 below.
        /// </summary>
        public ObservableCollection<Tabelleaccise> ListaUtfRegistri { get; set; }
        public ObservableCollection<Tabelleaccise> ListaUtfStoccaggio { get; set; }

        public ObservableCollection<Tabelleaccise> ListaTA03 { get; set; }
        public ObservableCollection<Tabelleaccise> ListaTA22 { get; set; }

        private TotaliAccise totaliaccise;
        /// <summary>
        /// Replacing the excise totals notifies. Internal changes rely on TotaliAccise.
        /// </summary>
        public TotaliAccise TotaliAccise
        {
            get => totaliaccise;
            set
            {
                totaliaccise = value;
                OnPropertyChanged(nameof(TotaliAccise));
            }
        }
        #endregion

        #region Sian

        /// <summary>
        /// The SIAN table is a plain auto-property with no notification.
        /// </summary>
        public Tabellesian TabellaSian { get; set; }

        private bool swsian09;

        /// <summary>
        /// Each numbered SIAN code has a bool switch and its own Visibility property, both
        /// notifying. The pair is set independently, so showing a field does not enable it, and
        /// enabling it does not show it.
        /// </summary>
        public bool swSian09
        {
            get => swsian09;
            set
            {
                swsian09 = value;
                OnPropertyChanged(nameof(swSian09));
            }
        }

        /// <summary>
        /// An uninitialised Visibility field, so it starts as Visible until code sets it.
        /// </summary>
        private Visibility swsianvisibility09;
        public Visibility swSianVisibility09
        {
            get => swsianvisibility09;
            set
            {
                swsianvisibility09 = value;
                OnPropertyChanged(nameof(swSianVisibility09));
            }
        }

        private bool swsian14;
        public bool swSian14
        {
            get => swsian14;
            set
            {
                swsian14 = value;
                OnPropertyChanged(nameof(swSian14));
            }
        }

        private Visibility swsianvisibility14;
        public Visibility swSianVisibility14
        {
            get => swsianvisibility14;
            set
            {
                swsianvisibility14 = value;
                OnPropertyChanged(nameof(swSianVisibility14));
            }
        }

        private bool swsian20;
        public bool swSian20
        {
            get => swsian20;
            set
            {
                swsian20 = value;
                OnPropertyChanged(nameof(swSian20));
            }
        }

        private Visibility swsianvisibility20;
        public Visibility swSianVisibility20
        {
            get => swsianvisibility20;
            set
            {
                swsianvisibility20 = value;
                OnPropertyChanged(nameof(swSianVisibility20));
            }
        }

        private bool swsian27;
        /// <summary>
        /// This pair follows the same rule: the bool and the Visibility are assigned separately.
        /// </summary>
        public bool swSian27
        {
            get => swsian27;
            set
            {
                swsian27 = value;
                OnPropertyChanged(nameof(swSian27));
            }
        }

        private Visibility swsianvisibility27;
        public Visibility swSianVisibility27
        {
            get => swsianvisibility27;
            set
            {
                swsianvisibility27 = value;
                OnPropertyChanged(nameof(swSianVisibility27));
            }
        }

        private bool swsian29;
        public bool swSian29
        {
            get => swsian29;
            set
            {
                swsian29 = value;
                OnPropertyChanged(nameof(swSian29));
            }
        }

        private Visibility swsianvisibility29;
        public Visibility swSianVisibility29
        {
            get => swsianvisibility29;
            set
            {
                swsianvisibility29 = value;
                OnPropertyChanged(nameof(swSianVisibility29));
            }
        }

        private bool swsian30;
        public bool swSian30
        {
            get => swsian30;
            set
            {
                swsian30 = value;
                OnPropertyChanged(nameof(swSian30));
            }
        }

        private Visibility swsianvisibility30;
        public Visibility swSianVisibility30
        {
            get => swsianvisibility30;
            set
            {
                swsianvisibility30 = value;
                OnPropertyChanged(nameof(swSianVisibility30));
            }
        }

        private bool swsian31;
        /// <summary>
        /// This pair follows the same rule: each notifies on its own assignment.
        /// </summary>
        public bool swSian31
        {
            get => swsian31;
            set
            {
                swsian31 = value;
                OnPropertyChanged(nameof(swSian31));
            }
        }

        private Visibility swsianvisibility31;
        public Visibility swSianVisibility31
        {
            get => swsianvisibility31;
            set
            {
                swsianvisibility31 = value;
                OnPropertyChanged(nameof(swSianVisibility31));
            }
        }

        private bool swsian32;
        public bool swSian32
        {
            get => swsian32;
            set
            {
                swsian32 = value;
                OnPropertyChanged(nameof(swSian32));
            }
        }

        private Visibility swsianvisibility32;
        public Visibility swSianVisibility32
        {
            get => swsianvisibility32;
            set
            {
                swsianvisibility32 = value;
                OnPropertyChanged(nameof(swSianVisibility32));
            }
        }

        private bool swsian33;
        public bool swSian33
        {
            get => swsian33;
            set
            {
                swsian33 = value;
                OnPropertyChanged(nameof(swSian33));
            }
        }

        private Visibility swsianvisibility33;
        public Visibility swSianVisibility33
        {
            get => swsianvisibility33;
            set
            {
                swsianvisibility33 = value;
                OnPropertyChanged(nameof(swSianVisibility33));
            }
        }

        private bool swsian34;
        public bool swSian34
        {
            get => swsian34;
            set
            {
                swsian34 = value;
                OnPropertyChanged(nameof(swSian34));
            }
        }

        private Visibility swsianvisibility34;
        public Visibility swSianVisibility34
        {
            get => swsianvisibility34;
            set
            {
                swsianvisibility34 = value;
                OnPropertyChanged(nameof(swSianVisibility34));
            }
        }

        private bool swsian35;
        /// <summary>
        /// Like every other SIAN pair, this one is independent of the pair that follows it.
        /// </summary>
        public bool swSian35
        {
            get => swsian35;
            set
            {
                swsian35 = value;
                OnPropertyChanged(nameof(swSian35));
            }
        }

        private Visibility swsianvisibility35;
        public Visibility swSianVisibility35
        {
            get => swsianvisibility35;
            set
            {
                swsianvisibility35 = value;
                OnPropertyChanged(nameof(swSianVisibility35));
            }
        }

        private bool swsian36;
        public bool swSian36
        {
            get => swsian36;
            set
            {
                swsian36 = value;
                OnPropertyChanged(nameof(swSian36));
            }
        }

        private Visibility swsianvisibility36;
        public Visibility swSianVisibility36
        {
            get => swsianvisibility36;
            set
            {
                swsianvisibility36 = value;
                OnPropertyChanged(nameof(swSianVisibility36));
            }
        }

        /// <summary>
        /// A plain auto-property without notification. It is stored separately from swSian35 and
        /// swSian36, so setting either of those does not change it.
        /// </summary>
        public bool swSian3536 { get; set; }

        private bool swsian37;
        public bool swSian37
        {
            get => swsian37;
            set
            {
                swsian37 = value;
                OnPropertyChanged(nameof(swSian37));
            }
        }

        private Visibility swsianvisibility37;
        public Visibility swSianVisibility37
        {
            get => swsianvisibility37;
            set
            {
                swsianvisibility37 = value;
                OnPropertyChanged(nameof(swSianVisibility37));
            }
        }

        private bool swsian38;
        public bool swSian38
        {
            get => swsian38;
            set
            {
                swsian38 = value;
                OnPropertyChanged(nameof(swSian38));
            }
        }

        private Visibility swsianvisibility38;
        public Visibility swSianVisibility38
        {
            get => swsianvisibility38;
            set
            {
                swsianvisibility38 = value;
                OnPropertyChanged(nameof(swSianVisibility38));
            }
        }

        private bool swsian39;
        /// <summary>
        /// This pair follows the same rule: the bool and the Visibility are each set on their own.
        /// </summary>
        public bool swSian39
        {
            get => swsian39;
            set
            {
                swsian39 = value;
                OnPropertyChanged(nameof(swSian39));
            }
        }

        private Visibility swsianvisibility39;
        public Visibility swSianVisibility39
        {
            get => swsianvisibility39;
            set
            {
                swsianvisibility39 = value;
                OnPropertyChanged(nameof(swSianVisibility39));
            }
        }

        private bool swsian40;
        public bool swSian40
        {
            get => swsian40;
            set
            {
                swsian40 = value;
                OnPropertyChanged(nameof(swSian40));
            }
        }

        private Visibility swsianvisibility40;
        public Visibility swSianVisibility40
        {
            get => swsianvisibility40;
            set
            {
                swsianvisibility40 = value;
                OnPropertyChanged(nameof(swSianVisibility40));
            }
        }

        private bool swsian41;
        public bool swSian41
        {
            get => swsian41;
            set
            {
                swsian41 = value;
                OnPropertyChanged(nameof(swSian41));
            }
        }

        private Visibility swsianvisibility41;
        public Visibility swSianVisibility41
        {
            get => swsianvisibility41;
            set
            {
                swsianvisibility41 = value;
                OnPropertyChanged(nameof(swSianVisibility41));
            }
        }

        private bool swsian42;
        public bool swSian42
        {
            get => swsian42;
            set
            {
                swsian42 = value;
                OnPropertyChanged(nameof(swSian42));
            }
        }

        private Visibility swsianvisibility42;
        public Visibility swSianVisibility42
        {
            get => swsianvisibility42;
            set
            {
                swsianvisibility42 = value;
                OnPropertyChanged(nameof(swSianVisibility42));
            }
        }

        private bool swsian43;
        /// <summary>
        /// This pair follows the same rule: each notifies on assignment.
        /// </summary>
        public bool swSian43
        {
            get => swsian43;
            set
            {
                swsian43 = value;
                OnPropertyChanged(nameof(swSian43));
            }
        }

        private Visibility swsianvisibility43;
        public Visibility swSianVisibility43
        {
            get => swsianvisibility43;
            set
            {
                swsianvisibility43 = value;
                OnPropertyChanged(nameof(swSianVisibility43));
            }
        }

        private bool swsian44;
        public bool swSian44
        {
            get => swsian44;
            set
            {
                swsian44 = value;
                OnPropertyChanged(nameof(swSian44));
            }
        }

        private Visibility swsianvisibility44;
        public Visibility swSianVisibility44
        {
            get => swsianvisibility44;
            set
            {
                swsianvisibility44 = value;
                OnPropertyChanged(nameof(swSianVisibility44));
            }
        }

        private bool swsian45;
        /// <summary>
        /// This switch notifies on every assignment, like the other SIAN switches.
        /// </summary>
        public bool swSian45
        {
            get => swsian45;
            set
            {
                swsian45 = value;
                OnPropertyChanged(nameof(swSian45));
            }
        }
        #endregion
    }
}
