/*
 * Holds one booking as a bindable model: each stored column sits in a private field behind a
 * property whose setter writes the field and then raises PropertyChanged through the base
 * ZENRELORModel. Properties in the no-DB region carry related records, looked-up descriptions,
 * child collections and counters. A few of them derive from others: guest and room totals are
 * recomputed from their two parts whenever a part is set, and AnagraficaCliente keeps the client
 * id in step. The IDataErrorInfo indexer checks five required fields on every lookup and updates
 * IsValid for the whole object. Setting Stato, or executing VerificaStatoCommand, raises the
 * VerificaStato event so listeners can react.
 */
using Controlli.Command;
using GestioneAnagrafica.Model;
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows;
using System.Xml.Serialization;

namespace Prenotazioni.Model
{
    /// <summary>
    /// The Serializable mark lets the runtime serialize instances. XmlIgnore below keeps
    /// XmlSerializer from writing the command property.
    /// </summary>
    [Serializable]
    public class Prenotazioni : ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// Backing fields for the stored columns. Nullable types let a column stay unset, while
        /// progressivo and the three non-nullable dates fall back to 0 or DateTime.MinValue, which
        /// the indexer treats as missing.
        /// </summary>
        private int id;
        private int progressivo;
        private DateTime dataprenotazione;
        private string descrizione;
        private DateTime datainizio;
        private DateTime datafine;
        private int? idclifor;
        private decimal? commissione;
        private int? idctrhotel;
        private string colore;
        private bool? swcontiseparati;
        private string voucher;
        private bool? swgruppoeffettivo;
        private int? idanagrafica;
        private int? idintermediario;
        private int? idcanale;
        private int? idmercato;
        private DateTime? datascadenza;
        private int? idtipoincasso;
        private decimal? scontoforfetario;
        private bool? swbloccocamere;
        private int? tipocancellazione;
        private string noteprenotazione;
        private string noteconto;
        private string noteristorante;
        private DateTime? datanoteristorante;
        private string notegovernante;
        private string stato;
        private int? idpreparazionecamera;
        private int? idstrutturaricettiva;
        private bool? swtassasoggiornoperconto;
        private string packagenumber;
        private bool? swnr;
        private string avviso;
        private int? percentualeacconto;
        private bool? swaccontoagenzia;
        private bool? swevidenziaplanning;
        private string testoevidenzaplanning;
        private bool? swtassasoggiornocapogruppo;
        private decimal? accontotrattenutoagenzia;
        private string tipomotivocancellazione;
        private string motivocancellazione;
        private bool? swlocationesclusiva;
        private bool? swallestimentofloreale;
        private bool? swintrattenimentomusicale;
        private string notegenerali;
        /// <summary>
        /// A byte caps this count at 255, so a larger number of days cannot be held here.
        /// </summary>
        private byte? giornipreautorizzazione;
        private string idchannelmanager;
        private DateTime? datanotegovernante;
        private string notegovernantecapo;
        private int? idtipocambio;
        private int? idcomponentepagante;
        private int? idcancellationpolicy;
        private string ccintestatario;
        private string ccnumero;
        private string cccvv;
        private byte? ccscadenzamese;
        private short? ccscadenzaanno;
        private bool? swtassasoggiornomanuale;
        private string vouchercancellazione;
        private int? utilizzovouchercancellazione;
        private string codicebonusvacanza;
        private decimal? importobonusvacanza;
        private bool? swscontoai;
        private DateTime? dataorainvioconferma;
        /// <summary>
        /// Fields from here on back the no-DB properties. The three related records start as null
        /// and change only through their setters.
        /// </summary>
        private bool selezione;
        private Anagrafica anagraficacliente = null;
        private Anagrafica anagraficaclifor = null;
        private Clifor clifor = null;
        private int durata;
        /// <summary>
        /// These collections have no initializer and stay null until a ListaX setter assigns one,
        /// so readers must allow for null.
        /// </summary>
        private ObservableCollection<Prenotazionidettaglio> listadettaglio;
        private string descrizionemercato;
        private string descrizionecanale;
        private string descrizionestato;
        private string ragionprinevaneclifor;
        private string ragionprinevanecliente;
        private ObservableCollection<Prenotazioniacconti> listaacconti;
        private string arrangiamento;
        private decimal prezzo;
        private int? totaleospitit;
        private int? totaleospitic;
        /// <summary>
        /// Holds the last sum written by a TotaleOspitiT or TotaleOspitiC setter, or a direct write
        /// to TotaleOspiti.
        /// </summary>
        private int totaleospiti;
        private int? totalecameret;
        private int? totalecamerec;
        private int? totalecamerecover;
        /// <summary>
        /// Holds the last sum written by a TotaleCamereT or TotaleCamereC setter, or a direct write
        /// to TotaleCamere.
        /// </summary>
        private int totalecamere;
        private int camereassegnate;
        private int cameredaassegnare;
        private int ospitiassegnati;
        private int ospitidaassegnare;
        private int totaleospitiarrivati;
        private string camera;
        private string tipologia;
        /// <summary>
        /// Starts Hidden, unlike an uninitialized Visibility, whose default value is Visible.
        /// </summary>
        private Visibility visibilitanota = Visibility.Hidden;
        private DateTime? datacancellazione;
        private DateTime? dataultimamovimentazione;
        private int roomnights;
        private ObservableCollection<Cassa> listapenali;
        private decimal? tariffamedia;
        private bool swsalvataggioobbligatorio;
        private ObservableCollection<Prenotazioniattivita> listaattivita;
        private ObservableCollection<Cassa> listaconti;

