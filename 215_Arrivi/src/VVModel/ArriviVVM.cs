/*
 * Holds the bindable state of the arrivals view model: filter values for the booking search, the
 * current booking, room and guest, lookup lists for the forms, and screen settings such as column
 * widths and visibility. Nearly every property stores into its private field and then calls
 * OnPropertyChanged with its own name, and that call is how WPF bindings learn of a new value. The
 * exceptions are DescrizioneInvioScansione, the auto-properties and the public fields. The three
 * guest-recovery filters (NomeFiltro, CameraFiltro, PrenotazioneFiltro) also re-apply
 * ListaOspitiRecuperoViewFiltro to ListaOspitiRecuperoView on every change, so that view must be
 * assigned before any of them is set.
 */
using Arrivi.DataAccess;
using Arrivi.Model;
using Controlli.Command;
using GestioneAnagrafica.Model;
using LibreriaHotel.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;

namespace Arrivi.VVModel
{
    public partial class ArriviVVM : INotifyPropertyChanged
    {
        #region Variabili
        private string cameraextemporfacilecheckin;
        /// <summary>
        /// The setter stores first and notifies second, as most properties below do. A handler
        /// reacting to PropertyChanged therefore already reads the new value.
        /// </summary>
        public string CameraExtemporFacilecheckin
        {
            get
            {
                return cameraextemporfacilecheckin;
            }
            set
            {
                cameraextemporfacilecheckin = value;
                OnPropertyChanged("CameraExtemporFacilecheckin");
            }
        }

        /// <summary>
        /// This flag has no property over it, so no binding can reach it. It starts false.
        /// </summary>
        private bool swscansione;

        private string descrizioneinvioscansione;
        /// <summary>
        /// Unlike its neighbours, the setter only stores the value and raises no PropertyChanged. A
        /// view bound to it shows a new text only when it reads the property again.
        /// </summary>
        public string DescrizioneInvioScansione
        {
            get
            {
                return descrizioneinvioscansione;
            }
            set
            {
                descrizioneinvioscansione = value;
            }
        }
        
        private Visibility swmassivopassportscan;
        /// <summary>
        /// The property starts at Visibility.Visible, the enum's zero value, until a caller sets
        /// it. Hidden keeps the element's layout space, while Collapsed frees it.
        /// </summary>
        public Visibility swMassivoPassportScan
        {
            get { return swmassivopassportscan; }
            set 
            {
                swmassivopassportscan = value;
                OnPropertyChanged("swMassivoPassportScan");
            }
        }
        /// <summary>
        /// The arrival date used when searching for bookings. Each change raises PropertyChanged,
        /// but nothing here reloads the list on bridator own.
        /// </summary>
        private DateTime dataarrivifiltro;
        public DateTime DataArriviFiltro
        {
            get { return dataarrivifiltro; }
            set
            {
                dataarrivifiltro = value;
                OnPropertyChanged("DataArriviFiltro");
            }
        }
        /// <summary>
        /// CliforFiltro, ReferenteFiltro, MercatoFiltro and CanaleFiltro start null. Any code
        /// reading their members needs a null check until they are set.
        /// </summary>
        private Clifor cliforfiltro;
        public Clifor CliforFiltro
        {
            get { return cliforfiltro; }
            set
            {
                cliforfiltro = value;
                OnPropertyChanged("CliforFiltro");
            }
        }
        private string descrizionefiltro;
        public string DescrizioneFiltro
        {
            get { return descrizionefiltro; }
            set
            {
                descrizionefiltro = value;
                OnPropertyChanged("DescrizioneFiltro");
            }
        }

        private Anagrafica referentefiltro;
        public Anagrafica ReferenteFiltro
        {
            get { return referentefiltro; }
            set
            {
                referentefiltro = value;
                OnPropertyChanged("ReferenteFiltro");
            }
        }
        /// <summary>
        /// MercatoFiltro and CanaleFiltro share the type Canali but have separate fields, so
        /// setting one leaves the other unchanged.
        /// </summary>
        private Canali mercatofiltro;
        public Canali MercatoFiltro
        {
            get { return mercatofiltro; }
            set
            {
                mercatofiltro = value;
                OnPropertyChanged("MercatoFiltro");
            }
        }
        private Canali canalefiltro;
        public Canali CanaleFiltro
        {
            get { return canalefiltro; }
            set
            {
                canalefiltro = value;
                OnPropertyChanged("CanaleFiltro");
            }
        }

