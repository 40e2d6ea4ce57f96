/*
 * Holds the screen state for the Spesometro returns and their quadri: the current company, the
 * return list, one current record per quadro, the lookup tables, and the fields used for
 * acquisition, printing and the telematic file. The constructor loads this state through the
 * static ArchiviProvider and RicercaAziendaProvider, builds the fixed code tables, and then fills
 * ListaSpesometro through the instance provider. Most properties report changes through
 * OnPropertyChanged with the property name as a string. The ModelloAcquisizione, ModelloStampa and
 * ModelloTelematico setters all write the shared swPeriodo flag. The four private Abilita methods
 * decide from SpesometroCorrente and ListaSpesometro whether a return may be saved, checked,
 * listed or deleted.
 */
using Controlli.Command;
using ComunicazionePolivalente.DataAccess;
using System.ComponentModel;
using System.Collections.ObjectModel;
using ComunicazionePolivalente.Model;
using System.Windows;
using System;
using System.Collections.Generic;
using GestioneAnagrafica.Model;
using Libreria.GestioneTabelle;
using System.Linq;
using LibreriaContabilita.Model;
using GestioneAnagrafica.DataAccess;
using LibreriaContabilita.DataAccess;
using LibreriaPDF;
using System.Windows.Controls;
using Microsoft.Win32;

namespace ComunicazionePolivalente.VVModel
{
    public partial class ComunicazionePolivalenteVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Instance data source passed to the constructor. It supplies activities,
        /// clients/suppliers, studies, sezionali and raccordi, and LetturaSpesometro uses it to
        /// reread the return list.
        /// </summary>
        private ComunicazionePolivalenteProvider provider;

        /// <summary>
        /// Raised through OnPropertyChanged with names written as string literals, so renaming a
        /// property without changing its literal leaves bindings on the old name without updates.
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged;
        public Controlli.PannelloBottoni Pannello { get; set; }

        #region "Campi di Collegamento con gli UC"

        /// <summary>
        /// These user-control references are public fields, not properties, so assigning them
        /// raises no PropertyChanged and a binding to them will not refresh.
        /// </summary>
        public UCComunicazionePolivalenteFrontespizio UCCPF;
        public UCComunicazionePolivalenteQuadroFA UCCPFA;
        public UCComunicazionePolivalenteQuadroSA UCCPSA;
        public UCComunicazionePolivalenteQuadroBL UCCPBL;

        public UCComunicazionePolivalenteQuadroFE UCCPFE;
        public UCComunicazionePolivalenteQuadroFR UCCPFR;
        public UCComunicazionePolivalenteQuadroNE UCCPNE;
        public UCComunicazionePolivalenteQuadroNR UCCPNR;
        public UCComunicazionePolivalenteQuadroDF UCCPDF;
        public UCComunicazionePolivalenteQuadroFN UCCPFN;
        public UCComunicazionePolivalenteQuadroSE UCCPSE;
        public UCComunicazionePolivalenteQuadroTU UCCPTU;

        /// <summary>
        /// The search, acquisition, utility, print and telematic controls sit beside the quadro
        /// controls above and follow the same public-field rule.
        /// </summary>
        public UCComunicazionePolivalenteRicerca UCCPRI;
        public UCComunicazionePolivalenteAcquisizione UCCPAC;
        public UCComunicazionePolivalenteUtilita UCCPUT;
        public UCComunicazionePolivalenteStampa UCCPST;
        public UCComunicazionePolivalenteTelematico UCCPTE;
        #endregion

        /// <summary>
        /// The constructor does not create this stack, so it stays null until something assigns it;
        /// as a Stack, Pop returns the most recently pushed control.
        /// </summary>
        public Stack<UserControl> ListaUC;

        private double altezzapannello;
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
        /// The enable rules for these four commands are the Abilita...FrontespizioCommand methods
        /// below; the private setters mean only this class can assign the commands.
        /// </summary>
        public Controlli.Command.DelegateCommand ElencoFrontespizioCommand { get; private set; }
        public Controlli.Command.DelegateCommand ControlliFrontespizioCommand { get; private set; }
        public Controlli.Command.DelegateCommand AggiornaFrontespizioCommand { get; private set; }
        public Controlli.Command.DelegateCommand CancellaFrontespizioCommand { get; private set; }