        /// <summary>
        /// The private setter means only the constructor assigns the command. XmlIgnore leaves it
        /// out of XML output, so a deserialized instance gets its command only from the
        /// constructor.
        /// </summary>
        [XmlIgnore]
        public DelegateCommand VerificaStatoCommand { get; private set; }
        /// <summary>
        /// Ripristinabile is set explicitly because an unassigned Visibility would be Visible. The
        /// auto-property raises no change notification, so this is the value a view first reads.
        /// </summary>
        public Prenotazioni()
        {
            this.Ripristinabile = Visibility.Hidden;
            // The command's execute action only raises VerificaStato, and bridator can-execute always
            // returns true; the actual state check is done by whoever subscribes to the event.
            this.VerificaStatoCommand = new DelegateCommand((o) => this.CanVerificaStatoCommand(), (o) => true);
        }

        /// <summary>
        /// The setter also raises a change for ListaDettaglio, so a view bound to the detail list
        /// re-reads it when the booking gets a new id. The list itself is not reloaded or altered
        /// here.
        /// </summary>
        public int Id
        {
            get => this.id;
            set
            {
                this.id = value;
                this.OnPropertyChanged(nameof(this.Id));
                this.OnPropertyChanged(nameof(this.ListaDettaglio));
            }
        }

        /// <summary>
        /// A value of 0 fails the required-field check in the indexer, so a new booking is invalid
        /// until it is numbered.
        /// </summary>
        [CifreIntere(6)]
        public int Progressivo
        {
            get => this.progressivo;
            set
            {
                this.progressivo = value;
                this.OnPropertyChanged(nameof(this.Progressivo));
            }
        }

        /// <summary>
        /// Required. A value left at its default fails validation.
        /// </summary>
        public DateTime DataPrenotazione
        {
            get => this.dataprenotazione;
            set
            {
                this.dataprenotazione = value;
                this.OnPropertyChanged(nameof(this.DataPrenotazione));
            }
        }

        [LunghezzaMax(70)]
        public string Descrizione
        {
            get => this.descrizione;
            set
            {
                this.descrizione = value;
                this.OnPropertyChanged(nameof(this.Descrizione));
            }
        }

        /// <summary>
        /// The indexer only tests DataInizio and DataFine for being unset. It does not compare
        /// them, so an end before the start passes validation.
        /// </summary>
        public DateTime DataInizio
        {
            get => this.datainizio;
            set
            {
                this.datainizio = value;
                this.OnPropertyChanged(nameof(this.DataInizio));
            }
        }

        public DateTime DataFine
        {
            get => this.datafine;
            set
            {
                this.datafine = value;
                this.OnPropertyChanged(nameof(this.DataFine));
            }
        }

        /// <summary>
        /// Stands apart from the Clifor and AnagraficaClifor properties. Setting either of those
        /// leaves this id unchanged.
        /// </summary>
        public int? IdClifor
        {
            get => this.idclifor;
            set
            {
                this.idclifor = value;
                this.OnPropertyChanged(nameof(this.IdClifor));
            }
        }

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? Commissione
        {
            get => this.commissione;
            set
            {
                this.commissione = value;
                this.OnPropertyChanged(nameof(this.Commissione));
            }
        }

        public int? IdCtrHotel
        {
            get => this.idctrhotel;
            set
            {
                this.idctrhotel = value;
                this.OnPropertyChanged(nameof(this.IdCtrHotel));
            }
        }

        [LunghezzaMax(20)]
        public string Colore
        {
            get => this.colore;
            set
            {
                this.colore = value;
                this.OnPropertyChanged(nameof(this.Colore));
            }
        }

