/*
 * View-model state for the internal-customer screens. It holds the selected customer, its product
 * and fee lists, the lookup tables behind the combo boxes, the filter and print switches and the
 * contract text, and raises PropertyChanged through OnPropertyChanged so bound WPF controls
 * refresh. The constructor fills the lookup lists from GestoreTabelle, from the provider and from
 * fixed in-code entries, caches the core-client ids from the interventions web service, and then
 * calls CaricaClienti. Aggiungi and Modifica set ItemCorrente and NuovoItem and then call
 * VediPageGestione. EsciPageGestione calls DisabilitazioneCommand and CaricaClienti, then hands
 * ListaUC to InfoPage.EsciPage. The can-execute helpers read ItemCorrente without a null check, so
 * a customer must be set before they are queried.
 */
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using Controlli;
using Controlli.Command;
using ClientiInterno.DataAccess;
using ClientiInterno.Model;
using LibreriaWS;
using LibreriaWS.WSAttivazioni;
using LibreriaWS.WSInterventi;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows.Controls;

namespace ClientiInterno.VVModel
{
    public partial class ClientiInternoVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Stack of user controls for the page flow; EsciPageGestione passes it to
        /// InfoPage.EsciPage, so it must be assigned before that method runs.
        /// </summary>
        public Stack<UserControl> ListaUC;
        public UCClientiInternoFE UCFE;
        public Controlli.StackPanel Pannello { get; set; }
        public string PannelloAttivo { get; set; }
        public Aziende AziendaCorrente { get; set; }

        /// <summary>
        /// Backing field for ItemCorrente; the setter raises the notification on every assignment,
        /// even when the same instance is set again.
        /// </summary>
        private ClientiInterno.Model.ClientiInterno itemcorrente;
        public event PropertyChangedEventHandler PropertyChanged;
        /// <summary>
        /// Provider handed to the constructor and kept for the life of the view-model; it supplies
        /// lookup lists, accounts and the full customer reload in Modifica.
        /// </summary>
        private ClientiInterno.DataAccess.ClientiInternoProvider provider;
        public ClientiInterno.Model.ClientiInterno ItemCorrente
        {
            get { return itemcorrente; }
            set
            {
                itemcorrente = value;
                this.OnPropertyChanged("ItemCorrente");
            }
        }

        private ObservableCollection<ClientiInterno.Model.ClientiInterno> listaClientiInterno;
        public ObservableCollection<ClientiInterno.Model.ClientiInterno> ListaClientiInterno
        {
            get { return listaClientiInterno; }
            set
            {
                listaClientiInterno = value;
                this.OnPropertyChanged("ListaClientiInterno");
            }
        }

        #region "Proprieta"

        private ObservableCollection<ClientiInterno.Model.ClientiInterno> listaClientiCompleta { get; set; }
        /// <summary>
        /// Plain auto-properties filled once by the constructor; replacing one of them later raises
        /// no notification, so a bound control keeps showing the old collection.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaSesso { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoSoggetto { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiIndirizzi { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiFatturazione { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoCollegamento { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoChannel { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoRT { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaFrameWork { get; set; }
        public ObservableCollection<ClientiInterno.Model.TipiPagamenti> ListaTipiPagamento { get; set; }
        /// <summary>
        /// Chosen in the constructor from ListaTipiRicerca; it ends up as the "R" or "I" entry and
        /// is never null after construction.
        /// </summary>
        public Libreria.GestioneTabelle.Tabelle TipoRicercaAnagrafica { get; set; }

        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listastatofatturazione;

        /// <summary>
        /// Holds four fixed entries built in the constructor, where the empty code stands for "DA
        /// FATTURARE" and F, S and N for the other states.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaStatoFatturazione
        {
            get { return listastatofatturazione; }
            set
            {
                listastatofatturazione = value;
                OnPropertyChanged("ListaStatoFatturazione");
            }
        }
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listaTipiRicerca;

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiRicerca
        {
            get { return listaTipiRicerca; }
            set
            {
                listaTipiRicerca = value;
                OnPropertyChanged("ListaTipiRicerca");
            }
        }

        private string stringaVaiA;

        public string StringaVaiA
        {
            get { return stringaVaiA; }
            set
            {
                stringaVaiA = value;
                this.OnPropertyChanged("StringaVaiA");
            }
        }

        private bool statomesifatturazione;