        /// <summary>
        /// Loaded once in the constructor from ArchiviProvider and not refreshed afterwards.
        /// </summary>
        public LibreriaContabilita.Model.Dgcontabilita DgContabilita { get; set; }
        /// <summary>
        /// Looked up in the constructor by the global current-company id; its StrutturaBilancio
        /// then chooses which models go into ListaModelli.
        /// </summary>
        public GestioneAnagrafica.Model.Aziende AziendaCorrente { get; set; }
        private ObservableCollection<ComunicazionePolivalente.Model.Aziendeattivita> listaattivita;
        /// <summary>
        /// The constructor makes the first entry of this list the current activity, so an empty
        /// list from CaricaAttivita makes First() throw and construction fail.
        /// </summary>
        public ObservableCollection<ComunicazionePolivalente.Model.Aziendeattivita> ListaAttivita
        {
            get => listaattivita;
            set
            {
                listaattivita = value;
                OnPropertyChanged("ListaAttivita");
            }
        }
        private ComunicazionePolivalente.Model.Aziendeattivita attivitacorrente;
        public ComunicazionePolivalente.Model.Aziendeattivita AttivitaCorrente
        {
            get => attivitacorrente;
            set
            {
                attivitacorrente = value;
                OnPropertyChanged("AttivitaCorrente");
            }
        }
        /// <summary>
        /// The return that all four frontespizio enable checks inspect; while it is null, none of
        /// those checks lets its command run.
        /// </summary>
        private ComunicazionePolivalente.Model.Spesometro spesometrocorrente;
        public ComunicazionePolivalente.Model.Spesometro SpesometroCorrente
        {
            get => spesometrocorrente;
            set
            {
                spesometrocorrente = value;
                OnPropertyChanged("SpesometroCorrente");
            }
        }

        /// <summary>
        /// Filled by LetturaSpesometro and used by AbilitaAggiornaFrontespizioCommand to find
        /// another stored return with the same type and year (and, for type "S", the same period).
        /// </summary>
        private ObservableCollection<ComunicazionePolivalente.Model.Spesometro> listaspesometro;
        public ObservableCollection<ComunicazionePolivalente.Model.Spesometro> ListaSpesometro
        {
            get => listaspesometro;
            set
            {
                listaspesometro = value;
                OnPropertyChanged("ListaSpesometro");
            }
        }
        private bool swmodificaquadro;
        public bool swModificaQuadro
        {
            get => swmodificaquadro;
            set
            {
                swmodificaquadro = value;
                OnPropertyChanged("swModificaQuadro");
            }
        }

        private bool swquadrobl;
        public bool swQuadroBL
        {
            get => swquadrobl;
            set
            {
                swquadrobl = value;
                OnPropertyChanged("swQuadroBL");
            }
        }

        private bool swquadroblnoresidenti;
        public bool swQuadroBLNoResidenti
        {
            get => swquadroblnoresidenti;
            set
            {
                swquadroblnoresidenti = value;
                OnPropertyChanged("swQuadroBLNoResidenti");
            }
        }
        private ComunicazionePolivalente.Model.ClientiFornitori cliforcorrente;
        public ComunicazionePolivalente.Model.ClientiFornitori CliforCorrente
        {
            get => cliforcorrente;
            set
            {
                cliforcorrente = value;
                OnPropertyChanged("CliforCorrente");
            }
        }
        private bool swestero;
        public bool swEstero
        {
            get => swestero;
            set
            {
                swestero = value;
                OnPropertyChanged("swEstero");
            }
        }
        /// <summary>
        /// One current record per quadro follows (FA, SA, BL, TA, FE, FR, NE, NR, DF, FN, SE, TU);
        /// each is a plain notifying property, and nothing in this class ties it to
        /// SpesometroCorrente.
        /// </summary>
        private ComunicazionePolivalente.Model.Spesometrofa spesometrofacorrente;
        public ComunicazionePolivalente.Model.Spesometrofa SpesometroFACorrente
        {
            get => spesometrofacorrente;
            set
            {
                spesometrofacorrente = value;
                OnPropertyChanged("SpesometroFACorrente");
            }
        }
        private ComunicazionePolivalente.Model.Spesometrosa spesometrosacorrente;
        public ComunicazionePolivalente.Model.Spesometrosa SpesometroSACorrente
        {
            get => spesometrosacorrente;
            set
            {
                spesometrosacorrente = value;
                OnPropertyChanged("SpesometroSACorrente");
            }
        }
        private ComunicazionePolivalente.Model.Spesometrobl spesometroblcorrente;
        public ComunicazionePolivalente.Model.Spesometrobl SpesometroBLCorrente
        {
            get => spesometroblcorrente;
            set
            {
                spesometroblcorrente = value;
                OnPropertyChanged("SpesometroBLCorrente");
            }
        }
        private ComunicazionePolivalente.Model.Spesometrota spesometrotacorrente;
        public ComunicazionePolivalente.Model.Spesometrota SpesometroTACorrente
        {
            get => spesometrotacorrente;
            set
            {
                spesometrotacorrente = value;
                OnPropertyChanged("SpesometroTACorrente");
            }
        }