        /// <summary>
        /// The setter notifies only when the whole collection is replaced. Items added to or
        /// removed from the same instance reach the view through ObservableCollection's own
        /// CollectionChanged.
        /// </summary>
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listastatofiltro;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaStatoFiltro
        {
            get { return listastatofiltro; }
            set
            {
                listastatofiltro = value;
                OnPropertyChanged("ListaStatoFiltro");
            }
        }

        /// <summary>
        /// OutCodeWidth and SendPassportScanWidth are ints that start at 0. Each set notifies, so a
        /// bound width follows a change at once.
        /// </summary>
        private int outcodewidth;
        public int OutCodeWidth { get { return outcodewidth; } set { outcodewidth = value; OnPropertyChanged("OutCodeWidth"); } }

        private int sendpassportscanwidth;
        public int SendPassportScanWidth { get { return sendpassportscanwidth; } set { sendpassportscanwidth = value; OnPropertyChanged("SendPassportScanWidth"); } }
        #endregion Variabili

        #region Commands
        /// <summary>
        /// Because the setters are private, only ArriviVVM can assign these commands. They stay
        /// null until it does.
        /// </summary>
        public DelegateCommand PrecheckinCommand { get; private set; }
        public DelegateCommand InUrWCommand { get; private set; }
        #endregion

        /// <summary>
        /// This is a public field rather than a property, so reassigning it raises no notification.
        /// Stack gives last-in, first-out order: after pushing A and then B, Pop returns B and Peek
        /// then shows A. Stack does not report Push or Pop to bindings.
        /// </summary>
        public Stack<UserControl> ListaUC = new Stack<UserControl>();

        #region Propriety
        /// <summary>
        /// All notifications go through OnPropertyChanged with literal names. Renaming a property
        /// means updating bridator string too, or the bindings silently stop refreshing.
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged;
        /// <summary>
        /// The property starts as Visible, the default enum value, like swMassivoPassportScan.
        /// </summary>
        private Visibility visibilitascheda;
        public Visibility VisibilitaScheda { get { return visibilitascheda; } set { visibilitascheda = value; OnPropertyChanged("VisibilitaScheda"); } }

        private Prenotazioni prenotazionecorrente;
        public Prenotazioni PrenotazioneCorrente
        {
            get {  return prenotazionecorrente; }
            set
            {
                // No old and new values are compared, so assigning the same booking again still
                // raises PropertyChanged and bound views refresh.
                prenotazionecorrente = value;
                OnPropertyChanged("PrenotazioneCorrente");
            }
        }

        private Prenotazionirisorse cameracorrente;
        /// <summary>
        /// Nothing here ties the current room to PrenotazioneCorrente; each is set on its own.
        /// </summary>
        public Prenotazionirisorse CameraCorrente { get { return cameracorrente; } set { cameracorrente = value;OnPropertyChanged("CameraCorrente"); }}

        private ObservableCollection<Prenotazionirisorse> listacamerearrivo;
        public ObservableCollection<Prenotazionirisorse> ListaCamereArrivo { get { return listacamerearrivo; } set { listacamerearrivo = value; OnPropertyChanged("ListaCamereArrivo"); } }

        /// <summary>
        /// This data-access object has no property over it and is null until assigned within the
        /// class.
        /// </summary>
        ArriviProvider provider;

        private ObservableCollection<Prenotazioni> listaprenotazioni;
        /// <summary>
        /// ListaPrenotazioni and ListaPrenotazioniPrivacy are separate collections of the same
        /// type. Changing one does not touch the other.
        /// </summary>
        public ObservableCollection<Prenotazioni> ListaPrenotazioni { get { return listaprenotazioni; } set { listaprenotazioni = value; OnPropertyChanged("ListaPrenotazioni"); } }

        private ObservableCollection<Prenotazioni> listaprenotazioniprivacy;
        public ObservableCollection<Prenotazioni> ListaPrenotazioniPrivacy { get { return listaprenotazioniprivacy; } set {  listaprenotazioniprivacy = value; OnPropertyChanged("ListaPrenotazioniPrivacy"); } }

        private ObservableCollection<Prenotazionirisorse> listarisorse;
        public ObservableCollection<Prenotazionirisorse> ListaRisorse
        {
            get { return listarisorse; }
            set
            {
                listarisorse = value;
                OnPropertyChanged("ListaRisorse");
            }
        }

        /// <summary>
        /// These four are auto-properties without notification. A binding sees a collection stored
        /// here only if it was set before the binding first read it. Items added later to that same
        /// collection still show, since ObservableCollection reports them itself.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaSesso { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoSoggetto { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiIndirizzi { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipologiaRid { get; set; }

        private ObservableCollection<Clifor> listaclifor;
        public ObservableCollection<Clifor> ListaClifor { get { return listaclifor; } set { listaclifor = value; OnPropertyChanged("ListaClifor"); } }