        public bool StatoMesiFatturazione
        {
            get { return statomesifatturazione; }
            set
            {
                statomesifatturazione = value;
                OnPropertyChanged("StatoMesiFatturazione");
            }
        }

        #region Lista prodotti

        private ClientiInterno.Model.Prodottiinterno prodottocorrente;

        public Prodottiinterno ProdottoCorrente
        {
            get { return prodottocorrente; }
            set
            {
                prodottocorrente = value;
                this.OnPropertyChanged("ProdottoCorrente");
            }
        }

        private ObservableCollection<ClientiInterno.Model.Prodottiinterno> listaprodottiinterno;

        public ObservableCollection<ClientiInterno.Model.Prodottiinterno> ListaProdottiInterno
        {
            get { return listaprodottiinterno; }
            set
            {
                listaprodottiinterno = value;
                this.OnPropertyChanged("ListaProdottiInterno");

            }
        }

        /// <summary>
        /// Public backing field: writing it directly skips the notification that the
        /// ProdottoCorrenteModificabile setter raises.
        /// </summary>
        public bool prodottoCorrenteModificabile;

        public bool ProdottoCorrenteModificabile
        {
            get { return prodottoCorrenteModificabile; }
            set
            {
                prodottoCorrenteModificabile = value;
                OnPropertyChanged("ProdottoCorrenteModificabile");
            }
        }

        /// <summary>
        /// Product-list commands; the private setter means only this class can assign them.
        /// </summary>
        public DelegateCommand AggiornaCommandProdotti { get; private set; }
        public DelegateCommand CancellaCommandProdotti { get; private set; }
        public DelegateCommand AllegatoCommandProdotti { get; private set; }
        #endregion

        #region Lista Canoni
        //DELEGATI
        private ClientiInterno.Model.Prodotticanoni canonecorrente = null;
        public ClientiInterno.Model.Prodotticanoni CanoneCorrente
        {
            get { return canonecorrente; }
            set
            {
                canonecorrente = value;
                this.OnPropertyChanged("CanoneCorrente");

            }
        }
        private ObservableCollection<ClientiInterno.Model.Prodotticanoni> listaprodotticanoni;

        public ObservableCollection<ClientiInterno.Model.Prodotticanoni> ListaProdottiCanoni
        {
            get { return listaprodotticanoni; }
            set
            {
                listaprodotticanoni = value;
                this.OnPropertyChanged("ListaProdottiCanoni");
            }
        }

        /// <summary>
        /// Public backing field: writing it directly skips the notification that the
        /// CanoneCorrenteModificabile setter raises.
        /// </summary>
        public bool canoneCorrenteModificabile;

        public bool CanoneCorrenteModificabile
        {
            get { return canoneCorrenteModificabile; }
            set
            {
                canoneCorrenteModificabile = value;
                OnPropertyChanged("CanoneCorrenteModificabile");
            }
        }
        public DelegateCommand NuovoCommandCanoni { get; private set; }
        public DelegateCommand AggiornaCommandCanoni { get; private set; }
        public DelegateCommand CancellaCommandCanoni { get; private set; }
        #endregion

        #region Filtri

        /// <summary>
        /// Nullable so that three states can be held; the constructor starts it at true.
        /// </summary>
        public bool? SottoContrattoFiltro { get; set; }
        private DateTime datafiltro;

        /// <summary>
        /// Starts at today's date from the constructor; each assignment notifies the view.
        /// </summary>
        public DateTime DataFiltro
        {
            get { return datafiltro; }
            set
            {
                datafiltro = value;
                this.OnPropertyChanged("DataFiltro");
            }
        }

        private DateTime? dataelenco;
        /// <summary>
        /// Nullable list date, set to today in the constructor.
        /// </summary>
        public DateTime? DataElenco
        {
            get { return dataelenco; }
            set
            {
                dataelenco = value;
                this.OnPropertyChanged("DataElenco");

            }
        }

        /// <summary>
        /// Plain auto-properties with no notification; the constructor resets both to false, so a
        /// later change in code does not refresh a bound control.
        /// </summary>
        public bool ContrattoBloccatoFiltro { get; set; }
        public bool AttesaDocumentazioneFiltro { get; set; }

        private bool assistenzaestesafiltro;

        public bool AssistenzaEstesaFiltro
        {
            get { return assistenzaestesafiltro; }
            set
            {
                assistenzaestesafiltro = value;
                OnPropertyChanged("AssistenzaEstesaFiltro");
            }
        }