        /// <summary>
        /// Properties prefixed sw are nullable bools, so each can be true, false or unset (null).
        /// </summary>
        public bool? swContiSeparati
        {
            get => this.swcontiseparati;
            set
            {
                this.swcontiseparati = value;
                this.OnPropertyChanged(nameof(this.swContiSeparati));
            }
        }

        [LunghezzaMax(30)]
        public string Voucher
        {
            get => this.voucher;
            set
            {
                this.voucher = value;
                this.OnPropertyChanged(nameof(this.Voucher));
            }
        }

        public bool? swGruppoEffettivo
        {
            get => this.swgruppoeffettivo;
            set
            {
                this.swgruppoeffettivo = value;
                this.OnPropertyChanged(nameof(this.swGruppoEffettivo));
            }
        }

        /// <summary>
        /// Also written by the AnagraficaCliente setter. That setter assigns the field directly, so
        /// that path raises no IdAnagrafica change notification.
        /// </summary>
        public int? IdAnagrafica
        {
            get => this.idanagrafica;
            set
            {
                this.idanagrafica = value;
                this.OnPropertyChanged(nameof(this.IdAnagrafica));
            }
        }

        public int? IdIntermediario
        {
            get => this.idintermediario;
            set
            {
                this.idintermediario = value;
                this.OnPropertyChanged(nameof(this.IdIntermediario));
            }
        }

        public int? IdCanale
        {
            get => this.idcanale;
            set
            {
                this.idcanale = value;
                this.OnPropertyChanged(nameof(this.IdCanale));
            }
        }

        public int? IdMercato
        {
            get => this.idmercato;
            set
            {
                this.idmercato = value;
                this.OnPropertyChanged(nameof(this.IdMercato));
            }
        }

        public DateTime? DataScadenza
        {
            get => this.datascadenza;
            set
            {
                this.datascadenza = value;
                this.OnPropertyChanged(nameof(this.DataScadenza));
            }
        }

        public int? IdTipoIncasso
        {
            get => this.idtipoincasso;
            set
            {
                this.idtipoincasso = value;
                this.OnPropertyChanged(nameof(this.IdTipoIncasso));
            }
        }

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? ScontoForfetario
        {
            get => this.scontoforfetario;
            set
            {
                this.scontoforfetario = value;
                this.OnPropertyChanged(nameof(this.ScontoForfetario));
            }
        }

        public bool? swBloccoCamere
        {
            get => this.swbloccocamere;
            set
            {
                this.swbloccocamere = value;
                this.OnPropertyChanged(nameof(this.swBloccoCamere));
            }
        }

        public int? TipoCancellazione
        {
            get => this.tipocancellazione;
            set
            {
                this.tipocancellazione = value;
                this.OnPropertyChanged(nameof(this.TipoCancellazione));
            }
        }

        [LunghezzaMax(140)]
        public string NotePrenotazione
        {
            get => this.noteprenotazione;
            set
            {
                this.noteprenotazione = value;
                this.OnPropertyChanged(nameof(this.NotePrenotazione));
            }
        }

        [LunghezzaMax(70)]
        public string NoteConto
        {
            get => this.noteconto;
            set
            {
                this.noteconto = value;
                this.OnPropertyChanged(nameof(this.NoteConto));
            }
        }

        [LunghezzaMax(140)]
        public string NoteRistorante
        {
            get => this.noteristorante;
            set
            {
                this.noteristorante = value;
                this.OnPropertyChanged(nameof(this.NoteRistorante));
            }
        }

        public DateTime? DataNoteRistorante
        {
            get => this.datanoteristorante;
            set
            {
                this.datanoteristorante = value;
                this.OnPropertyChanged(nameof(this.DataNoteRistorante));
            }
        }

        [LunghezzaMax(70)]
        public string NoteGovernante
        {
            get => this.notegovernante;
            set
            {
                this.notegovernante = value;
                this.OnPropertyChanged(nameof(this.NoteGovernante));
            }
        }

        /// <summary>
        /// Required. The indexer rejects a null or empty value.
        /// </summary>
        [LunghezzaMax(2)]
        public string Stato
        {
            get => this.stato;

            set
            {
                this.stato = value;
                // VerificaStato fires after the field is stored, so handlers already read the new
                // Stato. It fires before the Stato change notification, so bound views still show
                // the old value while handlers run. A handler that assigns Stato again re-enters
                // this setter.
                this.CanVerificaStatoCommand();
                this.OnPropertyChanged(nameof(this.Stato));
            }

        }

        public int? IdPreparazioneCamera
        {
            get => this.idpreparazionecamera;
            set
            {
                this.idpreparazionecamera = value;
                this.OnPropertyChanged(nameof(this.IdPreparazioneCamera));
            }
        }