        private ObservableCollection<Anagrafica> listaanagrafica;
        public ObservableCollection<Anagrafica> ListaAnagrafica { get { return listaanagrafica; } set { listaanagrafica = value; OnPropertyChanged("ListaAnagrafica"); } }

        private ObservableCollection<Canali> listacanali;
        public ObservableCollection<Canali> ListaCanali { get { return listacanali; } set { listacanali = value; OnPropertyChanged("ListaCanali"); } }

        private ObservableCollection<Canali> listamercati;
        public ObservableCollection<Canali> ListaMercati { get { return listamercati; } set { listamercati = value; OnPropertyChanged("ListaMercati"); } }
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listacolori;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaColori { get { return listacolori; } set { listacolori = value; OnPropertyChanged("ListaColori"); } }

        /// <summary>
        /// ListaStato and ListaStatoCompleta are two independent collections. Replacing one raises
        /// notification only for its own name.
        /// </summary>
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listastato;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaStato { get { return listastato; } set { listastato = value; OnPropertyChanged("ListaStato"); } }

        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listastatocompleta;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaStatoCompleta { get { return listastatocompleta; } set { listastatocompleta = value; OnPropertyChanged("ListaStatoCompleta"); } }

        /// <summary>
        /// Each of the five Annotazioni lists below has its own field and notification name.
        /// Replacing one collection refreshes only the bindings on that property.
        /// </summary>
        private ObservableCollection<Annotazioni> listanoteprenotazione;
        public ObservableCollection<Annotazioni> ListaNotePrenotazione { get { return listanoteprenotazione; } set { listanoteprenotazione = value; OnPropertyChanged("ListaNotePrenotazione"); } }

        private ObservableCollection<Annotazioni> listanoteconto;
        public ObservableCollection<Annotazioni> ListaNoteConto { get { return listanoteconto; } set { listanoteconto = value; OnPropertyChanged("ListaNoteConto"); } }

        private ObservableCollection<Annotazioni> listanoteristorante;
        public ObservableCollection<Annotazioni> ListaNoteRistorante { get { return listanoteristorante; } set { listanoteristorante = value; OnPropertyChanged("ListaNoteRistorante"); } }

        private ObservableCollection<Annotazioni> listanotegovernante;
        public ObservableCollection<Annotazioni> ListaNoteGovernante { get { return listanotegovernante; } set { listanotegovernante = value; OnPropertyChanged("ListaNoteGovernante"); } }

        private ObservableCollection<Annotazioni> listapreparazionecamere;
        public ObservableCollection<Annotazioni> ListaPreparazioneCamere { get { return listapreparazionecamere; } set { listapreparazionecamere = value; OnPropertyChanged("ListaPreparazioneCamere"); } }

        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listatipipasto;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiPasto { get { return listatipipasto; } set { listatipipasto = value; OnPropertyChanged("ListaTipiPasto"); } }

        /// <summary>
        /// ListaTipologieVendita and ListaTipologieCamere hold the same element type in separate
        /// collections.
        /// </summary>
        private ObservableCollection<Tipologierisorse>listatipologievendita;
        public ObservableCollection<Tipologierisorse> ListaTipologieVendita { get { return listatipologievendita; } set { listatipologievendita = value; OnPropertyChanged("ListaTipologieVendita"); } }

        private ObservableCollection<Tipologierisorse> listatipologiecamere;
        public ObservableCollection<Tipologierisorse> ListaTipologieCamere { get { return listatipologiecamere; } set { listatipologiecamere = value; OnPropertyChanged("ListaTipologieCamere"); } }

        private ObservableCollection<Risorse> listacamere;
        public ObservableCollection<Risorse> ListaCamere { get { return listacamere; } set { listacamere = value; OnPropertyChanged("ListaCamere"); } }

        private ObservableCollection<Comuni> listacomuni;
        public ObservableCollection<Comuni> ListaComuni { get { return listacomuni; } set { listacomuni = value; OnPropertyChanged("ListaComuni"); } }
        /// <summary>
        /// This auto-property raises no PropertyChanged, so bindings pick up a new value only on a
        /// fresh read.
        /// </summary>
        public Obvitix DatiGeneraliHotel { get; set; }

        /// <summary>
        /// InterfacciamentoTV and InterfacciamentoScansioneDoc share one type but are stored and
        /// notified separately.
        /// </summary>
        private StrutturericettiveInterfacciamenti interfacciamentotv;
        public StrutturericettiveInterfacciamenti InterfacciamentoTV { get { return interfacciamentotv; } set { interfacciamentotv = value; OnPropertyChanged("InterfacciamentoTV"); } }