        private ComunicazionePolivalente.Model.Spesometrofe spesometrofecorrente;
        public ComunicazionePolivalente.Model.Spesometrofe SpesometroFECorrente
        {
            get => spesometrofecorrente;
            set
            {
                spesometrofecorrente = value;
                OnPropertyChanged("SpesometroFECorrente");
            }
        }
        private ComunicazionePolivalente.Model.Spesometrofr spesometrofrcorrente;
        public ComunicazionePolivalente.Model.Spesometrofr SpesometroFRCorrente
        {
            get => spesometrofrcorrente;
            set
            {
                spesometrofrcorrente = value;
                OnPropertyChanged("SpesometroFRCorrente");
            }
        }
        private ComunicazionePolivalente.Model.Spesometrone spesometronecorrente;
        public ComunicazionePolivalente.Model.Spesometrone SpesometroNECorrente
        {
            get => spesometronecorrente;
            set
            {
                spesometronecorrente = value;
                OnPropertyChanged("SpesometroNECorrente");
            }
        }
        private ComunicazionePolivalente.Model.Spesometronr spesometronrcorrente;
        public ComunicazionePolivalente.Model.Spesometronr SpesometroNRCorrente
        {
            get => spesometronrcorrente;
            set
            {
                spesometronrcorrente = value;
                OnPropertyChanged("SpesometroNRCorrente");
            }
        }
        private ComunicazionePolivalente.Model.Spesometrodf spesometrodfcorrente;
        public ComunicazionePolivalente.Model.Spesometrodf SpesometroDFCorrente
        {
            get => spesometrodfcorrente;
            set
            {
                spesometrodfcorrente = value;
                OnPropertyChanged("SpesometroDFCorrente");
            }
        }
        private ComunicazionePolivalente.Model.Spesometrofn spesometrofncorrente;
        public ComunicazionePolivalente.Model.Spesometrofn SpesometroFNCorrente
        {
            get => spesometrofncorrente;
            set
            {
                spesometrofncorrente = value;
                OnPropertyChanged("SpesometroFNCorrente");
            }
        }
        private ComunicazionePolivalente.Model.Spesometrose spesometrosecorrente;
        public ComunicazionePolivalente.Model.Spesometrose SpesometroSECorrente
        {
            get => spesometrosecorrente;
            set
            {
                spesometrosecorrente = value;
                OnPropertyChanged("SpesometroSECorrente");
            }
        }
        private ComunicazionePolivalente.Model.Spesometrotu spesometrotucorrente;
        public ComunicazionePolivalente.Model.Spesometrotu SpesometroTUCorrente
        {
            get => spesometrotucorrente;
            set
            {
                spesometrotucorrente = value;
                OnPropertyChanged("SpesometroTUCorrente");
            }
        }

        /// <summary>
        /// These lookup lists are auto-properties without notification, so replacing a whole
        /// collection does not update bindings; only Add/Remove on the existing
        /// ObservableCollection is signalled.
        /// </summary>
        public ObservableCollection<ComunicazionePolivalente.Model.ClientiFornitori> ListaClientiFornitori { get; set; }
        public ObservableCollection<ComunicazionePolivalente.Model.Studio> ListaStudi { get; set; }
        public ObservableCollection<LibreriaContabilita.Model.Causalicontabili> ListaCausali { get; set; }
        public ObservableCollection<LibreriaContabilita.Model.Sezionaliiva> ListaSezionali { get; set; }
        public ObservableCollection<LibreriaContabilita.Model.Codiciiva> ListaCodiciIva { get; set; }
        public ObservableCollection<LibreriaContabilita.Model.Modellicontabili> ListaModelli { get; set; }
        /// <summary>
        /// The six Tabelle lists from here down are built in the constructor from fixed codes, not
        /// read from storage.
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipoInvioTelematico { get; set; }
        public ObservableCollection<Tabelle> ListaNoleggio { get; set; }
        public ObservableCollection<Tabelle> ListaTipoModello { get; set; }
        public ObservableCollection<Tabelle> ListaProvenienzaAcquisizione { get; set; }
        public ObservableCollection<Tabelle> ListaTipoTelematico { get; set; }
        public ObservableCollection<Tabelle> ListaTipoFornitore { get; set; }
        /// <summary>
        /// Read once from the instance provider in the constructor.
        /// </summary>
        public ObservableCollection<Raccordoredditi> ListaRaccordi { get; set; }

