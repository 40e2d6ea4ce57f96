/*
 * Holds the bindable state of a contract-editing view model: lookup lists of Tabelle rows, lists
 * of pay-item selections, integration profiles, extra leave, calculation elements and groupable
 * pay items, plus the item currently chosen in each, the editable flags and the commands that act
 * on them. Nearly every property stores its value and then calls OnPropertyChanged with its own
 * name as a string, so a WPF binding sees the new value only if that string matches the property
 * exactly. Three string properties act as search boxes: setting one assigns a predicate to an
 * ICollectionView, and WPF then re-runs the filter over that view. That view field must be
 * assigned before its filter text is set, or the setter throws a NullReferenceException.
 */
using Contratti.Model;
using GestioneAnagrafica;
using GestioneAnagrafica.AnagraficaDatiWS;
using Libreria;
using Libreria.AnagraficaConnectedService;
using Libreria.GestioneTabelle;
using LibreriaWS;
using System;
using System.ComponentModel;
using System.Linq;
using System.Linq.Expressions;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Markup;
using System.Windows.Media.Media3D;
using Controlli;
using System.Collections.ObjectModel;
using Libreria.Funzioni;
using Controlli.Command;

namespace Contratti.VVModel
{
    public partial class ContrattiVVM : INotifyPropertyChanged
    {

        #region Voci Paga
        /// <summary>
        /// Lista delle voci paga legata alla maschera
        /// </summary>
        public ICollectionView ListaVocipagaView;
        /// <summary>
        /// Backing field for the list of Tabelle rows exposed below. Swapping the whole collection
        /// goes through the setter and notifies; adding or removing items raises only the
        /// collection's own change events.
        /// </summary>
        private ObservableCollection<Tabelle> listaoperazionivocipaga;
        public ObservableCollection<Tabelle> ListaOperazioniVocipaga
        { 
            get
            {
                return listaoperazionivocipaga;
            }
            set
            {
                listaoperazionivocipaga = value;
                OnPropertyChanged("ListaOperazioniVocipaga");
            }
        }
        /// <summary>
        /// Backing field for a lookup list of Tabelle rows. The setter replaces the reference and
        /// notifies, but it does not reset any current selection.
        /// </summary>
        private ObservableCollection<Tabelle> listatipimoltiplicatore;
        public ObservableCollection<Tabelle> ListaTipiMoltiplicatore
        {
            get { return listatipimoltiplicatore; }
            set
            {
                listatipimoltiplicatore = value;
                OnPropertyChanged("ListaTipiMoltiplicatore");
            }
        }
        private ObservableCollection<Tabelle> listaquadridm;
        public ObservableCollection<Tabelle> ListaQuadriDm
        {
            get
            {
                return listaquadridm;
            }
            set
            {
                listaquadridm = value;
                OnPropertyChanged("ListaQuadriDm");
            }
        }
        private ObservableCollection<Tabelle> listatipiimponibilisociali;
        public ObservableCollection<Tabelle> ListaTipiImponibiliSociali
        {
            get
            {
                return listatipiimponibilisociali;
            }
            set
            {
                listatipiimponibilisociali = value;
                OnPropertyChanged("ListaTipiImponibiliSociali");
            }
        }
        private ObservableCollection<Tabelle> listatipiimponibilifiscali;
        public ObservableCollection<Tabelle> ListaTipiImponibiliFiscali
        {
            get
            {
                return listatipiimponibilifiscali;
            }
            set
            {
                listatipiimponibilifiscali = value;
                OnPropertyChanged("ListaTipiImponibiliFiscali");
            }
        }
        private ObservableCollection<Tabelle> listasezioniprospetto;
        public ObservableCollection<Tabelle> ListaSezioniProspetto
        {
            get
            {
                return listasezioniprospetto;
            }
            set
            {
                listasezioniprospetto = value;
                OnPropertyChanged("ListaSezioniProspetto");
            }
        }
        private ObservableCollection<Tabelle> listarigheprospetto;
        public ObservableCollection<Tabelle> ListaRigheProspetto
        {
            get
            {
                return listarigheprospetto;
            }
            set
            {
                listarigheprospetto = value;
                OnPropertyChanged("ListaRigheProspetto");
            }
        }
        private ObservableCollection<Tabelle> tipiretribuzionienpals;
        public ObservableCollection<Tabelle> TipiRetribuzioniEnpals
        {
            get
            {
                return tipiretribuzionienpals;
            }
            set
            {
                tipiretribuzionienpals = value;
                OnPropertyChanged("TipiRetribuzioniEnpals");
            }
        }

