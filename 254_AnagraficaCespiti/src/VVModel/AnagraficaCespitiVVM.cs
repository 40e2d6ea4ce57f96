/*
 * Holds the state and actions of the fixed-asset register screen for one company, as a WPF view
 * model that notifies bound views of every change. The constructor loads the company, its
 * accounting settings, the lookup tables and fixed code lists, then picks the first business
 * activity and runs ctrAttivita. ctrAttivita builds the category list for that activity and calls
 * LetturaCespite, which reloads the asset list and attaches a filtered view to it.
 * AggiungiCespite, ModificaCespite, AggiornaCespite and CancellaCespite share CespiteCorrente and
 * use Pannello's IsEnabled flag to tell a new asset from an edit. The provider passed to the
 * constructor does all asset reads and writes.
 */
using AnagraficaCespiti.DataAccess;
using AnagraficaCespiti.Model;
using Controlli.Command;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using LibreriaContabilita.DataAccess;
using LibreriaContabilita.Model;
using Libreria;
using Libreria.GestioneTabelle;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;

namespace AnagraficaCespiti.VVModel
{
    public partial class AnagraficaCespitiVVM : INotifyPropertyChanged
    {
        #region Dichiarazioni
        /// <summary>
        /// Data access object for assets, categories, activities, contracts and cost centres. It is
        /// set once by the constructor, and every load or save in this class goes through it.
        /// </summary>
        AnagraficaCespitiProvider provider;
        // code-behind
        public UCAnagraficaCespitiGestione UCACGE;
        // code-behind
        public UCAnagraficaCespitiMovimenti UCAC;
        // code-behind
        public UCAnagraficaCespitiMovimentiACNCVE UCACAC;
        // code-behind
        public UCAnagraficaCespitiMovimentiFOFA UCACFO;
        // code-behind
        public UCAnagraficaCespitiMovimentiPE UCACPE;

        /// <summary>
        /// Stack of user controls that is declared here but never pushed or popped in this class.
        /// </summary>
        public Stack<UserControl> ListaUC;

        #endregion

        #region Commands
        /// <summary>
        /// Each command property has a private setter, so only this class can assign it, and the
        /// getter returns null until it is assigned.
        /// </summary>
        public DelegateCommand AggiornaCommand
        {
            get;
            private set;
        }

        public DelegateCommand CancellaCommand
        {
            get;
            private set;
        }

        public DelegateCommand NuovoMovimentoCommand
        {
            get;
            private set;
        }

        public DelegateCommand AggiornaMovimentoCommand
        {
            get;
            private set;
        }

        public DelegateCommand CancellaMovimentoCommand
        {
            get;
            private set;
        }

        #endregion

        /// <summary>
        /// Menu contestuale
        /// </summary>
        public Controlli.PannelloBottoni Pannello
        {
            get;
            set;
        }
        /// <summary>
        /// Backing field for AltezzaPannello. Like every notifying property below, the setter
        /// stores the value and then raises PropertyChanged with the property's own name, so bound
        /// controls re-read it.
        /// </summary>
        private double altezzapannello;

        public double AltezzaPannello
        {
            get
            {
                return altezzapannello;
            }

            set
            {
                altezzapannello = value;
                OnPropertyChanged(nameof(AltezzaPannello));
            }
        }
        /// <summary>
        /// Accounting settings, read once in the constructor through
        /// ArchiviProvider.GetDgContabilita.
        /// </summary>
        public Dgcontabilita DgContabilita
        {
            get;
            set;
        }

        /// <summary>
        /// Company record loaded in the constructor from InfoGlobali.IdAziendaCorrente. Its
        /// StrutturaBilancio selects which customer and supplier list is loaded.
        /// </summary>
        public Aziende AziendaCorrente
        {
            get;
            set;
        }

        #region Proprietà View
        private Aziendeattivita attivitacorrente;

        /// <summary>
        /// Activity whose assets are shown. The constructor sets it to the first entry of
        /// ListaAttivita. Changing it does not reload the assets: ctrAttivita must be called for
        /// that.
        /// </summary>
        public Aziendeattivita AttivitaCorrente
        {
            get
            {
                return attivitacorrente;
            }

            set
            {
                attivitacorrente = value;
                OnPropertyChanged(nameof(AttivitaCorrente));
            }
        }

        private ObservableCollection<Aziendeattivita> listaattivita;