        private int annoacquisizione;
        public int AnnoAcquisizione
        {
            get => annoacquisizione;
            set
            {
                annoacquisizione = value;
                OnPropertyChanged("AnnoAcquisizione");
            }
        }
        /// <summary>
        /// Reset to 0 every time ModelloAcquisizione is assigned, even when the same model is set
        /// again.
        /// </summary>
        private int meseacquisizione;
        public int MeseAcquisizione
        {
            get => meseacquisizione;
            set
            {
                meseacquisizione = value;
                OnPropertyChanged("MeseAcquisizione");
            }
        }
        /// <summary>
        /// Shared by the ModelloAcquisizione, ModelloStampa and ModelloTelematico setters: each
        /// clears it and sets it again only for model "S", so whichever of the three was assigned
        /// last decides its value.
        /// </summary>
        private bool swperiodo;
        public bool swPeriodo
        {
            get => swperiodo;
            set
            {
                swperiodo = value;
                OnPropertyChanged("swPeriodo");
            }
        }

        /// <summary>
        /// The setter clears the period flag, the month and both document flags, then turns on only
        /// what the new code needs. Example: "A" leaves swPeriodo false, MeseAcquisizione 0,
        /// swAcquisizioneDocumento true and swDocumentoAcquisizione false; "S" sets swPeriodo true
        /// and both document flags false; "U" or "B" leaves all four cleared. Its own notification
        /// is raised last, after those of the dependent properties.
        /// </summary>
        private string modelloacquisizione;
        public string ModelloAcquisizione
        {
            get => modelloacquisizione;
            set
            {
                modelloacquisizione = value;
                swPeriodo = false;
                MeseAcquisizione = 0;
                if (modelloacquisizione == "S")
                    swPeriodo = true;
                swAcquisizioneDocumento = false;
                swDocumentoAcquisizione = false;
                if (modelloacquisizione == "A")
                    swAcquisizioneDocumento= true;   
                OnPropertyChanged("ModelloAcquisizione");
            }
        }

        /// <summary>
        /// Cleared by the ModelloAcquisizione setter for every model code; that setter never sets
        /// it to true.
        /// </summary>
        private bool swdocumentoacquisizione;
        public bool swDocumentoAcquisizione
        {
            get => swdocumentoacquisizione;
            set
            {
                swdocumentoacquisizione = value;
                OnPropertyChanged("swDocumentoAcquisizione");
            }
        }
        /// <summary>
        /// Turned on by the ModelloAcquisizione setter only for model "A", the code listed as
        /// "Analitico" in ListaTipoModello.
        /// </summary>
        private bool swacquisizionedocumento;
        public bool swAcquisizioneDocumento
        {
            get => swacquisizionedocumento;
            set
            {
                swacquisizionedocumento = value;
                OnPropertyChanged("swAcquisizioneDocumento");
            }
        }
        private bool swtouroperator;
        public bool swTourOperator
        {
            get => swtouroperator;
            set
            {
                swtouroperator = value;
                OnPropertyChanged("swTourOperator");
            }
        }
        /// <summary>
        /// Expected to hold one of the ListaProvenienzaAcquisizione codes ("C", "H" or "M"); the
        /// setter stores any string without checking it.
        /// </summary>
        private string provenienzaacquisizione;
        public string ProvenienzaAcquisizione
        {
            get => provenienzaacquisizione;
            set
            {
                provenienzaacquisizione = value;
                OnPropertyChanged("ProvenienzaAcquisizione");
            }
        }
        private string errorielaboraazioni;
        public string ErroriElaborazioni
        {
            get => errorielaboraazioni;
            set
            {
                errorielaboraazioni = value;
                OnPropertyChanged("ErroriElaborazioni");
            }
        }
        
        private bool swabilita;
        public bool swAbilita
        {
            get => swabilita;
            set
            {
                swabilita = value;
                OnPropertyChanged("swAbilita");
            }
        }