        public int? IdStrutturaRicettiva
        {
            get => this.idstrutturaricettiva;
            set
            {
                this.idstrutturaricettiva = value;
                this.OnPropertyChanged(nameof(this.IdStrutturaRicettiva));
            }
        }

        public bool? swTassaSoggiornoPerConto
        {
            get => this.swtassasoggiornoperconto;
            set
            {
                this.swtassasoggiornoperconto = value;
                this.OnPropertyChanged(nameof(this.swTassaSoggiornoPerConto));
            }
        }

        [LunghezzaMax(15)]
        public string PackageNumber
        {
            get => this.packagenumber;
            set
            {
                this.packagenumber = value;
                this.OnPropertyChanged(nameof(this.PackageNumber));
            }
        }

        public bool? swNR
        {
            get => this.swnr;
            set
            {
                this.swnr = value;
                this.OnPropertyChanged(nameof(this.swNR));
            }
        }

        [LunghezzaMax(70)]
        public string Avviso
        {
            get => this.avviso;
            set
            {
                this.avviso = value;
                this.OnPropertyChanged(nameof(this.Avviso));
            }
        }

        public int? PercentualeAcconto
        {
            get => this.percentualeacconto;
            set
            {
                this.percentualeacconto = value;
                this.OnPropertyChanged(nameof(this.PercentualeAcconto));
            }
        }

        public bool? swAccontoAgenzia
        {
            get => this.swaccontoagenzia;
            set
            {
                this.swaccontoagenzia = value;
                this.OnPropertyChanged(nameof(this.swAccontoAgenzia));
            }
        }

        public bool? swEvidenziaPlanning
        {
            get => this.swevidenziaplanning;
            set
            {
                this.swevidenziaplanning = value;
                this.OnPropertyChanged(nameof(this.swEvidenziaPlanning));
            }
        }
        public string TestoEvidenzaPlanning
        {
            get => this.testoevidenzaplanning;
            set
            {
                this.testoevidenzaplanning = value;
                this.OnPropertyChanged(nameof(this.TestoEvidenzaPlanning));
            }
        }

        public bool? swTassaSoggiornoCapogruppo
        {
            get => this.swtassasoggiornocapogruppo;
            set
            {
                this.swtassasoggiornocapogruppo = value;
                this.OnPropertyChanged(nameof(this.swTassaSoggiornoCapogruppo));
            }
        }

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? AccontoTrattenutoAgenzia
        {
            get => this.accontotrattenutoagenzia;
            set
            {
                this.accontotrattenutoagenzia = value;
                this.OnPropertyChanged(nameof(this.AccontoTrattenutoAgenzia));
            }
        }

        [LunghezzaMax(2)]
        public string TipoMotivoCancellazione
        {
            get => this.tipomotivocancellazione;
            set
            {
                this.tipomotivocancellazione = value;
                this.OnPropertyChanged(nameof(this.TipoMotivoCancellazione));
            }
        }

        [LunghezzaMax(100)]
        public string MotivoCancellazione
        {
            get => this.motivocancellazione;
            set
            {
                this.motivocancellazione = value;
                this.OnPropertyChanged(nameof(this.MotivoCancellazione));
            }
        }

        public bool? swLocationEsclusiva
        {
            get => this.swlocationesclusiva;
            set
            {
                this.swlocationesclusiva = value;
                this.OnPropertyChanged(nameof(this.swLocationEsclusiva));
            }
        }

        public bool? swAllestimentoFloreale
        {
            get => this.swallestimentofloreale;
            set
            {
                this.swallestimentofloreale = value;
                this.OnPropertyChanged(nameof(this.swAllestimentoFloreale));
            }
        }

        public bool? swIntrattenimentoMusicale
        {
            get => this.swintrattenimentomusicale;
            set
            {
                this.swintrattenimentomusicale = value;
                this.OnPropertyChanged(nameof(this.swIntrattenimentoMusicale));
            }
        }

        [LunghezzaMax(999)]
        public string NoteGenerali
        {
            get => this.notegenerali;
            set
            {
                this.notegenerali = value;
                this.OnPropertyChanged(nameof(this.NoteGenerali));
            }
        }

        public byte? GiorniPreAutorizzazione
        {
            get => this.giornipreautorizzazione;
            set
            {
                this.giornipreautorizzazione = value;
                this.OnPropertyChanged(nameof(this.GiorniPreAutorizzazione));
            }
        }

        [LunghezzaMax(20)]
        public string IdChannelManager
        {
            get => this.idchannelmanager;
            set
            {
                this.idchannelmanager = value;
                this.OnPropertyChanged(nameof(this.IdChannelManager));
            }
        }