        private StrutturericettiveInterfacciamenti interfacciamentoscansionedoc;
        public StrutturericettiveInterfacciamenti InterfacciamentoScansioneDoc { get { return interfacciamentoscansionedoc; } set { interfacciamentoscansionedoc = value; OnPropertyChanged("InterfacciamentoScansioneDoc"); } }

        private ObservableCollection<Servizi> listaservizi;
        public ObservableCollection<Servizi> ListaServizi { get { return listaservizi; } set { listaservizi = value; OnPropertyChanged("ListaServizi"); } }

        private ObservableCollection<Servizi> listaarrangiamenti;
        public ObservableCollection<Servizi> ListaArrangiamenti { get { return listaarrangiamenti; } set { listaarrangiamenti = value; OnPropertyChanged("ListaArrangiamenti"); } }

        private ObservableCollection<Reparti> listareparti;
        public ObservableCollection<Reparti> ListaReparti { get { return listareparti; } set { listareparti = value; OnPropertyChanged("ListaReparti"); } }
        /// <summary>
        /// ListaReparti and ListaRepartiCompleta are distinct instances. Filling or replacing one
        /// leaves the other as it was.
        /// </summary>
        private ObservableCollection<Reparti> listareparticompleta;
        public ObservableCollection<Reparti> ListaRepartiCompleta { get { return listareparticompleta; } set { listareparticompleta = value; OnPropertyChanged("ListaRepartiCompleta"); } }

        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listatipiaddebito;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiAddebito { get { return listatipiaddebito; } set { listatipiaddebito = value; OnPropertyChanged("ListaTipiAddebito"); } }

        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listaaddebito;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaAddebito { get { return listaaddebito; } set { listaaddebito = value; OnPropertyChanged("ListaAddebito"); } }

        private ObservableCollection<Prenotazionicomponenti> listaospitiannullamento;
        public ObservableCollection<Prenotazionicomponenti> ListaOspitiAnnullamento { get { return listaospitiannullamento; } set { listaospitiannullamento = value; OnPropertyChanged("ListaOspitiAnnullamento"); } }
        private ObservableCollection<Prenotazionicomponenti> listaospitirecupero;
        public ObservableCollection<Prenotazionicomponenti> ListaOspitiRecupero { get { return listaospitirecupero; } set { listaospitirecupero = value; OnPropertyChanged("ListaOspitiRecupero"); } }
        /// <summary>
        /// This public field is null until assigned, and the NomeFiltro, CameraFiltro and
        /// PrenotazioneFiltro setters dereference it. Setting any of them first throws
        /// NullReferenceException.
        /// </summary>
        public ICollectionView ListaOspitiRecuperoView;

        private Strutturericettive strutturacorrente;
        /// <summary>
        /// Replacing the current structure raises a single notification. The lists on this object
        /// are not replaced with it.
        /// </summary>
        public Strutturericettive StrutturaCorrente { get { return strutturacorrente; } set { strutturacorrente = value; OnPropertyChanged("StrutturaCorrente"); } }
        #region Lista Strutture
        private ObservableCollection<Strutturericettive> listastrutture;
        public ObservableCollection<Strutturericettive> ListaStrutture { get { return listastrutture; } set { listastrutture = value; OnPropertyChanged("ListaStrutture"); } }
        #endregion
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listaordine;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaOrdine { get { return listaordine; } set { listaordine = value; OnPropertyChanged("ListaOrdine"); } }

        /// <summary>
        /// The order chosen for the on-screen list. TipoOrdineStampa holds the order for printing
        /// on bridator own, so the two can differ.
        /// </summary>
        private Libreria.GestioneTabelle.Tabelle tipoordine;
        public Libreria.GestioneTabelle.Tabelle TipoOrdine { get { return tipoordine; } set { tipoordine = value; OnPropertyChanged("TipoOrdine"); } }

        private Libreria.GestioneTabelle.Tabelle tipoordinestampa;
        public Libreria.GestioneTabelle.Tabelle TipoOrdineStampa { get { return tipoordinestampa; } set { tipoordinestampa = value; OnPropertyChanged("TipoOrdineStampa"); } }

        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listatipistampa;
        /// <summary>
        /// TipoStampa is meant to hold an item chosen from ListaTipiStampa, but the setter accepts
        /// any Tabelle value without checking membership.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiStampa { get { return listatipistampa; } set { listatipistampa = value; OnPropertyChanged("ListaTipiStampa"); } }