        /// <summary>
        /// Backing field typed with the qualified Model.Bancaore, unlike the other lists, which
        /// hold Tabelle or other model types.
        /// </summary>
        private ObservableCollection<Model.Bancaore> listabancaore;
        public ObservableCollection<Model.Bancaore> ListaBancaOre
        {
            get
            {
               return listabancaore;
            }
            set
            {
                listabancaore = value;
                OnPropertyChanged("ListaBancaOre");
            }
        }

        private ObservableCollection<Tabelle> listatipibancaore;
        public ObservableCollection<Tabelle> ListaTipiBancaOre
        {
            get { return listatipibancaore;}
            set 
            { 
                listatipibancaore = value;
                OnPropertyChanged("ListaTipiBancaOre"); 
            }
        }

        /// <summary>
        /// Backing field for the search text applied to ListaVocipagaView.
        /// </summary>
        private string descrizionevocefiltro;
        public string DescrizioneVoceFiltro 
        { 
            get { return descrizionevocefiltro;} 
            set 
            { 
                descrizionevocefiltro = value;
                // The field is stored first, so ListaVociPagaFiltroDati reads the new text when
                // the view is filtered again. The predicate is assigned on every keystroke, even
                // when it is the same method, which makes WPF re-evaluate every item each time.
                ListaVocipagaView.Filter = ListaVociPagaFiltroDati;
                OnPropertyChanged("DescrizioneVoceFiltro"); 
            }
        }

        private ObservableCollection<Tabelle> listatiporetribuzionepm;
        public ObservableCollection<Tabelle> ListaTipiRetribuzioniPM
        {
            get
            {
               return listatiporetribuzionepm;
            }
            set
            {
                listatiporetribuzionepm = value;
                OnPropertyChanged("ListaTipiRetribuzioniPM");
            }
        }
        #endregion


        #region Selezioni Variabili
        /// <summary>
        /// Backing field for the first of two Vocipaggaselezioni lists; the second one follows
        /// below. Each list raises its own notification, so replacing one does not refresh the
        /// other.
        /// </summary>
        private ObservableCollection<Vocipagaselezioni> listaselezionipadre;
        public ObservableCollection<Vocipagaselezioni> ListaSelezioniPadre
        {
            get
            {
                return listaselezionipadre;
            }
            set
            {
                listaselezionipadre = value;
                OnPropertyChanged("ListaSelezioniPadre");
            }
        }
        private ObservableCollection<Vocipagaselezioni> listaselezionifiglie;
        public ObservableCollection<Vocipagaselezioni> ListaSelezioniFiglie
        {
            get
            {
                return listaselezionifiglie;
            }
            set
            {
                listaselezionifiglie = value;
                OnPropertyChanged("ListaSelezioniFiglie");
            }
        }

        /// <summary>
        /// Backing field for one Vocipagaselezioni entry. It is separate from selezionecorrente
        /// below, so the two can point to different entries at the same time.
        /// </summary>
        private Vocipagaselezioni strutturacorrente;
        public  Vocipagaselezioni StrutturaCorrente
        {
            get
            {
                return strutturacorrente;
            }
            set
            {
                strutturacorrente = value;
                OnPropertyChanged("StrutturaCorrente");
            }
        }