        private bool assistenzabloccatafiltro;

        public bool AssistenzaBloccataFiltro
        {
            get { return assistenzabloccatafiltro; }
            set 
            {
                assistenzabloccatafiltro = value;
                OnPropertyChanged("AssistenzaBloccataFiltro");
            }
        }
        /// <summary>
        /// Auto-property without notification, set to false by the constructor.
        /// </summary>
        public bool MeseRiferimentoFiltro { get; set; }

        private bool swesclusosolofatturazione;

        public bool swEsclusoSoloFatturazione
        {
            get { return swesclusosolofatturazione; }
            set
            {
                swesclusosolofatturazione = value;
                OnPropertyChanged("swEsclusoSoloFatturazione");
            }
        }
        /// <summary>
        /// Product, agent and goods-group lists loaded once in the constructor, from the provider
        /// and from RicercaArticoliProvider.
        /// </summary>
        public ObservableCollection<Prodotti> ListaProdotti { get; set; }
        public ObservableCollection<Agenti> ListaAgenti { get; set; }
        public ObservableCollection<GruppiMerce> ListaGruppiMerce { get; set; }
        public ObservableCollection<ClientiInterno.Model.Stampa> ListaClientiStampa { get; set; }

        public ObservableCollection<StampaModuli> ListaClientiModuli { get; set; }

        private ObservableProdottiiList listaprodotticombo;
        /// <summary>
        /// Filled in the constructor with the result of Clone on each ListaProdotti item, ordered
        /// by Codice, so the combo works on those returned objects rather than on the ListaProdotti
        /// entries themselves.
        /// </summary>
        public ObservableProdottiiList ListaProdottiCombo
        {
            get { return listaprodotticombo; }
            set
            {
                listaprodotticombo = value;
                OnPropertyChanged("ListaProdottiCombo");
            }
        }

        public GruppiMerce GruppoMerceFiltro { get; set; }

        /// <summary>
        /// Starts as string.Empty and raises no notification when changed.
        /// </summary>
        public string TipoFatturazioneFiltro { get; set; }

        private string tipocollegamentofiltro;

        /// <summary>
        /// Meant to take a code from ListaTipoCollegamento, where the constructor offers only CM
        /// and RT.
        /// </summary>
        public string TipoCollegamentoFiltro
        {
            get { return tipocollegamentofiltro; }
            set
            {
                tipocollegamentofiltro = value;
                OnPropertyChanged("TipoCollegamentoFiltro");
            }
        }
        private string tipochannelfiltro;

        /// <summary>
        /// Takes a code from ListaTipoChannel; the blank first entry of that list gives an empty
        /// string here.
        /// </summary>
        public string TipoChannelFiltro
        {
            get { return tipochannelfiltro; }
            set
            {
                tipochannelfiltro = value;
                OnPropertyChanged("TipoChannelFiltro");
            }
        }

        private string tiportfiltro;

        /// <summary>
        /// Takes a code from ListaTipoRT, which the constructor loads from table 147.
        /// </summary>
        public string TipoRTFiltro
        {
            get { return tiportfiltro; }
            set
            {
                tiportfiltro = value;
                OnPropertyChanged("TipoRTFiltro");
            }
        }

        private string tipoframework;
        /// <summary>
        /// Takes a code from ListaFrameWork, whose entries carry null, F or N.
        /// </summary>
        public string TipoFrameWork
        {
            get { return tipoframework; }
            set
            {
                tipoframework = value;
                OnPropertyChanged("TipoFrameWork");
            }
        }
        /// <summary>
        /// Agent filter; the constructor clears it to null.
        /// </summary>
        public Agenti AgenteFiltro { get; set; }
        public int ClientiStampa { get; set; }
        /// <summary>
        /// Private provider for the attivazioni data; nothing in this code assigns it.
        /// </summary>
        private Attivazioni.DataAccess.AttivazioniProvider ProviderAtt { get; set; }

        /// <summary>
        /// Loaded from table 22 in the constructor; no notification on replacement.
        /// </summary>
        public ObservableCollection<Tabelle> ListaContratti { get; set; }

        //rivalutazioni
        private int annorivalutazione;
        /// <summary>
        /// Year used by the rivalutazione settings; each set notifies the view.
        /// </summary>
        public int AnnoRivalutazione
        {
            get { return annorivalutazione; }
            set
            {
                annorivalutazione = value;
                OnPropertyChanged("AnnoRivalutazione");

            }
        }

