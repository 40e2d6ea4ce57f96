/*
 * Backs the income-declaration screens as a WPF view model: it holds settings, flags and lookup
 * lists as bindable properties, and many of the scalar ones raise PropertyChanged through
 * OnPropertyChanged when set. The constructor builds fixed code tables, loads companies, ledgers,
 * income items, mappings, sectors and taxonomies through the injected provider and the static data
 * providers, then selects the current company with ImpostaAzienda. Selecting a company sets
 * Esercizio to the year before the company's current one. That setter calls CalcoloPeriodo to fill
 * DataInizio and DataFine, so AziendaCorrente must already exist before Esercizio gets a non-zero
 * value. Construction ends by opening the IVA tab and moving helper executables in from a drop
 * folder.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.IO;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using DichiarazioneRedditi.DataAccess;
using DichiarazioneRedditi.Model;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using LibreriaContabilita;
using LibreriaContabilita.DataAccess;
using LibreriaContabilita.Model;
using LibreriaContabilita.PianoConti;
using Controlli.Command;
using Libreria.GestioneTabelle;

using Aziende = GestioneAnagrafica.Model.Aziende;
using Raccordoredditi = DichiarazioneRedditi.Model.Raccordoredditi;
using Tassonomiabilanci = DichiarazioneRedditi.Model.Tassonomiabilanci;
using Settoriattivita = DichiarazioneRedditi.Model.Settoriattivita;


namespace DichiarazioneRedditi.VVModel
{
    public partial class DichiarazioneRedditiVVM : INotifyPropertyChanged
    {
        #region dichiarazioni

        /// <summary>
        /// The constructor stores it and uses it for most list loads; ImpostaAzienda reads the
        /// company record through it.
        /// </summary>
        private DichiarazioneRedditiProvider provider;

        /// <summary>
        /// A public field rather than a property, so assigning a new stack raises no
        /// PropertyChanged; the constructor does not create it.
        /// </summary>
        public Stack<UserControl> ListaUC;

        /// <summary>
        /// Backing fields, each paired with a public property below whose setter stores the value
        /// and then raises PropertyChanged with that property's name. Writing a field directly
        /// skips the notification, and for esercizio it also skips the period recalculation.
        /// </summary>
        private int esercizio;
        private DateTime datainizio;
        private DateTime datafine;
        private string gruppolavoro;
        private string discoprogramma;
        private string discoarchivi;
        private bool swcalcolo;
        /// <summary>
        /// Holds a Visibility rather than a bool so debug-only controls can bind to it directly;
        /// the constructor sets it from InfoGlobali.ModalitaDebug.
        /// </summary>
        private Visibility swdebug;

        private bool swivaanagrafica;
        private bool swivaacconti;
        private bool swivaprospetti;
        private bool swivasommavhvtva13vl;
        private bool swivaaccontovh;
        private bool swivavl8;
        private bool swvp;
        private string calcolopassaggio;
        private ObservableCollection<TotaliIva> totaliiva;
        private ObservableCollection<TotaliIva> totaliivaattivita;

        private bool swirap;
        private string sezioneirap;
        private string quadroredditi;
        private bool swcreditirf;
        private string tiporeddito;
        private string prospetto750;
        private string prospetto760;
        private string modelloredditi;

        private ObservableCollection<Vociredditi> elencovoci;
        private Vociredditi vocecorrente;
        private Vociredditiesercizio vocecorrenteesercizio;

        //raccordi
        private Raccordoredditi itemraccordo;
        private string tiporaccordo;
        private int idtassonomia;

        private int numerotabcontrol;

        //aziende
        private ObservableCollection<Aziende> listaaziende;

        private ObservableCollection<Raccordoredditi> elencoraccordi;

        private ObservableCollection<Tassonomiabilanci> listacee;

        /// <summary>
        /// Raised only by the notifying property setters. Auto-properties and public fields in this
        /// class never raise it, so replacing one of those collections after the view has bound to
        /// it does not refresh the view on its own.
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged;

        #endregion


        #region riferimenti di classe


        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }
        public Dgcontabilita DgContabilita { get; set; }
        /// <summary>
        /// Declared as Model.Aziende rather than through the Aziende alias used by ListaAziende, so
        /// the current company and the entries of the company list need not be the same type.
        /// </summary>
        public Model.Aziende AziendaCorrente { get; set; }
        public ObservableCollection<Aziendeattivita> ListaAttivita { get; set; }
        public ObservableCollection<Studio> ListaStudi { get; set; }
        public ObservableCollection<Causalicontabili> ListaCausali { get; set; }
        public ObservableCollection<Vociredditi> ListaVociRedditi { get; set; }
        public ObservableCollection<Sezionaliiva> ListaSezionaliIva { get; set; }
        public ObservableCollection<Raccordoredditi> ListaRaccordi { get; set; }
        public ObservableCollection<Tabelle> ListaModelliReddito { get; set; }
        public ObservableCollection<Tabelle> ListaTipoImportoIva { get; set; }
        public ObservableCollection<Tabelle> ListaRegistro { get; set; }
        public ObservableCollection<Tabelle> ListaSegno { get; set; }
        /// <summary>
        /// Unlike ListaRaccordi, which the constructor fills once from LeggiRaccordi, this
        /// collection notifies on replacement, so a whole new filtered list can be assigned and the
        /// view follows.
        /// </summary>
        public ObservableCollection<Raccordoredditi> ElencoRaccordi
        {
            get { return elencoraccordi; }
            set
            {
                elencoraccordi = value;
                OnPropertyChanged("ElencoRaccordi");
            }
        }
        public ObservableCollection<Schedecontabili> ListaSottoconti { get; set; }
        public ObservableCollection<Settoriattivita> ListaSettoriAttivita { get; set; }
        public ObservableCollection<Tassonomiabilanci> ListaTassonomie { get; set; }
        public ObservableCollection<Codiciiva> ListaCodiceIva { get; set; }

        public ObservableCollection<Tabelle> ListaTipoRaccordo { get; set; }
        public ObservableCollection<Tabelle> ListaTipoOperazione { get; set; }
        public ObservableCollection<Tabelle> ListaTipoImporto { get; set; }
        public ObservableCollection<Tabelle> ListaTipoBilancio { get; set; }
        public ObservableCollection<Tabelle> ListaTipoReddito { get; set; }
        public ObservableCollection<Tabelle> ListaProspetti750 { get; set; }

        /// <summary>
        /// Notifies on replacement, like ElencoRaccordi; the constructor does not load it, while
        /// ListaTassonomie is loaded there and never notifies.
        /// </summary>
        public ObservableCollection<Tassonomiabilanci> ListaCee
        {
            get { return listacee; }
            set
            {
                listacee = value;
                OnPropertyChanged("ListaCee");
            }
        }
        /// <summary>
        /// Plain auto-properties: assigning them raises no notification, so they must be filled
        /// before binding or changed in place.
        /// </summary>
        public ObservableCollection<SaldiContabili> SaldiConti { get; set; }
        public ObservableCollection<Ceebilanciovalori> ListaValoriCEE { get; set; }
        public ObservableCollection<Tabelle> ListaQuadri { get; set; }

        #region pagine di gestione
        /// <summary>
        /// The pages start as null public fields; nothing in the constructor creates them.
        /// </summary>
        public UCDichiarazioneRedditi UCDR = null;
        public UCDichiarazioneRedditiCodiciivaRaccordi UCDRCI = null;
        public UCDichiarazioneRedditiAttivitaRaccordi UCDRAT = null;
        public UCDichiarazioneRedditiPcoRaccordi UCDRSC = null;
        public UCDichiarazioneRedditiCeeRaccordi UCDRCE = null;

        #endregion

        #endregion



        #region proprietà

        /// <summary>
        /// Starts as an empty collection so it is never null, then the constructor replaces it with
        /// the customers and suppliers for the current company's balance structure.
        /// </summary>
        public ObservableCollection<ClientiFornitori> ListaClifor = new ObservableCollection<ClientiFornitori>();

        /// <summary>
        /// The setter stores the year and notifies, then recalculates the period. A zero year skips
        /// CalcoloPeriodo, so DataInizio and DataFine keep whatever values they held before.
        /// </summary>
        public int Esercizio
        {
            get { return esercizio; }
            set
            {
                esercizio = value;
                OnPropertyChanged("Esercizio");
                // CalcoloPeriodo reads AziendaCorrente, so any non-zero assignment needs a loaded
                // company; ImpostaAzienda keeps this order by setting AziendaCorrente first.
                if (value != 0) CalcoloPeriodo();
            }
        }
        public DateTime DataInizio
        {
            get { return datainizio; }
            set
            {
                datainizio = value;
                OnPropertyChanged("DataInizio");
            }
        }
        public DateTime DataFine
        {
            get { return datafine; }
            set
            {
                datafine = value;
                OnPropertyChanged("DataFine");
            }
        }
        public string GruppoLavoro
        {
            get { return gruppolavoro; }
            set
            {
                gruppolavoro = value;
                OnPropertyChanged("GruppoLavoro");
            }
        }
        public string DiscoProgramma
        {
            get { return discoprogramma; }
            set
            {
                discoprogramma = value;
                OnPropertyChanged("DiscoProgramma");
            }
        }
        public string DiscoArchivi
        {
            get { return discoarchivi; }
            set
            {
                discoarchivi = value;
                OnPropertyChanged("DiscoArchivi");
            }
        }
        public bool swCalcolo
        {
            get { return swcalcolo; }
            set
            {
                swcalcolo = value;
                OnPropertyChanged("swCalcolo");
            }
        }
        /// <summary>
        /// Visible or Hidden only; Hidden, unlike Collapsed, keeps the layout space of the debug
        /// controls.
        /// </summary>
        public Visibility swDebug
        {
            get { return swdebug; }
            set
            {
                swdebug = value;
                OnPropertyChanged("swDebug");
            }
        }
        public bool swIvaAnagrafica
        {
            get { return swivaanagrafica; }
            set
            {
                swivaanagrafica = value;
                OnPropertyChanged("swIvaAnagrafica");
            }
        }
        public bool swIvaAcconti
        {
            get { return swivaacconti; }
            set
            {
                swivaacconti = value;
                OnPropertyChanged("swIvaAcconti");
            }
        }
        public bool swIvaProspetti
        {
            get { return swivaprospetti; }
            set
            {
                swivaprospetti = value;
                OnPropertyChanged("swIvaProspetti");
            }
        }
        public bool swIvaSommaVHVTVA13VL
        {
            get { return swivasommavhvtva13vl; }
            set
            {
                swivasommavhvtva13vl = value;
                OnPropertyChanged("swIvaSommaVHVTVA13VL");
            }
        }
        public bool swIvaAccontoVH
        {
            get { return swivaaccontovh; }
            set
            {
                swivaaccontovh = value;
                OnPropertyChanged("swIvaAccontoVH");
            }
        }
        public bool swIvaVL8
        {
            get { return swivavl8; }
            set
            {
                swivavl8 = value;
                OnPropertyChanged("swIvaVL8");
            }
        }
        public bool swVP
        {
            get { return swvp; }
            set
            {
                swvp = value;
                OnPropertyChanged("swVP");
            }
        }
        public string CalcoloPassaggio
        {
            get { return calcolopassaggio; }
            set
            {
                calcolopassaggio = value;
                OnPropertyChanged("CalcoloPassaggio");
            }
        }
        /// <summary>
        /// These auto-properties carry no change notification, unlike the switches above.
        /// </summary>
        public string NomeDirectory { get; set; }
        public bool swIvaPerCassa { get; set; }

        public ObservableCollection<TotaliIva> TotaliIva
        {
            get { return totaliiva; }
            set
            {
                totaliiva = value;
                OnPropertyChanged("TotaliIva");
            }
        }
        public ObservableCollection<TotaliIva> TotaliIvaAttivita
        {
            get { return totaliivaattivita; }
            set
            {
                totaliivaattivita = value;
                OnPropertyChanged("TotaliIvaAttivita");
            }
        }

        public int Intercalare { get; set; }

        public bool swNoVersamenti { get; set; }

        /// <summary>
        /// Data lists exposed without notification; replacing the instance is not seen by an
        /// already bound view.
        /// </summary>
        public ObservableCollection<DatiRedditi> DatiRedditi { get; set; }
        public ObservableCollection<DatiCorrispettivi> ListaCorrispettivi { get; set; }
        public ObservableCollection<Liquidazioneiva> ListaLiquidazioniIva { get; set; }

        public bool swIrap
        {
            get { return swirap; }
            set
            {
                swirap = value;
                OnPropertyChanged("swIrap");
            }
        }
        public string SezioneIrap
        {
            get { return sezioneirap; }
            set
            {
                sezioneirap = value;
                OnPropertyChanged("SezioneIrap");
            }
        }

        public string QuadroRedditi
        {
            get { return quadroredditi; }
            set
            {
                quadroredditi = value;
                OnPropertyChanged("QuadroRedditi");
            }
        }

        public bool swCreditiRf
        {
            get { return swcreditirf; }
            set
            {
                swcreditirf = value;
                OnPropertyChanged("swCreditiRf");
            }
        }

        public string TipoReddito
        {
            get { return tiporeddito; }
            set
            {
                tiporeddito = value;
                OnPropertyChanged("TipoReddito");
            }
        }
        public int NumeroAttivita { get; set; }

        public string Prospetto750
        {
            get { return prospetto750; }
            set
            {
                prospetto750 = value;
                OnPropertyChanged("Prospetto750");
            }
        }

        public string Prospetto760
        {
            get { return prospetto760; }
            set
            {
                prospetto760 = value;
                OnPropertyChanged("Prospetto760");
            }
        }

        public string ModelloRedditi
        {
            get { return modelloredditi; }
            set
            {
                modelloredditi = value;
                OnPropertyChanged("ModelloRedditi");
            }
        }

        public ObservableCollection<Vociredditi> ElencoVoci
        {
            get { return elencovoci; }
            set
            {
                elencovoci = value;
                OnPropertyChanged("ElencoVoci");
            }
        }
        public Vociredditi VoceCorrente
        {
            get { return vocecorrente; }
            set
            {
                vocecorrente = value;
                OnPropertyChanged("VoceCorrente");
            }
        }

        public Vociredditiesercizio VoceCorrenteEsercizio
        {
            get { return vocecorrenteesercizio; }
            set
            {
                vocecorrenteesercizio = value;
                OnPropertyChanged("VoceCorrenteEsercizio");
            }
        }


        /// <summary>
        /// Plain auto-properties that the constructor does not set, so they start at zero.
        /// </summary>
        public int NumeroCifre { get; set; }
        public int UltimoProgressivo { get; set; }

        //raccordi

        public Raccordoredditi ItemRaccordo
        {
            get { return itemraccordo; }
            set
            {
                itemraccordo = value;
                OnPropertyChanged("ItemRaccordo");
            }
        }
        public string TipoRaccordo
        {
            get { return tiporaccordo; }
            set
            {
                tiporaccordo = value;
                OnPropertyChanged("TipoRaccordo");
            }
        }

        /// <summary>
        /// Notifying setter: unlike ListaTipoBilancio, which holds taxonomy ids in Tabelle.Id, this
        /// value raises PropertyChanged when changed.
        /// </summary>
        public int IdTassonomia
        {
            get { return idtassonomia; }
            set
            {
                idtassonomia = value;
                OnPropertyChanged("IdTassonomia");
            }
        }


        /// <summary>
        /// Notifying setter, so a bound tab selection follows when code changes this number.
        /// </summary>
        public int NumeroTabControl
        {
            get { return numerotabcontrol; }
            set
            {
                numerotabcontrol = value;
                OnPropertyChanged("NumeroTabControl");
            }
        }

        public ObservableCollection<Aziende> ListaAziende
        {
            get { return listaaziende; }
            set
            {
                listaaziende = value;
                OnPropertyChanged("ListaAziende");
            }
        }

        #endregion


        #region costruttori

        /// <summary>
        /// Order matters here. ListaTassonomie must be loaded before ListaTipoBilancio is built
        /// from it. ImpostaAzienda must run before ListaClifor is loaded, because that call reads
        /// AziendaCorrente.StrutturaBilancio.Value. If no company was loaded, or StrutturaBilancio
        /// has no value, that read throws and construction fails.
        /// </summary>
        public DichiarazioneRedditiVVM(DichiarazioneRedditiProvider provider)
        {
            this.provider = provider;

            //legge dati generali
            DgContabilita = ArchiviProvider.GetDgContabilita();

            // riempie tabelle di comodo
            ListaModelliReddito = new ObservableCollection<Tabelle>();
            // An entry with a null Codice lets a selector bound to Codice store null for the
            // no-quadro choice; ListaTipoImportoIva, ListaRegistro and ListaSegno start with the
            // same kind of entry.
            ListaModelliReddito.Add(new Tabelle { Codice = null, Descrizione = "senza quadro" });
            ListaModelliReddito.Add(new Tabelle { Codice = "VA", Descrizione = "Quadro VA - Informazioni attività" });
            ListaModelliReddito.Add(new Tabelle { Codice = "VE", Descrizione = "Quadro VE - Operazioni attive" });
            ListaModelliReddito.Add(new Tabelle { Codice = "VF", Descrizione = "Quadro VF - Operazioni passive" });
            ListaModelliReddito.Add(new Tabelle { Codice = "VJ", Descrizione = "Quadro VJ - Operazioni particolari" });
            ListaModelliReddito.Add(new Tabelle { Codice = "PA", Descrizione = "Quadro PA - Agenzia viaggi" });
            ListaModelliReddito.Add(new Tabelle { Codice = "AI", Descrizione = "Quadro AI - Acquisti intracomunitari" });
            ListaModelliReddito.Add(new Tabelle { Codice = "IM", Descrizione = "Quadro IM - Importazioni" });
            ListaModelliReddito.Add(new Tabelle { Codice = "VH", Descrizione = "Quadro VH - Liquidazioni IVA" });
            ListaModelliReddito.Add(new Tabelle { Codice = "PD", Descrizione = "Quadro PD - Rettifiche" });
            ListaModelliReddito.Add(new Tabelle { Codice = "VT", Descrizione = "Quadro VT - Ripartizioni operazioni" });
            ListaModelliReddito.Add(new Tabelle { Codice = "AE", Descrizione = "Quadro AE - Dettaglio liquidazioni periodiche" });
            ListaModelliReddito.Add(new Tabelle { Codice = "VP", Descrizione = "Quadro VP - Liquidazioni periodiche IVA" });
            ListaModelliReddito.Add(new Tabelle { Codice = "740E", Descrizione = "740E" });
            ListaModelliReddito.Add(new Tabelle { Codice = "740F", Descrizione = "740F" });
            ListaModelliReddito.Add(new Tabelle { Codice = "740G", Descrizione = "740G" });
            ListaModelliReddito.Add(new Tabelle { Codice = "740EC", Descrizione = "740EC" });
            ListaModelliReddito.Add(new Tabelle { Codice = "740IRAP", Descrizione = "740IRAP" });
            ListaModelliReddito.Add(new Tabelle { Codice = "750E", Descrizione = "750E" });
            ListaModelliReddito.Add(new Tabelle { Codice = "750F", Descrizione = "750F" });
            ListaModelliReddito.Add(new Tabelle { Codice = "750G", Descrizione = "750G" });
            ListaModelliReddito.Add(new Tabelle { Codice = "750EC", Descrizione = "750EC" });
            ListaModelliReddito.Add(new Tabelle { Codice = "750IRAP", Descrizione = "750IRAP" });
            ListaModelliReddito.Add(new Tabelle { Codice = "760F", Descrizione = "760F" });

            // Built separately from ListaModelliReddito and holds only the E, F, G and IRAP
            // quadri.
            ListaQuadri = new ObservableCollection<Tabelle>();
            ListaQuadri.Add(new Tabelle { Codice = "E", Descrizione = "Quadro E" });
            ListaQuadri.Add(new Tabelle { Codice = "F", Descrizione = "Quadro F" });
            ListaQuadri.Add(new Tabelle { Codice = "G", Descrizione = "Quadro G" });
            ListaQuadri.Add(new Tabelle { Codice = "IRAP", Descrizione = "Irap" });


            // Appended after ListaQuadri is built, so Studi settore ends up as the last entry of
            // ListaModelliReddito, after 760F.
            ListaModelliReddito.Add(new Tabelle { Codice = "STS", Descrizione = "Studi settore" });

            // Amount types for VAT mappings: I, V and T pick imponibile, imposta or their sum,
            // while the null entry marks an amount that is not handled.
            ListaTipoImportoIva = new ObservableCollection<Tabelle>();
            ListaTipoImportoIva.Add(new Tabelle { Codice = null, Descrizione = "non gestito" });
            ListaTipoImportoIva.Add(new Tabelle { Codice = "I", Descrizione = "Imponibile" });
            ListaTipoImportoIva.Add(new Tabelle { Codice = "V", Descrizione = "Imposta" });
            ListaTipoImportoIva.Add(new Tabelle { Codice = "T", Descrizione = "Imponibile + imposta" });

            ListaRegistro = new ObservableCollection<Tabelle>();
            ListaRegistro.Add(new Tabelle { Codice = null, Descrizione = "non gestito" });
            ListaRegistro.Add(new Tabelle { Codice = "V", Descrizione = "Vendite" });
            ListaRegistro.Add(new Tabelle { Codice = "VA", Descrizione = "Vendite prodotti agricoli" });
            ListaRegistro.Add(new Tabelle { Codice = "A", Descrizione = "Acquisti" });
            ListaRegistro.Add(new Tabelle { Codice = "AA", Descrizione = "Acquisti agricoli" });
            ListaRegistro.Add(new Tabelle { Codice = "AI", Descrizione = "Acquisti inracomunitari" });
            ListaRegistro.Add(new Tabelle { Codice = "IM", Descrizione = "Importazioni" });

            ListaSegno = new ObservableCollection<Tabelle>();
            ListaSegno.Add(new Tabelle { Codice = null, Descrizione = "non gestito" });
            ListaSegno.Add(new Tabelle { Codice = "+", Descrizione = "Somma" });
            ListaSegno.Add(new Tabelle { Codice = "-", Descrizione = "Sottrae" });

            // The four mapping kinds; their codes match the argument later passed to
            // CaricaTabControl, which receives "IVA" at startup.
            ListaTipoRaccordo = new ObservableCollection<Tabelle>();
            ListaTipoRaccordo.Add(new Tabelle { Codice = "IVA", Descrizione = "Codice Iva" });
            ListaTipoRaccordo.Add(new Tabelle { Codice = "PCO", Descrizione = "Schede contabili" });
            ListaTipoRaccordo.Add(new Tabelle { Codice = "ATT", Descrizione = "Settori attivita" });
            ListaTipoRaccordo.Add(new Tabelle { Codice = "CEE", Descrizione = "Bilancio CEE" });

            // Unlike ListaSegno, this list has no null entry, so a selector bound to it always
            // yields "+" or "-".
            ListaTipoOperazione = new ObservableCollection<Tabelle>();
            ListaTipoOperazione.Add(new Tabelle { Codice = "+", Descrizione = "Somma" });
            ListaTipoOperazione.Add(new Tabelle { Codice = "-", Descrizione = "Sottrae" });

            ListaTipoImporto = new ObservableCollection<Tabelle>();
            ListaTipoImporto.Add(new Tabelle { Codice = "D", Descrizione = "Dare" });
            ListaTipoImporto.Add(new Tabelle { Codice = "A", Descrizione = "Avere" });
            // "+" and "-" select the positive or negative part of the closing balance. "P" and "N"
            // do the same for the opening balance, and "S" takes the balance with bridator sign.
            ListaTipoImporto.Add(new Tabelle { Codice = "+", Descrizione = "Saldo positivo" });
            ListaTipoImporto.Add(new Tabelle { Codice = "-", Descrizione = "Saldo negativo" });
            ListaTipoImporto.Add(new Tabelle { Codice = "P", Descrizione = "Saldo iniziale positivo" });
            ListaTipoImporto.Add(new Tabelle { Codice = "N", Descrizione = "Saldo iniziale negativo" });
            ListaTipoImporto.Add(new Tabelle { Codice = "S", Descrizione = "Saldo" });

            // Codes are the strings "0", "1" and "2", not numbers, so comparisons against them
            // must use strings.
            ListaProspetti750 = new ObservableCollection<Tabelle>();
            ListaProspetti750.Add(new Tabelle { Codice = "0", Descrizione = "Saldo finale patrimoniale al conto economico" });
            ListaProspetti750.Add(new Tabelle { Codice = "1", Descrizione = "Saldo iniziale/finale patrimoniale al conto economico" });
            ListaProspetti750.Add(new Tabelle { Codice = "2", Descrizione = "Non trasferire" });

            //precarica liste particolari
            ListaAziende = RicercaAziendaProvider.GetAziende();
            // Each list is loaded once here and is not reloaded when the company changes later
            // through ImpostaAzienda.
            ListaStudi = this.provider.LeggiStudi();
            ListaCausali = ArchiviProvider.GetCausali(true);
            ListaSezionaliIva = this.provider.GetSezionaliIva();
            ListaVociRedditi = this.provider.LeggiVoci();
            ListaRaccordi = this.provider.LeggiRaccordi();

            ListaSottoconti = GestorePianoConti.GetSchedecontabili(null);
            ListaSettoriAttivita = this.provider.GetSettoriAttivita();
            ListaTassonomie = this.provider.GetTassonomie();
            ListaCodiceIva = ArchiviProvider.GetCodiciIva();

            ListaTipoBilancio = new ObservableCollection<Tabelle>();
            // Only taxonomies whose Tipo is null become balance types. Each entry copies Id, uses
            // Tassonomia as Codice and keeps Descrizione, so a taxonomy with Tipo null and
            // Tassonomia "X" yields a Tabelle with Codice "X"; taxonomies with any Tipo are left
            // out.
            foreach (Tassonomiabilanci item in ListaTassonomie.Where(x => x.Tipo == null))
            {
                ListaTipoBilancio.Add(new Tabelle { Id = item.Id, Codice = item.Tassonomia, Descrizione = item.Descrizione });
            }

            //mette i default
            ImpostaAzienda();

            // prepara la lista clifor 
            ListaClifor = ArchiviProvider.GetClientiFornitori(AziendaCorrente.StrutturaBilancio.Value);

            // Calculation starts enabled on every new instance.
            swCalcolo = true;

            if (InfoGlobali.ModalitaDebug)
                swDebug = Visibility.Visible;
            else
                swDebug = Visibility.Hidden;

            // Fixed default work group, set after the company is selected, so ImpostaAzienda
            // cannot override it.
            GruppoLavoro = "001";

            // Opens the mapping tab for VAT codes, the first entry of ListaTipoRaccordo.
            CaricaTabControl("IVA");

            // Runs on every construction; when no drop folder exists it returns at once.
            ctrEseguibili();
        }

        /// <summary>
        /// Installs helper executables from a drop folder. Every .exe in the drop folder is moved
        /// into the Eseguibili\GarlaLor folder, overwriting files of the same name. Every other
        /// file is deleted. The drop folder is then removed, so the next start does nothing until a
        /// new drop folder appears.
        /// </summary>
        internal void ctrEseguibili()
        {
            string dirsvr = string.Empty;
            string dirlocale = string.Empty;
            // Debug mode works on the server share named in InfoGlobali; otherwise both folders
            // sit under the process's current working directory, which need not be the
            // executable's folder.
            if (InfoGlobali.ModalitaDebug)
            {
                dirsvr = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\GarlaLor";
                dirlocale = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Eseguibili\GarlaLor";
            }
            else
            {
                dirsvr = Directory.GetCurrentDirectory() + @"\GarlaLor";
                dirlocale = Directory.GetCurrentDirectory() + @"\Eseguibili\GarlaLor";
            }

            if (Directory.Exists(dirsvr))
            {
                // The destination is created on demand so File.Move has an existing folder to move
                // into.
                if (!Directory.Exists(dirlocale)) Directory.CreateDirectory(dirlocale);
                // Directory.GetFiles lists only files at the top level of the drop folder;
                // subfolders are neither moved nor removed.
                string[] files = Directory.GetFiles(dirsvr);
                foreach (string filename in files)
                {
                    FileInfo fileinfo = new FileInfo(filename);
                    // The extension is upper-cased before comparing, so names ending in ".exe",
                    // ".Exe" or ".EXE" all count as executables.
                    if (fileinfo.Extension.ToUpper() == ".EXE")
                    {
                        string dirdest = dirlocale + @"\" + fileinfo.Name;
                        // The overwrite flag of File.Move replaces an existing file of the same
                        // name in the destination instead of throwing.
                        File.Move(filename, dirdest, true);
                    }
                    else
                    {
                        File.Delete(filename);
                    }
                }
                // Directory.Delete without the recursive flag only removes an empty folder, so it
                // throws an IOException if the drop folder still holds any subfolder.
                Directory.Delete(dirsvr);
            }
        }

        #endregion



        /// <summary>
        /// Reloads the company only when the one held differs from InfoGlobali.IdAziendaCorrente,
        /// or when none is held and the global id is neither null nor zero. When neither case
        /// applies, nothing changes, including Esercizio.
        /// </summary>
        public void ImpostaAzienda()
        {
            //ctrl azienda corrente - leggo da dati generali
            if ((AziendaCorrente != null && AziendaCorrente.Id != InfoGlobali.IdAziendaCorrente) || (AziendaCorrente == null && !InfoGlobali.IdAziendaCorrente.IsNullOrZero()))
            {
                // Reads the record for the global id, then writes its id and name back to
                // InfoGlobali, so the persistent values match the loaded record.
                AziendaCorrente = this.provider.LeggiAzienda(InfoGlobali.IdAziendaCorrente.Value);

                //imposta le variabili persistenti
                InfoGlobali.IdAziendaCorrente = AziendaCorrente.Id;
                // Setting Esercizio here also recalculates DataInizio and DataFine through the
                // setter, now that AziendaCorrente is in place.
                InfoGlobali.AziendaCorrente = AziendaCorrente.Anagrafica.RagionprineVane;

                //imposta esercizio 
                Esercizio = CalcoloEsercizio();
            }
        }

        /// <summary>
        /// Returns the year before the company's current year; with EsercizioCorrente N the result
        /// is N - 1. When EsercizioCorrente is null or zero, the year before the system clock's
        /// year is used instead.
        /// </summary>
        private int CalcoloEsercizio()
        {
            if (AziendaCorrente.EsercizioCorrente.IsNullOrZero())
                return DateTime.Now.Year - 1;
            else
                return AziendaCorrente.EsercizioCorrente.Value - 1;
        }
        /// <summary>
        /// Fills the period for Esercizio, then moves the start forward when the company began its
        /// activity later than that.
        /// </summary>
        private void CalcoloPeriodo()
        {
            // Both dates start at DateTime default values and are filled through the ref
            // parameters of CalcoloPeriodoSolare.
            DateTime datainiz = default(DateTime);
            DateTime datafine = default(DateTime);
            LibreriaContabilita.Varie.CalcoloPeriodoSolare(Esercizio, ref datainiz, ref datafine, false);
            //imposta valori iniziali
            DataInizio = datainiz;
            // DataFine is never moved by the check below; only DataInizio can change.
            DataFine = datafine;

            //controllo la data di inizio attivita dell'azienda se esistente
            if (!AziendaCorrente.DataInizioAttivita.IsNullOrZero() && AziendaCorrente.DataInizioAttivita > DataInizio)
                DataInizio = AziendaCorrente.DataInizioAttivita.Value;
        }

    }
}