        public ObservableCollection<Aziendeattivita> ListaAttivita
        {
            get
            {
                return listaattivita;
            }

            set
            {
                listaattivita = value;
                OnPropertyChanged(nameof(ListaAttivita));
            }
        }

        private Aziendeattivitadatiannuali datiannuali;

        /// <summary>
        /// Yearly data of the activity, exposed for binding. Nothing in this class assigns it.
        /// </summary>
        public Aziendeattivitadatiannuali DatiAnnuali
        {
            get
            {
                return datiannuali;
            }

            set
            {
                datiannuali = value;
                OnPropertyChanged(nameof(DatiAnnuali));
            }
        }
        private Cespitianagrafica cespitecorrente;

        /// <summary>
        /// Asset being shown or edited. AggiungiCespite sets it to a new blank record with Id 0,
        /// and ModificaCespite sets it to the entry of ListaCespiti with the chosen Id. The save,
        /// delete and coefficient methods all work on this object.
        /// </summary>
        public Cespitianagrafica CespiteCorrente
        {
            get
            {
                return cespitecorrente;
            }

            set
            {
                cespitecorrente = value;
                OnPropertyChanged(nameof(CespiteCorrente));
            }
        }

        private Cespiticoefficienti coefficientecorrente;

        /// <summary>
        /// Depreciation coefficient in effect for CespiteCorrente. It is reset to a blank
        /// Cespiticoefficienti whenever no matching rate is found, so bindings see an empty object
        /// rather than null.
        /// </summary>
        public Cespiticoefficienti CoefficienteCorrente
        {
            get
            {
                return coefficientecorrente;
            }

            set
            {
                coefficientecorrente = value;
                OnPropertyChanged(nameof(CoefficienteCorrente));
            }
        }

        private Cespitimovimenti cespitemovimentocorrente;

        public Cespitimovimenti CespiteMovimentoCorrente
        {
            get
            {
                return cespitemovimentocorrente;
            }

            set
            {
                cespitemovimentocorrente = value;
                OnPropertyChanged(nameof(CespiteMovimentoCorrente));
            }
        }

        private QuoteModifica cespitemodifica;

        public QuoteModifica CespiteModifica
        {
            get
            {
                return cespitemodifica;
            }

            set
            {
                cespitemodifica = value;
                OnPropertyChanged(nameof(CespiteModifica));
            }
        }

        private TotaliCespite totalicespiti;

        /// <summary>
        /// Totals of the current asset. LeggiCoefficiente uses its purchase date and start-of-use
        /// date to choose the reference year, and it returns at once while this is null.
        /// </summary>
        public TotaliCespite TotaliCespiti
        {
            get
            {
                return totalicespiti;
            }

            set
            {
                totalicespiti = value;
                OnPropertyChanged(nameof(TotaliCespiti));
            }
        }

        private Visibility swac;

        /// <summary>
        /// A Visibility value rather than a bool, so it can be bound directly to an element's
        /// Visibility. The same holds for swVendita below.
        /// </summary>
        public Visibility swAc
        {
            get
            {
                return swac;
            }

            set
            {
                swac = value;
                OnPropertyChanged(nameof(swAc));
            }
        }

        private bool swaliquota;

        public bool swAliquota
        {
            get
            {
                return swaliquota;
            }

            set
            {
                swaliquota = value;
                OnPropertyChanged(nameof(swAliquota));
            }
        }

        private bool swregistro;

        public bool swRegistro
        {
            get
            {
                return swregistro;
            }

            set
            {
                swregistro = value;
                OnPropertyChanged(nameof(swRegistro));
            }
        }

        private Visibility swvendita;

        public Visibility swVendita
        {
            get
            {
                return swvendita;
            }

            set
            {
                swvendita = value;
                OnPropertyChanged(nameof(swVendita));
            }
        }

        private string tipoprecedente;

        public string TipoPrecedente
        {
            get
            {
                return tipoprecedente;
            }

            set
            {
                tipoprecedente = value;
                OnPropertyChanged(nameof(TipoPrecedente));
            }
        }

        // stampa gruppi cespiti
        private int? annoacquistostampa;

        /// <summary>
        /// The following properties hold the options of the asset group printout. They are plain
        /// bindable values and are not read anywhere in this class.
        /// </summary>
        public int? AnnoAcquistoStampa
        {
            get
            {
                return annoacquistostampa;
            }

            set
            {
                annoacquistostampa = value;
                OnPropertyChanged(nameof(AnnoAcquistoStampa));
            }
        }