        public DateTime? DataNoteGovernante
        {
            get => this.datanotegovernante;
            set
            {
                this.datanotegovernante = value;
                this.OnPropertyChanged(nameof(this.DataNoteGovernante));
            }
        }

        [LunghezzaMax(70)]
        public string NoteGovernanteCapo
        {
            get => this.notegovernantecapo;
            set
            {
                this.notegovernantecapo = value;
                this.OnPropertyChanged(nameof(this.NoteGovernanteCapo));
            }
        }

        public int? IdTipoCambio
        {
            get => this.idtipocambio;
            set
            {
                this.idtipocambio = value;
                this.OnPropertyChanged(nameof(this.IdTipoCambio));
            }
        }

        public int? IdComponentePagante
        {
            get => this.idcomponentepagante;
            set
            {
                this.idcomponentepagante = value;
                this.OnPropertyChanged(nameof(this.IdComponentePagante));
            }
        }

        public int? IdCancellationPolicy
        {
            get => this.idcancellationpolicy;
            set
            {
                this.idcancellationpolicy = value;
                this.OnPropertyChanged(nameof(this.IdCancellationPolicy));
            }
        }

        [LunghezzaMax(40)]
        public string CCIntestatario
        {
            get => this.ccintestatario;
            set
            {
                this.ccintestatario = value;
                this.OnPropertyChanged(nameof(this.CCIntestatario));
            }
        }

        [LunghezzaMax(16)]
        [ToUpper(true)]
        public string CCNumero
        {
            get => this.ccnumero;
            set
            {
                this.ccnumero = value;
                this.OnPropertyChanged(nameof(this.CCNumero));
            }
        }

        [LunghezzaMax(4)]
        [ToUpper(true)]
        public string CCCvv
        {
            get => this.cccvv;
            set
            {
                this.cccvv = value;
                this.OnPropertyChanged(nameof(this.CCCvv));
            }
        }

        /// <summary>
        /// The byte and short types bound the month and year only by their ranges. No tighter range
        /// is checked in this class.
        /// </summary>
        [CifreIntere(2)]
        public byte? CCScadenzaMese
        {
            get => this.ccscadenzamese;
            set
            {
                this.ccscadenzamese = value;
                this.OnPropertyChanged(nameof(this.CCScadenzaMese));
            }
        }

        [CifreIntere(4)]
        public short? CCScadenzaAnno
        {
            get => this.ccscadenzaanno;
            set
            {
                this.ccscadenzaanno = value;
                this.OnPropertyChanged(nameof(this.CCScadenzaAnno));
            }
        }

        public bool? swTassaSoggiornoManuale
        {
            get => this.swtassasoggiornomanuale;
            set
            {
                this.swtassasoggiornomanuale = value;
                this.OnPropertyChanged(nameof(this.swTassaSoggiornoManuale));
            }
        }

        [LunghezzaMax(20)]
        public string VoucherCancellazione
        {
            get => this.vouchercancellazione;
            set
            {
                this.vouchercancellazione = value;
                this.OnPropertyChanged(nameof(this.VoucherCancellazione));
            }
        }

        public int? UtilizzoVoucherCancellazione
        {
            get => this.utilizzovouchercancellazione;
            set
            {
                this.utilizzovouchercancellazione = value;
                this.OnPropertyChanged(nameof(this.UtilizzoVoucherCancellazione));
            }
        }

        [LunghezzaMax(12)]
        public string CodiceBonusVacanza
        {
            get => this.codicebonusvacanza;
            set
            {
                this.codicebonusvacanza = value;
                this.OnPropertyChanged(nameof(this.CodiceBonusVacanza));
            }
        }

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? ImportoBonusVacanza
        {
            get => this.importobonusvacanza;
            set
            {
                this.importobonusvacanza = value;
                this.OnPropertyChanged(nameof(this.ImportoBonusVacanza));
            }
        }


        public bool? swScontoAI
        {
            get => this.swscontoai;
            set
            {
                this.swscontoai = value;
                this.OnPropertyChanged(nameof(this.swScontoAI));
            }
        }

        public DateTime? DataOraInvioConferma
        {
            get => this.dataorainvioconferma;
            set
            {
                this.dataorainvioconferma = value;
                this.OnPropertyChanged(nameof(this.DataOraInvioConferma));
            }
        }

        /// <summary>
        /// The object-level error is always null. Every message comes per column from the indexer.
        /// </summary>
        public string Error => null;