        private decimal percentualerivalutazione;
        /// <summary>
        /// Percentage for the rivalutazione, held as decimal to avoid binary rounding on
        /// money-style values.
        /// </summary>
        public decimal PercentualeRivalutazione
        {
            get { return percentualerivalutazione;}
            set
            { 
                percentualerivalutazione = value; 
                OnPropertyChanged("PercentualeRivalutazione"); 
            }
        }

        private decimal? totalequota;
        /// <summary>
        /// Nullable so that "no total" can be told apart from a total of zero.
        /// </summary>
        public decimal? TotaleQuota
        {
            get { return totalequota; }
            set
            {
                totalequota = value;
                OnPropertyChanged("TotaleQuota");
            }
        }

        private ObservableCollection<FE> listafe;

        /// <summary>
        /// FE list with its selected item below; both setters raise notifications.
        /// </summary>
        public ObservableCollection<FE> ListaFE
        {
            get { return listafe; }
            set
            {
                listafe = value;
                OnPropertyChanged("ListaFE");
            }
        }

        private FE fe;

        public FE FE
        {
            get { return fe; }
            set
            {
                fe = value;
                OnPropertyChanged("FE");
            }
        }

        private ObservableCollection<FEAnno> listafeanno;

        /// <summary>
        /// Per-year FE list paired with the selected FEAnno below and the year in EsercizioFE.
        /// </summary>
        public ObservableCollection<FEAnno> ListaFEAnno
        {
            get { return listafeanno; }
            set
            {
                listafeanno = value;
                OnPropertyChanged("ListaFEAnno");
            }
        }

        private FEAnno feanno;

        public FEAnno FEAnno
        {
            get { return feanno; }
            set
            {
                feanno = value;
                OnPropertyChanged("FEAnno");
            }
        }

        private int eserciziofe;

        public int EsercizioFE
        {
            get { return eserciziofe; }
            set
            {
                eserciziofe = value;
                OnPropertyChanged("EsercizioFE");
            }
        }

        private bool swsolofe;

        /// <summary>
        /// The sw-prefixed flags that follow are print or selection switches; each setter notifies
        /// the view, and none of them is set by the constructor, so they start at false.
        /// </summary>
        public bool swSoloFE
        {
            get { return swsolofe; }
            set
            {
                swsolofe = value;
                OnPropertyChanged("swSoloFE");
            }
        }

        private bool swnoxml;

        public bool swNoXML
        {
            get { return swnoxml; }
            set
            {
                swnoxml = value;
                OnPropertyChanged("swNoXML");
            }
        }

        private bool swescludiemulatore;

        public bool swEscludiEmulatore
        {
            get { return swescludiemulatore; }
            set
            {
                swescludiemulatore = value;
                OnPropertyChanged("swEscludiEmulatore");
            }
        }

        private bool swescludiduplicati;

        public bool swEscludiDuplicati
        {
            get { return swescludiduplicati; }
            set
            {
                swescludiduplicati = value;
                OnPropertyChanged("swEscludiDuplicati");
            }
        }

        private string stampamodellort;
        /// <summary>
        /// Text setting for the RT print; starts null.
        /// </summary>
        public string StampaModelloRT
        {
            get { return stampamodellort; }
            set
            {
                stampamodellort = value;
                OnPropertyChanged("StampaModelloRT");
            }
        }

        private ObservableCollection<DatiCollegamento> listacollegamentilicenza;

        /// <summary>
        /// Collegamenti tied to the licence; replaced as a whole, with a notification each time.
        /// </summary>
        public ObservableCollection<DatiCollegamento> ListaCollegamentiLicenza
        {
            get { return listacollegamentilicenza; }
            set
            {
                listacollegamentilicenza = value;
                OnPropertyChanged("ListaCollegamentiLicenza");
            }
        }

        private CM channelcorrente;
        public CM ChannelCorrente
        {
            get { return channelcorrente; }
            set
            {
                channelcorrente = value;
                OnPropertyChanged("ChannelCorrente");
            }
        }

        private RT rtcorrente;
        public RT RTCorrente
        {
            get { return rtcorrente; }
            set
            {
                rtcorrente = value;
                OnPropertyChanged("RTCorrente");
            }
        }

        private ObservableCollection<Collegamenti> listacollegamentistampa;