        private string benivendutistampa;

        public string BeniVendutiStampa
        {
            get
            {
                return benivendutistampa;
            }

            set
            {
                benivendutistampa = value;
                OnPropertyChanged(nameof(BeniVendutiStampa));
            }
        }

        private string beninonutilizzatistampa;

        public string BeniNonUtilizzatiStampa
        {
            get
            {
                return beninonutilizzatistampa;
            }

            set
            {
                beninonutilizzatistampa = value;
                OnPropertyChanged(nameof(BeniNonUtilizzatiStampa));
            }
        }


        private int? idvocestampa;

        public int? IdVoceStampa
        {
            get
            {
                return idvocestampa;
            }

            set
            {
                idvocestampa = value;
                OnPropertyChanged(nameof(IdVoceStampa));
            }
        }
        private bool saltopaginavocestampa;

        public bool SaltoPaginaVoceStampa
        {
            get
            {
                return saltopaginavocestampa;
            }

            set
            {
                saltopaginavocestampa = value;
                OnPropertyChanged(nameof(SaltoPaginaVoceStampa));
            }
        }

        // calcolo quote  32/34/36
        private int? annocalcolo;

        public int? AnnoCalcolo
        {
            get
            {
                return annocalcolo;
            }

            set
            {
                annocalcolo = value;
                OnPropertyChanged(nameof(AnnoCalcolo));
            }
        }

        private string beninonutilizzaticalcolo;

        public string BeniNonUtilizzatiCalcolo
        {
            get
            {
                return beninonutilizzaticalcolo;
            }

            set
            {
                beninonutilizzaticalcolo = value;
                OnPropertyChanged(nameof(BeniNonUtilizzatiCalcolo));
            }
        }


        private int? idvocecalcolo;

        public int? IdVoceCalcolo
        {
            get
            {
                return idvocecalcolo;
            }

            set
            {
                idvocecalcolo = value;
                OnPropertyChanged(nameof(IdVoceCalcolo));
            }
        }

        private decimal? minorutilizzo;

        public decimal? MinorUtilizzo
        {
            get
            {
                return minorutilizzo;
            }

            set
            {
                minorutilizzo = value;
                OnPropertyChanged(nameof(MinorUtilizzo));
            }
        }
        private string calcoloquotenote;

        public string CalcoloQuoteNote
        {
            get
            {
                return calcoloquotenote;
            }

            set
            {
                calcoloquotenote = value;
                OnPropertyChanged(nameof(CalcoloQuoteNote));
            }
        }


        private DateTime testounico;

        /// <summary>
        /// Initialised by the constructor to a fixed date, so it is never left at DateTime's
        /// default value.
        /// </summary>
        public DateTime TestoUnico
        {
            get
            {
                return testounico;
            }

            set
            {
                testounico = value;
                OnPropertyChanged(nameof(TestoUnico));
            }
        }


        // contabilizzazione amm. dell'esercizio
        private int eserciziocontab;

        /// <summary>
        /// Options for posting the year's depreciation: the financial year, the posting date,
        /// whether losses on sales are posted, and notes.
        /// </summary>
        public int EsercizioContab
        {
            get
            {
                return eserciziocontab;
            }

            set
            {
                eserciziocontab = value;
                OnPropertyChanged(nameof(EsercizioContab));
            }
        }

        private DateTime dataregistrazione;

        public DateTime DataRegistrazione
        {
            get
            {
                return dataregistrazione;
            }

            set
            {
                dataregistrazione = value;
                OnPropertyChanged(nameof(DataRegistrazione));
            }
        }

        private bool swcontabperditevendite;

        public bool swContabPerditeVendite
        {
            get
            {
                return swcontabperditevendite;
            }

            set
            {
                swcontabperditevendite = value;
                OnPropertyChanged(nameof(swContabPerditeVendite));
            }
        }
        private string contabilizzazionenote;

        public string ContabilizzazioneNote
        {
            get
            {
                return contabilizzazionenote;
            }

            set
            {
                contabilizzazionenote = value;
                OnPropertyChanged(nameof(ContabilizzazioneNote));
            }
        }
        /// <summary>
        /// Accounting reasons loaded by the constructor through ArchiviProvider.GetCausali(false).
        /// This is a public field, not a property, so replacing it raises no PropertyChanged.
        /// </summary>
        public ObservableCollection<LibreriaContabilita.Model.Causalicontabili> ListaCausali = new ObservableCollection<LibreriaContabilita.Model.Causalicontabili>();