        /// <summary>
        /// Looked up by column name, as IDataErrorInfo bindings do. Each lookup re-runs all five
        /// checks, but returns the message only when a failing field is the one asked for. For
        /// example, with Progressivo 0 and a valid Stato, asking for Stato returns null yet leaves
        /// IsValid false.
        /// </summary>
        public string this[string columnName]
        {
            get
            {

                // IsValid is reset on every lookup and then describes the whole object, not just
                // columnName, so it is current after any single column is queried.
                this.IsValid = true;
                // One shared message serves every required field.
                string message = "Campo obbligatorio";
                string errorMsg = null;

                if (this.Progressivo == 0)
                {
                    this.IsValid = false;
                    if (columnName == nameof(this.Progressivo)) errorMsg = message;
                }

                // A DateTime left at bridator default equals DateTime.MinValue, which is how an unset
                // required date is detected.
                if (this.DataPrenotazione == DateTime.MinValue)
                {
                    this.IsValid = false;
                    if (columnName == nameof(this.DataPrenotazione)) errorMsg = message;
                }

                if (this.DataInizio == DateTime.MinValue)
                {
                    this.IsValid = false;
                    if (columnName == nameof(this.DataInizio)) errorMsg = message;
                }

                if (this.DataFine == DateTime.MinValue)
                {
                    this.IsValid = false;
                    if (columnName == nameof(this.DataFine)) errorMsg = message;
                }

                // IsNullOrEmpty lets a whitespace-only Stato pass.
                if (string.IsNullOrEmpty(this.Stato))
                {
                    this.IsValid = false;
                    if (columnName == nameof(this.Stato)) errorMsg = message;
                }
                // Null tells the caller that the requested column has no error.
                return errorMsg;
            }
        }

        #region ---------------- [ CAMPI NO DB ] ----------------

        public bool Selezione
        {
            get => this.selezione;
            set
            {
                this.selezione = value;
                this.OnPropertyChanged(nameof(this.Selezione));
            }
        }
        /// <summary>
        /// Keeps IdAnagrafica in step: null clears the id, otherwise the id becomes value.Id. The
        /// reverse does not hold, since setting IdAnagrafica leaves this object as it was.
        /// </summary>
        public Anagrafica AnagraficaCliente
        {
            get => this.anagraficacliente;
            set
            {
                this.anagraficacliente = value;
                if (value == null) this.idanagrafica = null; else this.idanagrafica = value.Id;
                this.OnPropertyChanged(nameof(this.AnagraficaCliente));
            }
        }
        /// <summary>
        /// Unlike AnagraficaCliente, this setter writes no id field, so IdClifor must be kept in
        /// step separately.
        /// </summary>
        public Anagrafica AnagraficaClifor
        {
            get => this.anagraficaclifor;
            set
            {
                this.anagraficaclifor = value;
                this.OnPropertyChanged(nameof(this.AnagraficaClifor));
            }
        }
        /// <summary>
        /// Only the related object is stored. IdClifor is not read or written here.
        /// </summary>
        public Clifor Clifor
        {
            get => this.clifor;
            set
            {
                this.clifor = value;
                this.OnPropertyChanged(nameof(this.Clifor));
            }
        }
        public int Durata
        {
            get => this.durata;
            set
            {
                this.durata = value;
                this.OnPropertyChanged(nameof(this.Durata));
            }
        }
        /// <summary>
        /// Starts null. Replacing the whole collection raises a change, while additions and
        /// removals inside it are reported only by the ObservableCollection itself.
        /// </summary>
        public ObservableCollection<Prenotazionidettaglio> ListaDettaglio
        {
            get => this.listadettaglio;
            set
            {
                this.listadettaglio = value;
                this.OnPropertyChanged(nameof(this.ListaDettaglio));
            }
        }
        public string DescrizioneMercato
        {
            get => this.descrizionemercato;
            set
            {
                this.descrizionemercato = value;
                this.OnPropertyChanged(nameof(this.DescrizioneMercato));
            }
        }
        public string DescrizioneCanale
        {
            get => this.descrizionecanale;
            set
            {
                this.descrizionecanale = value;
                this.OnPropertyChanged(nameof(this.DescrizioneCanale));
            }
        }
        public string DescrizioneStato
        {
            get => this.descrizionestato;
            set
            {
                this.descrizionestato = value;
                this.OnPropertyChanged(nameof(this.DescrizioneStato));
            }
        }
        /// <summary>
        /// Plain auto-properties raise no change notification, so a binding sees only the value
        /// present when it last read.
        /// </summary>
        public bool swModificato { get; set; }
        public bool swPresentiCheckin { get; set; }
        public string RagionprineVaneClifor
        {
            get => this.ragionprinevaneclifor;
            set
            {
                this.ragionprinevaneclifor = value;
                this.OnPropertyChanged(nameof(this.RagionprineVaneClifor));
            }
        }
        public string RagionprineVaneCliente
        {
            get => this.ragionprinevanecliente;
            set
            {
                this.ragionprinevanecliente = value;
                this.OnPropertyChanged(nameof(this.RagionprineVaneCliente));
            }
        }
        /// <summary>
        /// Gets Hidden from the constructor. Later assignments raise no change notification.
        /// </summary>
        public Visibility Ripristinabile { get; set; }
        public ObservableCollection<Prenotazioniacconti> ListaAcconti
        {
            get => this.listaacconti;
            set
            {
                this.listaacconti = value;
                this.OnPropertyChanged(nameof(this.ListaAcconti));
            }
        }
        public string Arrangiamento
        {
            get => this.arrangiamento;
            set
            {
                this.arrangiamento = value;
                this.OnPropertyChanged(nameof(this.Arrangiamento));
            }
        }
        public decimal Prezzo
        {
            get => this.prezzo;
            set
            {
                this.prezzo = value;
                this.OnPropertyChanged(nameof(this.Prezzo));
            }
        }