        /// <summary>
        /// Two lists of Collegamenti kept apart: one for printing and one for the RT customer view.
        /// </summary>
        public ObservableCollection<Collegamenti> ListaCollegamentiStampa
        {
            get { return listacollegamentistampa; }
            set
            {
                listacollegamentistampa = value;
                OnPropertyChanged("ListaCollegamentiStampa");
            }
        }

        private ObservableCollection<Collegamenti> listasclientirt;

        public ObservableCollection<Collegamenti> ListaClientiRT
        {
            get { return listasclientirt; }
            set
            {
                listasclientirt = value;
                OnPropertyChanged("ListaClientiRT");
            }
        }

        private ObservableCollection<ClientiInterno.Model.Stampa> listaassistenzaestesa;

        /// <summary>
        /// Assistance list built from the same Stampa model used by ListaClientiStampa.
        /// </summary>
        public ObservableCollection<ClientiInterno.Model.Stampa> ListaAssistenzaEstesa
        {
            get { return listaassistenzaestesa; }
            set
            {
                listaassistenzaestesa = value;
                OnPropertyChanged("ListaAssistenzaEstesa");
            }
        }

        /// <summary>
        /// Four fixed portal entries built in the constructor; raises no notification.
        /// </summary>
        public ObservableCollection<Tabelle> ListaPortali { get; set; }

        private bool swemailrt;

        public bool swEmailRT
        {
            get { return swemailrt; }
            set
            {
                swemailrt = value;
                OnPropertyChanged("swEmailRT");
            }
        }

        private int? idaccountfiltro;

        /// <summary>
        /// Nullable account filter whose starting value comes from provider.AccountIniziale applied
        /// to ListaAccount.
        /// </summary>
        public int? IdAccountFiltro
        {
            get { return idaccountfiltro; }
            set
            {
                idaccountfiltro = value;
                OnPropertyChanged("IdAccountFiltro");
            }
        }

        /// <summary>
        /// Account list loaded once by the constructor before IdAccountFiltro is derived from it.
        /// </summary>
        public ObservableCollection<ClientiInterno.Model.Account> ListaAccount { get; set; }

        #endregion

        #region Contratti

        private ObservableCollection<ContrattiZENRELOR> listaprodotticontratto;

        /// <summary>
        /// Product rows shown for the contract being prepared.
        /// </summary>
        public ObservableCollection<ContrattiZENRELOR> ListaProdottiContratto
        {
            get { return listaprodotticontratto; }
            set
            {
                listaprodotticontratto = value;
                OnPropertyChanged("ListaProdottiContratto");
            }
        }

        private string pagamentolicenza;

        /// <summary>
        /// Payment text for the licence, used with the contract fields in this region.
        /// </summary>
        public string PagamentoLicenza
        {
            get { return pagamentolicenza; }
            set
            {
                pagamentolicenza = value;
                OnPropertyChanged("PagamentoLicenza");
            }
        }

        /// <summary>
        /// Loaded first in the constructor from provider.CaricaContrattiCNEL, before any lookup
        /// table.
        /// </summary>
        public ObservableCollection<Contratticnel> ListaCnel { get; set; }

        private DateTime datadecorrenzacontratto;

        /// <summary>
        /// The three contract dates are non-nullable, so until assigned they hold
        /// DateTime.MinValue.
        /// </summary>
        public DateTime DataDecorrenzaContratto
        {
            get { return datadecorrenzacontratto; }
            set
            {
                datadecorrenzacontratto = value;
                OnPropertyChanged("DataDecorrenzaContratto");
            }
        }

        private DateTime datascadenzacanone;

        public DateTime DataScadenzaCanone
        {
            get { return datascadenzacanone; }
            set
            {
                datascadenzacanone = value;
                OnPropertyChanged("DataScadenzaCanone");
            }
        }

        private DateTime datastampa;

        public DateTime DataStampa
        {
            get { return datastampa; }
            set
            {
                datastampa = value;
                OnPropertyChanged("DataStampa");
            }
        }

        private string intestazionecontratto;

        /// <summary>
        /// Heading and three body sections of the contract text, each a separate string with its
        /// own notification.
        /// </summary>
        public string IntestazioneContratto
        {
            get { return intestazionecontratto; }
            set
            {
                intestazionecontratto = value;
                OnPropertyChanged("IntestazioneContratto");
            }
        }