        private Vocipagaselezioni selezionecorrente;
        public Vocipagaselezioni SelezioneCorrente
        {
            get
            {
                return selezionecorrente;
            }
            set
            {
                selezionecorrente = value;
                OnPropertyChanged("SelezioneCorrente");
            }
        }

        /// <summary>
        /// Backing field for the current item of type Vocipagaselezionivoci, which is a different
        /// type from the selection entries above.
        /// </summary>
        private Vocipagaselezionivoci voceselezionecorrente;
        public Vocipagaselezionivoci VoceSelezioneCorrente
        {
            get
            {
                return voceselezionecorrente;
            }
            set
            {
                voceselezionecorrente = value;
                OnPropertyChanged("VoceSelezioneCorrente");
            }
        }

        /// <summary>
        /// Backing field for a flag that bindings can read, for example to enable editing. Setting
        /// it does not change any list or current item.
        /// </summary>
        private bool selezionemodificabile;
        public bool SelezioneModificabile
        {
            get { return selezionemodificabile; }
            set 
            { 
                selezionemodificabile = value;
                OnPropertyChanged("SelezioneModificabile"); 
            }
        }

        /// <summary>
        /// Commands exposed for binding. The private setters mean they can only be assigned from
        /// inside ContrattiVVM, and a binding that reads them before that gets null.
        /// </summary>
        public DelegateCommand AggiornaSelezioniCommand { get; private set; }
        public DelegateCommand CancellaSelezioniCommand { get; private set; }

        private ObservableCollection<Tabelle> listatipiselezioni;
        public ObservableCollection<Tabelle> ListaTipiSelezioni
        {
            get { return listatipiselezioni; }
            set
            {
                listatipiselezioni = value;
                OnPropertyChanged("ListaTipiSelezioni");
            }
        }

        /// <summary>
        /// Backing field for a WPF ContextMenu held directly by the view model.
        /// </summary>
        private ContextMenu popupMenu;
        public ContextMenu PopupMenu
        {
            get => popupMenu;
            // Unlike the other setters, this one raises no PropertyChanged, so a binding that has
            // already read PopupMenu keeps the old menu after a reassignment.
            set {  popupMenu = value; }
        }
        /// <summary>
        /// This is a private auto-property and not a plain field, so the public FiltroVoci wraps
        /// another property. The value itself is stored in the same way.
        /// </summary>
        private string filtrovoci { get; set; }
        public string FiltroVoci
        {
            get { return filtrovoci; }
            set
            {
                filtrovoci = value;
                // Same pattern as DescrizioneVoceFiltro, but it acts on ListaVociView with
                // ListaVociViewFiltro. Setting FiltroVoci before ListaVociView is assigned throws.
                ListaVociView.Filter = ListaVociViewFiltro;
                OnPropertyChanged("FiltroVoci");
            }
        }


        /// <summary>
        /// Indica il codice della voce paga utilizzato nella selezione alfabetica
        /// </summary>
        
        public ICollectionView ListaVociView;

        /// <summary>
        /// Nullable on purpose: null stands for "no code chosen", which a plain int could not
        /// express, since it would default to 0.
        /// </summary>
        private int? codicevoceselezione;
        public int? CodiceVoceSelezione
        {
            get
            {
                return codicevoceselezione;
            }
            set
            {
                codicevoceselezione = value;
                OnPropertyChanged("CodiceVoceSelezione");
            }
        }

        /// <summary>
        /// Indica se vengono modificate le selezioni dei comportamenti dei rapporti contrattuali
        /// </summary>
        private bool swapplicatutte;
        /// <summary>
        /// Raises bridator notification under the exact member name swApplicaTutte. A binding path must
        /// use this same casing.
        /// </summary>
        public bool swApplicaTutte
        {
            get { return swapplicatutte; }
            set 
            { 
                swapplicatutte = value;
                OnPropertyChanged("swApplicaTutte"); 
            }
        }