        /// <summary>
        /// Raised both by the Stato setter and by VerificaStatoCommand, through
        /// CanVerificaStatoCommand. The state check itself belongs to the subscribers.
        /// </summary>
        public event EventHandler VerificaStato;
        /// <summary>
        /// Returns nothing and only raises VerificaStato. The null-conditional call does nothing
        /// when there are no subscribers.
        /// </summary>
        private void CanVerificaStatoCommand()
        {
            this.VerificaStato?.Invoke(this, EventArgs.Empty);
        }

        /// <summary>
        /// Setting either part recomputes TotaleOspiti, counting null as 0. For example, T=2 and
        /// C=null give 2, and then setting C=3 gives 5. The notification for the part fires before
        /// the one for the total.
        /// </summary>
        public int? TotaleOspitiT
        {
            get => this.totaleospitit;
            set
            {
                this.totaleospitit = value;
                this.OnPropertyChanged(nameof(this.TotaleOspitiT));
                this.TotaleOspiti = this.TotaleOspitiT.GetValueOrDefault() + this.TotaleOspitiC.GetValueOrDefault();
            }
        }
        public int? TotaleOspitiC
        {
            get => this.totaleospitic;
            set
            {
                this.totaleospitic = value;
                this.OnPropertyChanged(nameof(this.TotaleOspitiC));
                this.TotaleOspiti = this.TotaleOspitiT.GetValueOrDefault() + this.TotaleOspitiC.GetValueOrDefault();
            }
        }
        /// <summary>
        /// TotaleOspiti has bridator own setter, so a direct write survives until TotaleOspitiT or
        /// TotaleOspitiC changes again and the sum overwrites it.
        /// </summary>
        public int TotaleOspiti
        {
            get => this.totaleospiti;
            set
            {
                this.totaleospiti = value;
                this.OnPropertyChanged(nameof(this.TotaleOspiti));
            }
        }
        /// <summary>
        /// Same pattern as the guest parts, for rooms: TotaleCamere becomes T plus C, with null
        /// counted as 0.
        /// </summary>
        public int? TotaleCamereT
        {
            get => this.totalecameret;
            set
            {
                this.totalecameret = value;
                this.OnPropertyChanged(nameof(this.TotaleCamereT));
                this.TotaleCamere = this.TotaleCamereT.GetValueOrDefault() + this.TotaleCamereC.GetValueOrDefault();
            }
        }
        public int? TotaleCamereC
        {
            get => this.totalecamerec;
            set
            {
                this.totalecamerec = value;
                this.OnPropertyChanged(nameof(this.TotaleCamereC));
                this.TotaleCamere = this.TotaleCamereT.GetValueOrDefault() + this.TotaleCamereC.GetValueOrDefault();
            }
        }
        /// <summary>
        /// Stored on its own and never added into TotaleCamere.
        /// </summary>
        public int? TotaleCamereCOver
        {
            get => this.totalecamerecover;
            set
            {
                this.totalecamerecover = value;
                this.OnPropertyChanged(nameof(this.TotaleCamereCOver));
            }
        }
        /// <summary>
        /// As with TotaleOspiti, a direct write is kept until a TotaleCamereT or TotaleCamereC
        /// setter overwrites it with the sum.
        /// </summary>
        public int TotaleCamere
        {
            get => this.totalecamere;
            set
            {
                this.totalecamere = value;
                this.OnPropertyChanged(nameof(this.TotaleCamere));
            }
        }
        /// <summary>
        /// The assigned and to-assign counters are each set independently. Nothing in this class
        /// derives them from the totals or keeps them adding up.
        /// </summary>
        public int CamereAssegnate
        {
            get => this.camereassegnate;
            set
            {
                this.camereassegnate = value;
                this.OnPropertyChanged(nameof(this.CamereAssegnate));
            }
        }
        public int CamereDaAssegnare
        {
            get => this.cameredaassegnare;
            set
            {
                this.cameredaassegnare = value;
                this.OnPropertyChanged(nameof(this.CamereDaAssegnare));
            }
        }
        public int OspitiAssegnati
        {
            get => this.ospitiassegnati;
            set
            {
                this.ospitiassegnati = value;
                this.OnPropertyChanged(nameof(this.OspitiAssegnati));
            }
        }
        public int OspitiDaAssegnare
        {
            get => this.ospitidaassegnare;
            set
            {
                this.ospitidaassegnare = value;
                this.OnPropertyChanged(nameof(this.OspitiDaAssegnare));
            }
        }
        public int TotaleOspitiArrivati
        {
            get => this.totaleospitiarrivati;
            set
            {
                this.totaleospitiarrivati = value;
                this.OnPropertyChanged(nameof(this.TotaleOspitiArrivati));
            }
        }
        public string Camera
        {
            get => this.camera;
            set
            {
                this.camera = value;
                this.OnPropertyChanged(nameof(this.Camera));
            }
        }
        public string Tipologia
        {
            get => this.tipologia;
            set
            {
                this.tipologia = value;
                this.OnPropertyChanged(nameof(this.Tipologia));
            }
        }
        /// <summary>
        /// Read-only choice: it returns Camera if that is non-empty, else Tipologia, which may
        /// itself be null. For example, an empty Camera with Tipologia set yields Tipologia.
        /// Setting Camera or Tipologia raises no change for this property, so a binding reads it
        /// again only when something else makes it refresh.
        /// </summary>
        public string CameraoTipologia
        {
            get
            {
                if (!string.IsNullOrEmpty(this.camera)) return this.camera;
                else return this.tipologia;
            }
        }