        private string corpocontratto1;

        public string CorpoContratto1
        {
            get { return corpocontratto1; }
            set
            {
                corpocontratto1 = value;
                OnPropertyChanged("CorpoContratto1");
            }
        }

        private string corpocontratto2;

        public string CorpoContratto2
        {
            get { return corpocontratto2; }
            set
            {
                corpocontratto2 = value;
                OnPropertyChanged("CorpoContratto2");
            }
        }

        private string corpocontratto3;

        public string CorpoContratto3
        {
            get { return corpocontratto3; }
            set
            {
                corpocontratto3 = value;
                OnPropertyChanged("CorpoContratto3");
            }
        }

        /// <summary>
        /// Core-client ids read once from the web service in the constructor; later changes on the
        /// service side are not seen until a new view-model is built.
        /// </summary>
        public List<int> ListaCore { get; set; }
        #endregion

        /// <summary>
        /// Linked attivazioni view-model; assigned from outside, as the constructor does not set
        /// it.
        /// </summary>
        public Attivazioni.VVModel.AttivazioniVVM VVMAtt { get; set; }
        #endregion
        /// <summary>
        /// Public field: true after Aggiungi and false after Modifica, so it tells which of the two
        /// opened the management page.
        /// </summary>
        public bool NuovoItem = false;
        /// <summary>
        /// Products user control, null until assigned from outside.
        /// </summary>
        public UCClientiInternoDatiProdotti UCProdotti = null;