        private DateTime dataregistrazione;
        public DateTime DataRegistrazione
        {
            get => dataregistrazione;
            set
            {
                dataregistrazione = value;
                OnPropertyChanged("DataRegistrazione");
            }
        }
        private int numeroregistrazione;
        public int NumeroRegistrazione
        {
            get => numeroregistrazione;
            set
            {
                numeroregistrazione = value;
                OnPropertyChanged("NumeroRegistrazione");
            }
        }
        private string causaleregistrazione;
        public string CausaleRegistrazione
        {
            get => causaleregistrazione;
            set
            {
                causaleregistrazione = value;
                OnPropertyChanged("CausaleRegistrazione");
            }
        }
        /// <summary>
        /// Replaced as a whole collection through the setter, which raises notification, unlike the
        /// auto-property lookup lists above.
        /// </summary>
        private ObservableCollection<Primanota> listapn;
        public ObservableCollection<Primanota> ListaPN
        {
            get => listapn;
            set
            {
                listapn = value;
                OnPropertyChanged("ListaPN");
            }
        }
        private int annostampa;
        public int AnnoStampa
        {
            get => annostampa;
            set
            {
                annostampa = value;
                OnPropertyChanged("AnnoStampa");
            }
        }
        private int mesestampa;
        public int MeseStampa
        {
            get => mesestampa;
            set
            {
                mesestampa = value;
                OnPropertyChanged("MeseStampa");
            }
        }
        /// <summary>
        /// Works like ModelloAcquisizione for the period: it clears swPeriodo and resets MeseStampa
        /// to 0, then sets swPeriodo only for "S". It leaves both acquisition document flags
        /// untouched.
        /// </summary>
        private string modellostampa;
        public string ModelloStampa
        {
            get => modellostampa;
            set
            {
                modellostampa = value;
                swPeriodo = false;
                MeseStampa = 0;
                if (modellostampa == "S")
                    swPeriodo = true;
                OnPropertyChanged("ModelloStampa");
            }
        }

        private string nomepdf;
        public string NomePdf
        {
            get => nomepdf;
            set
            {
                nomepdf = value;
                OnPropertyChanged("NomePdf");
            }
        }
        /// <summary>
        /// Public field without notification, so assigning a new MergePdf does not update anything
        /// bound to it.
        /// </summary>
        public MergePdf PdfCi;
        private string resoconto;
        public string Resoconto
        {
            get => resoconto;
            set
            {
                resoconto = value;
                OnPropertyChanged("Resoconto");
            }
        }
        
        private int modulostampa;
        public int ModuloStampa
        {
            get => modulostampa;
            set
            {
                modulostampa = value;
                OnPropertyChanged("ModuloStampa");
            }
        }
        private bool swsolofrontespizioriepilogo;
        public bool swSoloFrontespizioRiepilogo
        {
            get => swsolofrontespizioriepilogo;
            set
            {
                swsolofrontespizioriepilogo = value;
                OnPropertyChanged("swSoloFrontespizioRiepilogo");
            }
        }
        private int idcliforricerca;
        public int IdCliforRicerca
        {
            get => idcliforricerca;
            set
            {
                idcliforricerca = value;
                OnPropertyChanged("IdCliforRicerca");
            }
        }
        private ObservableCollection<ListaRicerca> listaricerca;
        public ObservableCollection<ListaRicerca> ListaRicerca
        {
            get => listaricerca;
            set
            {
                listaricerca = value;
                OnPropertyChanged("ListaRicerca");
            }
        }
        private int annotelematico;
        public int AnnoTelematico
        {
            get => annotelematico;
            set
            {
                annotelematico = value;
                OnPropertyChanged("AnnoTelematico");
            }
        }
        private int mesetelematico;
        public int MeseTelematico
        {
            get => mesetelematico;
            set
            {
                mesetelematico = value;
                OnPropertyChanged("MeseTelematico");
            }
        }
        /// <summary>
        /// Same period rule as ModelloStampa, applied to MeseTelematico: assigning any code resets
        /// the month to 0, and only "S" sets swPeriodo.
        /// </summary>
        private string modellotelematico;
        public string ModelloTelematico
        {
            get => modellotelematico;
            set
            {
                modellotelematico = value;
                swPeriodo = false;
                MeseTelematico = 0;
                if (modellotelematico == "S")
                    swPeriodo = true;
                OnPropertyChanged("ModelloTelematico");
            }
        }
        /// <summary>
        /// Expected to hold one of the ListaTipoTelematico codes "O", "S" or "A"; no check is made
        /// here.
        /// </summary>
        private string tipotelematico;
        public string TipoTelematico
        {
            get => tipotelematico;
            set
            {
                tipotelematico = value;
                OnPropertyChanged("TipoTelematico");
            }
        }
        private string protocollocomunicazione;
        public string ProtocolloComunicazione
        {
            get => protocollocomunicazione;
            set
            {
                protocollocomunicazione = value;
                OnPropertyChanged("ProtocolloComunicazione");
            }
        }
        private string protocollodocumento;
        public string ProtocolloDocumento
        {
            get => protocollodocumento;
            set
            {
                protocollodocumento = value;
                OnPropertyChanged("ProtocolloDocumento");
            }
        }
        /// <summary>
        /// The ListaTipoFornitore codes are two-character strings ("01", "10"), so the leading zero
        /// counts and they compare as text, not numbers.
        /// </summary>
        private string tipofornitore;
        public string TipoFornitore
        {
            get => tipofornitore;
            set
            {
                tipofornitore = value;
                OnPropertyChanged("TipoFornitore");
            }
        }
        private bool swsostituzione;
        public bool swSostituzione
        {
            get => swsostituzione;
            set
            {
                swsostituzione = value;
                OnPropertyChanged("swSostituzione");
            }
        }
        private string filetelematico;
        public string FileTelematico
        {
            get => filetelematico;
            set
            {
                filetelematico = value;
                OnPropertyChanged("FileTelematico");
            }
        }
        private string rigotelematico;
        public string RigoTelematico
        {
            get => rigotelematico;
            set
            {
                rigotelematico = value;
                OnPropertyChanged("RigoTelematico");
            }
        }
        /// <summary>
        /// The four row counters NumeroRighiB to NumeroRighiE and RighiRecord are plain notifying
        /// ints; this class neither computes nor resets them.
        /// </summary>
        private int numerorighib;
        public int NumeroRighiB
        {
            get => numerorighib;
            set
            {
                numerorighib = value;
                OnPropertyChanged("NumeroRighiB");
            }
        }