        private Libreria.GestioneTabelle.Tabelle tipostampa;
        public Libreria.GestioneTabelle.Tabelle TipoStampa { get { return tipostampa; } set { tipostampa = value; OnPropertyChanged("TipoStampa"); } }

        private Passanti passante;
        /// <summary>
        /// Passante holds one Passanti record. ListaCamerePassanti and ListaCanaliPassanti are kept
        /// apart from ListaCamere and ListaCanali.
        /// </summary>
        public Passanti Passante { get { return passante; } set { passante = value; OnPropertyChanged("Passante"); } }

        private ObservableCollection<Risorse> listacamerepassanti;
        public ObservableCollection<Risorse> ListaCamerePassanti { get { return listacamerepassanti; } set { listacamerepassanti = value; OnPropertyChanged("ListaCamerePassanti"); } }

        private ObservableCollection<Canali> listacanalipassanti;
        public ObservableCollection<Canali> ListaCanaliPassanti { get { return listacanalipassanti; } set { listacanalipassanti = value; OnPropertyChanged("ListaCanaliPassanti"); } }

        private string nomefiltro;
        public string NomeFiltro { 
                                    get 
                                    { 
                                        return nomefiltro; 
                                    } 
                                    set 
                                    { 
                                        // The field is stored before Filter is assigned, so the
                                        // predicate already sees the new text when it runs.
                                        nomefiltro = value;
                                        // Assigning Filter, even the same method again, makes a
                                        // WPF collection view run its filter again. Setting
                                        // NomeFiltro to "A" and then "Ab" runs two refreshes, and
                                        // each passes every item through
                                        // ListaOspitiRecuperoViewFiltro once. On a view whose
                                        // CanFilter is false, the assignment throws
                                        // NotSupportedException.
                                        ListaOspitiRecuperoView.Filter = ListaOspitiRecuperoViewFiltro;
                                        OnPropertyChanged("NomeFiltro"); 
                                    } 
                                  }

        private string camerafiltro;
        public string CameraFiltro
        {
            get
            {
                return camerafiltro;
            }
            set
            {
                camerafiltro = value;
                // This setter uses the same order as NomeFiltro: store, re-filter, notify. One
                // CameraFiltro change costs one full refresh of the view.
                ListaOspitiRecuperoView.Filter = ListaOspitiRecuperoViewFiltro;
                OnPropertyChanged("CameraFiltro");
            }
        }

        private string prenotazionefiltro;
        public string PrenotazioneFiltro
        {
            get
            {
                return prenotazionefiltro;
            }
            set
            {
                prenotazionefiltro = value;
                // PrenotazioneFiltro also re-filters on every set, including when the new value
                // equals the old one.
                ListaOspitiRecuperoView.Filter = ListaOspitiRecuperoViewFiltro;
                OnPropertyChanged("PrenotazioneFiltro");
            }
        }

        private bool swmoduloattivo;
        /// <summary>
        /// This setter notifies the name "swModuloAttivo", which is the property's name and not the
        /// field's.
        /// </summary>
        public bool swModuloAttivo { 
                get { return swmoduloattivo; } 
                set 
                { 
                    swmoduloattivo = value; 
                    OnPropertyChanged("swModuloAttivo"); } }

        private bool swmoduloattivoto;
        /// <summary>
        /// The backing field is spelled swmoduloattivoto, but the notified name is
        /// "swModuloAttivoRO", which matches the property. Bindings depend on the property name
        /// only.
        /// </summary>
        public bool swModuloAttivoRO { get { return swmoduloattivoto; } set { swmoduloattivoto = value; OnPropertyChanged("swModuloAttivoRO"); } }

        private Prenotazionicomponenti componentecorrente;
        /// <summary>
        /// ComponenteCorrente is set independently of ListaComponenti. Nothing here requires the
        /// current guest to be an item of that list.
        /// </summary>
        public Prenotazionicomponenti ComponenteCorrente { get { return componentecorrente; } set { componentecorrente = value;OnPropertyChanged("ComponenteCorrente"); } }

        private ObservableCollection<Prenotazionicomponenti> listacomponenti;
        public ObservableCollection<Prenotazionicomponenti> ListaComponenti { get { return listacomponenti; } set { listacomponenti = value; OnPropertyChanged("ListaComponenti"); } }

        /// <summary>
        /// This private string has no property over it, so it is invisible to bindings and null
        /// until assigned.
        /// </summary>
        private string token;

        /// <summary>
        /// This collection has no public property, so WPF bindings, which read public properties
        /// only, cannot reach it.
        /// </summary>
        private ObservableCollection<ElencoPassportScan> prenotazionipassportscan;
        #endregion
    }
}