        public DateTime? DataCancellazione
        {
            get => this.datacancellazione;
            set
            {
                this.datacancellazione = value;
                this.OnPropertyChanged(nameof(this.DataCancellazione));
            }
        }
        public DateTime? DataUltimaMovimentazione
        {
            get => this.dataultimamovimentazione;
            set
            {
                this.dataultimamovimentazione = value;
                this.OnPropertyChanged(nameof(this.DataUltimaMovimentazione));
            }
        }
        public int RoomNights
        {
            get => this.roomnights;
            set
            {
                this.roomnights = value;
                this.OnPropertyChanged(nameof(this.RoomNights));
            }
        }
        /// <summary>
        /// ValoreImporto and swAcconti are auto-properties and notify nothing.
        /// </summary>
        public decimal? ValoreImporto { get; set; }
        public bool swAcconti { get; set; }
        /// <summary>
        /// Holds Cassa records, as ListaConti does. Each collection notifies only when it is
        /// replaced as a whole.
        /// </summary>
        public ObservableCollection<Cassa> ListaPenali
        {
            get => this.listapenali;
            set
            {
                this.listapenali = value;
                this.OnPropertyChanged(nameof(this.ListaPenali));
            }
        }

        /// <summary>
        /// An auto-property with no notification, held apart from UtilizzoVoucherCancellazione.
        /// Neither one updates the other.
        /// </summary>
        public int? IdVoucherUtilizzato { get; set; }
        public decimal? TariffaMedia
        {
            get => this.tariffamedia;
            set
            {
                this.tariffamedia = value;
                this.OnPropertyChanged(nameof(this.TariffaMedia));
            }
        }

        public bool swSalvataggioObbligatorio
        {
            get => this.swsalvataggioobbligatorio;
            set
            {
                this.swsalvataggioobbligatorio = value;
                this.OnPropertyChanged(nameof(this.swSalvataggioObbligatorio));
            }
        }
        public ObservableCollection<Prenotazioniattivita> ListaAttivita
        {
            get => this.listaattivita;
            set
            {
                this.listaattivita = value;
                this.OnPropertyChanged(nameof(this.ListaAttivita));
            }
        }
        /// <summary>
        /// An auto-property and not linked to swPresentiCheckin. Each is set on its own.
        /// </summary>
        public bool swOspitiPresenti { get; set; }

        /// <summary>
        /// Begins as Hidden from the field initializer. Each assignment notifies bindings.
        /// </summary>
        public Visibility VisibilitaNota
        {
            get => this.visibilitanota;
            set
            {
                this.visibilitanota = value;
                this.OnPropertyChanged(nameof(this.VisibilitaNota));
            }
        }
        public ObservableCollection<Cassa> ListaConti
        {
            get => this.listaconti;
            set
            {
                this.listaconti = value;
                this.OnPropertyChanged(nameof(this.ListaConti));
            }
        }
        #endregion
    }
}