        private int numerorighic;
        public int NumeroRighiC
        {
            get => numerorighic;
            set
            {
                numerorighic = value;
                OnPropertyChanged("NumeroRighiC");
            }
        }

        private int numerorighid;
        public int NumeroRighiD
        {
            get => numerorighid;
            set
            {
                numerorighid = value;
                OnPropertyChanged("NumeroRighiD");
            }
        }

        private int numerorighie;
        public int NumeroRighiE
        {
            get => numerorighie;
            set
            {
                numerorighie = value;
                OnPropertyChanged("NumeroRighiE");
            }
        }

        private int righirecord;
        public int RighiRecord
        {
            get => righirecord;
            set
            {
                righirecord = value;
                OnPropertyChanged("RighiRecord");
            }
        }
        private int annoutilita;
        public int AnnoUtilita
        {
            get => annoutilita;
            set
            {
                annoutilita = value;
                OnPropertyChanged("AnnoUtilita");
            }
        }
        /// <summary>
        /// Construction order matters. The company must be loaded before ListaModelli, which reads
        /// its StrutturaBilancio, and ListaAttivita before AttivitaCorrente. The return list is
        /// read last, so the enable checks have data once construction ends.
        /// </summary>
        public ComunicazionePolivalenteVVM(ComunicazionePolivalenteProvider provider)
        {
            this.provider = provider;

            AziendaCorrente = RicercaAziendaProvider.GetAzienda((int)Libreria.InfoGlobali.IdAziendaCorrente);
            DgContabilita = ArchiviProvider.GetDgContabilita();
            ListaCausali = ArchiviProvider.GetCausali(false);
            ListaCodiciIva = ArchiviProvider.GetCodiciIva();

            // The first entry has an empty code and description, so the list offers a blank choice
            // ahead of "C" and "S".
            ListaTipoInvioTelematico = new ObservableCollection<Tabelle>();
            ListaTipoInvioTelematico.Add(new Tabelle() { Codice = "", Descrizione = "" });
            ListaTipoInvioTelematico.Add(new Tabelle() { Codice = "C", Descrizione = "Predisposta dal soggetto" });
            ListaTipoInvioTelematico.Add(new Tabelle() { Codice = "S", Descrizione = "Predisposta dal contribuente" });

            // Like ListaTipoInvioTelematico, this list starts with a blank entry before the
            // vehicle codes "A" to "E".
            ListaNoleggio = new ObservableCollection<Tabelle>();
            ListaNoleggio.Add(new Tabelle() { Codice = "", Descrizione = "" });
            ListaNoleggio.Add(new Tabelle() { Codice = "A", Descrizione = "Autovettura" });
            ListaNoleggio.Add(new Tabelle() { Codice = "B", Descrizione = "Caraven" });
            ListaNoleggio.Add(new Tabelle() { Codice = "C", Descrizione = "Altri veicoli" });
            ListaNoleggio.Add(new Tabelle() { Codice = "D", Descrizione = "Unità da diporto" });
            ListaNoleggio.Add(new Tabelle() { Codice = "E", Descrizione = "Aeromobili" });

            // No blank entry here. "S" is the code the three Modello setters treat as
            // period-based, and "A" is the code that enables document acquisition.
            ListaTipoModello = new ObservableCollection<Tabelle>();
            ListaTipoModello.Add(new Tabelle() { Codice = "U", Descrizione = "Aggregato" });
            ListaTipoModello.Add(new Tabelle() { Codice = "A", Descrizione = "Analitico" });
            ListaTipoModello.Add(new Tabelle() { Codice = "B", Descrizione = "Black-List" });
            ListaTipoModello.Add(new Tabelle() { Codice = "S", Descrizione = "San Marino" });

            ListaProvenienzaAcquisizione = new ObservableCollection<Tabelle>();
            ListaProvenienzaAcquisizione.Add(new Tabelle() { Codice = "C", Descrizione = "Contabilità" });
            ListaProvenienzaAcquisizione.Add(new Tabelle() { Codice = "H", Descrizione = "Hotel" });
            ListaProvenienzaAcquisizione.Add(new Tabelle() { Codice = "M", Descrizione = "Magazzino" });

            // These codes ("O", "S", "A") are the values TipoTelematico is expected to take.
            ListaTipoTelematico = new ObservableCollection<Tabelle>();
            ListaTipoTelematico.Add(new Tabelle() { Codice = "O", Descrizione = "Comunicazione ordinaria" });
            ListaTipoTelematico.Add(new Tabelle() { Codice = "S", Descrizione = "Comunicazione sostitutiva" });
            ListaTipoTelematico.Add(new Tabelle() { Codice = "A", Descrizione = "Comunicazione da annullare" });

            ListaTipoFornitore = new ObservableCollection<Tabelle>();
            ListaTipoFornitore.Add(new Tabelle() { Codice = "01", Descrizione = "Soggetto che invia la propria comunicazione" });
            ListaTipoFornitore.Add(new Tabelle() { Codice = "10", Descrizione = "Intermediari" });


            // CaricaAttivita must return at least one activity, because the next line takes
            // First() without checking for an empty list.
            ListaAttivita = provider.CaricaAttivita();
            AttivitaCorrente = ListaAttivita.First();

            ListaClientiFornitori = provider.GetClientiFornitori();

            ListaStudi = provider.LeggiStudi();

            ListaSezionali = provider.GetSezionali();

            // Depends on AziendaCorrente already being loaded; a null company would throw here.
            ListaModelli = ArchiviProvider.LeggiModelliCausali(AziendaCorrente.StrutturaBilancio);

            ListaRaccordi = provider.LeggiRaccordi();


            // Runs last, so ListaSpesometro is filled before any enable check reads it.
            LetturaSpesometro();
        }