        /// <summary>
        /// Indica se le selezioni sono uno standard
        /// </summary>
        
        private bool swsalvacomestandard;
        /// <summary>
        /// The notification name keeps the lower-case "sw" prefix of the property, so any binding
        /// path must be written swSalvaComeStandard.
        /// </summary>
        public bool swSalvaComeStandard
        {
            get
            {
                return swsalvacomestandard;
            }
            set
            {
                swsalvacomestandard = value;
                OnPropertyChanged("swSalvaComeStandard");
            }
        }
        #endregion

        #region Integrazioni
        /// <summary>
        /// Backing field for the Integrazioni list. The matching current item is kept in
        /// integrazionecorrente, and nothing here checks that this item belongs to the list.
        /// </summary>
        private ObservableCollection<Integrazioni> listaintegrazioni;
        public ObservableCollection<Integrazioni> ListaIntegrazioni
        {
            get
            {
                return listaintegrazioni;
            }
            set
            {
                listaintegrazioni = value;
                OnPropertyChanged("ListaIntegrazioni");
            }
        }
        /// <summary>
        /// Backing field for the profile list. It is independent of listaintegrazioni: replacing
        /// one list does not reload or clear the other.
        /// </summary>
        private ObservableCollection<Integrazioniprofili> listaprofiliintegrazioni;
        public ObservableCollection<Integrazioniprofili> ListaProfiliIntegrazioni
        {
            get
            {
                return listaprofiliintegrazioni;
            }
            set
            {
                listaprofiliintegrazioni = value;
                OnPropertyChanged("ListaProfiliIntegrazioni");
            }
        }



        /// <summary>
        /// Backing field for the current Integrazioni item, usually fed by a grid's selected item
        /// through a binding.
        /// </summary>
        private Integrazioni integrazionecorrente;
        public Integrazioni IntegrazioneCorrente
        {
            get
            {
                return integrazionecorrente;
            }
            set
            {
                integrazionecorrente = value;
                OnPropertyChanged("IntegrazioneCorrente");
            }
        }

        /// <summary>
        /// Backing field for the current Integrazioniprofili item, used next to the two profile
        /// commands declared below.
        /// </summary>
        private Integrazioniprofili profilointegrazionecorrente;
        public Integrazioniprofili ProfiloIntegrazioneCorrente
        {
            get
            {
                return profilointegrazionecorrente;
            }
            set
            {
                profilointegrazionecorrente = value;
                OnPropertyChanged("ProfiloIntegrazioneCorrente");
            }
        }

        /// <summary>
        /// Commands for the integration profiles. Like the other commands, they can only be
        /// assigned from inside the class and are null until then.
        /// </summary>
        public DelegateCommand AggiornaProfiliIntegrazioniCommand { get; private set; }
        public DelegateCommand CancellaProfiliIntegrazioniCommand { get; private set; }

        /// <summary>
        /// Backing field for the editable flag of the profile section. It is separate from
        /// SelezioneModificabile and FerieAggiuntiveModificabile, so each section is enabled on its
        /// own.
        /// </summary>
        private bool profilointegrazionemodificabile;
        public bool ProfiloIntegrazioneModificabile
        {
            get { return profilointegrazionemodificabile; }
            set
            {
                profilointegrazionemodificabile = value;
                OnPropertyChanged("ProfiloIntegrazioneModificabile");
            }
        }


        /// <summary>
        /// Backing field for one of two separate Tabelle lookup lists in the integration section;
        /// the second one, for profiles, follows.
        /// </summary>
        private ObservableCollection<Tabelle> listatipiintegrazione;
        public ObservableCollection<Tabelle> ListaTipiIntegrazione
        {
            get { return listatipiintegrazione; }
            set
            {
                listatipiintegrazione = value;
                OnPropertyChanged("ListaTipiIntegrazione");
            }
        }

