/*
 * Holds the state that a WPF set of contract-management screens binds to. Each public property
 * keeps its value in a private field, and most also raise PropertyChanged so bound controls
 * refresh. A few setters do more than notify. Changing FiltroContratti reapplies the filter
 * predicate to ListaContrattiView. Changing the date, province or company for minimum rates or for
 * an element reloads data through CaricaDatiGestioneMinimi or CaricaDatiGestioneElemento.
 * Selecting an apprenticeship period reloads its level elements through provider. ListaUC is a
 * stack of user controls: its top decides which reload the company setter runs. Commands,
 * collection views and the plain auto-properties raise no notification, so they must be in place
 * before the view reads them.
 */
using Contratti.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;
using Controlli.Command;
using Tabelle = Libreria.GestioneTabelle.Tabelle;

namespace Contratti.VVModel
{
    public partial class ContrattiVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// All the bound properties below follow one pattern: they store the value, then raise
        /// PropertyChanged with the property name as a literal string. A renamed property must have
        /// bridator literal changed to match, or the bound controls stop updating without any error.
        /// </summary>
        public string TextInfoUpdate
        {
            get => textinfoupdate; set { textinfoupdate = value; OnPropertyChanged("TextInfoUpdate"); }
        }
        public ObservableCollection<Model.DecorrenzadaPubblicare> DecorrenzePubblicabili
        {
            // Replacing the whole collection notifies the view. Adding or removing items is
            // reported by the ObservableCollection itself, without this setter running.
            get => decorrenzepubblicabili; set { decorrenzepubblicabili = value; OnPropertyChanged("DecorrenzePubblicabili"); }
        }
        public DateTime DataFiltroPubblicazioni
        {
            // A non-nullable DateTime, so until something assigns it the bound control shows
            // DateTime.MinValue rather than an empty date.
            get => datafiltropubblicazioni; set { datafiltropubblicazioni = value; OnPropertyChanged("DataFiltroPubblicazioni"); }
        }
        public Model.Contratti ContrattoPubblicabile
        {
            // This reference is separate from ContrattoCorrente. Setting one does not change the
            // other, so a publish screen and the edit screen can point at different contracts.
            get => contrattopubblicabile; set { contrattopubblicabile = value; OnPropertyChanged("ContrattoPubblicabile"); }
        }
        public ObservableCollection<LibreriaWS.WSUpdateContratti.InfoAggiornamento> Pubblicazioni
        {
            get => pubblicazioni; set { pubblicazioni = value; OnPropertyChanged("Pubblicazioni"); }
        }
        /// <summary>
        /// Read-only and never announced through PropertyChanged, so a binding reads it when it
        /// first binds. A later change of the licence value is not reflected until the binding is
        /// refreshed some other way.
        /// </summary>
        public Visibility ZenrelorVisible
        {
            // The result is Visible only when LicenzaUso equals the literal "9999". Any other
            // value, including null, gives Hidden, which keeps the control's layout space, unlike
            // Collapsed.
            get => Libreria.InfoGlobali.LicenzaUso == "9999" ? Visibility.Visible : Visibility.Hidden;
        }
        public ObservableCollection<CtrPrevedi> ContributiPrevedi
        {
            get => contributiprevedi; set { contributiprevedi = value; OnPropertyChanged("ContributiPrevedi"); }
        }
        public CtrPrevedi ContributoPrevedi
        {
            get => contributoprevedi; set { contributoprevedi = value; OnPropertyChanged("ContributoPrevedi"); }
        }
        /// <summary>
        /// A plain flag with notification. Bound controls can use it as IsEnabled to lock the
        /// sector choice while it is false.
        /// </summary>
        public bool AbilitaSettore
        {
            get => abilitasettore; set { abilitasettore = value; OnPropertyChanged("AbilitaSettore"); }
        }
        public ObservableCollection<DateTime> DateDecorrenze
        {
            get => datedecorrenze; set { datedecorrenze = value; OnPropertyChanged("DateDecorrenze"); }
        }
        /// <summary>
        /// The button panel is built first, and then the export page is shown. ListaUC and this
        /// view model are passed to VediPage, so the page works on the same stack and state as the
        /// other screens.
        /// </summary>
        internal void GestioneAggiornamenti()
        {
            CreaPannello();
            Libreria.InfoPage.VediPage<UCEsportazioni>(ListaUC, this);
        }
        /// <summary>
        /// Nullable, unlike the other dates in this class, so a binding can clear it and code must
        /// check HasValue before using the date.
        /// </summary>
        public DateTime? DataDecorrenzaCorrente
        {
            get => datadecorrenzacorrente; set { datadecorrenzacorrente = value; OnPropertyChanged("DataDecorrenzaCorrente"); }
        }
        /// <summary>
        /// These command properties have a private setter and no notification. They have to be
        /// assigned before the view binds, or the buttons stay bound to null.
        /// </summary>
        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }
        public DelegateCommand PannelloCommand { get; private set; }

        /// <summary>
        /// Raised by OnPropertyChanged with the name passed in by each setter. Listeners that
        /// compare names depend on those literals matching the property names exactly.
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged;
        /// <summary>
        /// No notification: assigning a new panel after the view has bound is not seen by the view.
        /// </summary>
        public Controlli.PannelloBottoni Pannello { get; set; }
        public double AltezzaPannello
        {
            // Stored as a double because WPF heights are doubles. Setting it notifies, so a bound
            // Height resizes the panel at once.
            get => altezzapannello;
            set
            {
                altezzapannello = value;
                OnPropertyChanged("AltezzaPannello");
            }
        }

        /// <summary>
        /// A public field holding the screens as a stack. IdAziendaMinimi calls Peek on it, so the
        /// stack must exist and hold at least one control before that setter runs; Peek on an empty
        /// Stack throws InvalidOperationException.
        /// </summary>
        public Stack<UserControl> ListaUC;
        public Model.Contratti ContrattoCorrente
        {
            // Most edit screens bind to this contract. Assigning a new instance notifies, but
            // editing fields of the same instance relies on that object's own notifications, if it
            // has any.
            get => contrattocorrente; set { contrattocorrente = value; OnPropertyChanged("ContrattoCorrente"); }
        }
        public Model.Contratti ContrattoRiferimento
        {
            get => contrattoriferimento; set { contrattoriferimento = value; OnPropertyChanged("ContrattoRiferimento"); }
        }

        /// <summary>
        /// Exposed with a private setter and no notification. The view keeps whatever collection
        /// instance it saw first, so changes must be made to the items of that instance.
        /// </summary>
        public ObservableCollection<Model.Settori> ListaSettori { get; private set; }
        public ObservableCollection<Model.Contratti> ListaContratti { get; private set; }

        /// <summary>
        /// These lookup lists have public setters but raise no PropertyChanged. Assigning a new
        /// list after binding leaves the bound combo boxes showing the old one.
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipiEdilizia { get; set; }
        public ObservableCollection<Tabelle> ListaTipiEst { get; set; }
        public ObservableCollection<Libreria.Model.contrattiuniemens> ListaCodiciccnl { get; set; }
        public ObservableCollection<Contratticnel> ListaCodiciCNEL { get; set; }
        public ObservableCollection<Tabelle> ListaCodiciUnilav { get; set; }
        public ObservableCollection<Tabelle> ListaLivelliUnilav { get; set; }
        public ObservableCollection<Tabelle> ListaLivelliContrattoUnilav { get; set; }
        public ObservableCollection<Tabelle> ListaCodiciRS { get; set; }

        public ObservableCollection<Tabelle> ListaTipiRetribuzioniAccessorie { get; set; }

        /// <summary>
        /// Backing store for FiltroContratti, declared as a private auto-property rather than a
        /// field; it behaves the same for the getter and setter below.
        /// </summary>
        private string filtrocontratti { get; set; }
        public string FiltroContratti
        {
            get => filtrocontratti;
            set
            {
                // The text is stored before the predicate is assigned, so ListaContrattiViewFiltro
                // reads the new value when the view re-evaluates its items.
                filtrocontratti = value;
                // Assigning Filter on a WPF collection view makes it re-evaluate its items, even
                // when the same predicate is assigned again. That is what applies each new filter
                // text. ListaContrattiView must be created before the first assignment, or this
                // line throws NullReferenceException.
                ListaContrattiView.Filter = ListaContrattiViewFiltro;
                OnPropertyChanged("FiltroContratti");
            }
        }

        public ObservableCollection<RiordinoProspetti> ListaRiordinoProspetti
        {
            get => listariordinoprospetti; set { listariordinoprospetti = value; OnPropertyChanged("ListaRiordinoProspetti"); }
        }
        /// <summary>
        /// VoceDaRiordinare, RigoOrigine, SezioneDestinazione and RigoDestinazione together
        /// describe a move of one entry from a source row to a row in a target section. The two row
        /// numbers start at 0 until set.
        /// </summary>
        public string VoceDaRiordinare
        {
            get => vocedariordinare; set { vocedariordinare = value; OnPropertyChanged("VoceDaRiordinare"); }
        }
        public int RigoOrigine
        {
            get => rigoorigine; set { rigoorigine = value; OnPropertyChanged("RigoOrigine"); }
        }
        /// <summary>
        /// Unlike its neighbours, it has no notification, so only code reads it; a control bound to
        /// it is not refreshed when it changes.
        /// </summary>
        public Vocipaga VoceRiordino { get; set; }
        public Tabelle SezioneDestinazione
        {
            get => sezionedestinazione; set { sezionedestinazione = value; OnPropertyChanged("SezioneDestinazione"); }
        }
        public int RigoDestinazione
        {
            get => rigodestinazione; set { rigodestinazione = value; OnPropertyChanged("RigoDestinazione"); }
        }

        public ObservableCollection<Tabelle> ListaRigheProspettoDestinazione
        {
            get => listarigheprospettodestinazione; set { listarigheprospettodestinazione = value; OnPropertyChanged("ListaRigheProspettoDestinazione"); }
        }

        /// <summary>
        /// A notifying flag whose name keeps a lower-case prefix. Bindings must spell it exactly as
        /// swAggiornaProspetti.
        /// </summary>
        public bool swAggiornaProspetti
        {
            get => swaggiornaprospetti; set { swaggiornaprospetti = value; OnPropertyChanged("swAggiornaProspetti"); }
        }

        public ObservableCollection<ProspettiModificati> ListaProspettiModificati
        {
            get => listaprospettimodificati; set { listaprospettimodificati = value; OnPropertyChanged("ListaProspettiModificati"); }
        }

        public Livelli LivelloCorrente
        {
            get => livellocorrente; set { livellocorrente = value; OnPropertyChanged("LivelloCorrente"); }
        }

        public ObservableCollection<Livelli> ListaLivelli
        {
            get => listalivelli; set { listalivelli = value; OnPropertyChanged("ListaLivelli"); }
        }

        public DelegateCommand AggiornaLivelliCommand { get; private set; }
        public DelegateCommand CancellaLivelliCommand { get; private set; }

        public ObservableCollection<Tabelle> ListaGruppiIpsema { get; set; }

        public ObservableCollection<LivelliElementi> ListaLivelliElementi
        {
            get => listalivellielementi; set { listalivellielementi = value; OnPropertyChanged("ListaLivelliElementi"); }
        }

        /// <summary>
        /// A plain List rather than an ObservableCollection. Adding or removing items is not seen
        /// by the view; only assigning a new list through this setter refreshes it.
        /// </summary>
        public List<ElementiRetributivi> ListaElementi
        {
            get => listaelementi; set { listaelementi = value; OnPropertyChanged("ListaElementi"); }
        }

        /// <summary>
        /// Plain auto-property without notification, written and read from code rather than watched
        /// by the view.
        /// </summary>
        public int ElementoId { get; set; }

        /// <summary>
        /// A Byte, so the value is limited to 0–255. A bound text box holding a larger number fails
        /// conversion and leaves the stored value unchanged.
        /// </summary>
        public Byte ElementoProgressivo
        {
            get => elementoprogressivo; set { elementoprogressivo = value; OnPropertyChanged("ElementoProgressivo"); }
        }

        /// <summary>
        /// Plain flag without notification; the view can write it but does not see changes made
        /// from code.
        /// </summary>
        public bool ElementoATutti { get; set; }

        public DateTime DecorrenzaMinimi
        {
            // Each assignment notifies first and then reloads the minimum-rate data. Setting the
            // date and the province one after the other therefore reloads twice, and the first
            // reload sees the old province.
            get => decorrenzaminimi; set
            {
                decorrenzaminimi = value;
                OnPropertyChanged("DecorrenzaMinimi");
                // Runs on every assignment, including the same date again and assignments made
                // while the minimum-rate screen is not on top of ListaUC.
                CaricaDatiGestioneMinimi();
            }
        }
        public int? ProvinciaMinimi
        {
            // Null is stored and passed on like any other value. How a null province is treated is
            // decided inside CaricaDatiGestioneMinimi.
            get => provinciaminimi; set
            {
                provinciaminimi = value;
                OnPropertyChanged("ProvinciaMinimi");
                // Same unconditional reload as DecorrenzaMinimi. To change the state without a
                // reload, code has to write provinciaminimi directly.
                CaricaDatiGestioneMinimi();
            }
        }
        public ObservableCollection<GestioneAnagrafica.Model.Aziende> ListaAziende
        {
            get => listaaziende; set
            {
                listaaziende = value;
                OnPropertyChanged("ListaAziende");
            }
        }
        public int? IdAziendaMinimi
        {
            // One company selection is shared by two screens. The reload it starts depends on
            // which control is on top of ListaUC.
            get => idaziendaminimi; set
            {
                idaziendaminimi = value;
                OnPropertyChanged("IdAziendaMinimi");
                // If the minimum-rate page is on top, the minimum-rate data reloads; if the
                // element page is on top, the element data reloads. For any other page, the value
                // is stored and announced with no reload.
                if (ListaUC.Peek() is UCContrattiLivelliGestioneMinimi) CaricaDatiGestioneMinimi();
                if (ListaUC.Peek() is UCContrattiLivelliGestioneElemento) CaricaDatiGestioneElemento();
            }
        }
        public ObservableCollection<ColonneMinimi> ListaColonneMinimi
        {
            get => listacolonneminimi; set
            {
                listacolonneminimi = value;
                OnPropertyChanged("ListaColonneMinimi");
            }
        }
        public ObservableCollection<Minimi> ListaMinimi
        {
            get => listaminimi; set
            {
                listaminimi = value;
                OnPropertyChanged("ListaMinimi");
            }
        }
        public ObservableCollection<Province> ListaProvince
        {
            get => listaprovince; set
            {
                listaprovince = value;
                OnPropertyChanged("ListaProvince");
            }
        }
        public ObservableCollection<Tabelle> ListaOperazioniMinimi
        {
            get => listaoperazioniminimi; set
            {
                listaoperazioniminimi = value;
                OnPropertyChanged("ListaOperazioniMinimi");
            }
        }

        /// <summary>
        /// Plain flag without notification, read by code to switch behaviour rather than bound for
        /// display.
        /// </summary>
        public bool swGestioneAltriImporti { get; set; }
        public DateTime DecorrenzaElemento
        {
            // Same pattern as DecorrenzaMinimi, but for the element screen: store, notify, then
            // call CaricaDatiGestioneElemento on every assignment.
            get => decorrenzaelemento; set
            {
                decorrenzaelemento = value;
                OnPropertyChanged("DecorrenzaElemento");
                CaricaDatiGestioneElemento();
            }
        }
        public int? ProvinciaElemento
        {
            get => provinciaelemento; set
            {
                provinciaelemento = value;
                OnPropertyChanged("ProvinciaElemento");
                // Setting date and province together reloads twice, once with the old province.
                // Writing provinciaelemento directly skips the reload.
                CaricaDatiGestioneElemento();
            }
        }
        public ObservableCollection<Maggiorazioni> ListaMaggiorazioni
        {
            get => listamaggiorazioni; set
            {
                listamaggiorazioni = value;
                OnPropertyChanged("ListaMaggiorazioni");
            }
        }
        /// <summary>
        /// The pay value being edited. ImportoModificabile and ImportoCancellabile are separate
        /// flags that are not derived from this value, so code has to set all three together.
        /// </summary>
        public ValoriPaga ImportoCorrente
        {
            get => importocorrente; set
            {
                importocorrente = value;
                OnPropertyChanged("ImportoCorrente");
            }
        }
        public bool ImportoModificabile
        {
            // Bound controls can use it to switch editing on or off. Its value is not tied to
            // ImportoCorrente here.
            get => importomodificabile; set
            {
                importomodificabile = value;
                OnPropertyChanged("ImportoModificabile");
            }
        }
        public bool ImportoCancellabile
        {
            // Likewise independent: a delete button bound to it stays enabled until code sets it
            // back to false.
            get => importocancellabile; set
            {
                importocancellabile = value;
                OnPropertyChanged("ImportoCancellabile");
            }
        }
        /// <summary>
        /// Filter selections such as ProvinciaFiltro, ElementoFiltro and LivelloFiltro each pair
        /// with a *Filtro list, separate from the *Gestione list used for editing. Replacing one
        /// list does not touch the other.
        /// </summary>
        public Province ProvinciaFiltro
        {
            get => provinciafiltro; set
            {
                provinciafiltro = value;
                OnPropertyChanged("ProvinciaFiltro");
            }
        }
        public ObservableCollection<Province> ListaProvinceFiltro
        {
            get => listaprovincefiltro; set
            {
                listaprovincefiltro = value;
                OnPropertyChanged("ListaProvinceFiltro");
            }
        }

        public ObservableCollection<Province> ListaProvinceGestione
        {
            get => listaprovincegestione; set
            {
                listaprovincegestione = value;
                OnPropertyChanged("ListaProvinceGestione");
            }
        }

        public ElementiRetributivi ElementoFiltro
        {
            get => elementofiltro; set
            {
                elementofiltro = value;
                OnPropertyChanged("ElementoFiltro");
            }
        }

        public ObservableCollection<ElementiRetributivi> ListaElementiFiltro
        {
            get => listaelementifiltro; set
            {
                listaelementifiltro = value;
                OnPropertyChanged("ListaElementiFiltro");
            }
        }

        public ObservableCollection<ElementiRetributivi> ListaElementiGestione
        {
            get => listaelementigestione; set
            {
                listaelementigestione = value;
                OnPropertyChanged("ListaElementiGestione");
            }
        }

        public Livelli LivelloFiltro
        {
            get => livellofiltro; set
            {
                livellofiltro = value;
                OnPropertyChanged("LivelloFiltro");
            }
        }

        public ObservableCollection<Livelli> ListaLivelliFiltro
        {
            get => listalivellifiltro; set
            {
                listalivellifiltro = value;
                OnPropertyChanged("ListaLivelliFiltro");
            }
        }

        public ObservableCollection<Livelli> ListaLivelliGestione
        {
            get => listalivelligestione; set
            {
                listalivelligestione = value;
                OnPropertyChanged("ListaLivelliGestione");
            }
        }

        /// <summary>
        /// The list of values shown for the current filter. Replacing it notifies; the filter
        /// properties above do not rebuild it themselves.
        /// </summary>
        public ObservableCollection<ValoriPaga> ListaImporti
        {
            get => listaimporti; set
            {
                listaimporti = value;
                OnPropertyChanged("ListaImporti");
            }
        }

        public Apprendistato ApprendistatoCorrente
        {
            // Apprenticeship selection with notification only. Unlike
            // ApprendistatoDecorrenzeCorrente, choosing a different record here loads nothing.
            get { return apprendistatocorrente; }
            set
            {
                apprendistatocorrente = value;
                OnPropertyChanged("ApprendistatoCorrente");
            }
        }

        public ApprendistatoDecorrenze ApprendistatoDecorrenzeCorrente
        {
            get { return apprendistatodecorrenzecorrente; }
            // Selecting a period also replaces ListaLivelliElementi, so the level elements shown
            // always match the selected period.
            set
            {
                apprendistatodecorrenzecorrente = value;
                // A period with a level, for example IdLivello 5, loads that level's elements
                // through provider, which must already be created. A null selection or IdLivello 0
                // gives an empty collection rather than null, so bound grids simply show no rows.
                if (apprendistatodecorrenzecorrente != null && apprendistatodecorrenzecorrente.IdLivello != 0)
                    ListaLivelliElementi = provider.CaricaLivelliElementi(apprendistatodecorrenzecorrente.IdLivello);
                else
                    ListaLivelliElementi = new ObservableCollection<LivelliElementi>();
                // The selection is announced only after ListaLivelliElementi has been replaced, so
                // listeners reacting to the selection already see the matching elements.
                OnPropertyChanged("ApprendistatoDecorrenzeCorrente");
            }
        }

        public ObservableCollection<Apprendistato> ListaApprendistato
        {
            get { return listaapprendistato; }
            set
            {
                listaapprendistato = value;
                OnPropertyChanged("ListaApprendistato");
            }
        }

        /// <summary>
        /// As with the other commands, these must be assigned before the view binds, since the
        /// private setters raise no notification.
        /// </summary>
        public DelegateCommand AggiornaApprendistatoCommand { get; private set; }
        public DelegateCommand CancellaApprendistatoCommand { get; private set; }
        public DelegateCommand AggiornaApprendistatoDecorrenzeCommand { get; private set; }
        public DelegateCommand CancellaApprendistatoDecorrenzeCommand { get; private set; }

        public ObservableCollection<Tabelle> ListaTipiValori
        {
            get { return listatipivalori; }
            set
            {
                listatipivalori = value;
                OnPropertyChanged("ListaTipiValori");
            }
        }

        public ObservableCollection<Livelli> ListaLivelliApprendistato
        {
            get { return listalivelliapprendistato; }
            set
            {
                listalivelliapprendistato = value;
                OnPropertyChanged("ListaLivelliApprendistato");
            }
        }

        /// <summary>
        /// The pay item being edited, separate from any item in ListaVocipagaStandard; assigning it
        /// does not change either list.
        /// </summary>
        public Vocipaga VocepagaCorrente
        {
            get { return vocepagacorrente; }
            set
            {
                vocepagacorrente = value;
                OnPropertyChanged("VocepagaCorrente");
            }
        }

        public ObservableCollection<Vocipaga> ListaVocipaga
        {
            get { return listavocipaga; }
            set
            {
                listavocipaga = value;
                OnPropertyChanged("ListaVocipaga");
            }
        }

        public ObservableCollection<Vocipaga> ListaVocipagaStandard
        {
            get { return listavocipagastandard; }
            set
            {
                listavocipagastandard = value;
                OnPropertyChanged("ListaVocipagaStandard");
            }
        }

        /// <summary>
        /// Two lists of the same Vocipagacalcoli type, kept apart so the base-value choices and the
        /// multiplier choices can differ.
        /// </summary>
        public ObservableCollection<Vocipagacalcoli> ListaCalcoliDatobase
        {
            get { return listacalcolidatobase; }
            set
            {
                listacalcolidatobase = value;
                OnPropertyChanged("ListaCalcoliDatobase");
            }
        }

        public ObservableCollection<Vocipagacalcoli> ListaCalcoliMoltiplicatore
        {
            get { return listacalcolimoltiplicatore; }
            set
            {
                listacalcolimoltiplicatore = value;
                OnPropertyChanged("ListaCalcoliMoltiplicatore");
            }
        }

        /// <summary>
        /// Commands for the pay-item screen; they have no notification, so they must be assigned
        /// before binding.
        /// </summary>
        public DelegateCommand AggiornaVocipagaCommand { get; private set; }
        public DelegateCommand CancellaVocipagaCommand { get; private set; }
        public DelegateCommand DuplicaVocipagaCommand { get; private set; }
        public DelegateCommand AccorpaVocipagaCommand { get; private set; }

        public ObservableCollection<Tabelle> ListaTipiVocipaga
        {
            get { return listatipivocipaga; }
            set
            {
                listatipivocipaga = value;
                OnPropertyChanged("ListaTipiVocipaga");
            }
        }

        public ObservableCollection<Tabelle> ListaTipiCompetenza
        {
            get { return listatipicompetenza; }
            set
            {
                listatipicompetenza = value;
                OnPropertyChanged("ListaTipiCompetenza");
            }
        }

        public ObservableCollection<Tabelle> ListaTipiAnzianita
        {
            get { return listatipianzianita; }
            set
            {
                listatipianzianita = value;
                OnPropertyChanged("ListaTipiAnzianita");
            }
        }

        public ObservableCollection<ElementiRetributivi> ListaElementiPersonali
        {
            get { return listaelementipersonali; }
            set
            {
                listaelementipersonali = value;
                OnPropertyChanged("ListaElementiPersonali");
            }
        }

        public ObservableCollection<PresenzeCodici> ListaCodiciPresenza
        {
            get { return listacodicipresenza; }
            set
            {
                listacodicipresenza = value;
                OnPropertyChanged("ListaCodiciPresenza");
            }
        }

        public ObservableCollection<Tabelle> ListaTipiValoreVocipaga
        {
            get { return listatipivalorevocipaga; }
            set
            {
                listatipivalorevocipaga = value;
                OnPropertyChanged("ListaTipiValoreVocipaga");
            }
        }

        public ObservableCollection<Tabelle> ListaIndiciVocipaga
        {
            get { return listaindicivocipaga; }
            set
            {
                listaindicivocipaga = value;
                OnPropertyChanged("ListaIndiciVocipaga");
            }
        }

        /// <summary>
        /// Backing fields for the properties above. Code that writes them directly bypasses both
        /// PropertyChanged and any reload done in the setter.
        /// </summary>
        private string textinfoupdate;
        private ObservableCollection<Model.DecorrenzadaPubblicare> decorrenzepubblicabili;
        private DateTime datafiltropubblicazioni;
        private Model.Contratti contrattopubblicabile;
        private ObservableCollection<LibreriaWS.WSUpdateContratti.InfoAggiornamento> pubblicazioni;
        private ObservableCollection<CtrPrevedi> contributiprevedi;
        private CtrPrevedi contributoprevedi;
        private bool abilitasettore;
        private ObservableCollection<DateTime> datedecorrenze;
        private DateTime? datadecorrenzacorrente;
        private double altezzapannello;

        private Model.Contratti contrattocorrente;

        private Model.Contratti contrattoriferimento;

        /// <summary>
        /// Data access object used by ApprendistatoDecorrenzeCorrente. It must be assigned before a
        /// period with a non-zero level is selected.
        /// </summary>
        private Contratti.DataAccess.ContrattiProvider provider;

        /// <summary>
        /// A public field, not a property, so it cannot be named in a WPF binding path. Code uses
        /// it to set Filter when FiltroContratti changes, and it must be created before that
        /// happens.
        /// </summary>
        public ICollectionView ListaContrattiView;

        private ObservableCollection<RiordinoProspetti> listariordinoprospetti;

        private string vocedariordinare;

        private int rigoorigine;

        private Tabelle sezionedestinazione;

        private int rigodestinazione;

        private ObservableCollection<Tabelle> listarigheprospettodestinazione;

        private ObservableCollection<ProspettiModificati> listaprospettimodificati;

        private Livelli livellocorrente;

        private ObservableCollection<Livelli> listalivelli;

        private ObservableCollection<LivelliElementi> listalivellielementi;

        private List<ElementiRetributivi> listaelementi;

        private Byte elementoprogressivo;

        private DateTime decorrenzaminimi;

        private int? provinciaminimi;

        private ObservableCollection<GestioneAnagrafica.Model.Aziende> listaaziende;

        private int? idaziendaminimi;

        private ObservableCollection<ColonneMinimi> listacolonneminimi;

        private ObservableCollection<Minimi> listaminimi;

        private ObservableCollection<Province> listaprovince;

        private ObservableCollection<Tabelle> listaoperazioniminimi;

        private DateTime decorrenzaelemento;

        private int? provinciaelemento;

        private ObservableCollection<Maggiorazioni> listamaggiorazioni;

        private ValoriPaga importocorrente;

        private bool importomodificabile;

        private bool importocancellabile;

        private Province provinciafiltro;

        private ObservableCollection<Province> listaprovincefiltro;

        private ObservableCollection<Province> listaprovincegestione;

        private ElementiRetributivi elementofiltro;

        private ObservableCollection<ElementiRetributivi> listaelementifiltro;

        private ObservableCollection<ElementiRetributivi> listaelementigestione;

        private Livelli livellofiltro;

        private ObservableCollection<Livelli> listalivellifiltro;

        private ObservableCollection<Livelli> listalivelligestione;

        private ObservableCollection<ValoriPaga> listaimporti;

        private Apprendistato apprendistatocorrente;
        private ApprendistatoDecorrenze apprendistatodecorrenzecorrente;
        private ObservableCollection<Apprendistato> listaapprendistato;
        private ObservableCollection<Tabelle> listatipivalori;
        private ObservableCollection<Livelli> listalivelliapprendistato;
        private Vocipaga vocepagacorrente;
        private ObservableCollection<Vocipaga> listavocipaga;
        /// <summary>
        /// Another public collection-view field; like ListaContrattiView, code reaches it directly
        /// rather than through a binding.
        /// </summary>
        public ICollectionView ListaVocipagaView;

        private ObservableCollection<Vocipaga> listavocipagastandard;

        private ObservableCollection<Vocipagacalcoli> listacalcolidatobase;

        private ObservableCollection<Vocipagacalcoli> listacalcolimoltiplicatore;

        private ObservableCollection<Tabelle> listatipivocipaga;

        private ObservableCollection<Tabelle> listatipicompetenza;

        private ObservableCollection<Tabelle> listatipianzianita;

        private ObservableCollection<ElementiRetributivi> listaelementipersonali;

        private ObservableCollection<PresenzeCodici> listacodicipresenza;

        private ObservableCollection<Tabelle> listatipivalorevocipaga;

        private ObservableCollection<Tabelle> listaindicivocipaga;

        /// <summary>
        /// Backing stores for pay-item lookup tables and selections that no property above exposes;
        /// writing them raises no notification.
        /// </summary>
        private ObservableCollection<Tabelle> listaoperazionivocipaga;

        private ObservableCollection<Tabelle> listatipimoltiplicatore;

        private ObservableCollection<Tabelle> listaquadridm;

        private ObservableCollection<Tabelle> listatipiimponibilisociali;

        private ObservableCollection<Tabelle> listatipiimponibilifiscali;

        private ObservableCollection<Tabelle> listasezioniprospetto;

        private ObservableCollection<Tabelle> listarigheprospetto;

        private ObservableCollection<Tabelle> tipiretribuzionienpals;

        private ObservableCollection<Bancaore> listabancaore;

        private ObservableCollection<Tabelle> listatipibancaore;

        private string descrizionevocefiltro;

        private ObservableCollection<Tabelle> listatiporetribuzionepm;

        /// <summary>
        /// Two lists of the same Vocipagaselezioni type, with strutturacorrente and
        /// selezionecorrente holding one item of that type each.
        /// </summary>
        private ObservableCollection<Vocipagaselezioni> listaselezionipadre;

        private ObservableCollection<Vocipagaselezioni> listaselezionifiglie;

        private Vocipagaselezioni strutturacorrente;

        private Vocipagaselezioni selezionecorrente;

        private Vocipagaselezionivoci voceselezionecorrente;

        private bool selezionemodificabile;

        private ObservableCollection<Tabelle> listatipiselezioni;
        /// <summary>
        /// Collection view over the selection entries, held as a public field for code access.
        /// </summary>
        public ICollectionView ListaVociView;

        /// <summary>
        /// Nullable, so an item code can be left unset instead of being given a zero code.
        /// </summary>
        private int? codicevoceselezione;

        /// <summary>
        /// Plain boolean switches; reading or writing these fields does not notify the view.
        /// </summary>
        private bool swapplicatutte;

        private bool swsalvacomestandard;
        private ObservableCollection<Integrazioni> listaintegrazioni;
        private ObservableCollection<Integrazioniprofili> listaprofiliintegrazioni;

        /// <summary>
        /// The current integration and integration profile are held separately from their lists,
        /// with a separate flag that marks whether the profile can be edited.
        /// </summary>
        private Integrazioni integrazionecorrente;

        private Integrazioniprofili profilointegrazionecorrente;

        private bool profilointegrazionemodificabile;

        private ObservableCollection<Tabelle> listatipiintegrazione;

        private ObservableCollection<Tabelle> listatipiprofiliintegrazione;

        private ObservableCollection<Contrattiferie> listaferieaggiuntive;

        /// <summary>
        /// Current holiday entry and its edit flag. As with the other flag pairs, nothing here
        /// keeps the two consistent.
        /// </summary>
        private Contrattiferie ferieaggiuntivecorrente;
        private bool ferieaggiuntivecorrentemodificabile;

        private ObservableCollection<Tabelle> ltipiferiepermessi;

        private Elementicalcolo elementocalcolocorrente;
        private ObservableCollection<Elementicalcolo> listaelementocalcoli;
        private ElementiRetributivi elementorectributivocorrente;

        /// <summary>
        /// Public collection-view field for the pay items that can be merged, used by code
        /// alongside listaVocipagaaccorpabili.
        /// </summary>
        public ICollectionView ListaVocipagaAccorpabiliView;

        private ObservableCollection<Vocipaga> listaVocipagaaccorpabili;
    }
}