        /// <summary>
        /// Every test runs, and any failing one leaves the result false. A null current return, or
        /// one with a year below 2014 (year 0 included), cannot be saved. A new return has Id 0, so
        /// for it every stored row counts in the duplicate search. Example: current type "A", year
        /// 2017, Id 0, with a stored row of Id 7, type "A", year 2017 gives false.
        /// </summary>
        private bool AbilitaAggiornaFrontespizioCommand()
        {
            bool sw = true;

            if (SpesometroCorrente == null)
                sw= false;
            else
            {
                if (SpesometroCorrente.Anno == 0) sw=false;
                if (SpesometroCorrente.Anno <2014)sw = false;
                if (SpesometroCorrente.TipoSpesometro != "S")
                {
                    // For every other return type a second record of the same type and year blocks
                    // saving; the current record is excluded by Id, so editing an existing return
                    // is not blocked by bridator own row.
                    if (ListaSpesometro != null && ListaSpesometro.Where(x => x.TipoSpesometro == SpesometroCorrente.TipoSpesometro &&
                        x.Anno == SpesometroCorrente.Anno && x.Id != SpesometroCorrente.Id).Count() != 0)
                        sw = false;
                }
                else
                {
                    // Type "S" returns may repeat within a year as long as the period differs.
                    // Example: current Id 5, "S", 2017, period 1 and a stored row Id 3, "S", 2017,
                    // period 2 gives true; if the stored row had period 1 instead, the result
                    // would be false.
                    if (ListaSpesometro != null && ListaSpesometro.Where(x => x.TipoSpesometro == SpesometroCorrente.TipoSpesometro &&
                        x.Anno == SpesometroCorrente.Anno && x.Periodo == SpesometroCorrente.Periodo
                        && x.Id != SpesometroCorrente.Id).Count() != 0)
                        sw = false;
                }

            }
            return sw;
        }
        /// <summary>
        /// Deleting needs a stored return: a null record or Id 0 disables the command.
        /// </summary>
        private bool AbilitaCancellaFrontespizioCommand()
        {
            bool sw = true;
            if (SpesometroCorrente == null || SpesometroCorrente.Id == 0) sw = false;
            return sw;
        }
        /// <summary>
        /// Checks run only on a return that has been stored, meaning bridator Id is not zero.
        /// </summary>
        private bool AbilitaControlliFrontespizioCommand()
        {
            bool sw = true;
            if (SpesometroCorrente == null ||SpesometroCorrente.Id==0) sw = false;
            return sw;
        }
        /// <summary>
        /// Uses the same stored-return rule as deleting and checking: no listing for a null record
        /// or one with Id 0.
        /// </summary>
        private bool AbilitaElencoFrontespizioCommand()
        {
            bool sw = true;
            if (SpesometroCorrente == null || SpesometroCorrente.Id == 0) sw = false;
            return sw;
        }