        private ObservableCollection<Tabelle> listatipiprofiliintegrazione;
        public ObservableCollection<Tabelle> ListaTipiProfiliIntegrazione
        {
            get { return listatipiprofiliintegrazione; }
            set
            {
                listatipiprofiliintegrazione = value;
                OnPropertyChanged("ListaTipiProfiliIntegrazione");
            }
        }
        #endregion


        #region Ferie Aggiuntive
        /// <summary>
        /// Backing field for the Contrattiferie list. Its current item is kept in
        /// ferieaggiuntivecorrente.
        /// </summary>
        private ObservableCollection<Contrattiferie> listaferieaggiuntive;
        public ObservableCollection<Contrattiferie> ListaFerieAggiuntive
        {
            get
            {
                return listaferieaggiuntive;
            }
            set
            {
                listaferieaggiuntive = value;
                OnPropertyChanged("ListaFerieAggiuntive");
            }
        }
        /// <summary>
        /// Backing field for the current Contrattiferie entry. Replacing the list does not clear
        /// it, so it can still point to an entry that is no longer in the new list.
        /// </summary>
        private Contrattiferie ferieaggiuntivecorrente;
        public Contrattiferie FerieAggiuntiveCorrente
        {
            get
            {
                return ferieaggiuntivecorrente;
            }
            set
            {
                ferieaggiuntivecorrente = value;
                OnPropertyChanged("FerieAggiuntiveCorrente");
            }
        }


        public DelegateCommand AggiornaFerieAggiuntiveCommand { get; private set; }
        public DelegateCommand CancellaFerieAggiuntiveCommand { get; private set; }

        /// <summary>
        /// The field name ends in "correntemodificabile", but the public property and the
        /// notification string are FerieAggiuntiveModificabile. Bindings must use the property
        /// name.
        /// </summary>
        private bool ferieaggiuntivecorrentemodificabile;
        public bool FerieAggiuntiveModificabile
        {
            get { return ferieaggiuntivecorrentemodificabile; }
            set
            {
                ferieaggiuntivecorrentemodificabile = value;
                OnPropertyChanged("FerieAggiuntiveModificabile");
            }
        }

        /// <summary>
        /// Backing field for a Tabelle lookup list. Its property name starts with "L" rather than
        /// "Lista", and the notification string follows that exact spelling.
        /// </summary>
        private ObservableCollection<Tabelle> ltipiferiepermessi;
        public ObservableCollection<Tabelle> LTipiFeriePermessi
        {
            get { return ltipiferiepermessi; }
            set
            {
                ltipiferiepermessi = value;
                OnPropertyChanged("LTipiFeriePermessi");
            }
        }
        #endregion

        #region Incentivi da Indennita per personale proveniente da enti soppressi
        /// <summary>
        /// Backing field for the current Elementicalcolo entry of this section.
        /// </summary>
        private Elementicalcolo elementocalcolocorrente;
        public Elementicalcolo ElementoCalcoloCorrente
        {
            get
            {
                return elementocalcolocorrente;
            }
            set
            {
                elementocalcolocorrente = value;
                OnPropertyChanged("ElementoCalcoloCorrente");
            }
        }

        /// <summary>
        /// Backing field for the Elementicalcolo list. The property name ListaElementiCalcolo
        /// differs from the field name, and the notification uses the property name.
        /// </summary>
        private ObservableCollection<Elementicalcolo> listaelementocalcoli;
        public ObservableCollection<Elementicalcolo> ListaElementiCalcolo
        {
            get
            {
                return listaelementocalcoli;
            }
            set
            {
                listaelementocalcoli = value;
                OnPropertyChanged("ListaElementiCalcolo");
            }
        }