        private bool swcoefficiente2020;

        public bool swCoefficiente2020
        {
            get
            {
                return swcoefficiente2020;
            }

            set
            {
                swcoefficiente2020 = value;
                OnPropertyChanged(nameof(swCoefficiente2020));
            }
        }

        private bool swazzerafondo;

        public bool swAzzeraFondo
        {
            get
            {
                return swazzerafondo;
            }

            set
            {
                swazzerafondo = value;
                OnPropertyChanged(nameof(swAzzeraFondo));
            }
        }

        private bool swnostampaammortizzati;

        public bool swNoStampaAmmortizzati
        {
            get
            {
                return swnostampaammortizzati;
            }

            set
            {
                swnostampaammortizzati = value;
                OnPropertyChanged(nameof(swNoStampaAmmortizzati));
            }
        }
        private int annoregistro;

        /// <summary>
        /// Options for printing the asset register: year, trial or final print, page break per
        /// category, category filter, purchases of the year only, and no split by year.
        /// </summary>
        public int AnnoRegistro
        {
            get
            {
                return annoregistro;
            }

            set
            {
                annoregistro = value;
                OnPropertyChanged(nameof(AnnoRegistro));
            }
        }

        private string tipostamparegistro;

        public string TipoStampaRegistro
        {
            get
            {
                return tipostamparegistro;
            }

            set
            {
                tipostamparegistro = value;
                OnPropertyChanged(nameof(TipoStampaRegistro));
            }
        }

        private bool saltopaginavoceregistro;

        public bool SaltoPaginaVoceRegistro
        {
            get
            {
                return saltopaginavoceregistro;
            }

            set
            {
                saltopaginavoceregistro = value;
                OnPropertyChanged(nameof(SaltoPaginaVoceRegistro));
            }
        }

        private int? idvoceregistro;

        public int? IdVoceRegistro
        {
            get
            {
                return idvoceregistro;
            }

            set
            {
                idvoceregistro = value;
                OnPropertyChanged(nameof(IdVoceRegistro));
            }
        }
        private bool swsoloacquistianno;

        public bool swSoloAcquistiAnno
        {
            get
            {
                return swsoloacquistianno;
            }

            set
            {
                swsoloacquistianno = value;
                OnPropertyChanged(nameof(swSoloAcquistiAnno));
            }
        }

        private bool swsenzasuddivisioneanno;

        public bool swSenzaSuddivisioneAnno
        {
            get
            {
                return swsenzasuddivisioneanno;
            }

            set
            {
                swsenzasuddivisioneanno = value;
                OnPropertyChanged(nameof(swSenzaSuddivisioneAnno));
            }
        }


        private ObservableCollection<Cespitigruppi> listacespitigruppi;

        /// <summary>
        /// Full list of asset groups from the provider. ctrAttivita copies Codice and Descrizione
        /// from the matching category onto some of its items, so these objects are changed in
        /// place.
        /// </summary>
        public ObservableCollection<Cespitigruppi> ListaCespitiGruppi
        {
            get
            {
                return listacespitigruppi;
            }

            set
            {
                listacespitigruppi = value;
                OnPropertyChanged(nameof(ListaCespitiGruppi));
            }
        }

        private ObservableCollection<Cespitivoci> listacespitivoci;

        public ObservableCollection<Cespitivoci> ListaCespitiVoci
        {
            get
            {
                return listacespitivoci;
            }

            set
            {
                listacespitivoci = value;
                OnPropertyChanged(nameof(ListaCespitiVoci));
            }
        }

        private ObservableCollection<Cespitigruppi> listacespitigruppivoci;

        /// <summary>
        /// Category entries of the current activity's species, rebuilt from scratch by each
        /// ctrAttivita call. It holds the same objects as ListaCespitiGruppi, not copies.
        /// </summary>
        public ObservableCollection<Cespitigruppi> ListaCespitiGruppiVoci
        {
            get
            {
                return listacespitigruppivoci;
            }

            set
            {
                listacespitigruppivoci = value;
                OnPropertyChanged(nameof(ListaCespitiGruppiVoci));
            }
        }

        private ObservableCollection<Cespitiraccordi> listavociraccordi;

