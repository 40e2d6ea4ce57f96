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

namespace Accise.VVModel
{
    public partial class AcciseVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Data access object for the excise tables. It is not exposed to the screens, which see
        /// only the collections and current items below.
        /// </summary>
        AcciseProvider provider;
        #region Stack uusercontrol
        /// <summary>
        /// The screens of the module are kept as a stack, so the most recently pushed control is
        /// the one on top. Pushing and popping must stay paired, or going back returns to the wrong
        /// screen.
        /// </summary>
        public Stack<UserControl> ListaUC;
        /// <summary>
        /// Each field below holds one screen instance of the module. They are public fields, not
        /// properties, so assigning a new instance raises no change notification.
        /// </summary>
        public UCAcciseTabelle UCAT;
        public UCAcciseTabelleDescrizione UCATD;
        public UCAcciseTabelle0521 UCAT0521;
        public UCAcciseTabelle20 UCAT20;
        public UCAcciseTabelle24 UCAT24;
        public UCAcciseTabelleVA UCATVA;
        public UCAcciseAzienda UCAA;
        public UCAcciseRegistri UCAR;
        public UCAcciseEsistenze UCAE;
        public UCAcciseLavorazione UCAL;
        public UCAcciseProduzione UCAP;
        public UCAcciseProduzioneScarico UCAPS;
        public UCAcciseStampe UCAS;
        public UCAcciseContrassegni UCAC;
        public UCAcciseContrassegniAcquisizione UCACA;
        public UCAcciseAcquisizione UCAAC;
        public UCAcciseAcquisizioneListaC UCAACLC;
        public UCAcciseAcquisizioneGestioneC UCAACGC;
        public UCAcciseAcquisizioneListaG UCAACLG;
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
        private int? utfArticoliAccise;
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
        /// Button panel shared by the screens. It is an auto-property, so swapping the panel raises
        /// no notification.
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
            get
            {
                return tipotabella;
            }
            // Stores the code as given, with no check against the known table codes. Screens that
            // filter on this value must handle an unknown or null code.
            set
            {
                tipotabella = value;
                // Raised after the field is written, so handlers that read TipoTabella see the new
                // code.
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
            get
            {
                return sedecorrente;
            }
            // Any setter in this class raises the notification unconditionally, including when the
            // value is unchanged or null. Handlers that reload data on change will therefore run
            // again on every assignment.
            set
            {
                // Setting the current site does not reload SedeValori, ListaRegistri or
                // ListaDocumenti here. Those must be reassigned separately to stay consistent with
                // the selected site.
                sedecorrente = value;
                OnPropertyChanged("SedeCorrente");
            }
        }
        /// <summary>
        /// Parametri di calcolo della sede corrente
        /// </summary>
        public ValoriSede SedeValori
        {
            get
            {
                return sedevalori;
            }
            // The calculation parameters are replaced as a whole object. A change to a field
            // inside it does not raise a notification from this class.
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
            get
            {
                return swsede;
            }
            // The switches prefixed "sw" enable or disable the input fields of a screen. True
            // means the fields can be edited.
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
            get
            {
                return registrocorrente;
            }
            // Changing the register does not reset RegistroAnnoCorrente, so the year record may
            // still belong to the previous register until it is reassigned.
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
            get
            {
                return tiporegistro;
            }
            // Free text with no validation. Whatever a screen compares against must use the same
            // spelling.
            set
            {
                tiporegistro = value;
                OnPropertyChanged("TipoRegistro");
            }
        }
        #endregion

        #region gestione UTF
        /// <summary>
        /// Stock levels shown by the existing-stock screen. Replacing the collection notifies;
        /// editing an item changes only that item.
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
        /// Auto-property without notification. Fill it before binding.
        /// </summary>
        public ObservableCollection<decimal?> ListaCapacita { get; set; }
        #endregion
        #endregion

        #region parametri lavorazione da magazzino
        /// <summary>
        /// Date of the processing run. DateTime is not nullable here, so an unset value is
        /// DateTime.MinValue rather than null.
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
        /// Warehouse holding the raw material that is consumed by the processing run.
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
        /// Warehouse receiving the semi-finished goods produced by the processing run.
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
        /// Nullable, so null means not entered. Arithmetic with a null operand yields null rather
        /// than zero.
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
        /// Nullable quantity. Null propagates through decimal? arithmetic, so check it before
        /// computing totals.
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
        /// Production rows bound to the production grid. Assigning a new list notifies, while edits
        /// inside a row depend on the row type.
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
        /// The Dal and Al bounds are stored independently, and nothing here enforces that Dal is
        /// not after Al.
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
        /// The 01 and 02 triplets hold grade, hydrated and anhydrous values as two separate sets.
        /// All three are nullable, so a null in any of them propagates null through decimal?
        /// arithmetic.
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
        /// Selects whether the average grade is used in production. It only stores the choice.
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
        /// Each unload and load document is paired with a nullable date below. A null date means
        /// that step has no recorded date yet.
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
        /// The totals are stored as given and are not recomputed here from the production rows.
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
        /// Nullable average grade. When it is derived as a quotient of two totals, a zero divisor
        /// throws for decimal, so check the divisor first.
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
        /// The StampaDataDal and StampaDataAl range is not validated here, so an inverted range
        /// passes through to the report.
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
        /// These codes are selected from ListaEsenzioneIva, ListaTotaliRG and ListaIgp. The stored
        /// string is the selected code.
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
        /// Switch used by the print screen for the load and unload register options.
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
        /// True limits the list to stamps that still have a residual quantity.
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
        /// Selected stamp in ListaContrasegni. Replacing the list does not clear this field, so it
        /// may keep pointing at an item that is no longer in the list.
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
        /// Acquisition range for stamps, kept separate from ContrassegnoDal and ContrassegnoAl.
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
        /// The record, request and register types filter the data exchange list. They are strings
        /// with no validation.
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
        /// Data exchange records. The current item below is not reset when the list is replaced.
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
        /// Nullable, so a null value means no excise article is selected. Readers must check
        /// HasValue before using it as a key.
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
        /// The name keeps the spelling "Acqusizione" and the notified string matches it. Any XAML
        /// binding must use this same spelling, and correcting only one side breaks the link.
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
        /// True marks the acquisition as the opening stock rather than the movements of a month.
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
        /// Customer or supplier linked to the acquisition. Null means none is selected.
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
        /// Month and year are plain ints with no range check, so values such as 0 or 13 reach the
        /// report unchanged.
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
        /// Date printed on the register, independent of the month and year selected.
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
            // Holds the table rows currently edited. Unlike the fixed TA lists further down,
            // replacing this collection notifies the bound grid.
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
            // Replacing the site list notifies the combo. SedeCorrente is not reset and may
            // reference a site outside the new list.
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
        /// Years of the current register. They are not reloaded here when RegistroCorrente changes.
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
            // Unlike the other article lists, this one notifies when replaced, so it can be
            // reloaded while a screen is open.
            get
            {
                return listaUtfArticoliCodici;
            }
            // Assigning null empties the bound combo and raises the notification in the usual way.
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
    }
}