        /// <summary>
        /// The pay element linked to the current calculation element. It is set on bridator own and is
        /// not derived from ElementoCalcoloCorrente.
        /// </summary>
        private ElementiRetributivi elementorectributivocorrente;
        public ElementiRetributivi ElementoRetributivoCorrente
        {
            get
            {
                return elementorectributivocorrente;
            }
            set
            {
                elementorectributivocorrente = value;
                OnPropertyChanged("ElementoRetributivoCorrente");
            }
        }

        /// <summary>
        /// This section has three commands, one more than the others: besides updating and
        /// deleting, it can also add a new element.
        /// </summary>
        public DelegateCommand AggiornaElementoCalcoloCommand { get; private set; }
        public DelegateCommand AggiungiElementoCalcoloCommand { get; private set; }
        public DelegateCommand CancellaElementoCalcoloCommand { get; private set; }
        #endregion

        #region Voci Paga accorpabili
        /// <summary>
        /// Filtro per limitare la ricerca di colonne
        /// </summary>
        public ICollectionView ListaVocipagaAccorpabiliView;
        /// <summary>
        /// Predicate for the view over the pay items that can be grouped. It keeps an item only if
        /// bridator description contains the filter text, ignoring case. A null or empty filter keeps
        /// every non-null item. Example: filter "str" keeps "Straordinario" and drops "Ferie".
        /// </summary>
        private bool ListaVocipagaAccorpabiliViewFiltro(object item)
        {
            // A direct cast: a non-null item that is not a Vocipaga throws InvalidCastException
            // instead of being filtered out, so the view must wrap only Vocipaga objects.
            Vocipaga voce = (Vocipaga)item;

            // A null entry in the source collection is always hidden, whatever the filter text is.
            if (voce == null)
                return false;
            else
            {
                // An empty or null filter skips the test, so clearing the search box shows every
                // non-null item again.
                if (!string.IsNullOrEmpty(FiltroVocipagaAccorpabili))
                {
                    // Both sides are upper-cased with ToUpper, so the match ignores case; for
                    // example, filter "ORD" against "Straordinario" compares "STRAORDINARIO" with
                    // "ORD" and keeps the item.
                    if (voce.Descrizione.ToUpper().Contains(FiltroVocipagaAccorpabili.ToUpper()) == false)
                        return false;
                }
                // Reached when there is no filter text, or when the description contains the text.
                return true;
            }
        }
        /// <summary>
        /// Include e Filtro per le voci da inserire in accorpamento
        /// </summary>

        private ObservableCollection<Vocipaga> listaVocipagaaccorpabili;


        /// <summary>
        /// Backing field read by ListaVocipagaAccorpabiliViewFiltro on each call, so the predicate
        /// always uses the latest text.
        /// </summary>
        private string filtroVocipagaaccorpabili;
        public string FiltroVocipagaAccorpabili
        {
            get => filtroVocipagaaccorpabili;
            set
            {
                filtroVocipagaaccorpabili = value;
                // The field is assigned before the predicate, so the filter sees the new text.
                // Assigning a new Predicate instance makes the view re-run the filter at once.
                ListaVocipagaAccorpabiliView.Filter = new Predicate<object>(ListaVocipagaAccorpabiliViewFiltro);
                OnPropertyChanged("FiltroVocipagaAccorpabili");
            }
        }

        /// <summary>
        /// Lista delle voci paga che possono essere accorpate a quella corrente
        /// </summary>
        public ObservableCollection<Vocipaga> ListaVocipagaAccorpabili
        {
            // Returns the source list itself. ListaVocipagaAccorpabiliView is a separate field,
            // and the setter below does not rebuild it.
            get
            {
                return listaVocipagaaccorpabili;
            }
            set
            {
                // Replacing this collection does not re-point ListaVocipagaAccorpabiliView, which
                // keeps filtering whatever source it was built over.
                listaVocipagaaccorpabili = value;
                OnPropertyChanged("ListaVocipagaAccorpabili");
            }
        }
        #endregion
    }
}