        public ObservableCollection<Cespitiraccordi> ListaVociRaccordi
        {
            get
            {
                return listavociraccordi;
            }

            set
            {
                listavociraccordi = value;
                OnPropertyChanged(nameof(ListaVociRaccordi));
            }
        }
        private ObservableCollection<Cespitianagrafica> listacespiti;

        /// <summary>
        /// Assets of the current activity. LetturaCespite replaces it as a whole, and the
        /// duplicate-code check in AbilitaAggiornaCommand searches it.
        /// </summary>
        public ObservableCollection<Cespitianagrafica> ListaCespiti
        {
            get
            {
                return listacespiti;
            }

            set
            {
                listacespiti = value;
                OnPropertyChanged(nameof(ListaCespiti));
            }
        }
        private ObservableCollection<Cespitianagrafica> elencocespiti;

        public ObservableCollection<Cespitianagrafica> ElencoCespiti
        {
            get
            {
                return elencocespiti;
            }

            set
            {
                elencocespiti = value;
                OnPropertyChanged(nameof(ElencoCespiti));
            }
        }

        private ObservableCollection<Cespitigruppi> listavocistampa;

        public ObservableCollection<Cespitigruppi> ListaVociStampa
        {
            get
            {
                return listavocistampa;
            }

            set
            {
                listavocistampa = value;
                OnPropertyChanged(nameof(ListaVociStampa));
            }
        }

        private ObservableCollection<QuoteModifica> listaquotemodifica;

        public ObservableCollection<QuoteModifica> ListaQuoteModifica
        {
            get
            {
                return listaquotemodifica;
            }

            set
            {
                listaquotemodifica = value;
                OnPropertyChanged(nameof(ListaQuoteModifica));
            }
        }

        public ObservableCollection<ClientiFornitori> ListaClientiFornitori
        {
            get;
            set;
        }

        public ObservableCollection<Tabelle> ListaTipiCespiti
        {
            get;
            set;
        }

        public ObservableCollection<Tabelle> ListaBeneMinore516
        {
            get;
            set;
        }

        public ObservableCollection<Aziendeappaltocommessa> ListaCommesse
        {
            get;
            set;
        }

        public ObservableCollection<Aziendecantieri> ListaCantieri
        {
            get;
            set;
        }

        public ObservableCollection<Centricosto> ListaCentriCosto
        {
            get;
            set;
        }

        public ObservableCollection<Tabelle> ListaTipiMovimenti
        {
            get;
            set;
        }

        public ObservableCollection<Tabelle> ListaTipiMovimentiFondo
        {
            get;
            set;
        }

        public ObservableCollection<Tabelle> ListaBeniVenduti
        {
            get;
            set;
        }

        public ObservableCollection<Tabelle> ListaBeniNonUtilizzati
        {
            get;
            set;
        }

        public ObservableCollection<Tabelle> ListaTipoStampa
        {
            get;
            set;
        }

        /// <summary>
        /// Default collection view over ListaCespiti, created by LetturaCespite. It is a field, so
        /// it must be rebuilt whenever ListaCespiti is replaced, or the filter would apply to the
        /// old list.
        /// </summary>
        public ICollectionView ListaCespitiView;

        private String descrizionefiltro;

        /// <summary>
        /// Text filter on the asset description. Setting it re-assigns the view's Filter, which
        /// makes the view re-run ListaCespitiViewFiltro on every item. ListaCespitiView must
        /// already exist, so LetturaCespite has to have run before this is set.
        /// </summary>
        public String DescrizioneFiltro
        {
            get
            {
                return descrizionefiltro;
            }

            set
            {
                descrizionefiltro = value;
                ListaCespitiView.Filter = new Predicate<object>(ListaCespitiViewFiltro);
                OnPropertyChanged(nameof(DescrizioneFiltro));
            }
        }

        private int? idvocefiltro;

        /// <summary>
        /// Category filter on the view. A null or zero value disables it, and setting it refreshes
        /// the view the same way as DescrizioneFiltro.
        /// </summary>
        public int? IdVoceFiltro
        {
            get
            {
                return idvocefiltro;
            }

            set
            {
                idvocefiltro = value;
                ListaCespitiView.Filter = new Predicate<object>(ListaCespitiViewFiltro);
                OnPropertyChanged(nameof(IdVoceFiltro));
            }
        }
        #endregion