        /// <summary>
        /// Builds all lookup lists and defaults in order. CaricaClienti runs only after ListaCore
        /// is filled, and the product combo is built last because it needs ListaProdotti.
        /// </summary>
        public ClientiInternoVVM(ClientiInterno.DataAccess.ClientiInternoProvider provider)
        {
            this.provider = provider;
            // Reads the current company id through .Value, so the global id must already be set
            // before the view-model is created.
            this.AziendaCorrente = RicercaAziendaProvider.GetAzienda(Libreria.InfoGlobali.IdAziendaCorrente.Value);

            ListaCnel = provider.CaricaContrattiCNEL();

            ListaSesso = GestoreTabelle.GetTabelle("SESSO");
            // Numeric table ids are passed as they stand; ValoreNullo.Nessuno is given for some
            // tables and not for others.
            ListaTipoSoggetto = GestoreTabelle.GetTabelle(6);
            ListaTipiIndirizzi = GestoreTabelle.GetTabelle(8, ValoreNullo.Nessuno);
            ListaTipiFatturazione = GestoreTabelle.GetTabelle(20, ValoreNullo.Nessuno);
            ListaTipiPagamento = provider.GetTipiPagamento();

            ListaTipiRicerca = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipiRicerca.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "R", Descrizione = "Ragione sociale" });
            ListaTipiRicerca.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "I", Descrizione = "Descrizione interna" });
            ListaTipiRicerca.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "L", Descrizione = "Licenza d'uso" });

            string tiporicerca = Libreria.InfoGlobali.TipoRicercaAnagrafica;
            if (tiporicerca == null || (tiporicerca != null && !(tiporicerca == "R" || tiporicerca == "I"))) tiporicerca = "R";
            // Never yields null, because the check above leaves only R or I, and both are in
            // ListaTipiRicerca.
            this.TipoRicercaAnagrafica = ListaTipiRicerca.Where(x => x.Codice == tiporicerca).FirstOrDefault();

            ListaStatoFatturazione = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaStatoFatturazione.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "", Descrizione = "DA FATTURARE" });
            ListaStatoFatturazione.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "F", Descrizione = "FATTURATO" });
            ListaStatoFatturazione.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "S", Descrizione = "SOSPESO" });
            ListaStatoFatturazione.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "N", Descrizione = "NON FATTURARE" });

            ListaPortali = new ObservableCollection<Tabelle>();
            ListaPortali.Add(new Tabelle() { Codice = "AI", Descrizione = "Evbetec inf." });
            ListaPortali.Add(new Tabelle() { Codice = "TS", Descrizione = "Team-System" });
            ListaPortali.Add(new Tabelle() { Codice = "IP", Descrizione = "Ipsoa" });
            ListaPortali.Add(new Tabelle() { Codice = "EI", Descrizione = "Easy Invoice" });

            // Only two connection types exist; TipoCollegamentoFiltro is expected to hold one of
            // these codes or stay null.
            ListaTipoCollegamento = new ObservableCollection<Tabelle>();
            ListaTipoCollegamento.Add(new Tabelle() { Codice = "CM", Descrizione = "Channel manager" });
            ListaTipoCollegamento.Add(new Tabelle() { Codice = "RT", Descrizione = "Registratore telematico" });

            ListaTipoChannel = new ObservableCollection<Tabelle>();
            // The blank first entry lets the channel filter be cleared. Bridator empty code is what a
            // cleared selection binds to.
            ListaTipoChannel.Add(new Tabelle() { Codice = "", Descrizione = "" });
            ListaTipoChannel.Add(new Tabelle() { Codice = "SimpleBooking", Descrizione = "SimpleBooking" });
            ListaTipoChannel.Add(new Tabelle() { Codice = "Hermes", Descrizione = "Hermes" });
            ListaTipoChannel.Add(new Tabelle() { Codice = "SolTourism", Descrizione = "SolTourism" });
            ListaTipoChannel.Add(new Tabelle() { Codice = "RateTiger", Descrizione = "RateTiger" });
            ListaTipoChannel.Add(new Tabelle() { Codice = "VerticalBooking", Descrizione = "VerticalBooking" });
            ListaTipoChannel.Add(new Tabelle() { Codice = "ParityRate", Descrizione = "ParityRate" });
            ListaTipoChannel.Add(new Tabelle() { Codice = "WuBook", Descrizione = "WuBooK" });
            ListaTipoChannel.Add(new Tabelle() { Codice = "HotelBB", Descrizione = "HotelBB" });
            ListaTipoChannel.Add(new Tabelle() { Codice = "HotelManagement", Descrizione = "HotelManagement" });
            ListaTipoChannel.Add(new Tabelle() { Codice = "OctoRate", Descrizione = "OctoRate" });

            ListaTipoRT = GestoreTabelle.GetTabelle(147, ValoreNullo.Nessuno);

            ListaFrameWork = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            // This first entry has a null Codice, unlike the blank channel entry, which uses an
            // empty string.
            ListaFrameWork.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = null, Descrizione = "Tutti" });
            ListaFrameWork.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "F", Descrizione = "Framework 4" });
            ListaFrameWork.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "N", Descrizione = "Net Core" });

            // Raises DataElenco through its setter, so a view already bound gets today's date.
            this.DataElenco = DateTime.Today;

            // The web service is called once at start-up and bridator result is cached in ListaCore. A
            // call failure is not caught and propagates out of the constructor.
            LibreriaWS.WSInterventi.WSInterventiSoapClient ws = LibreriaWS.EndPoints.CreaIstanzaWSInterventi();
            // The returned ids are copied into a new List, so ListaCore is a separate list owned
            // by this view-model.
            ListaCore = new List<int>(ws.GetCoreClienti());

            // Runs after ListaCore is ready but before the commands, the product lists and the
            // filter defaults below are set.
            CaricaClienti();

            //Comandi
            PannelloCommand = new DelegateCommand(x => RichiamoPannello(), x => AbilitaPannelloCommand());

            ListaProdotti = provider.GetProdotti();
            ListaAgenti = provider.GetAgenti();
            ListaGruppiMerce = RicercaArticoliProvider.GetGruppiMerce();

            // Filter defaults: only SottoContrattoFiltro starts true and DataFiltro starts at
            // today; every other switch starts off.
            this.ContrattoBloccatoFiltro = false;
            this.SottoContrattoFiltro = true;
            this.DataFiltro = DateTime.Today;
            this.AttesaDocumentazioneFiltro = false;
            this.AssistenzaEstesaFiltro = false;
            this.AssistenzaBloccataFiltro = false;
            this.MeseRiferimentoFiltro = false;
            this.swEsclusoSoloFatturazione = false;
            this.AgenteFiltro = null;
            this.TipoFatturazioneFiltro = string.Empty;

            ListaContratti = GestoreTabelle.GetTabelle(22);
            ListaAccount = provider.GetaAccount();
            // Depends on ListaAccount being loaded on the line above.
            IdAccountFiltro = provider.AccountIniziale(ListaAccount);

            ListaProdottiCombo = new ObservableProdottiiList();
            // Sorts by Codice and clones each product. For example, codes B, A, C end up in the
            // combo as A, B, C.
            foreach (Prodotti prodotto in ListaProdotti.OrderBy(x => x.Codice))
                ListaProdottiCombo.Add((Prodotti)prodotto.Clone());
        }

        /// <summary>
        /// Enables the panel command only when both the customer and bridator Anagrafica are valid. A
        /// missing Anagrafica counts as invalid.
        /// </summary>
        private bool AbilitaPannelloCommand()
        {
            // Clears IsDuplicate each time the can-execute is queried, before IsValid is read; a
            // null ItemCorrente throws here.
            ItemCorrente.IsDuplicate = false;

            bool res = ItemCorrente.IsValid;
            // The customer counts as valid only if it is valid itself and also has a non-null
            // Anagrafica that is valid.
            if (ItemCorrente.Anagrafica == null || !ItemCorrente.Anagrafica.IsValid) res = false;
            return res;
        }

        private bool AbilitaAggiornaCommand()
        {
            // Same rule as AbilitaPannelloCommand: clears IsDuplicate, then requires a valid
            // customer and a valid, non-null Anagrafica.
            ItemCorrente.IsDuplicate = false;

            bool res = ItemCorrente.IsValid;
            if (ItemCorrente.Anagrafica == null || !ItemCorrente.Anagrafica.IsValid) res = false;

            return res;
        }

        private bool AbilitaCancellaCommand()
        {
            // Returns the result of ControlloCommand, so deleting is allowed exactly when the
            // customer has a non-zero Id.
            if (ControlloCommand())
                return true;
            else
                return false;
        }

        private bool ControlloCommand()
        {
            // An Id of 0 gives false; any other value, including a negative one, gives true.
            if (ItemCorrente.Id == 0)
                return false;
            else
                return true;
        }

        private void AggiornaStato()
        {
            // Raises the notification without replacing the collection, so bindings re-read the
            // same ListaClientiInterno instance.
            OnPropertyChanged("ListaClientiInterno");
        }

        protected void OnPropertyChanged(string propertyName)
        {
            // With no subscribers attached, nothing is raised.
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        public void Aggiungi()
        {
            // Creates a new customer with a new Anagrafica, since the command checks reject a
            // customer whose Anagrafica is null.
            this.ItemCorrente = new ClientiInterno.Model.ClientiInterno();
            this.ItemCorrente.Anagrafica = new GestioneAnagrafica.Model.Anagrafica();
            this.ItemCorrente.Anagrafica.TipoSoggetto = "05";
            // A new customer starts as core and with AggiornaClifor off; Modifica instead derives
            // swCore from the web service.
            this.ItemCorrente.swCore = true;
            // Set before VediPageGestione so the management page can tell a new customer from an
            // edited one.
            this.NuovoItem = true;
            this.ItemCorrente.AggiornaClifor = false;
            this.VediPageGestione();
        }

        /// <summary>
        /// Command properties start as null; the constructor assigns only PannelloCommand.
        /// </summary>
        public DelegateCommand AggiornaCommand { get; private set; } = null;

        public DelegateCommand CancellaCommand { get; private set; } = null;

        public DelegateCommand PannelloCommand { get; private set; } = null;

        public void Modifica(ClientiInterno.Model.ClientiInterno item)
        {
            // Reloads the customer by Id from the provider, so the passed item supplies only its
            // Id and edits happen on the fresh copy.
            this.ItemCorrente = provider.GetClienteInterno(item.Id);
            this.ItemCorrente.swCore = false;
            // swCore stays false unless LicenzaUso has a value other than zero. For example, null
            // or 0 keeps false, while 1234 asks the web service for that licence.
            if (!FunzioniNumeriche.IsNullOrZero(this.ItemCorrente.LicenzaUso))
            {
                LibreriaWS.WSInterventi.WSInterventiSoapClient ws = LibreriaWS.EndPoints.CreaIstanzaWSInterventi();
                // Makes a separate web-service call for each opened customer, rather than looking
                // the licence up in the cached ListaCore.
                this.ItemCorrente.swCore = ws.GetCoreCliente(this.ItemCorrente.LicenzaUso.Value);
            }
            this.NuovoItem = false;
            this.VediPageGestione();
        }

        public void EsciPageGestione()
        {
            // Disables the commands and reloads the customer list before leaving, so the list view
            // shows saved changes when it appears again.
            this.DisabilitazioneCommand();
            this.CaricaClienti();
            InfoPage.EsciPage(this.ListaUC);
        }
    }
}