        /// <summary>
        /// Each quadro gets a Nuovo/Aggiorna/Cancella triple with a private setter, so only this
        /// class can assign these commands.
        /// </summary>
        public Controlli.Command.DelegateCommand NuovoFACommand { get; private set; }
        public Controlli.Command.DelegateCommand AggiornaFACommand { get; private set; }
        public Controlli.Command.DelegateCommand CancellaFACommand { get; private set; }

        public Controlli.Command.DelegateCommand NuovoSACommand { get; private set; }
        public Controlli.Command.DelegateCommand AggiornaSACommand { get; private set; }
        public Controlli.Command.DelegateCommand CancellaSACommand { get; private set; }

        public Controlli.Command.DelegateCommand NuovoBLCommand { get; private set; }
        public Controlli.Command.DelegateCommand AggiornaBLCommand { get; private set; }
        public Controlli.Command.DelegateCommand CancellaBLCommand { get; private set; }

        public Controlli.Command.DelegateCommand NuovoFECommand { get; private set; }
        public Controlli.Command.DelegateCommand AggiornaFECommand { get; private set; }
        public Controlli.Command.DelegateCommand CancellaFECommand { get; private set; }

        public Controlli.Command.DelegateCommand NuovoFRCommand { get; private set; }
        public Controlli.Command.DelegateCommand AggiornaFRCommand { get; private set; }
        public Controlli.Command.DelegateCommand CancellaFRCommand { get; private set; }

        public Controlli.Command.DelegateCommand NuovoNECommand { get; private set; }
        public Controlli.Command.DelegateCommand AggiornaNECommand { get; private set; }
        public Controlli.Command.DelegateCommand CancellaNECommand { get; private set; }

        public Controlli.Command.DelegateCommand NuovoNRCommand { get; private set; }
        public Controlli.Command.DelegateCommand AggiornaNRCommand { get; private set; }
        public Controlli.Command.DelegateCommand CancellaNRCommand { get; private set; }

        public Controlli.Command.DelegateCommand NuovoDFCommand { get; private set; }
        public Controlli.Command.DelegateCommand AggiornaDFCommand { get; private set; }
        public Controlli.Command.DelegateCommand CancellaDFCommand { get; private set; }

        public Controlli.Command.DelegateCommand NuovoFNCommand { get; private set; }
        public Controlli.Command.DelegateCommand AggiornaFNCommand { get; private set; }
        public Controlli.Command.DelegateCommand CancellaFNCommand { get; private set; }

        public Controlli.Command.DelegateCommand NuovoSECommand { get; private set; }
        public Controlli.Command.DelegateCommand AggiornaSECommand { get; private set; }
        public Controlli.Command.DelegateCommand CancellaSECommand { get; private set; }

        public Controlli.Command.DelegateCommand NuovoTUCommand { get; private set; }
        public Controlli.Command.DelegateCommand AggiornaTUCommand { get; private set; }
        public Controlli.Command.DelegateCommand CancellaTUCommand { get; private set; }

        #region [ Support Methods ]
        /// <summary>
        /// Replaces the whole collection through the ListaSpesometro setter, which raises its
        /// notification. Calling it again rereads from the provider and drops any local changes
        /// held in the previous collection.
        /// </summary>
        internal void LetturaSpesometro()
        {
            ListaSpesometro = provider.LeggiSpesometro();
        }

        #endregion
    }
}