        /// <summary>
        /// Loads all lookup data before choosing an activity. ctrAttivita reads ListaCespitiGruppi
        /// and ListaCespitiVoci, so those must be filled first. First() throws if the provider
        /// returns no activities.
        /// </summary>
        public AnagraficaCespitiVVM(AnagraficaCespitiProvider provider)
        {
            this.provider = provider;
            AziendaCorrente = RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente);
            DgContabilita = ArchiviProvider.GetDgContabilita();
            this.ListaCausali = ArchiviProvider.GetCausali(false);
            // The two numbers are table ids handed to GestoreTabelle, with ValoreNullo.Attivo
            // passed alongside each.
            ListaTipiCespiti = GestoreTabelle.GetTabelle(126, ValoreNullo.Attivo);
            ListaTipiMovimenti = GestoreTabelle.GetTabelle(127, ValoreNullo.Attivo);
            // Fixed list of fund movement types: ordinary fund "FO" and early fund "FA".
            ListaTipiMovimentiFondo = new ObservableCollection<Tabelle>();
            ListaTipiMovimentiFondo.Add(new Tabelle() { Codice = "FO", Descrizione = "Fondo ordinario" });
            ListaTipiMovimentiFondo.Add(new Tabelle() { Codice = "FA", Descrizione = "Fondo anticipato" });
            ListaBeneMinore516 = new ObservableCollection<Tabelle>();
            // tipo gestione beni min516
            ListaBeneMinore516.Add(new Tabelle() { Codice = null, Descrizione = "Non gestito" });
            // The other three codes select how low-value assets are handled: by coefficients,
            // charged as costs, or depreciated within the year.
            ListaBeneMinore516.Add(new Tabelle() { Codice = "C", Descrizione = "Ammortamento coefficienti" });
            ListaBeneMinore516.Add(new Tabelle() { Codice = "S", Descrizione = "Inserimento nei costi (non ammortizzabile)" });
            ListaBeneMinore516.Add(new Tabelle() { Codice = "A", Descrizione = "Ammortamento nell'anno" });
            ListaBeniVenduti = new ObservableCollection<Tabelle>();
            // In these filter lists a null Codice is the "all" choice. "V" and "U" keep only sold
            // or only unused assets, and "E" excludes them.
            ListaBeniVenduti.Add(new Tabelle() { Codice = null, Descrizione = "Tutti" });
            ListaBeniVenduti.Add(new Tabelle() { Codice = "V", Descrizione = "Solo venduti" });
            ListaBeniVenduti.Add(new Tabelle() { Codice = "E", Descrizione = "Esclusi venduti" });
            ListaBeniNonUtilizzati = new ObservableCollection<Tabelle>();
            ListaBeniNonUtilizzati.Add(new Tabelle() { Codice = null, Descrizione = "Tutti" });
            ListaBeniNonUtilizzati.Add(new Tabelle() { Codice = "U", Descrizione = "Solo non utilizzati" });
            ListaBeniNonUtilizzati.Add(new Tabelle() { Codice = "E", Descrizione = "Esclusi non utilizzati" });
            ListaTipoStampa = new ObservableCollection<Tabelle>();
            // Register print type: "P" for a trial print and "D" for a final print.
            ListaTipoStampa.Add(new Tabelle() { Codice = "P", Descrizione = "Stampa di prova" });
            ListaTipoStampa.Add(new Tabelle() { Codice = "D", Descrizione = "Stampa definitiva" });
            // lettura tabelle
            this.ListaAttivita = this.provider.CaricaAttivita();
            this.ListaCespitiGruppi = provider.LeggiCespitiGruppi();
            this.ListaCespitiVoci = provider.LeggiCespitiVoci();
            this.ListaVociRaccordi = provider.LeggiCespitiRaccordi();
            this.ListaCommesse = provider.CaricaCommesse();
            this.ListaCantieri = provider.CaricaCantieri();
            this.ListaCentriCosto = provider.CaricaCentriCosto();
            // The company's StrutturaBilancio is converted to int with FunzioniNumeriche.ToInt and
            // passed to GetClientiFornitori.
            this.ListaClientiFornitori = ArchiviProvider.GetClientiFornitori(FunzioniNumeriche.ToInt(AziendaCorrente.StrutturaBilancio));
            TestoUnico = new DateTime(1987, 12, 31);
            this.AttivitaCorrente = this.ListaAttivita.First();
            ctrAttivita();
        }
        /// <summary>
        /// controllo prima attività
        /// </summary>
        internal void ctrAttivita()
        {
            // Without a group or species link the assets are not loaded at all. ListaCespiti and
            // ListaCespitiView then keep their previous values, which are null on the first call
            // from the constructor.
            if (FunzioniNumeriche.IsNullOrZero(this.AttivitaCorrente.CespitiGruppo) || FunzioniNumeriche.IsNullOrZero(this.AttivitaCorrente.CespitiSpecie))
                MessageBox.Show("Attività senza collegamento gruppo/specie cespiti", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            else
            {
                this.ListaCespitiGruppiVoci = new ObservableCollection<Cespitigruppi>();
                // Keeps only groups of type "V" whose parent is the activity's species and that
                // point to a category. For example, with species 12, a group {Tipo "V", IdParent
                // 12, IdVoce 40} is kept and labelled with category 40's code and description. A
                // group with IdVoce null is skipped.
                foreach (var itemv in ListaCespitiGruppi.Where(x => x.Tipo == "V" && x.IdParent == AttivitaCorrente.CespitiSpecie && x.IdVoce != null))
                {
                    // First() throws InvalidOperationException if a group points to a category id
                    // that is missing from ListaCespitiVoci.
                    var itemx = ListaCespitiVoci.First(x => x.Id == itemv.IdVoce);
                    itemv.Codice = itemx.Codice;
                    itemv.Descrizione = itemx.Descrizione;
                    this.ListaCespitiGruppiVoci.Add(itemv);
                }
                // Reload the assets only once the category list is ready, so the two stay in step
                // for the chosen activity.
                LetturaCespite();
            }
        }
        /// <summary>
        /// Predicate for ListaCespitiView. It keeps an item only if it passes both active filters.
        /// The description test is a case-insensitive substring match done by upper-casing both
        /// strings, so a filter of "pc" keeps "Notebook PC". An empty filter text or a null or zero
        /// category turns that test off.
        /// </summary>
        private bool ListaCespitiViewFiltro(object item)
        {
            var tmp = (Cespitianagrafica)item;
            if (tmp == null) return false;
            if (!String.IsNullOrEmpty(DescrizioneFiltro))
                if (!tmp.Descrizione.ToUpper().Contains(DescrizioneFiltro.ToUpper()))
                    return false;
            if (!FunzioniNumeriche.IsNullOrZero(IdVoceFiltro))
                if (tmp.IdVoce != IdVoceFiltro)
                    return false;
            return true;
        }
        /// <summary>
        /// Returns true when CespiteCorrente passes its own IsValid check and no other asset of the
        /// same activity uses its CodiceCespite. For example, a new asset (Id 0) with code "A1" is
        /// rejected while asset Id 5 already has "A1". Asset 5 itself can still be saved, because
        /// its own Id is excluded from the search.
        /// </summary>
        private Boolean AbilitaAggiornaCommand()
        {
            Boolean sw = CespiteCorrente.IsValid;
            if (this.ListaCespiti.Where(x => x.IdAttivita == AttivitaCorrente.Id && x.CodiceCespite == CespiteCorrente.CodiceCespite && x.Id != CespiteCorrente.Id).Count() != 0)
                sw = false;
            return sw;
        }

        /// <summary>
        /// An Id of 0 marks an asset that has not been saved yet, so there is nothing to delete.
        /// </summary>
        private Boolean AbilitaCancellaCommand()
        {
            Boolean sw = true;
            if (this.CespiteCorrente.Id == 0) sw = false;
            return sw;
        }

        /// <summary>
        /// Rebuilds ListaCespiti for AttivitaCorrente and creates a fresh default view over it with
        /// the filter attached. Any values already in DescrizioneFiltro and IdVoceFiltro apply to
        /// the new list at once.
        /// </summary>
        internal void LetturaCespite()
        {
            this.ListaCespiti = new ObservableCollection<Cespitianagrafica>();

            // This assignment replaces the empty collection created on the line above.
            this.ListaCespiti = provider.LeggiCespitiGruppi(this.AttivitaCorrente.Id);
            this.ListaCespitiView = CollectionViewSource.GetDefaultView(ListaCespiti);
            this.ListaCespitiView.Filter = ListaCespitiViewFiltro;
        }

        /// <summary>
        /// Prepares a blank asset tied to the current activity, with an empty movement list so
        /// movements can be added before the first save. Pannello is disabled here, and
        /// AggiornaCespite reads that disabled state to know the asset was new.
        /// </summary>
        public void AggiungiCespite()
        {
            this.CespiteCorrente = new Cespitianagrafica();
            this.CespiteCorrente.IdAttivita = AttivitaCorrente.Id;
            this.CoefficienteCorrente = new Cespiticoefficienti();
            this.CespiteCorrente.ListaMovimenti = new ObservableCollection<Cespitimovimenti>();
            VediPageGestione();
            Pannello.IsEnabled = false;
        }

        /// <summary>
        /// First() throws if no asset in ListaCespiti has this Id. The selected list object is
        /// edited directly, not a copy.
        /// </summary>
        public void ModificaCespite(int Idcespite)
        {
            this.CespiteCorrente = this.ListaCespiti.First(x => x.Id == Idcespite);
            VediPageGestione();
        }

        /// <summary>
        /// If the provider reports failure, the page stays open and Pannello keeps its state. After
        /// a successful save of an existing asset (Pannello enabled) the management page closes.
        /// After the first save of a new asset (Pannello disabled) the page stays open and Pannello
        /// is only re-enabled.
        /// </summary>
        public void AggiornaCespite()
        {
            if (!provider.AggiornaCespite(CespiteCorrente)) return;
            if (Pannello.IsEnabled) EsciPageGestione();
            Pannello.IsEnabled = true;
        }
        public void CancellaCespite()
        {
            // No is the default button, so pressing Enter does not delete. Answering No, or a
            // failed provider delete, leaves the page open.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            if (!provider.CancellaCespite(CespiteCorrente)) return;
            EsciPageGestione();
        }

        /// <summary>
        /// Chooses the reference year from today, then from the purchase date if one is set, then
        /// from the start-of-use date if one is set, so the last date that is set wins. It then
        /// takes the category's coefficient with the highest Anno not later than that year. For
        /// example, with rates for 2015 and 2020 and a reference year of 2018, the 2015 rate is
        /// chosen. A reference year of 2013 finds none, and CoefficienteCorrente becomes blank. A
        /// category id of 0 also leaves it blank.
        /// </summary>
        public void LeggiCoefficiente()
        {
            if (this.TotaliCespiti == null) return;
            this.CoefficienteCorrente = new Cespiticoefficienti();
            int anno = DateTime.Today.Year;
            if (!FunzioniNumeriche.IsNullOrZero(TotaliCespiti.DataAcquisto)) anno = TotaliCespiti.DataAcquisto.Year;
            if (!FunzioniNumeriche.IsNullOrZero(TotaliCespiti.DataInizioUtilizzo)) anno = TotaliCespiti.DataInizioUtilizzo.Year;
            if (this.CespiteCorrente.IdVoce != 0)
            {
                this.CoefficienteCorrente = this.ListaCespitiVoci.FirstOrDefault(x => x.Id == this.CespiteCorrente.IdVoce).ListaCoefficienti.OrderByDescending(x => x.Anno).FirstOrDefault(a => a.Anno <= anno);
                if(this.CoefficienteCorrente == null) this.CoefficienteCorrente = new Cespiticoefficienti();
            }
        }

        /// <summary>
        /// Checks that a building site belongs to the chosen contract. The check runs only when
        /// both ids are non-null and non-zero, otherwise it passes. For example, a contract whose
        /// Cantiere is 7 and a site id of 9 shows an error and returns false. First() throws if the
        /// contract id is not in ListaCommesse.
        /// </summary>
        internal Boolean ctrCantiere(int ? idappaltocommessa, int? idcantiere)
        {
            Aziendeappaltocommessa comm = new Aziendeappaltocommessa();
            if (!FunzioniNumeriche.IsNullOrZero(idappaltocommessa) && !FunzioniNumeriche.IsNullOrZero(idcantiere))
            {
                comm = this.ListaCommesse.First(x => x.Id == idappaltocommessa);
                if (idcantiere != comm.Cantiere)
                {
                    MessageBox.Show("Cantiere non appartenente all'appalto", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return false;
                }
            }
            return true;
        }
        #region INotifyPropertyChanged Members

        /// <summary>
        /// Raised by every notifying setter. Bound WPF views subscribe to it to refresh the changed
        /// property.
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged;

        #endregion
    }
}
