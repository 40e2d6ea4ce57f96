/*
 * Drives the hotel contract (listino) screens: it holds the state that the bound WPF pages read,
 * exposes a DelegateCommand for each create, save and delete action, and passes every read and
 * write to the CtrHotelProvider given to the constructor. The data forms a hierarchy: a contract
 * (CtrHotelCorrente) owns references, a reference (CtrHotelRiferimentiCorrente) owns seasons, and
 * seasons own date periods, room-type prices, discounts, charges, modifications and special
 * prices, each loaded by the Id of its parent. Navigation goes through the ListaUC stack of user
 * controls and the Pannello button panel, which CreaPannelloCtrHotel and
 * CreaPannelloCtrHotelRiferimenti rebuild after a save. ListaUC and Pannello are assigned from
 * outside and must exist before any page is shown, because most methods use them without a null
 * check. Other routines copy references to other contracts or into the next year, create booking
 * series, build printed reports and compute derived portal prices.
 */
#define TRACE
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Media.Imaging;
using Controlli;
using Controlli.Command;
using CtrHotel.DataAccess;
using CtrHotel.Model;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaHotel;
using LibreriaHotel.Model;
using Main;
using ComboBox = Controlli.ComboBox;
using TextBox = Controlli.TextBox;

namespace CtrHotel.VVModel
{
    /// <summary>
    /// Every page is opened through InfoPage.VediPage with this same instance, so all pages in the
    /// stack read and write one shared set of "Corrente" objects and lists; changing one of them on
    /// one page affects what the others show.
    /// </summary>
    public class CtrHotelVVM : ZENRELORModel
    {
        #region 1) Proprieta'

        #region 1.1) Filtri
        private ObservableCollection<Tipologierisorse> listatipologiafiltro;

        public ObservableCollection<Tipologierisorse> ListaTipologiaFiltro
        {
            get { return listatipologiafiltro; }
            set
            {
                listatipologiafiltro = value;
                OnPropertyChanged("ListaTipologiaFiltro");
            }
        }

        private bool? swvisualizzasoloprezzibase;

        public bool? swVisualizzaSoloPrezziBase
        {
            get { return swvisualizzasoloprezzibase; }
            set
            {
                swvisualizzasoloprezzibase = value;
                OnPropertyChanged("swVisualizzaSoloPrezziBase");
            }
        }
        #endregion

        /// <summary>
        /// Stack of open pages. It is passed to InfoPage.VediPage to open a page and to
        /// InfoPage.EsciPage to leave one, and the Nuovo methods Peek it to reach the top page's
        /// named controls for focus. It has no initializer, so the owner must assign it before the
        /// first page is opened.
        /// </summary>
        public Stack<UserControl> ListaUC;

        /// <summary>
        /// General settings read once when the object is built. CalcolaPrezzo reads
        /// swVariazionePrezzoBaseImporto from it to decide whether variations are fixed amounts
        /// added to the price or percentages of it.
        /// </summary>
        private Obvitix datigenerali = VarieHotel.GetObviTix();

        /// <summary>
        /// Button panel for the current level. Save methods rebuild it and make it visible, each
        /// RichiamoPannello handler collapses it before opening its page, and Esci clears its
        /// active button.
        /// </summary>
        public PannelloBottoni Pannello { get; set; }

        /// <summary>
        /// The command properties are assigned once in the constructor. Their CanExecute delegates
        /// keep save and delete buttons disabled until the matching Corrente object exists and
        /// passes its Can check.
        /// </summary>
        public DelegateCommand ChiudiCommand { get; private set; }
        public DelegateCommand EsciCommand { get; private set; }
        public DelegateCommand NuovoCtrHotelCommand { get; private set; }
        public DelegateCommand CreaSerieCtrHotelCommand { get; private set; }
        public DelegateCommand AggiornaCtrHotelCommand { get; private set; }
        public DelegateCommand CancellaCtrHotelCommand { get; private set; }

        public DelegateCommand DuplicaCtrHotelRiferimentiCommand { get; private set; }
        public DelegateCommand NuovoCtrHotelRiferimentiCommand { get; private set; }
        public DelegateCommand AggiornaCtrHotelRiferimentiCommand { get; private set; }
        public DelegateCommand CancellaCtrHotelRiferimentiCommand { get; private set; }

        public DelegateCommand NuovoCtrHotelStagioniCommand { get; private set; }
        public DelegateCommand AggiornaCtrHotelStagioniCommand { get; private set; }
        public DelegateCommand CancellaCtrHotelStagioniCommand { get; private set; }

        /// <summary>
        /// Always enabled; it removes a period from the selected season's in-memory date list, and
        /// nothing is written until the seasons are saved with AggiornaStagioni.
        /// </summary>
        public DelegateCommand CancellaCtrHotelDateCommand { get; private set; }

        public DelegateCommand NuovoCtrHotelTipologiePrezziCommand { get; private set; }
        public DelegateCommand AggiornaCtrHotelTipologiePrezziCommand { get; private set; }
        public DelegateCommand CancellaCtrHotelTipologiePrezziCommand { get; private set; }

        public DelegateCommand NuovoCtrHotelPrezziPdaCommand { get; private set; }
        public DelegateCommand AggiornaCtrHotelPrezziPdaCommand { get; private set; }
        public DelegateCommand CancellaCtrHotelPrezziPdaCommand { get; private set; }

        public DelegateCommand NuovoCtrHotelPrezziServiziCommand { get; private set; }
        public DelegateCommand AggiornaCtrHotelPrezziServiziCommand { get; private set; }
        public DelegateCommand CancellaCtrHotelPrezziServiziCommand { get; private set; }

        /// <summary>
        /// Add and remove discount rows in the in-memory list only; the whole list is written later
        /// by AggiornaAltriDati.
        /// </summary>
        public DelegateCommand NuovoSSCtrHotelAltriDatiCommand { get; private set; }
        public DelegateCommand CancellaSSCtrHotelAltriDatiCommand { get; private set; }

        /// <summary>
        /// Add and remove charge rows in the in-memory list only, like the discount commands;
        /// AggiornaAltriDati writes them.
        /// </summary>
        public DelegateCommand NuovoAddebitiCtrHotelAltriDatiCommand { get; private set; }
        public DelegateCommand CancellaAddebitiCtrHotelAltriDatiCommand { get; private set; }

        private double altezzapannello;

        public double AltezzaPannello
        {
            get { return altezzapannello; }
            set
            {
                altezzapannello = value;
                OnPropertyChanged("AltezzaPannello");
            }
        }

        /// <summary>
        /// Public field rather than a property, so it raises no change notification.
        /// </summary>
        public SolidColorBrush sfondochiaro = new SolidColorBrush(Color.FromRgb(229, 229, 229));

        /// <summary>
        /// The three icon properties are filled in the constructor from image files through
        /// Varie.CaricaImmagine.
        /// </summary>
        private BitmapImage iconanuovo;

        public BitmapImage IconaNuovo
        {
            get { return iconanuovo; }
            set
            {
                iconanuovo = value;
                OnPropertyChanged("IconaNuovo");

            }
        }
        private BitmapImage iconacancella;

        public BitmapImage IconaCancella
        {
            get { return iconacancella; }
            set
            {
                iconacancella = value;
                OnPropertyChanged("IconaCancella");

            }
        }
        private BitmapImage iconaaggiorna;

        public BitmapImage IconaAggiorna
        {
            get { return iconaaggiorna; }
            set
            {
                iconaaggiorna = value;
                OnPropertyChanged("IconaAggiorna");

            }
        }

        private string descrizionectrhotelfiltro;

        /// <summary>
        /// Setting the search text fetches the default view of ListaCtrHotel again and reassigns
        /// its filter; assigning Filter makes the view re-run ListaCtrHotelFiltroDati on every
        /// item, so the grid narrows as the user types. ListaCtrHotel must already be loaded by
        /// CaricaCtrHotel.
        /// </summary>
        public string DescrizioneCtrHotelFiltro
        {
            get { return descrizionectrhotelfiltro; }
            set
            {
                descrizionectrhotelfiltro = value;
                // GetDefaultView returns the view WPF keeps for that collection, so this rebinds
                // the same view as long as ListaCtrHotel has not been replaced.
                ListaCtrHotelView = CollectionViewSource.GetDefaultView(ListaCtrHotel);
                ListaCtrHotelView.Filter = ListaCtrHotelFiltroDati;
                OnPropertyChanged("DescrizioneCtrHotelFiltro");
            }
        }

        private Ctrhotel ctrhotelcorrente;

        /// <summary>
        /// Contract being edited. Its Id keys the loading of references, the series booking and the
        /// portal prices, and most Can checks return false while it is null.
        /// </summary>
        public Ctrhotel CtrHotelCorrente
        {
            get { return ctrhotelcorrente; }
            set
            {
                ctrhotelcorrente = value;
                OnPropertyChanged("CtrHotelCorrente");
            }
        }

        private ObservableCollection<Ctrhotel> listactrhotel;

        /// <summary>
        /// All contracts, loaded by CaricaCtrHotel. Besides feeding the grid, it is scanned for
        /// duplicate names and for a second base-price contract in AggiornaCtrHotel, supplies the
        /// candidates for duplication, and is passed whole to provider.StopSale.
        /// </summary>
        public ObservableCollection<Ctrhotel> ListaCtrHotel
        {
            get { return listactrhotel; }
            set
            {
                listactrhotel = value;
                OnPropertyChanged("ListaCtrHotel");
            }
        }

        private ObservableCollection<Tabelle> listacolori;

        /// <summary>
        /// Colour table loaded once in the constructor from the provider.
        /// </summary>
        public ObservableCollection<Tabelle> ListaColori
        {
            get { return listacolori; }
            set
            {
                listacolori = value;
                OnPropertyChanged("ListaColori");
            }
        }

        private string descrizionectrhotelriferimentifiltro;

        /// <summary>
        /// Reassigns the filter on the view created by CaricaCtrHotelRiferimenti, which makes it
        /// re-run ListaCtrHotelRiferimentiFiltroDati; that method must have run before the text is
        /// set.
        /// </summary>
        public string DescrizioneCtrHotelRiferimenFiltro
        {
            get { return descrizionectrhotelriferimentifiltro; }
            set
            {
                descrizionectrhotelriferimentifiltro = value;
                ListaCtrHotelRiferimentiView.Filter = ListaCtrHotelRiferimentiFiltroDati;
                OnPropertyChanged("DescrizioneCtrHotelRiferimenFiltro");
            }
        }

        private Ctrhotelriferimenti ctrhotelriferimenticorrente;

        /// <summary>
        /// Reference currently open. Its Id keys every season, price, discount, charge and
        /// modification load. DuplicaCtrHotelRiferimento and DuplicaRiferimento rewrite its Id,
        /// IdCtrHotel and dates in place, so after them this object stands for the saved copy.
        /// </summary>
        public Ctrhotelriferimenti CtrHotelRiferimentiCorrente
        {
            get { return ctrhotelriferimenticorrente; }
            set
            {
                ctrhotelriferimenticorrente = value;
                OnPropertyChanged("CtrHotelRiferimentiCorrente");
            }
        }

        private ObservableCollection<Ctrhotelriferimenti> listactrhotelriferimenti;

        /// <summary>
        /// References of the current contract, loaded by CaricaCtrHotelRiferimenti;
        /// AggiornaCtrHotelRiferimenti searches it for a reference with the same name before
        /// inserting.
        /// </summary>
        public ObservableCollection<Ctrhotelriferimenti> ListaCtrHotelRiferimenti
        {
            get { return listactrhotelriferimenti; }
            set
            {
                listactrhotelriferimenti = value;
                OnPropertyChanged("ListaCtrHotelRiferimenti");
            }
        }

        private ObservableCollection<Tabelle> lgiorni;

        /// <summary>
        /// Weekday table, created the first time the reference editor is shown. StampaScheda looks
        /// up GiornoArrivo in it, so that page must have been opened once before printing a
        /// reference with an arrival day.
        /// </summary>
        public ObservableCollection<Tabelle> LGiorni
        {
            get { return lgiorni; }
            set
            {
                lgiorni = value;
                OnPropertyChanged("LGiorni");
            }
        }

        private Ctrhotelstagioni ctrhotelstagionicorrente;

        /// <summary>
        /// Season selected on the seasons and other-data pages. New discounts and charges take its
        /// Id, CaricaCtrHotelDate exposes its date list, and DuplicaAltriDati moves it to the
        /// destination season.
        /// </summary>
        public Ctrhotelstagioni CtrHotelStagioniCorrente
        {
            get { return ctrhotelstagionicorrente; }
            set
            {
                ctrhotelstagionicorrente = value;
                OnPropertyChanged("CtrHotelStagioniCorrente");
            }
        }

        private ObservableCollection<Ctrhotelstagioni> listactrhotelstagioni;

        /// <summary>
        /// Seasons of the current reference, loaded by GetCaricaCtrHotelStagioni. Edits made on the
        /// seasons page stay in this collection until AggiornaStagioni sends it to the provider.
        /// </summary>
        public ObservableCollection<Ctrhotelstagioni> ListaCtrHotelStagioni
        {
            get { return listactrhotelstagioni; }
            set
            {
                listactrhotelstagioni = value;
                OnPropertyChanged("ListaCtrHotelStagioni");
            }
        }

        private Ctrhoteldate ctrhoteldatecorrente;

        /// <summary>
        /// Period selected in the dates grid; CancellaCtrHotelDate looks the row up by this
        /// object's Id, not by reference.
        /// </summary>
        public Ctrhoteldate CtrHotelDateCorrente
        {
            get { return ctrhoteldatecorrente; }
            set
            {
                ctrhoteldatecorrente = value;
                OnPropertyChanged("CtrHotelDateCorrente");
            }
        }

        private ObservableCollection<Ctrhoteldate> listactrhoteldate;

        /// <summary>
        /// Date periods of the selected season. CaricaCtrHotelDate assigns the season's own
        /// collection here, so grid edits go straight into the season; CaricaCtrHotelStagioni
        /// resets it to an empty list.
        /// </summary>
        public ObservableCollection<Ctrhoteldate> ListaCtrHotelDate
        {
            get { return listactrhoteldate; }
            set
            {
                listactrhoteldate = value;
                OnPropertyChanged("ListaCtrHotelDate");
            }
        }

        private ObservableCollection<Ctrhotelverificaperiodi> listactrhotelverificaperiodi;

        /// <summary>
        /// Rebuilt by VerificaPeriodi: one text row per start date, in ascending order, each
        /// reading "start-end-season". ValorizzazioneContratto passes it to the provider.
        /// </summary>
        public ObservableCollection<Ctrhotelverificaperiodi> ListaCtrHotelVerificaPeriodi
        {
            get { return listactrhotelverificaperiodi; }
            set
            {
                listactrhotelverificaperiodi = value;
                OnPropertyChanged("ListaCtrHotelVerificaPeriodi");
            }
        }

        private bool isenabledctrhoteltipologieprezzitipologie;

        /// <summary>
        /// Enables the season, type and service selectors of the price editor; set true by
        /// NuovoCtrHotelTipologiePrezzi and after "continue", false by
        /// InizializzaUCCtrHotelTipologiePrezzi and on opening the prices page.
        /// </summary>
        public bool IsEnabledCtrHotelTipologiePrezziTipologie
        {
            get { return isenabledctrhoteltipologieprezzitipologie; }
            set
            {
                isenabledctrhoteltipologieprezzitipologie = value;
                OnPropertyChanged("IsEnabledCtrHotelTipologiePrezziTipologie");
            }
        }

        private bool isenabledctrhoteltipologieprezziprezzi;

        /// <summary>
        /// Enables the price fields of the price editor; it is switched on and off together with
        /// the selector flag above.
        /// </summary>
        public bool IsEnabledCtrHotelTipologiePrezziPrezzi
        {
            get { return isenabledctrhoteltipologieprezziprezzi; }
            set
            {
                isenabledctrhoteltipologieprezziprezzi = value;
                OnPropertyChanged("IsEnabledCtrHotelTipologiePrezziPrezzi");
            }
        }

        private Visibility visibilityctrhoteltipologieprezzi;

        /// <summary>
        /// Set by ListaTipologieRisorseView_CurrentChanged: Visible when the selected room type has
        /// Tipo "C" or "A", Hidden for any other Tipo.
        /// </summary>
        public Visibility VisibilityCtrHotelTipologiePrezzi
        {
            get { return visibilityctrhoteltipologieprezzi; }
            set
            {
                visibilityctrhoteltipologieprezzi = value;
                OnPropertyChanged("VisibilityCtrHotelTipologiePrezzi");
            }
        }

        private ObservableCollection<Tipologierisorse> listatipologierisorse;

        /// <summary>
        /// Room types for the page currently open. It is replaced by several paths: FiltraTipologie
        /// for the prices page, provider.GetCaricaTR for duplication and other data, and
        /// CaricaTipologiePortali for portals. AggiornaCtrHotelTipologiePrezzi and CalcolaPrezzo
        /// look types up here with First, which throws if the Id is not in the list.
        /// </summary>
        public ObservableCollection<Tipologierisorse> ListaTipologieRisorse
        {
            get { return listatipologierisorse; }
            set
            {
                listatipologierisorse = value;
                OnPropertyChanged("ListaTipologieRisorse");
            }
        }

        private ObservableCollection<Tipologierisorse> listatipologierisorsecompleta;

        /// <summary>
        /// Every room type, obsolete ones included, loaded once in the constructor; FiltraTipologie
        /// builds the prices-page list from it.
        /// </summary>
        public ObservableCollection<Tipologierisorse> ListaTipologieRisorseCompleta
        {
            get { return listatipologierisorsecompleta; }
            set
            {
                listatipologierisorsecompleta = value;
                OnPropertyChanged("ListaTipologieRisorseCompleta");
            }
        }

        private ICollectionView listatipologierisorseview;

        /// <summary>
        /// View over ListaTipologieRisorse created by RichiamoPannelloPrezzi, which also subscribes
        /// its CurrentChanged to drive the price-field visibility.
        /// </summary>
        public ICollectionView ListaTipologieRisorseView
        {
            get { return listatipologierisorseview; }
            set
            {
                listatipologierisorseview = value;
                OnPropertyChanged("ListaTipologieRisorseView");
            }
        }

        private ObservableCollection<Servizi> listaservizi;

        /// <summary>
        /// Services, loaded for the other-data, service-price and card-print paths; StampaScheda
        /// maps each charge's IdServizi to a code and description here.
        /// </summary>
        public ObservableCollection<Servizi> ListaServizi
        {
            get { return listaservizi; }
            set
            {
                listaservizi = value;
                OnPropertyChanged("ListaServizi");
            }
        }

        private ObservableCollection<Servizi> listaarrangiamenti;

        /// <summary>
        /// Board arrangements. CalcolaPrezzo reads htlTipoPrezzo, htlswAddebitoPersona and Quote
        /// from them, RichiamoPannelloPrezzi refuses to open the prices page while it is empty, and
        /// StampaScheda maps price rows to their Codice.
        /// </summary>
        public ObservableCollection<Servizi> ListaArrangiamenti
        {
            get { return listaarrangiamenti; }
            set
            {
                listaarrangiamenti = value;
                OnPropertyChanged("ListaArrangiamenti");
            }
        }

        private Ctrhoteltipologieprezzi ctrhoteltipologieprezzicorrente;

        public Ctrhoteltipologieprezzi CtrHotelTipologiePrezziCorrente
        {
            get { return ctrhoteltipologieprezzicorrente; }
            set
            {
                ctrhoteltipologieprezzicorrente = value;
                OnPropertyChanged("CtrHotelTipologiePrezziCorrente");
            }
        }

        private ObservableCollection<Ctrhoteltipologieprezzi> listactrhoteltipologieprezzi;

        /// <summary>
        /// Price rows of the current reference for all seasons, loaded by
        /// CaricaCtrHotelTipologiePrezzi; the duplicate check in AggiornaCtrHotelTipologiePrezzi
        /// and FiltraTipologie both scan it.
        /// </summary>
        public ObservableCollection<Ctrhoteltipologieprezzi> ListaCtrHotelTipologiePrezzi
        {
            get { return listactrhoteltipologieprezzi; }
            set
            {
                listactrhoteltipologieprezzi = value;
                OnPropertyChanged("ListaCtrHotelTipologiePrezzi");
            }
        }

        private ICollectionView listactrhoteltipologieprezziview;

        /// <summary>
        /// Default view of the price list, grouped first by Stagione and then by Tipologia.
        /// </summary>
        public ICollectionView ListaCtrHotelTipologiePrezziView
        {
            get { return listactrhoteltipologieprezziview; }
            set
            {
                listactrhoteltipologieprezziview = value;
                OnPropertyChanged("ListaCtrHotelTipologiePrezziView");
            }
        }

        private ObservableCollection<Reparti> listareparti;

        /// <summary>
        /// Departments; StampaScheda maps each charge's IdReparti to a description here.
        /// </summary>
        public ObservableCollection<Reparti> ListaReparti
        {
            get { return listareparti; }
            set
            {
                listareparti = value;
                OnPropertyChanged("ListaReparti");
            }
        }

        private ObservableCollection<Ctrhotelprezzidata> listaprezziportali;

        /// <summary>
        /// Stored daily portal prices for the current contract and the DataInizio–DataFine range,
        /// loaded by CaricaPrezziPortali. CalcolaPrezzo takes base prices from it, and
        /// AggiornaPrezziPortali appends rows saved for the first time.
        /// </summary>
        public ObservableCollection<Ctrhotelprezzidata> ListaPrezziPortali
        {
            get { return listaprezziportali; }
            set
            {
                listaprezziportali = value;
                OnPropertyChanged("ListaPrezziPortali");
            }
        }

        private ObservableCollection<Ctrhotelprezzidata> listaprezzicaricati;

        /// <summary>
        /// Price rows shown on the portals page, assigned from outside. AggiornaPrezziPortali
        /// recalculates its non-active rows for the day that changed.
        /// </summary>
        public ObservableCollection<Ctrhotelprezzidata> ListaPrezziCaricati
        {
            get { return listaprezzicaricati; }
            set
            {
                listaprezzicaricati = value;
                OnPropertyChanged("ListaPrezziCaricati");
            }
        }

        private DateTime datainizio;

        /// <summary>
        /// Start of the range used by the synthetic usage print and by the portal price grid;
        /// RichiamoPannelloPrezziPortali resets it to today.
        /// </summary>
        public DateTime DataInizio
        {
            get { return datainizio; }
            set
            {
                datainizio = value;
                OnPropertyChanged("DataInizio");
            }
        }

        private DateTime datafine;

        /// <summary>
        /// End of the same range; on the portals page it starts one day before the same day of the
        /// next month.
        /// </summary>
        public DateTime DataFine
        {
            get { return datafine; }
            set
            {
                datafine = value;
                OnPropertyChanged("DataFine");
            }
        }

        private DateTime? dataalla;

        /// <summary>
        /// Extra date passed to the synthetic usage print; cleared before its dialog opens.
        /// </summary>
        public DateTime? DataAlla
        {
            get { return dataalla; }
            set
            {
                dataalla = value;
                OnPropertyChanged("DataAlla");
            }
        }

        private Tabelle giornosettimana;

        public Tabelle GiornoSettimana
        {
            get { return giornosettimana; }
            set
            {
                giornosettimana = value;
                OnPropertyChanged("GiornoSettimana");
            }
        }

        private ICollectionView listactrhotelstagioniview;

        /// <summary>
        /// View over the seasons created by RichiamoPannelloAltriDati; its CurrentChanged handler
        /// re-filters room types, discounts and charges to the selected season.
        /// </summary>
        public ICollectionView ListaCtrHotelStagioniView
        {
            get { return listactrhotelstagioniview; }
            set
            {
                listactrhotelstagioniview = value;
                OnPropertyChanged("ListaCtrHotelStagioniView");
            }
        }

        private Ctrhoteltipologie ctrhoteltipologiecorrente;

        /// <summary>
        /// Room-type row first in the filtered view after a season change, set by
        /// ListaCtrHotelStagioniView_CurrentChanged.
        /// </summary>
        public Ctrhoteltipologie CtrHotelTipologieCorrente
        {
            get { return ctrhoteltipologiecorrente; }
            set
            {
                ctrhoteltipologiecorrente = value;
                OnPropertyChanged("CtrHotelTipologieCorrente");
            }
        }

        private ObservableCollection<Ctrhoteltipologie> listactrhoteltipologie;

        /// <summary>
        /// Room-type allotments of the current reference for all seasons. The view filter shows one
        /// season at a time, while AggiornaAltriDati writes the whole list.
        /// </summary>
        public ObservableCollection<Ctrhoteltipologie> ListaCtrHotelTipologie
        {
            get { return listactrhoteltipologie; }
            set
            {
                listactrhoteltipologie = value;
                OnPropertyChanged("ListaCtrHotelTipologie");
            }
        }

        private ICollectionView listactrhoteltipologieview;

        public ICollectionView ListaCtrHotelTipologieView
        {
            get { return listactrhoteltipologieview; }
            set
            {
                listactrhoteltipologieview = value;
                OnPropertyChanged("ListaCtrHotelTipologieView");
            }
        }

        private bool isenabledctrhotelsconti;

        /// <summary>
        /// Enables the discount editor; set true by NuovoSSCtrHotelAltriDati and false by
        /// CaricaCtrHotelSconti and on opening the other-data page.
        /// </summary>
        public bool IsEnabledCtrHotelSconti
        {
            get { return isenabledctrhotelsconti; }
            set
            {
                isenabledctrhotelsconti = value;
                OnPropertyChanged("IsEnabledCtrHotelSconti");
            }
        }

        private ObservableCollection<Scontisupplementi> listass;

        /// <summary>
        /// Master list of discounts and supplements; StampaScheda maps each discount row's
        /// IdScontiSupplementi to a code and description here.
        /// </summary>
        public ObservableCollection<Scontisupplementi> ListaSS
        {
            get { return listass; }
            set
            {
                listass = value;
                OnPropertyChanged("ListaSS");
            }
        }

        private Ctrhotelsconti ctrhotelsconticorrente;

        public Ctrhotelsconti CtrHotelScontiCorrente
        {
            get { return ctrhotelsconticorrente; }
            set
            {
                ctrhotelsconticorrente = value;
                OnPropertyChanged("CtrHotelScontiCorrente");
            }
        }

        private ObservableCollection<Ctrhotelsconti> listactrhotelsconti;

        /// <summary>
        /// Discounts of the current reference for all seasons. New rows are added here, the view
        /// filter narrows the grid to the selected season, and AggiornaAltriDati persists the full
        /// list.
        /// </summary>
        public ObservableCollection<Ctrhotelsconti> ListaCtrHotelSconti
        {
            get { return listactrhotelsconti; }
            set
            {
                listactrhotelsconti = value;
                OnPropertyChanged("ListaCtrHotelSconti");
            }
        }

        private ICollectionView listactrhotelscontiview;

        /// <summary>
        /// Default view of the discount list, recreated by CaricaCtrHotelSconti and filtered by
        /// season.
        /// </summary>
        public ICollectionView ListaCtrHotelScontiView
        {
            get { return listactrhotelscontiview; }
            set
            {
                listactrhotelscontiview = value;
                OnPropertyChanged("ListaCtrHotelScontiView");
            }
        }

        private Ctrhoteladdebiti ctrhoteladdebiticorrente;

        /// <summary>
        /// Charge being edited; NuovoAddebitiCtrHotelAltriDati creates it with the selected season
        /// and "C" defaults.
        /// </summary>
        public Ctrhoteladdebiti CtrHotelAddebitiCorrente
        {
            get { return ctrhoteladdebiticorrente; }
            set
            {
                ctrhoteladdebiticorrente = value;
                OnPropertyChanged("CtrHotelAddebitiCorrente");
            }
        }

        private ObservableCollection<Tabelle> listactrhotelaltridatitipo;

        /// <summary>
        /// Built once on opening the other-data page: "C" for Camera and "P" for Persona.
        /// </summary>
        public ObservableCollection<Tabelle> ListaCtrHotelAltriDatiTipo
        {
            get { return listactrhotelaltridatitipo; }
            set
            {
                listactrhotelaltridatitipo = value;
                OnPropertyChanged("ListaCtrHotelAltriDatiTipo");
            }
        }

        private ObservableCollection<Tabelle> listactrhotelaltridatiaddebito;

        /// <summary>
        /// Built once on opening the other-data page: "D" for Terzi, "A" for Per conto and "C" for
        /// Cliente.
        /// </summary>
        public ObservableCollection<Tabelle> ListaCtrHotelAltriDatiAddebito
        {
            get { return listactrhotelaltridatiaddebito; }
            set
            {
                listactrhotelaltridatiaddebito = value;
                OnPropertyChanged("ListaCtrHotelAltriDatiAddebito");
            }
        }

        private bool isenabledctrhoteladdebiti;

        /// <summary>
        /// Enables the charge editor; true after NuovoAddebitiCtrHotelAltriDati, false after
        /// CaricaCtrHotelAddebiti.
        /// </summary>
        public bool IsEnabledCtrHotelAddebiti
        {
            get { return isenabledctrhoteladdebiti; }
            set
            {
                isenabledctrhoteladdebiti = value;
                OnPropertyChanged("IsEnabledCtrHotelAddebiti");
            }
        }

        private ObservableCollection<Ctrhoteladdebiti> listactrhoteladdebiti;

        /// <summary>
        /// Charges of the current reference for all seasons; like discounts, they are added in
        /// memory and written by AggiornaAltriDati.
        /// </summary>
        public ObservableCollection<Ctrhoteladdebiti> ListaCtrHotelAddebiti
        {
            get { return listactrhoteladdebiti; }
            set
            {
                listactrhoteladdebiti = value;
                OnPropertyChanged("ListaCtrHotelAddebiti");
            }
        }

        private ICollectionView listactrhoteladdebitiview;

        /// <summary>
        /// Default view of the charge list, recreated by CaricaCtrHotelAddebiti and filtered by
        /// season.
        /// </summary>
        public ICollectionView ListaCtrHotelAddebitiView
        {
            get { return listactrhoteladdebitiview; }
            set
            {
                listactrhoteladdebitiview = value;
                OnPropertyChanged("ListaCtrHotelAddebitiView");
            }
        }

        private ObservableCollection<Tipologierisorse> listatipologiemodifiche;

        /// <summary>
        /// Room types usable in modifications of the current reference. StampaScheda also takes
        /// codes and descriptions from it for modifications, allotments and prices, so each type
        /// used in those rows must be present here or First throws.
        /// </summary>
        public ObservableCollection<Tipologierisorse> ListaTipologieModifiche
        {
            get { return listatipologiemodifiche; }
            set
            {
                listatipologiemodifiche = value;
                OnPropertyChanged("ListaTipologieModifiche");
            }
        }

        /// <summary>
        /// Modification commands: save needs a room type, delete needs a saved row (Id not 0).
        /// </summary>
        public DelegateCommand NuovoCtrHotelModificheCommand { get; private set; }
        public DelegateCommand AggiornaCtrHotelModificheCommand { get; private set; }
        public DelegateCommand CancellaCtrHotelModificheCommand { get; private set; }

        private Ctrhotelmodifiche ctrhotelmodifichecorrente;

        /// <summary>
        /// Modification being edited; NuovoCtrHotelModifiche links it to the current reference.
        /// </summary>
        public Ctrhotelmodifiche CtrHotelModificheCorrente
        {
            get { return ctrhotelmodifichecorrente; }
            set
            {
                ctrhotelmodifichecorrente = value;
                OnPropertyChanged("CtrHotelModificheCorrente");
            }
        }

        private bool isenabledctrhotelmodifiche;

        /// <summary>
        /// Enables the modification editor; true after NuovoCtrHotelModifiche, false after every
        /// reload.
        /// </summary>
        public bool IsEnabledCtrHotelModifiche
        {
            get { return isenabledctrhotelmodifiche; }
            set
            {
                isenabledctrhotelmodifiche = value;
                OnPropertyChanged("IsEnabledCtrHotelModifiche");
            }
        }

        private ObservableCollection<Ctrhotelmodifiche> listactrhotelmodifiche;

        /// <summary>
        /// Modifications of the current reference, reloaded after each save or delete.
        /// </summary>
        public ObservableCollection<Ctrhotelmodifiche> ListaCtrHotelModifiche
        {
            get { return listactrhotelmodifiche; }
            set
            {
                listactrhotelmodifiche = value;
                OnPropertyChanged("ListaCtrHotelModifiche");
            }
        }


        private Ctrhotel ctrhotelduplicacorrente;

        /// <summary>
        /// Target contract for one copy made by DuplicaCtrHotelRiferimento.
        /// </summary>
        public Ctrhotel CtrHotelDuplicaCorrente
        {
            get { return ctrhotelduplicacorrente; }
            set
            {
                ctrhotelduplicacorrente = value;
                OnPropertyChanged("CtrHotelDuplicaCorrente");
            }
        }

        private ObservableCollection<Ctrhotel> listactrhotelduplica;

        /// <summary>
        /// Candidate targets shown in WCtrHotelScelta: contracts not marked obsolete, except the
        /// current one.
        /// </summary>
        public ObservableCollection<Ctrhotel> ListaCtrHotelDuplica
        {
            get { return listactrhotelduplica; }
            set
            {
                listactrhotelduplica = value;
                OnPropertyChanged("ListaCtrHotelDuplica");
            }
        }

        private ObservableCollection<Ctrhotel> listactrhotelduplicazione;

        /// <summary>
        /// Targets chosen in WCtrHotelScelta, read by DuplicaCtrHotelRiferimenti after the dialog
        /// returns true.
        /// </summary>
        public ObservableCollection<Ctrhotel> ListaCtrHotelDuplicazione
        {
            get { return listactrhotelduplicazione; }
            set
            {
                listactrhotelduplicazione = value;
                OnPropertyChanged("ListaCtrHotelDuplicazione");
            }
        }

        #region 1.2) Ctrhotel
        /// <summary>
        /// View over ListaCtrHotel, created by CaricaCtrHotel and reassigned by the description and
        /// obsolete setters.
        /// </summary>
        public ICollectionView ListaCtrHotelView;
        #endregion

        #region 1.3) Ctrhotelriferimenti
        /// <summary>
        /// View over the references, created by CaricaCtrHotelRiferimenti; its filter is attached
        /// only when the reference search text is set.
        /// </summary>
        public ICollectionView ListaCtrHotelRiferimentiView;
        #endregion

        #region 1.4) Serie

        private ClientiFornitori cliforserie;

        /// <summary>
        /// Customer for the booking series; CreaSerieCtrHotel preselects the contract's customer
        /// when it is in ListaClifor, and CreazioneSerie refuses to run without one.
        /// </summary>
        public ClientiFornitori CliforSerie
        {
            get { return cliforserie; }
            set
            {
                cliforserie = value;
                OnPropertyChanged("CliforSerie");
            }
        }

        private ObservableCollection<ClientiFornitori> listaclifor;

        /// <summary>
        /// Customers and suppliers, loaded once in the constructor.
        /// </summary>
        public ObservableCollection<ClientiFornitori> ListaClifor
        {
            get { return listaclifor; }
            set
            {
                listaclifor = value;
                OnPropertyChanged("ListaClifor");
            }
        }

        private DateTime datainizioserie;

        /// <summary>
        /// Arrival date of the first booking of the series; it must fall inside a season of the
        /// contract.
        /// </summary>
        public DateTime DataInizioSerie
        {
            get { return datainizioserie; }
            set
            {
                datainizioserie = value;
                OnPropertyChanged("DataInizioSerie");
            }
        }

        private DateTime datafineserie;

        /// <summary>
        /// Last possible arrival date; when left empty the series has one booking only.
        /// </summary>
        public DateTime DataFineSerie
        {
            get { return datafineserie; }
            set
            {
                datafineserie = value;
                OnPropertyChanged("DataFineSerie");
            }
        }

        private int durataserie;

        /// <summary>
        /// Length passed to each booking; CreazioneSerie rejects zero.
        /// </summary>
        public int DurataSerie
        {
            get { return durataserie; }
            set
            {
                durataserie = value;
                OnPropertyChanged("DurataSerie");
            }
        }

        private int cadenzaserie = 7;

        /// <summary>
        /// Days between the arrivals of consecutive bookings, 7 by default, so a series without
        /// changes books on the same weekday each week.
        /// </summary>
        public int CadenzaSerie
        {
            get { return cadenzaserie; }
            set
            {
                cadenzaserie = value;
                OnPropertyChanged("CadenzaSerie");
            }
        }

        private string descrizioneserie;

        public string DescrizioneSerie
        {
            get { return descrizioneserie; }
            set
            {
                descrizioneserie = value;
                OnPropertyChanged("DescrizioneSerie");
            }
        }

        private bool swlistaattesaserie;

        /// <summary>
        /// Passed to each booking; CreaSerieCtrHotel sets it true, except for one licence code that
        /// sets it false.
        /// </summary>
        public bool swListaAttesaSerie
        {
            get { return swlistaattesaserie; }
            set
            {
                swlistaattesaserie = value;
                OnPropertyChanged("swListaAttesaSerie");
            }
        }

        private ObservableCollection<Pacchetti> listapacchetti;

        /// <summary>
        /// Packages of the current company, loaded by CreaSerieCtrHotel.
        /// </summary>
        public ObservableCollection<Pacchetti> ListaPacchetti
        {
            get { return listapacchetti; }
            set
            {
                listapacchetti = value;
                OnPropertyChanged("ListaPacchetti");
            }
        }

        private Pacchetti pacchettocorrente;

        /// <summary>
        /// Optional package for the series, reset to null each time the series page opens.
        /// </summary>
        public Pacchetti PacchettoCorrente
        {
            get { return pacchettocorrente; }
            set
            {
                pacchettocorrente = value;
                OnPropertyChanged("PacchettoCorrente");
            }
        }

        private ObservableCollection<Ctrhoteltipologie> listactrhoteltipologieserie;

        /// <summary>
        /// Room types of the season holding the series start, loaded by PrendiStagioneSerie.
        /// CreazioneSerie keeps the rows whose NumeroEccezioni is not 0 before its loop, and the
        /// loop then replaces this list for each season it meets.
        /// </summary>
        public ObservableCollection<Ctrhoteltipologie> ListaCtrHotelTipologieSerie
        {
            get { return listactrhoteltipologieserie; }
            set
            {
                listactrhoteltipologieserie = value;
                OnPropertyChanged("ListaCtrHotelTipologieSerie");
            }
        }
        #endregion

        private Ctrhotelstagioni ctrhotelstagionieselezionata;

        /// <summary>
        /// Set to the current season when the other-data page opens.
        /// </summary>
        public Ctrhotelstagioni CtrHotelStagioniSelezionata
        {
            get { return ctrhotelstagionieselezionata; }
            set
            {
                ctrhotelstagionieselezionata = value;
                OnPropertyChanged("CtrHotelStagioniSelezionata");
            }
        }

        private DateTime? datactrhotelfiltro;

        /// <summary>
        /// Date filter for contracts. Unlike the description and obsolete setters, this setter does
        /// not reassign the view filter, so ListaCtrHotelFiltroDati reads the new date the next
        /// time the view filters.
        /// </summary>
        public DateTime? DataCtrHotelFiltro
        {
            get { return datactrhotelfiltro; }
            set
            {
                datactrhotelfiltro = value;
                OnPropertyChanged("DataCtrHotelFiltro");
            }
        }

        /// <summary>
        /// Data access object given to the constructor; every load and save goes through it.
        /// </summary>
        private CtrHotelProvider provider;

        private bool swincludiobsoleti;

        /// <summary>
        /// When false, obsolete contracts are hidden whatever the other filters say. The setter
        /// refreshes the view the same way as the description filter.
        /// </summary>
        public bool swIncludiObsoleti
        {
            get { return swincludiobsoleti; }
            set
            {
                swincludiobsoleti = value;
                ListaCtrHotelView = CollectionViewSource.GetDefaultView(ListaCtrHotel);
                ListaCtrHotelView.Filter = ListaCtrHotelFiltroDati;
                OnPropertyChanged("swIncludiObsoleti");
            }
        }

        private ObservableCollection<Tipipuntiaddebito> listatipipuntiaddebito;

        /// <summary>
        /// Charge-point types, loaded once in the constructor; the special-price page refuses to
        /// open while it is empty.
        /// </summary>
        public ObservableCollection<Tipipuntiaddebito> ListaTipiPuntiAddebito
        {
            get { return listatipipuntiaddebito; }
            set
            {
                listatipipuntiaddebito = value;
                OnPropertyChanged("ListaTipiPuntiAddebito");
            }
        }

        private bool isenabledctrhotelprezzipda;

        /// <summary>
        /// Enables the special-price editor; true after NuovoCtrHotelPrezziPda and after
        /// "continue", false after reloads.
        /// </summary>
        public bool IsEnabledCtrHotelPrezziPda
        {
            get { return isenabledctrhotelprezzipda; }
            set
            {
                isenabledctrhotelprezzipda = value;
                OnPropertyChanged("IsEnabledCtrHotelPrezziPda");
            }
        }

        private Ctrhotelprezzipda ctrhotelprezzipdacorrente;

        /// <summary>
        /// Special price being edited; save needs season, charge-point type, price reference and
        /// price all non-zero.
        /// </summary>
        public Ctrhotelprezzipda CtrHotelPrezziPdaCorrente
        {
            get { return ctrhotelprezzipdacorrente; }
            set
            {
                ctrhotelprezzipdacorrente = value;
                OnPropertyChanged("CtrHotelPrezziPdaCorrente");
            }
        }

        private ObservableCollection<Ctrhotelprezzipda> listactrhotelprezzipda;

        /// <summary>
        /// Special prices of the current reference, reloaded by CaricaCtrHotelPrezziPda.
        /// </summary>
        public ObservableCollection<Ctrhotelprezzipda> ListaCtrHotelPrezziPda
        {
            get { return listactrhotelprezzipda; }
            set
            {
                listactrhotelprezzipda = value;
                OnPropertyChanged("ListaCtrHotelPrezziPda");
            }
        }

        private bool isenabledctrhotelprezziservizi;

        /// <summary>
        /// Enables the service-price editor, switched like the special-price flag.
        /// </summary>
        public bool IsEnabledCtrHotelPrezziServizi
        {
            get { return isenabledctrhotelprezziservizi; }
            set
            {
                isenabledctrhotelprezziservizi = value;
                OnPropertyChanged("IsEnabledCtrHotelPrezziServizi");
            }
        }

        private Ctrhotelprezziservizi ctrhotelprezziservizicorrente;

        /// <summary>
        /// Service price being edited; save needs season, service and price all non-zero.
        /// </summary>
        public Ctrhotelprezziservizi CtrHotelPrezziServiziCorrente
        {
            get { return ctrhotelprezziservizicorrente; }
            set
            {
                ctrhotelprezziservizicorrente = value;
                OnPropertyChanged("CtrHotelPrezziServiziCorrente");
            }
        }

        private ObservableCollection<Ctrhotelprezziservizi> listactrhotelprezziservizi;

        /// <summary>
        /// Service prices of the current reference, reloaded by CaricaCtrHotelPrezziServizi.
        /// </summary>
        public ObservableCollection<Ctrhotelprezziservizi> ListaCtrHotelPrezziServizi
        {
            get { return listactrhotelprezziservizi; }
            set
            {
                listactrhotelprezziservizi = value;
                OnPropertyChanged("ListaCtrHotelPrezziServizi");
            }
        }

        private DateTime datainiziostop;

        /// <summary>
        /// Stop-sale start, set to today before WCtrHotelStopSales opens and read after it closes.
        /// </summary>
        public DateTime DataInizioStop
        {
            get { return datainiziostop; }
            set
            {
                datainiziostop = value;
                OnPropertyChanged("DataInizioStop");
            }
        }

        private DateTime datafinestop;

        /// <summary>
        /// Stop-sale end, set to today together with the start.
        /// </summary>
        public DateTime DataFineStop
        {
            get { return datafinestop; }
            set
            {
                datafinestop = value;
                OnPropertyChanged("DataFineStop");
            }
        }

        private ObservableCollection<Tabelle> listatipilistino;

        /// <summary>
        /// Listing kinds: "S" seasons, "G" series groups, "P" portals. AggiornaCtrHotel ties
        /// swSerie to "G", and CreaPannelloCtrHotel gives "P" contracts a portal prices button
        /// instead of references.
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipiListino
        {
            get { return listatipilistino; }
            set
            {
                listatipilistino = value;
                OnPropertyChanged("ListaTipiListino");
            }
        }

        private ObservableCollection<Tabelle> listatipiprezzo;

        /// <summary>
        /// Price kinds: "F", "B" and "D". AggiornaCtrHotel allows one contract with "B".
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipiPrezzo
        {
            get { return listatipiprezzo; }
            set
            {
                listatipiprezzo = value;
                OnPropertyChanged("ListaTipiPrezzo");
            }
        }

        private Ctrhotelstoricoprezzi storicocorrente;

        /// <summary>
        /// History row for a portal price change, created by ModificaPrezziPortali for the current
        /// contract and filled in by its dialog.
        /// </summary>
        public Ctrhotelstoricoprezzi StoricoCorrente
        {
            get { return storicocorrente; }
            set
            {
                storicocorrente = value;
                OnPropertyChanged("StoricoCorrente");
            }
        }

        private ObservableCollection<Tipologierisorse> listatipologieperiodo;

        /// <summary>
        /// Room types offered in the portal period dialog: those whose TipoPrezzo is neither "D"
        /// nor "C".
        /// </summary>
        public ObservableCollection<Tipologierisorse> ListaTipologiePeriodo
        {
            get { return listatipologieperiodo; }
            set
            {
                listatipologieperiodo = value;
                OnPropertyChanged("ListaTipologiePeriodo");
            }
        }

        private ObservableCollection<Servizi> listaarrangiamentiperiodo;

        /// <summary>
        /// Arrangements offered in the portal period dialog: those whose htlTipoPrezzo is not "D".
        /// </summary>
        public ObservableCollection<Servizi> ListaArrangiamentiPeriodo
        {
            get { return listaarrangiamentiperiodo; }
            set
            {
                listaarrangiamentiperiodo = value;
                OnPropertyChanged("ListaArrangiamentiPeriodo");
            }
        }

        private ObservableCollection<Cancellationpolicy> listatipipolitiche;

        public ObservableCollection<Cancellationpolicy> ListaTipiPolitiche
        {
            get { return listatipipolitiche; }
            set
            {
                listatipipolitiche = value;
                OnPropertyChanged("ListaTipiPolitiche");
            }
        }

        private ObservableCollection<Cancellationpolicy> listatipipolitichecompleta;

        /// <summary>
        /// Every cancellation policy, loaded once in the constructor; StampaScheda takes each
        /// season's policy description from it.
        /// </summary>
        public ObservableCollection<Cancellationpolicy> ListaTipiPoliticheCompleta
        {
            get { return listatipipolitichecompleta; }
            set
            {
                listatipipolitichecompleta = value;
                OnPropertyChanged("ListaTipiPoliticheCompleta");
            }
        }

        #endregion
        #region 2) Costruttore
        /// <summary>
        /// Loads the lookup lists needed by several pages and wires every command. ListaUC and
        /// Pannello are not set here, so the owner must assign them before navigating.
        /// </summary>
        public CtrHotelVVM(CtrHotelProvider provider)
        {
            this.provider = provider;

            IconaAggiorna = Varie.CaricaImmagine("Salva.png");
            IconaCancella = Varie.CaricaImmagine("Cancella.ico");
            IconaNuovo = Varie.CaricaImmagine("Nuovo.ico");

            // Colours are read once; later changes in the colour table need a new instance to
            // show.
            ListaColori = this.provider.GetCaricaColoriZENRELOR();

            EsciCommand = new DelegateCommand(o => Esci(), o => true);
            ChiudiCommand = new DelegateCommand(o => Chiudi(), o => true);

            // Customers come from a separate provider, not from the CtrHotelProvider.
            ListaClifor = RicercaClientiFornitoriProvider.GetClientiFornitori();
            // Complete room-type list, kept apart from ListaTipologieRisorse, which the pages
            // replace.
            ListaTipologieRisorseCompleta = this.provider.GetCaricaTR();

            NuovoCtrHotelCommand = new DelegateCommand((o) => NuovoCtrHotel(), (o) => true);
            // Series creation is enabled only while the current contract has swSerie true.
            CreaSerieCtrHotelCommand = new DelegateCommand((o) => CreaSerieCtrHotel(), (o) => CanCreaSerieCtrHotel());
            AggiornaCtrHotelCommand = new DelegateCommand((o) => AggiornaCtrHotel(), (o) => CanAggiornaCtrHotel());
            CancellaCtrHotelCommand = new DelegateCommand((o) => CancellaCtrHotel(), (o) => CanCancellaCtrHotel());

            DuplicaCtrHotelRiferimentiCommand = new DelegateCommand((o) => DuplicaCtrHotelRiferimenti(), (o) => CanDuplicaCtrHotelRiferimenti());
            NuovoCtrHotelRiferimentiCommand = new DelegateCommand((o) => NuovoCtrHotelRiferimenti(), (o) => true);
            AggiornaCtrHotelRiferimentiCommand = new DelegateCommand((o) => AggiornaCtrHotelRiferimenti(), (o) => CanAggiornaCtrHotelRiferimenti());
            CancellaCtrHotelRiferimentiCommand = new DelegateCommand((o) => CancellaCtrHotelRiferimenti(), (o) => CanCancellaCtrHotelRiferimenti());

            NuovoCtrHotelStagioniCommand = new DelegateCommand((o) => NuovoCtrHotelStagioni(), (o) => true);
            CancellaCtrHotelStagioniCommand = new DelegateCommand((o) => CancellaCtrHotelStagioni(), (o) => true);

            CancellaCtrHotelDateCommand = new DelegateCommand((o) => CancellaCtrHotelDate(), (o) => true);

            NuovoCtrHotelTipologiePrezziCommand = new DelegateCommand((o) => NuovoCtrHotelTipologiePrezzi(), (o) => true);
            AggiornaCtrHotelTipologiePrezziCommand = new DelegateCommand((o) => AggiornaCtrHotelTipologiePrezzi(), (o) => CanAggiornaCtrHotelTipologiePrezzi());
            CancellaCtrHotelTipologiePrezziCommand = new DelegateCommand((o) => CancellaCtrHotelTipologiePrezzi(), (o) => CanCancellaCtrHotelTipologiePrezzi());

            NuovoSSCtrHotelAltriDatiCommand = new DelegateCommand((o) => NuovoSSCtrHotelAltriDati(), (o) => true);
            CancellaSSCtrHotelAltriDatiCommand = new DelegateCommand((o) => CancellaSSCtrHotelAltriDati(), (o) => true);

            NuovoAddebitiCtrHotelAltriDatiCommand = new DelegateCommand((o) => NuovoAddebitiCtrHotelAltriDati(), (o) => true);
            CancellaAddebitiCtrHotelAltriDatiCommand = new DelegateCommand((o) => CancellaAddebitiCtrHotelAltriDati(), (o) => true);

            NuovoCtrHotelModificheCommand = new DelegateCommand((o) => NuovoCtrHotelModifiche(), (o) => true);
            AggiornaCtrHotelModificheCommand = new DelegateCommand((o) => AggiornaCtrHotelModifiche(), (o) => CanAggiornaCtrHotelModifiche());
            CancellaCtrHotelModificheCommand = new DelegateCommand((o) => CancellaCtrHotelModifiche(), (o) => CanCancellaCtrHotelModifiche());

            //Prezzi speciali

            NuovoCtrHotelPrezziPdaCommand = new DelegateCommand((o) => NuovoCtrHotelPrezziPda(), (o) => true);
            AggiornaCtrHotelPrezziPdaCommand = new DelegateCommand((o) => AggiornaCtrHotelPrezziPda(), (o) => CanAggiornaCtrHotelPrezziPda());
            CancellaCtrHotelPrezziPdaCommand = new DelegateCommand((o) => CancellaCtrHotelPrezziPda(), (o) => CanCancellaCtrHotelPrezziPda());

            NuovoCtrHotelPrezziServiziCommand = new DelegateCommand((o) => NuovoCtrHotelPrezziServizi(), (o) => true);
            AggiornaCtrHotelPrezziServiziCommand = new DelegateCommand((o) => AggiornaCtrHotelPrezziServizi(), (o) => CanAggiornaCtrHotelPrezziServizi());
            CancellaCtrHotelPrezziServiziCommand = new DelegateCommand((o) => CancellaCtrHotelPrezziServizi(), (o) => CanCancellaCtrHotelPrezziServizi());

            ListaTipiPuntiAddebito = this.provider.CaricaListaTipiPuntiAddebito();

            // Price-kind table used by the contract editor.
            ListaTipiPrezzo = new ObservableCollection<Tabelle>();
            ListaTipiPrezzo.Add(new Tabelle { Codice = "F", Descrizione = "FINITI", });
            ListaTipiPrezzo.Add(new Tabelle { Codice = "B", Descrizione = "BASE", });
            ListaTipiPrezzo.Add(new Tabelle { Codice = "D", Descrizione = "DERIVATI", });

            // Listing-kind table; NuovoCtrHotel rebuilds the same three entries.
            ListaTipiListino = new ObservableCollection<Tabelle>();
            ListaTipiListino.Add(new Tabelle { Codice = "S", Descrizione = "STAGIONI", });
            ListaTipiListino.Add(new Tabelle { Codice = "G", Descrizione = "GRUPPI SERIE", });
            ListaTipiListino.Add(new Tabelle { Codice = "P", Descrizione = "PORTALI", });

            ListaTipiPoliticheCompleta = this.provider.GetPolitiche();
        }
        #endregion

        #region 3) Metodi

        /// <summary>
        /// Filter for the contract view. The item starts as a match, then the text filter may clear
        /// it, then the date filter may clear it, and last an obsolete contract is rejected unless
        /// swIncludiObsoleti is set. Example: text "mare" matches a contract named "Hotel Mare";
        /// with a date set, that contract also needs a reference whose start is on or before the
        /// date and whose end is on or after it.
        /// </summary>
        internal bool ListaCtrHotelFiltroDati(object item)
        {
            bool trovato = true;
            // Direct cast: an item of another type throws, while null reaches the check below and
            // is rejected.
            Ctrhotel ctrhotel = (Ctrhotel)item;

            if (ctrhotel == null) return false;

            // Both sides are upper-cased, so the text match ignores case; an empty text leaves the
            // item a match.
            if (DescrizioneCtrHotelFiltro != null
                && !string.IsNullOrEmpty(DescrizioneCtrHotelFiltro))
                trovato = ctrhotel.Descrizione.ToUpper().Contains(DescrizioneCtrHotelFiltro.ToUpper());

            // The date filter applies only when a date is set.
            if (!FunzioniNumeriche.IsNullOrZero(DataCtrHotelFiltro))
            {
                // A contract with no references cannot cover any date and is rejected.
                if (ctrhotel.CtrHotelRiferimenti == null || ctrhotel.CtrHotelRiferimenti.Count() == 0)
                    trovato = false;
                else
                {
                    // Both ends are inclusive, so a reference ending on the filter date still
                    // matches.
                    if (ctrhotel.CtrHotelRiferimenti.FirstOrDefault(x => x.DataInizio <= DataCtrHotelFiltro && x.DataFine >= DataCtrHotelFiltro) == null)
                        trovato = false;
                }
            }

            // Checked last and returned directly, so it overrides a match found above.
            if (!swIncludiObsoleti && ctrhotel.swObsoleto == true) return false;

            return trovato;
        }

        /// <summary>
        /// Replaces the list and attaches the filter to its default view; the filter setters assume
        /// this has run.
        /// </summary>
        public void CaricaCtrHotel()
        {
            ListaCtrHotel = provider.GetCaricaCtrHotel();
            ListaCtrHotelView = CollectionViewSource.GetDefaultView(ListaCtrHotel);
            ListaCtrHotelView.Filter = ListaCtrHotelFiltroDati;
        }

        /// <summary>
        /// Rebuilds the listing-kind table, then starts a new contract as a non-series "S" listing
        /// and opens the contract editor.
        /// </summary>
        public void NuovoCtrHotel()
        {
            ListaTipiListino = new ObservableCollection<Tabelle>();
            ListaTipiListino.Add(new Tabelle { Codice = "S", Descrizione = "STAGIONI", });
            ListaTipiListino.Add(new Tabelle { Codice = "G", Descrizione = "GRUPPI SERIE", });
            ListaTipiListino.Add(new Tabelle { Codice = "P", Descrizione = "PORTALI", });

            // A new contract has Id 0, which AggiornaCtrHotel uses to run the duplicate-name
            // check.
            CtrHotelCorrente = new Ctrhotel();
            CtrHotelCorrente.swSerie = false;
            CtrHotelCorrente.TipoListino = "S";
            VediPageCtrHotelVisualizza();
        }

        public void VediPageCtrHotelVisualizza()
        {
            InfoPage.VediPage<UCCtrHotel>(ListaUC, this);
        }

        /// <summary>
        /// Enables series creation only for a loaded contract marked as series.
        /// </summary>
        private bool CanCreaSerieCtrHotel()
        {
            if (CtrHotelCorrente == null || CtrHotelCorrente.swSerie != true) return false;

            return true;
        }

        /// <summary>
        /// Save needs a contract that its own IsValid accepts.
        /// </summary>
        private bool CanAggiornaCtrHotel()
        {
            if (CtrHotelCorrente == null) return false;

            return CtrHotelCorrente.IsValid;
        }

        /// <summary>
        /// Saves the contract after two checks: a new contract (Id 0) must not share its
        /// description with an existing one, and at most one contract may have TipoPrezzo "B". Then
        /// swSerie is aligned with TipoListino and the panel is rebuilt for the saved contract.
        /// </summary>
        public void AggiornaCtrHotel()
        {
            if (CtrHotelCorrente.Id == 0)
            {
                // Exact, case-sensitive comparison on the description; existing contracts skip
                // this check, so renaming one is not checked.
                if (ListaCtrHotel.Where(z => z.Descrizione == CtrHotelCorrente.Descrizione).Count() > 0)
                {
                    MessageBox.Show("Attenzione! Esiste già un listino con questo nome!", InfoGlobali.TitoloMessaggio);
                    return;
                }
            }

            if (CtrHotelCorrente.TipoPrezzo == "B")
            {
                // The current contract is excluded by Id, so saving the existing base contract
                // again passes; a new one with Id 0 is compared against all.
                if (ListaCtrHotel.Where(z => z.TipoPrezzo == "B" && z.Id != CtrHotelCorrente.Id).Count() > 0)
                {
                    MessageBox.Show("Attenzione! Esiste già un listino base!", InfoGlobali.TitoloMessaggio);
                    return;
                }
            }

            // swSerie follows the listing kind: "G" forces it true and any other kind forces it
            // false, so the series command is enabled only for "G" contracts after saving.
            if (CtrHotelCorrente.TipoListino == "G" && CtrHotelCorrente.swSerie != true)
                CtrHotelCorrente.swSerie = true;
            else if (CtrHotelCorrente.TipoListino != "G" && CtrHotelCorrente.swSerie == true)
                CtrHotelCorrente.swSerie = false;

            // The provider is expected to give a new contract its Id, which CreaPannelloCtrHotel
            // and later loads rely on.
            provider.AggiornaCtrHotel(CtrHotelCorrente);

            // The panel is rebuilt collapsed and then shown, with the button matching the
            // contract's listing kind.
            CreaPannelloCtrHotel();
            Pannello.Visibility = Visibility.Visible;
        }

        /// <summary>
        /// Delete needs a contract already saved (Id not 0).
        /// </summary>
        private bool CanCancellaCtrHotel()
        {
            if (CtrHotelCorrente == null) return false;

            return CtrHotelCorrente.Id != 0;
        }

        /// <summary>
        /// Deletes the contract and bridator linked tables, after confirmation, then leaves the page.
        /// </summary>
        private void CancellaCtrHotel()
        {
            // The dialog defaults to No, so pressing Enter keeps the data.
            if (MessageBox.Show("Confermi la cancellazione del listino e di tutte le tabelle collegate?",
                    InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            provider.CancellaLCtrHotel(CtrHotelCorrente);
            Esci();
        }

        #region 3.2) Ctrhotelriferimenti
        /// <summary>
        /// Filter for the reference view: case-insensitive text match on Riferimento, and every row
        /// when the text is empty.
        /// </summary>
        private bool ListaCtrHotelRiferimentiFiltroDati(object item)
        {
            Ctrhotelriferimenti ctrhotelriferimenti = (Ctrhotelriferimenti)item;

            if (ctrhotelriferimenti == null) return false;

            if (DescrizioneCtrHotelRiferimenFiltro != null
                && !string.IsNullOrEmpty(DescrizioneCtrHotelRiferimenFiltro))
                return ctrhotelriferimenti.Riferimento.ToUpper().Contains(DescrizioneCtrHotelRiferimenFiltro.ToUpper());
            return true;
        }

        /// <summary>
        /// Loads the references of the current contract; no filter is attached here, so all rows
        /// show until the search text is set.
        /// </summary>
        public void CaricaCtrHotelRiferimenti()
        {
            ListaCtrHotelRiferimenti = provider.GetCaricaCtrHotelRiferimenti(CtrHotelCorrente.Id);
            ListaCtrHotelRiferimentiView = CollectionViewSource.GetDefaultView(ListaCtrHotelRiferimenti);
        }

        /// <summary>
        /// Duplication needs a reference that its own IsValid accepts.
        /// </summary>
        private bool CanDuplicaCtrHotelRiferimenti()
        {
            if (CtrHotelRiferimentiCorrente == null) return false;

            return CtrHotelRiferimentiCorrente.IsValid;
        }

        /// <summary>
        /// Copies the current reference into other contracts. It offers the non-obsolete contracts
        /// except the current one, opens WCtrHotelScelta, and for one chosen target asks a
        /// confirmation naming it; for several it asks once and copies into each in turn. At the
        /// end it calls Esci three times, each going through InfoPage.EsciPage and clearing the
        /// active panel button.
        /// </summary>
        public void DuplicaCtrHotelRiferimenti()
        {
            ListaCtrHotelDuplica = new ObservableCollection<Ctrhotel>();
            // Compared by reference, so the object held in CtrHotelCorrente is the one excluded.
            foreach (var item in ListaCtrHotel.Where(x => x.swObsoleto != true))
                if (item != CtrHotelCorrente)
                    ListaCtrHotelDuplica.Add(item);

            WCtrHotelScelta wctrhotelscelta = new WCtrHotelScelta(this);
            wctrhotelscelta.WindowStartupLocation = WindowStartupLocation.CenterOwner;
            wctrhotelscelta.ShowDialog();

            // A closed or cancelled dialog leaves the data unchanged.
            if (wctrhotelscelta.DialogResult == null || wctrhotelscelta.DialogResult == false) return;

            // Confirming with no contract chosen also does nothing.
            if (ListaCtrHotelDuplicazione.Count == 0) return;

            if (ListaCtrHotelDuplicazione.Count == 1)
            {
                CtrHotelDuplicaCorrente = ListaCtrHotelDuplicazione[0];
                if (MessageBox.Show("Confermi la duplicazione del riferimento " + CtrHotelRiferimentiCorrente.Riferimento + " nel nuovo listino " + CtrHotelDuplicaCorrente.Descrizione,
                    InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Information) == MessageBoxResult.No) return;

                DuplicaCtrHotelRiferimento();
            }
            else
            {
                if (MessageBox.Show("Confermi la duplicazione del riferimento " + CtrHotelRiferimentiCorrente.Riferimento + " neI listini selezionati?",
                        InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Information) == MessageBoxResult.No) return;

                // Each target is processed on bridator own. A target that already has the reference is
                // reported and skipped, and the loop continues.
                foreach (Ctrhotel item in ListaCtrHotelDuplicazione)
                {
                    CtrHotelDuplicaCorrente = item;
                    DuplicaCtrHotelRiferimento();
                }
            }

            Esci();
            Esci();
            Esci();
        }

        /// <summary>
        /// Copies the current reference and all bridator seasons, dates, prices, discounts and charges
        /// into the contract CtrHotelDuplicaCorrente. Returns false without writing anything if
        /// that contract already has the reference.
        /// </summary>
        public bool DuplicaCtrHotelRiferimento()
        {
            // Everything is loaded from the source reference before its Id is reset below, since
            // every load is keyed by that Id. Special prices for charge points and services are
            // not loaded here, unlike DuplicaRiferimento.
            ListaTipologieRisorse = provider.GetCaricaTR();
            ListaArrangiamenti = provider.GetCaricaArrangiamenti();
            ListaSS = provider.GetCaricaScontiSupplementi();
            ListaCtrHotelStagioni = provider.GetCaricaCtrHotelStagioni(CtrHotelRiferimentiCorrente.Id);
            ListaCtrHotelTipologiePrezzi = provider.GetCaricaTipologiePrezzi(CtrHotelRiferimentiCorrente.Id);
            ListaCtrHotelSconti = provider.GetCaricaCtrHotelSconti(CtrHotelRiferimentiCorrente.Id);
            ListaCtrHotelAddebiti = provider.GetCaricaCtrHotelAddebiti(CtrHotelRiferimentiCorrente.Id);

            // The reference object itself is turned into the copy: it now points at the target
            // contract and has Id 0 so the provider inserts it.
            CtrHotelRiferimentiCorrente.IdCtrHotel = CtrHotelDuplicaCorrente.Id;
            CtrHotelRiferimentiCorrente.Id = 0;

            // The provider checks the target contract for this reference; when it exists, a
            // message names the target and nothing is written.
            if (provider.EsisteCtrHotelRiferimenti(CtrHotelRiferimentiCorrente))
            {
                MessageBox.Show("Attenzione riferimento già presente nel listino " + CtrHotelDuplicaCorrente.Descrizione + ".", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return false;
            }

            // Inserting is expected to set CtrHotelRiferimentiCorrente.Id to the new row, which
            // the seasons take as their parent below.
            provider.AggiornaCtrHotelRiferimenti(CtrHotelRiferimentiCorrente);

            // Maps each source season Id to the Id of its copy. Example: a season saved with Id 40
            // and copied as 95 gives the pair 40 to 95, so a price row pointing at 40 is saved
            // pointing at 95. A child row whose season is not in the list makes the lookup throw.
            Dictionary<int, int> stagionioriginedestinazione = new Dictionary<int, int>();
            foreach (Ctrhotelstagioni record in ListaCtrHotelStagioni)
            {
                // Holds the season's Id before it is reset to 0.
                int idstagionedestinazione = record.Id;
                record.Id = 0;
                record.IdCtrHotelRiferimenti = CtrHotelRiferimentiCorrente.Id;
                // The insert must give record.Id its new value, because the dates and the map use
                // it right after.
                provider.AggiornaCtrHotelStagioni(record);

                // Dates are copied unchanged, linked to the new season.
                foreach (Ctrhoteldate item in record.CtrHotelDate)
                {
                    item.Id = 0;
                    item.IdCtrHotelStagioni = record.Id;
                    provider.AggiornaCtrHotelDate(item);
                }

                stagionioriginedestinazione.Add(idstagionedestinazione, record.Id);
            }

            foreach (Ctrhoteltipologieprezzi record in ListaCtrHotelTipologiePrezzi)
            {
                // IdCtrHotelPrezzi is the key of a price row; 0 makes the provider insert a new
                // one.
                record.IdCtrHotelPrezzi = 0;
                record.IdCtrHotelStagioni = stagionioriginedestinazione[record.IdCtrHotelStagioni];

                provider.AggiornaCtrHotelTipologiePrezzi(record);
            }

            foreach (Ctrhotelsconti record in ListaCtrHotelSconti)
            {
                // Discounts keep their dates and values and only move to the new season.
                record.Id = 0;
                record.IdCtrHotelStagioni = stagionioriginedestinazione[record.IdCtrHotelStagioni];

                provider.AggiornaCtrHotelScontiSupplementi(record);
            }

            foreach (Ctrhoteladdebiti record in ListaCtrHotelAddebiti)
            {
                // Charges likewise keep every value and only change season.
                record.Id = 0;
                record.IdCtrHotelStagioni = stagionioriginedestinazione[record.IdCtrHotelStagioni];

                provider.AggiornaCtrHotelAddebiti(record);
            }

            return true;
        }

        /// <summary>
        /// Rolls the current reference into the next year. After a confirmation it loads every
        /// child table, gives the reference a new name, dates shifted by one year and Id 0, inserts
        /// it, then copies seasons, dates, prices, discounts, charges and both kinds of special
        /// prices, remapping each to its new season. Example: a reference named "Estate N" starting
        /// in year N becomes "Estate N+1" with both ends one year later.
        /// </summary>
        public void DuplicaRiferimento()
        {
            // The dialog defaults to Yes here, unlike the delete confirmations.
            if (MessageBox.Show("Confermi la duplicazione del riferimento al nuovo anno?",
                InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No) return;

            // The clone keeps the name as it was before the fields below are changed.
            Ctrhotelriferimenti ctrhotelriferimenti = CtrHotelRiferimentiCorrente.Clone() as Ctrhotelriferimenti;
            ListaTipologieRisorse = provider.GetCaricaTR();
            ListaArrangiamenti = provider.GetCaricaArrangiamenti();
            ListaSS = provider.GetCaricaScontiSupplementi();
            ListaCtrHotelStagioni = provider.GetCaricaCtrHotelStagioni(CtrHotelRiferimentiCorrente.Id);
            ListaCtrHotelTipologiePrezzi = provider.GetCaricaTipologiePrezzi(CtrHotelRiferimentiCorrente.Id);
            ListaCtrHotelSconti = provider.GetCaricaCtrHotelSconti(CtrHotelRiferimentiCorrente.Id);
            ListaCtrHotelAddebiti = provider.GetCaricaCtrHotelAddebiti(CtrHotelRiferimentiCorrente.Id);
            ListaCtrHotelPrezziPda = provider.GetCaricaPrezziPda(CtrHotelRiferimentiCorrente.Id);
            ListaCtrHotelPrezziServizi = provider.GetCaricaPrezziServizi(CtrHotelRiferimentiCorrente.Id);

            // Year of the start date; the end date's year plays no part in the rename.
            int annoriferimento = CtrHotelRiferimentiCorrente.DataInizio.Year;
            int annonuovo = CtrHotelRiferimentiCorrente.DataInizio.Year + 1;

            // Id 0 makes the save below insert a new reference instead of updating the source.
            CtrHotelRiferimentiCorrente.Id = 0;
            // Only four-digit occurrences of the start year are replaced. A reference without the
            // year keeps bridator name unchanged.
            CtrHotelRiferimentiCorrente.Riferimento = ctrhotelriferimenti.Riferimento.Replace(annoriferimento.ToString("0000"), annonuovo.ToString("0000"));
            // AddYears keeps the day and month and moves 29 February to 28 February when the next
            // year is not a leap year.
            CtrHotelRiferimentiCorrente.DataInizio = CtrHotelRiferimentiCorrente.DataInizio.AddYears(1);
            CtrHotelRiferimentiCorrente.DataFine = CtrHotelRiferimentiCorrente.DataFine.AddYears(1);
            // As in DuplicaCtrHotelRiferimento, the insert must give the reference its new Id
            // before the seasons are saved.
            provider.AggiornaCtrHotelRiferimenti(CtrHotelRiferimentiCorrente);

            // Same old-to-new season map as in DuplicaCtrHotelRiferimento; every child table below
            // is remapped through it.
            Dictionary<int, int> stagionioriginedestinazione = new Dictionary<int, int>();
            foreach (Ctrhotelstagioni record in ListaCtrHotelStagioni)
            {
                int idstagionedestinazione = record.Id;
                record.Id = 0;
                record.IdCtrHotelRiferimenti = CtrHotelRiferimentiCorrente.Id;
                provider.AggiornaCtrHotelStagioni(record);

                foreach (Ctrhoteldate item in record.CtrHotelDate)
                {
                    item.Id = 0;
                    item.IdCtrHotelStagioni = record.Id;
                    // Only the start of each period is moved, since the periods' ends come from
                    // the next start and the reference end.
                    item.DataInizio = item.DataInizio.AddYears(1);
                    provider.AggiornaCtrHotelDate(item);
                }

                stagionioriginedestinazione.Add(idstagionedestinazione, record.Id);
            }

            foreach (Ctrhoteltipologieprezzi record in ListaCtrHotelTipologiePrezzi)
            {
                // New price rows, with season remapped and prices unchanged.
                record.IdCtrHotelPrezzi = 0;
                record.IdCtrHotelStagioni = stagionioriginedestinazione[record.IdCtrHotelStagioni];

                provider.AggiornaCtrHotelTipologiePrezzi(record);
            }

            foreach (Ctrhotelsconti record in ListaCtrHotelSconti)
            {
                record.Id = 0;
                record.IdCtrHotelStagioni = stagionioriginedestinazione[record.IdCtrHotelStagioni];
                // Discount validity dates are moved one year only when set.
                if (!FunzioniNumeriche.IsNullOrZero(record.DataScontoInizio))
                    record.DataScontoInizio = ((DateTime)record.DataScontoInizio).AddYears(1);
                if (!FunzioniNumeriche.IsNullOrZero(record.DataScontoFine))
                    record.DataScontoFine = ((DateTime)record.DataScontoFine).AddYears(1);

                provider.AggiornaCtrHotelScontiSupplementi(record);
            }

            foreach (Ctrhoteladdebiti record in ListaCtrHotelAddebiti)
            {
                record.Id = 0;
                record.IdCtrHotelStagioni = stagionioriginedestinazione[record.IdCtrHotelStagioni];

                provider.AggiornaCtrHotelAddebiti(record);
            }

            // Special prices per charge point are copied too, with the season remapped and the
            // price kept.
            foreach (Ctrhotelprezzipda record in ListaCtrHotelPrezziPda)
            {
                record.Id = 0;
                record.IdCtrhotelStagioni = stagionioriginedestinazione[record.IdCtrhotelStagioni];

                provider.AggiornaCtrHotelPrezziPda(record);
            }

            // Service prices are copied in the same way.
            foreach (Ctrhotelprezziservizi record in ListaCtrHotelPrezziServizi)
            {
                record.Id = 0;
                record.IdCtrhotelStagioni = stagionioriginedestinazione[record.IdCtrhotelStagioni];

                provider.AggiornaCtrHotelPrezziServizi(record);
            }

            // Leaves one page after the copy.
            Esci();
        }

        /// <summary>
        /// Starts a new reference for the current contract, with the arrival-only flag off, and
        /// opens the editor.
        /// </summary>
        public void NuovoCtrHotelRiferimenti()
        {
            CtrHotelRiferimentiCorrente = new Ctrhotelriferimenti();
            CtrHotelRiferimentiCorrente.IdCtrHotel = CtrHotelCorrente.Id;
            CtrHotelRiferimentiCorrente.swNoteScaricoArrivo = false;
            VediPageCtrHotelRiferimentiVisualizza();
        }

        /// <summary>
        /// Opens the reference editor; the day table it binds to is filled after the page is
        /// pushed.
        /// </summary>
        public void VediPageCtrHotelRiferimentiVisualizza()
        {
            InfoPage.VediPage<UCCtrHotelRiferimenti>(ListaUC, this);
            // The day list is built once. Bridator Id values follow DayOfWeek numbering with Sunday as
            // 0, and Id 7 is the blank "no day" entry.
            if (LGiorni == null)
            {
                LGiorni = new ObservableCollection<Tabelle>();
                LGiorni.Add(new Tabelle { Id = 7, Descrizione = "" });
                LGiorni.Add(new Tabelle { Id = 1, Descrizione = "Lunedì" });
                LGiorni.Add(new Tabelle { Id = 2, Descrizione = "Martedì" });
                LGiorni.Add(new Tabelle { Id = 3, Descrizione = "Mercoledì" });
                LGiorni.Add(new Tabelle { Id = 4, Descrizione = "Giovedì" });
                LGiorni.Add(new Tabelle { Id = 5, Descrizione = "Venerdì" });
                LGiorni.Add(new Tabelle { Id = 6, Descrizione = "Sabato" });
                LGiorni.Add(new Tabelle { Id = 0, Descrizione = "Domenica" });
            }
        }

        /// <summary>
        /// Save needs a reference that its own IsValid accepts.
        /// </summary>
        private bool CanAggiornaCtrHotelRiferimenti()
        {
            if (CtrHotelRiferimentiCorrente == null) return false;

            return CtrHotelRiferimentiCorrente.IsValid;
        }

        /// <summary>
        /// Saves the reference after checking that a new one does not repeat a name in the same
        /// contract and that the end is not before the start; then the panel is rebuilt with the
        /// reference sub-pages and shown.
        /// </summary>
        public void AggiornaCtrHotelRiferimenti()
        {
            // The name check runs only for new references and only when the list has been loaded.
            if (ListaCtrHotelRiferimenti != null && CtrHotelRiferimentiCorrente.Id == 0)
            {
                if (ListaCtrHotelRiferimenti.Where(z => z.IdCtrHotel == CtrHotelRiferimentiCorrente.IdCtrHotel && z.Riferimento == CtrHotelRiferimentiCorrente.Riferimento).Count() > 0)
                {
                    MessageBox.Show("Attenzione esiste già questo riferimento.", InfoGlobali.TitoloMessaggio);
                    return;
                }
            }

            // Equal dates pass, so a one-day reference is allowed; an end one day before the start
            // is refused.
            if (CtrHotelRiferimentiCorrente.DataFine < CtrHotelRiferimentiCorrente.DataInizio)
            {
                MessageBox.Show("Attenzione la data di fine non può essere minore alla data di inizio.", InfoGlobali.TitoloMessaggio);
                return;
            }

            provider.AggiornaCtrHotelRiferimenti(CtrHotelRiferimentiCorrente);

            // After saving, the panel shows the buttons for seasons, prices, other data,
            // modifications and both special prices.
            CreaPannelloCtrHotelRiferimenti();
            Pannello.Visibility = Visibility.Visible;
        }

        /// <summary>
        /// Delete needs a reference already saved (Id not 0).
        /// </summary>
        private bool CanCancellaCtrHotelRiferimenti()
        {
            if (CtrHotelRiferimentiCorrente == null) return false;

            return CtrHotelRiferimentiCorrente.Id != 0;
        }

        /// <summary>
        /// Deletes the reference and bridator linked tables, after confirmation, then leaves the page.
        /// </summary>
        private void CancellaCtrHotelRiferimenti()
        {
            // Defaults to No, like the contract delete.
            if (MessageBox.Show("Confermi la cancellazione del riferimento e di tutte le tabelle collegate?",
                    InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            provider.CancellaCtrHotelRiferimenti(CtrHotelRiferimentiCorrente);
            Esci();
        }
        #endregion

        #region 3.3) Stagioni
        /// <summary>
        /// Loads the seasons of the current reference and selects the first; with none it creates
        /// an empty season through NuovoCtrHotelStagioni, which also adds it to the list and looks
        /// for a txtStagione box on the top page.
        /// </summary>
        private void GetCaricaCtrHotelStagioni()
        {
            ListaCtrHotelStagioni = provider.GetCaricaCtrHotelStagioni(CtrHotelRiferimentiCorrente.Id);
            if (ListaCtrHotelStagioni.Count() != 0)
                CtrHotelStagioniCorrente = ListaCtrHotelStagioni.First();
            else
                NuovoCtrHotelStagioni();
        }

        /// <summary>
        /// Used by the seasons page: loads the seasons, empties the date grid until a season is
        /// picked, and rebuilds the period check.
        /// </summary>
        public void CaricaCtrHotelStagioni()
        {
            GetCaricaCtrHotelStagioni();
            ListaCtrHotelDate = new ObservableCollection<Ctrhoteldate>();
            VerificaPeriodi();
        }

        /// <summary>
        /// Adds an empty season to the in-memory list; it is written only by AggiornaStagioni. The
        /// empty date list lets the user add periods at once.
        /// </summary>
        public void NuovoCtrHotelStagioni()
        {
            CtrHotelStagioniCorrente = new Ctrhotelstagioni();
            CtrHotelStagioniCorrente.CtrHotelDate = new ObservableCollection<Ctrhoteldate>();
            CtrHotelStagioniCorrente.IdCtrHotelRiferimenti = CtrHotelRiferimentiCorrente.Id;
            ListaCtrHotelStagioni.Add(CtrHotelStagioniCorrente);
            TrovaTextBoxFocus("txtStagione");
        }

        /// <summary>
        /// Builds a readable list of periods from the start dates of all seasons. Each start date
        /// is unique; a repeated one is reported and keeps the first season seen. Walking the
        /// starts from latest to earliest, each period ends the day before the next start and the
        /// latest ends on the reference end. Example: reference end day 30, starts day 1 (A), day
        /// 11 (B), day 21 (A) give "21-30-A", "11-20-B", "1-10-A", listed back in ascending order.
        /// </summary>
        public void VerificaPeriodi()
        {
            // Keyed by start date, so the same date in two seasons cannot produce two periods.
            Dictionary<DateTime, string> dizionario = new Dictionary<DateTime, string>();

            foreach (Ctrhotelstagioni item in ListaCtrHotelStagioni)
            {
                // Seasons without a date list are skipped.
                if (item.CtrHotelDate != null)
                {
                    foreach (Ctrhoteldate date in item.CtrHotelDate)
                    {
                        if (!dizionario.ContainsKey(date.DataInizio))
                            dizionario.Add(date.DataInizio, item.Stagione);
                        else
                            MessageBox.Show("ATTENZIONE! Data " + date.DataInizio.ToShortDateString() + " duplicata!",
                                InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    }
                }
            }

            // The byte counter allows up to 256 periods; a 257th wraps the counter to 0 and Add
            // throws on the repeated key.
            Dictionary<byte, string> calendario = new Dictionary<byte, string>();

            byte conta = 0;

            // The latest period ends on the reference end date.
            DateTime datafinale = CtrHotelRiferimentiCorrente.DataFine;

            // Descending order lets each period take its end from the start processed just before
            // it.
            foreach (KeyValuePair<DateTime, string> item in dizionario.OrderByDescending(z => z.Key))
            {
                // Text form "start-end-season", with dates in the short format of the current
                // culture.
                string value = item.Key.ToShortDateString() + "-" + datafinale.ToShortDateString() + "-" + item.Value;
                calendario.Add(conta++, value);
                datafinale = item.Key;
                // The next end is the day before this start, except when this start equals the
                // reference end, in which case the next earlier period also ends on that day.
                if (datafinale != CtrHotelRiferimentiCorrente.DataFine)
                    datafinale = datafinale.AddDays(-1);
            }

            ListaCtrHotelVerificaPeriodi = new ObservableCollection<Ctrhotelverificaperiodi>();
            // Reading the counter in descending order puts the earliest period first.
            foreach (KeyValuePair<byte, string> item in calendario.OrderByDescending(z => z.Key))
                ListaCtrHotelVerificaPeriodi.Add(new Ctrhotelverificaperiodi { Periodo = item.Value });
        }

        /// <summary>
        /// Removes the selected season from the in-memory list only; AggiornaStagioni writes the
        /// change together with every other season edit.
        /// </summary>
        private void CancellaCtrHotelStagioni()
        {
            if (MessageBox.Show("Confermi la cancellazione della stagione e di tutti i periodi inseriti?",
                    InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            ListaCtrHotelStagioni.Remove(CtrHotelStagioniCorrente);
        }

        /// <summary>
        /// Sends the whole season list, with its dates, to the provider for the current reference.
        /// </summary>
        internal void AggiornaStagioni()
        {
            provider.AggiornaStagioni(CtrHotelRiferimentiCorrente.Id, ListaCtrHotelStagioni);
        }

        /// <summary>
        /// Assigns the season's own date collection, so rows added or removed in the grid change
        /// the season directly, then refreshes the period check.
        /// </summary>
        public void CaricaCtrHotelDate()
        {
            ListaCtrHotelDate = CtrHotelStagioniCorrente.CtrHotelDate;
            VerificaPeriodi();
        }

        /// <summary>
        /// Removes the selected period from the selected season in memory after a confirmation.
        /// </summary>
        private void CancellaCtrHotelDate()
        {
            if (MessageBox.Show("Confermi la cancellazione del periodo?",
                    InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            // Matches by Id; rows not yet saved share the same default Id, so with several of them
            // the first one in the list is removed.
            Ctrhoteldate item = CtrHotelStagioniCorrente.CtrHotelDate.FirstOrDefault(z => z.Id == CtrHotelDateCorrente.Id);
            if (item != null)
                CtrHotelStagioniCorrente.CtrHotelDate.Remove(item);
        }
        #endregion

        #region 3.4) TipologiPrezzi
        /// <summary>
        /// Loads all price rows of the reference and groups the default view by season, then by
        /// room type.
        /// </summary>
        public void CaricaCtrHotelTipologiePrezzi()
        {
            ListaCtrHotelTipologiePrezzi = provider.GetCaricaTipologiePrezzi(CtrHotelRiferimentiCorrente.Id);
            ListaCtrHotelTipologiePrezziView = CollectionViewSource.GetDefaultView(ListaCtrHotelTipologiePrezzi);
            ListaCtrHotelTipologiePrezziView.GroupDescriptions.Add(new PropertyGroupDescription("Stagione"));
            ListaCtrHotelTipologiePrezziView.GroupDescriptions.Add(new PropertyGroupDescription("Tipologia"));
        }

        /// <summary>
        /// Starts a new price row with all fields enabled and puts focus on the season combo box of
        /// the top page.
        /// </summary>
        public void NuovoCtrHotelTipologiePrezzi()
        {
            IsEnabledCtrHotelTipologiePrezziTipologie = true;
            IsEnabledCtrHotelTipologiePrezziPrezzi = true;
            CtrHotelTipologiePrezziCorrente = new Ctrhoteltipologieprezzi();
            UserControl uc = ListaUC.Peek();
            ComboBox cbostagione = uc.FindName("cboStagione") as ComboBox;
            cbostagione?.Focus();
        }

        /// <summary>
        /// Save needs season, room type and arrangement all chosen.
        /// </summary>
        private bool CanAggiornaCtrHotelTipologiePrezzi()
        {
            if (CtrHotelTipologiePrezziCorrente == null) return false;

            return CtrHotelTipologiePrezziCorrente.IdCtrHotelStagioni != 0 && CtrHotelTipologiePrezziCorrente.IdTipologieRisorse != 0 && CtrHotelTipologiePrezziCorrente.IdServizi != 0;
        }

        /// <summary>
        /// Saves a price row. A new row (IdCtrHotelPrezzi 0) must not repeat an existing season,
        /// type and arrangement. When the type is the base-price type, the user may spread the
        /// change to every type with a non-zero variation percentage, which ends the edit.
        /// Otherwise the editor resets and, on "continue", starts a new row with the same season,
        /// type and arrangement.
        /// </summary>
        public void AggiornaCtrHotelTipologiePrezzi()
        {
            // Existing rows skip the duplicate check, so editing one in place is allowed.
            if (CtrHotelTipologiePrezziCorrente.IdCtrHotelPrezzi == 0)
            {
                if (ListaCtrHotelTipologiePrezzi != null)
                {
                    Ctrhoteltipologieprezzi item = ListaCtrHotelTipologiePrezzi.FirstOrDefault(z => z.IdCtrHotelStagioni == CtrHotelTipologiePrezziCorrente.IdCtrHotelStagioni && z.IdTipologieRisorse == CtrHotelTipologiePrezziCorrente.IdTipologieRisorse && z.IdServizi == CtrHotelTipologiePrezziCorrente.IdServizi);
                    if (item != null)
                    {
                        MessageBox.Show("Attenzione esistono già i prezzi per questo servizio in questa tipologia per questa stagione.", InfoGlobali.TitoloMessaggio);
                        return;
                    }
                }
            }

            provider.AggiornaCtrHotelTipologiePrezzi(CtrHotelTipologiePrezziCorrente);

            // The keys are saved before InizializzaUCCtrHotelTipologiePrezzi clears the current
            // row.
            int idstagione = CtrHotelTipologiePrezziCorrente.IdCtrHotelStagioni;
            int tipologia = CtrHotelTipologiePrezziCorrente.IdTipologieRisorse;
            int servizio = CtrHotelTipologiePrezziCorrente.IdServizi;

            // First throws when the type is missing from ListaTipologieRisorse, which on the
            // prices page holds what FiltraTipologie chose.
            Tipologierisorse tipologierisorse = ListaTipologieRisorse.First(x => x.Id == tipologia);

            // True only when the nullable flag has a value and that value is true.
            if (tipologierisorse.swPrezzoBase is bool && (bool)tipologierisorse.swPrezzoBase)
            {
                if (MessageBox.Show("Aggiorno altri prezzi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                {
                    // Types with a null or zero percentage are not touched by the provider.
                    foreach (Tipologierisorse item in ListaTipologieRisorse.Where(x => x.PercentualeVariazionePrezzo != null && x.PercentualeVariazionePrezzo != decimal.Zero))
                    {
                        provider.AggiornaVariazionePrezzo(CtrHotelTipologiePrezziCorrente, item, idstagione);
                    }

                    // This path ends without the "continue" question.
                    InizializzaUCCtrHotelTipologiePrezzi();
                    return;
                }
            }

            InizializzaUCCtrHotelTipologiePrezzi();

            // Defaults to Yes; answering No leaves the editor reset and disabled.
            if (MessageBox.Show("Continuo inserimento?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No) return;

            CtrHotelTipologiePrezziCorrente = new Ctrhoteltipologieprezzi();
            CtrHotelTipologiePrezziCorrente.IdCtrHotelStagioni = idstagione;
            CtrHotelTipologiePrezziCorrente.IdTipologieRisorse = tipologia;
            CtrHotelTipologiePrezziCorrente.IdServizi = servizio;

            IsEnabledCtrHotelTipologiePrezziTipologie = true;
            IsEnabledCtrHotelTipologiePrezziPrezzi = true;

            UserControl uc = ListaUC.Peek();
            ComboBox cbostagione = uc.FindName("cboStagione") as ComboBox;
            cbostagione?.Focus();
        }

        /// <summary>
        /// Delete needs a saved row (IdCtrHotelPrezzi not 0).
        /// </summary>
        private bool CanCancellaCtrHotelTipologiePrezzi()
        {
            if (CtrHotelTipologiePrezziCorrente == null) return false;

            return CtrHotelTipologiePrezziCorrente.IdCtrHotelPrezzi != 0;
        }

        private void CancellaCtrHotelTipologiePrezzi()
        {
            if (MessageBox.Show("Confermi la cancellazione dei prezzi?",
                InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            provider.CancellaCtrHotelTipologiePrezzi(CtrHotelTipologiePrezziCorrente);
            InizializzaUCCtrHotelTipologiePrezzi();
        }

        /// <summary>
        /// Disables the editor, drops the current row and reloads the grouped list.
        /// </summary>
        private void InizializzaUCCtrHotelTipologiePrezzi()
        {
            IsEnabledCtrHotelTipologiePrezziTipologie = false;
            IsEnabledCtrHotelTipologiePrezziPrezzi = false;
            CtrHotelTipologiePrezziCorrente = null;
            CaricaCtrHotelTipologiePrezzi();
        }

        /// <summary>
        /// Shows the price fields only for room types with Tipo "C" or "A"; an empty selection
        /// leaves them as they are.
        /// </summary>
        private void ListaTipologieRisorseView_CurrentChanged(object sender, EventArgs e)
        {
            Tipologierisorse tipologierisorse = ListaTipologieRisorseView.CurrentItem as Tipologierisorse;
            if (tipologierisorse == null) return;

            VisibilityCtrHotelTipologiePrezzi = Visibility.Visible;
            if (tipologierisorse.Tipo != "C" && tipologierisorse.Tipo != "A")
                VisibilityCtrHotelTipologiePrezzi = Visibility.Hidden;
        }

        /// <summary>
        /// Copies prices from one season to another by name. Both names are asked in input boxes of
        /// up to 10 characters and upper-cased, so they match only seasons stored in upper case. An
        /// empty answer, an unknown name or the same name twice ends without writing.
        /// </summary>
        internal void DuplicaPrezziStagione()
        {
            string stagioneorigine = string.Empty;
            string stagionedestinazione = string.Empty;

            InputBox inputbox = new InputBox("Stagione di origine", TipoTexbox.Stringa, 10);
            inputbox.ShowDialog();
            if (inputbox == null || string.IsNullOrEmpty(inputbox.Valore.ToString())) return;
            stagioneorigine = inputbox.Valore.ToString().ToUpper();
            // The season is looked up only to check that the name exists; the provider receives
            // the names.
            Ctrhotelstagioni ctrhotelstagioni1 = (Ctrhotelstagioni)ListaCtrHotelStagioni.Where(x => x.Stagione == stagioneorigine).FirstOrDefault();
            if (ctrhotelstagioni1 == null) return;

            inputbox = new InputBox("Stagione di destinazione", TipoTexbox.Stringa, 10);
            inputbox.ShowDialog();
            if (inputbox == null || string.IsNullOrEmpty(inputbox.Valore.ToString())) return;
            stagionedestinazione = inputbox.Valore.ToString().ToUpper();
            Ctrhotelstagioni ctrhotelstagioni2 = (Ctrhotelstagioni)ListaCtrHotelStagioni.Where(x => x.Stagione == stagionedestinazione).FirstOrDefault();
            // Copying a season onto itself is refused here.
            if (ctrhotelstagioni2 == null || stagionedestinazione == stagioneorigine) return;

            if (MessageBox.Show("Confermi la duplicazione dei prezzi della stagione " + stagioneorigine + " nella stagione " + stagionedestinazione
                , InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            // The provider works from the names and the reference, then the price list is
            // reloaded.
            provider.DuplicaPrezziStagione(CtrHotelRiferimentiCorrente, stagioneorigine, stagionedestinazione);

            CaricaCtrHotelTipologiePrezzi();
        }
        #endregion

        #region 3.5) Prezzi speciali Pda

        /// <summary>
        /// Loads the special prices per charge point for the current reference.
        /// </summary>
        public void CaricaCtrHotelPrezziPda()
        {
            ListaCtrHotelPrezziPda = provider.GetCaricaPrezziPda(CtrHotelRiferimentiCorrente.Id);
        }

        /// <summary>
        /// Starts a new special price with the editor enabled and focus on the season combo box.
        /// </summary>
        public void NuovoCtrHotelPrezziPda()
        {
            IsEnabledCtrHotelPrezziPda = true;
            CtrHotelPrezziPdaCorrente = new Ctrhotelprezzipda();
            UserControl uc = ListaUC.Peek();
            ComboBox cbostagione = uc.FindName("cboStagione") as ComboBox;
            cbostagione?.Focus();
        }

        private bool CanAggiornaCtrHotelPrezziPda()
        {
            if (CtrHotelPrezziPdaCorrente == null) return false;

            // Any of the four fields left at 0 keeps the save disabled, so a price of 0 cannot be
            // saved.
            return CtrHotelPrezziPdaCorrente.IdCtrhotelStagioni != 0 && CtrHotelPrezziPdaCorrente.IdTipiPuntiAddebito != 0 && CtrHotelPrezziPdaCorrente.RiferimentoPrezzo != 0 && CtrHotelPrezziPdaCorrente.Prezzo != 0;
        }

        /// <summary>
        /// Saves a special price after checking that no other row has the same season, charge-point
        /// type and price reference; on "continue" a new row starts with those three keys.
        /// </summary>
        public void AggiornaCtrHotelPrezziPda()
        {
            if (ListaCtrHotelPrezziPda != null)
            {
                // The row itself is excluded by Id, so editing it does not collide with its own
                // copy in the list. The single & checks both sides but gives the same result as &&
                // for these comparisons.
                Ctrhotelprezzipda item = ListaCtrHotelPrezziPda.FirstOrDefault(z => z.IdCtrhotelStagioni == CtrHotelPrezziPdaCorrente.IdCtrhotelStagioni & z.IdTipiPuntiAddebito == CtrHotelPrezziPdaCorrente.IdTipiPuntiAddebito && z.RiferimentoPrezzo == CtrHotelPrezziPdaCorrente.RiferimentoPrezzo && z.Id != CtrHotelPrezziPdaCorrente.Id);

                if (item != null)
                {
                    MessageBox.Show("Attenzione esiste già un prezzo con la stessa fisionomia.", InfoGlobali.TitoloMessaggio);
                    return;
                }
            }

            provider.AggiornaCtrHotelPrezziPda(CtrHotelPrezziPdaCorrente);

            // The clone keeps the keys before the reset below clears the current row.
            Ctrhotelprezzipda ctrhotelprezzipda = CtrHotelPrezziPdaCorrente.Clone() as Ctrhotelprezzipda;

            InizializzaUCCtrHotelPrezziPda();

            // Defaults to Yes; No leaves the editor disabled and empty.
            if (MessageBox.Show("Continuo inserimento?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No) return;

            CtrHotelPrezziPdaCorrente = new Ctrhotelprezzipda();
            CtrHotelPrezziPdaCorrente.IdCtrhotelStagioni = ctrhotelprezzipda.IdCtrhotelStagioni;
            CtrHotelPrezziPdaCorrente.IdTipiPuntiAddebito = ctrhotelprezzipda.IdTipiPuntiAddebito;
            CtrHotelPrezziPdaCorrente.RiferimentoPrezzo = ctrhotelprezzipda.RiferimentoPrezzo;

            IsEnabledCtrHotelPrezziPda = true;

            UserControl uc = ListaUC.Peek();
            ComboBox cbostagione = uc.FindName("cboStagione") as ComboBox;
            cbostagione?.Focus();
        }

        /// <summary>
        /// Delete needs a saved row (Id not 0).
        /// </summary>
        private bool CanCancellaCtrHotelPrezziPda()
        {
            if (CtrHotelPrezziPdaCorrente == null) return false;

            return CtrHotelPrezziPdaCorrente.Id != 0;
        }

        private void CancellaCtrHotelPrezziPda()
        {
            if (MessageBox.Show("Confermi la cancellazione del prezzo?",
                InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            provider.CancellaCtrHotelPrezziPda(CtrHotelPrezziPdaCorrente);
            InizializzaUCCtrHotelPrezziPda();
        }

        /// <summary>
        /// Disables the editor, drops the current row and reloads the list.
        /// </summary>
        private void InizializzaUCCtrHotelPrezziPda()
        {
            IsEnabledCtrHotelPrezziPda = false;
            CtrHotelPrezziPdaCorrente = null;
            CaricaCtrHotelPrezziPda();
        }
        #endregion

        #region 3.6) Prezzi speciali servizi
        /// <summary>
        /// Loads the service prices for the current reference.
        /// </summary>
        public void CaricaCtrHotelPrezziServizi()
        {
            ListaCtrHotelPrezziServizi = provider.GetCaricaPrezziServizi(CtrHotelRiferimentiCorrente.Id);
        }

        /// <summary>
        /// Starts a new service price with the editor enabled and focus on the season combo box.
        /// </summary>
        public void NuovoCtrHotelPrezziServizi()
        {
            IsEnabledCtrHotelPrezziServizi = true;
            CtrHotelPrezziServiziCorrente = new Ctrhotelprezziservizi();
            UserControl uc = ListaUC.Peek();
            ComboBox cbostagione = uc.FindName("cboStagione") as ComboBox;
            cbostagione?.Focus();
        }

        private bool CanAggiornaCtrHotelPrezziServizi()
        {
            if (CtrHotelPrezziServiziCorrente == null) return false;

            // Season, service and a non-zero price are required.
            return CtrHotelPrezziServiziCorrente.IdCtrhotelStagioni != 0 && CtrHotelPrezziServiziCorrente.IdServizi != 0 && CtrHotelPrezziServiziCorrente.Prezzo != 0;
        }

        /// <summary>
        /// Saves a service price after checking that no other row has the same season and service;
        /// on "continue" a new row starts with the same two keys.
        /// </summary>
        public void AggiornaCtrHotelPrezziServizi()
        {
            if (ListaCtrHotelPrezziServizi != null)
            {
                // Excluding the row's own Id allows edits of an existing row.
                Ctrhotelprezziservizi item = ListaCtrHotelPrezziServizi.FirstOrDefault(z => z.IdCtrhotelStagioni == CtrHotelPrezziServiziCorrente.IdCtrhotelStagioni && z.IdServizi == CtrHotelPrezziServiziCorrente.IdServizi && z.Id != CtrHotelPrezziServiziCorrente.Id);

                if (item != null)
                {
                    MessageBox.Show("Attenzione esiste già un prezzo con la stessa fisionomia.", InfoGlobali.TitoloMessaggio);
                    return;
                }
            }

            provider.AggiornaCtrHotelPrezziServizi(CtrHotelPrezziServiziCorrente);

            // The clone keeps the keys for the next row before the editor resets.
            Ctrhotelprezziservizi ctrhotelprezziservizi = CtrHotelPrezziServiziCorrente.Clone() as Ctrhotelprezziservizi;

            InizializzaUCCtrHotelPrezziServizi();

            if (MessageBox.Show("Continuo inserimento?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No) return;

            CtrHotelPrezziServiziCorrente = new Ctrhotelprezziservizi();
            CtrHotelPrezziServiziCorrente.IdCtrhotelStagioni = ctrhotelprezziservizi.IdCtrhotelStagioni;
            CtrHotelPrezziServiziCorrente.IdServizi = ctrhotelprezziservizi.IdServizi;

            IsEnabledCtrHotelPrezziServizi = true;

            UserControl uc = ListaUC.Peek();
            ComboBox cbostagione = uc.FindName("cboStagione") as ComboBox;
            cbostagione?.Focus();
        }

        /// <summary>
        /// Delete needs a saved row (Id not 0).
        /// </summary>
        private bool CanCancellaCtrHotelPrezziServizi()
        {
            if (CtrHotelPrezziServiziCorrente == null) return false;

            return CtrHotelPrezziServiziCorrente.Id != 0;
        }

        private void CancellaCtrHotelPrezziServizi()
        {
            if (MessageBox.Show("Confermi la cancellazione del prezzo?",
                InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            provider.CancellaCtrHotelPrezziServizi(CtrHotelPrezziServiziCorrente);
            InizializzaUCCtrHotelPrezziServizi();
        }

        /// <summary>
        /// Disables the editor, drops the current row and reloads the list.
        /// </summary>
        private void InizializzaUCCtrHotelPrezziServizi()
        {
            IsEnabledCtrHotelPrezziServizi = false;
            CtrHotelPrezziServiziCorrente = null;
            CaricaCtrHotelPrezziServizi();
        }

        #endregion
        #region 3.7) Altri dati

        /// <summary>
        /// Creates a discount for the selected season and adds it to the full list; the season
        /// filter on the view shows it in the grid. It is written by AggiornaAltriDati.
        /// </summary>
        public void NuovoSSCtrHotelAltriDati()
        {
            IsEnabledCtrHotelSconti = true;
            CtrHotelScontiCorrente = new Ctrhotelsconti();
            CtrHotelScontiCorrente.IdCtrHotelStagioni = CtrHotelStagioniCorrente.Id;
            UserControl uc = ListaUC.Peek();
            ComboBox cboscontisupplementi = uc.FindName("cboScontiSupplementi") as ComboBox;
            cboscontisupplementi?.Focus();
            ListaCtrHotelSconti.Add(CtrHotelScontiCorrente);
        }

        /// <summary>
        /// Removes the selected discount from memory after a confirmation; the index check skips a
        /// row that is not in the list.
        /// </summary>
        private void CancellaSSCtrHotelAltriDati()
        {
            if (MessageBox.Show("Confermi la cancellazione dello sconto?",
                InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            int index = ListaCtrHotelSconti.IndexOf(CtrHotelScontiCorrente);
            if (index >= 0) ListaCtrHotelSconti.Remove(CtrHotelScontiCorrente);
        }

        /// <summary>
        /// Runs when the season selection changes: it installs new filters on the room-type,
        /// discount and charge views, each keeping rows whose season Id equals the selected season.
        /// Each delegate captures the local season, so a later change needs this handler to run
        /// again.
        /// </summary>
        private void ListaCtrHotelStagioniView_CurrentChanged(object sender, EventArgs e)
        {
            Ctrhotelstagioni stagione = ListaCtrHotelStagioniView.CurrentItem as Ctrhotelstagioni;
            if (stagione == null) return;

            ListaCtrHotelTipologieView.Filter = delegate (object tipologia)
            {
                return ((Ctrhoteltipologie)tipologia).IdCtrHotelStagioni == stagione.Id;
            };

            // The current item of the freshly filtered view becomes the selected room-type row.
            CtrHotelTipologieCorrente = ListaCtrHotelTipologieView.CurrentItem as Ctrhoteltipologie;

            ListaCtrHotelScontiView.Filter = delegate (object sconto)
            {
                return ((Ctrhotelsconti)sconto).IdCtrHotelStagioni == stagione.Id;
            };

            ListaCtrHotelAddebitiView.Filter = delegate (object addebito)
            {
                return ((Ctrhoteladdebiti)addebito).IdCtrHotelStagioni == stagione.Id;
            };
        }

        /// <summary>
        /// Reloads the discounts and their view, then refreshes the season view. That view must
        /// exist, so this runs only after RichiamoPannelloAltriDati has created it.
        /// </summary>
        private void CaricaCtrHotelSconti()
        {
            ListaCtrHotelSconti = provider.GetCaricaCtrHotelSconti(CtrHotelRiferimentiCorrente.Id);
            ListaCtrHotelScontiView = CollectionViewSource.GetDefaultView(ListaCtrHotelSconti);
            ListaCtrHotelStagioniView.Refresh();

            // Leaves the discount editor disabled and empty.
            IsEnabledCtrHotelSconti = false;
            CtrHotelScontiCorrente = null;
        }

        /// <summary>
        /// Reloads the charges and their view, then refreshes the season view, with the same
        /// requirement as CaricaCtrHotelSconti.
        /// </summary>
        private void CaricaCtrHotelAddebiti()
        {
            ListaCtrHotelAddebiti = provider.GetCaricaCtrHotelAddebiti(CtrHotelRiferimentiCorrente.Id);
            ListaCtrHotelAddebitiView = CollectionViewSource.GetDefaultView(ListaCtrHotelAddebiti);
            ListaCtrHotelStagioniView.Refresh();

            IsEnabledCtrHotelAddebiti = false;
            CtrHotelAddebitiCorrente = null;
        }

        /// <summary>
        /// Creates a charge for the selected season with Tipo "C" (Camera) and Addebito "C"
        /// (Cliente) from the tables built for the other-data page, adds it to the list and focuses
        /// the service search box.
        /// </summary>
        public void NuovoAddebitiCtrHotelAltriDati()
        {
            CtrHotelAddebitiCorrente = new Ctrhoteladdebiti();
            CtrHotelAddebitiCorrente.IdCtrHotelStagioni = CtrHotelStagioniCorrente.Id;
            CtrHotelAddebitiCorrente.Tipo = "C";
            CtrHotelAddebitiCorrente.Addebito = "C";

            IsEnabledCtrHotelAddebiti = true;

            UserControl uc = ListaUC.Peek();
            ComboRicerca cboscontisupplementi = uc.FindName("cboServizi") as ComboRicerca;
            cboscontisupplementi?.Focus();

            ListaCtrHotelAddebiti.Add(CtrHotelAddebitiCorrente);
        }

        /// <summary>
        /// Removes the selected charge from memory after a confirmation; the index check skips a
        /// row not in the list.
        /// </summary>
        private void CancellaAddebitiCtrHotelAltriDati()
        {
            if (MessageBox.Show("Confermi la cancellazione dell'addebito?",
                InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            int index = ListaCtrHotelAddebiti.IndexOf(CtrHotelAddebitiCorrente);
            if (index >= 0) ListaCtrHotelAddebiti.Remove(CtrHotelAddebitiCorrente);
        }

        /// <summary>
        /// Sends the selected season with the room-type, discount and charge lists to the provider,
        /// then reloads discounts and charges, which also resets both editors.
        /// </summary>
        internal void AggiornaAltriDati()
        {
            provider.AggiornaAltriDati(CtrHotelStagioniCorrente, ListaCtrHotelTipologie, ListaCtrHotelSconti, ListaCtrHotelAddebiti);
            CaricaCtrHotelSconti();
            CaricaCtrHotelAddebiti();
        }

        /// <summary>
        /// Copies room types, discounts and charges from one season to another by name, in the same
        /// way as DuplicaPrezziStagione: names are upper-cased, empty or unknown names end the
        /// method, and a season cannot be copied onto itself. After the provider call, the
        /// destination becomes the selected season and the lists are reloaded.
        /// </summary>
        internal void DuplicaAltriDati()
        {
            string stagioneorigine = string.Empty;
            string stagionedestinazione = string.Empty;

            InputBox inputbox = new InputBox("Stagione di origine");
            inputbox.ShowDialog();
            if (inputbox == null || string.IsNullOrEmpty(inputbox.Valore.ToString())) return;
            stagioneorigine = inputbox.Valore.ToString().ToUpper();
            Ctrhotelstagioni ctrhotelstagioni1 = (Ctrhotelstagioni)ListaCtrHotelStagioni.Where(x => x.Stagione == stagioneorigine).FirstOrDefault();
            if (ctrhotelstagioni1 == null) return;

            inputbox = new InputBox("Stagione di destinazione");
            inputbox.ShowDialog();
            if (inputbox == null || string.IsNullOrEmpty(inputbox.Valore.ToString())) return;
            stagionedestinazione = inputbox.Valore.ToString().ToUpper();
            Ctrhotelstagioni ctrhotelstagioni2 = (Ctrhotelstagioni)ListaCtrHotelStagioni.Where(x => x.Stagione == stagionedestinazione).FirstOrDefault();
            if (ctrhotelstagioni2 == null || stagionedestinazione == stagioneorigine) return;

            if (MessageBox.Show("Confermi la duplicazione dei dati della stagione " + stagioneorigine + " nella stagione " + stagionedestinazione
                , InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            provider.DuplicaAltriDati(CtrHotelRiferimentiCorrente, stagioneorigine, stagionedestinazione);

            // The destination season becomes the selected one so the reloaded views show its rows.
            CtrHotelStagioniCorrente = ListaCtrHotelStagioni.First(x => x.Stagione == stagionedestinazione);
            // Release days and date are copied onto the in-memory destination season.
            CtrHotelStagioniCorrente.GiorniRelease = ListaCtrHotelStagioni.First(x => x.Stagione == stagioneorigine).GiorniRelease;
            CtrHotelStagioniCorrente.DataRelease = ListaCtrHotelStagioni.First(x => x.Stagione == stagioneorigine).DataRelease;

            CaricaCtrHotelSconti();
            CaricaCtrHotelAddebiti();
            ListaCtrHotelTipologie = provider.GetCaricaCtrHotelTipologie(CtrHotelRiferimentiCorrente.Id);
            ListaCtrHotelTipologieView = CollectionViewSource.GetDefaultView(ListaCtrHotelTipologie);
            // The delegate reads CtrHotelStagioniCorrente each time it runs, so it follows later
            // changes of the selected season.
            ListaCtrHotelTipologieView.Filter = delegate (object tipologia)
            {
                return ((Ctrhoteltipologie)tipologia).IdCtrHotelStagioni == CtrHotelStagioniCorrente.Id;
            };
        }
        #endregion

        /// <summary>
        /// Closes the whole contract page through the global page manager.
        /// </summary>
        private void Chiudi()
        {
            InfoGlobali.ChiudiPagina("CtrHotel");
        }

        /// <summary>
        /// Leaves the top page and clears the panel's active button; Pannello must already be set.
        /// </summary>
        public void Esci()
        {
            InfoPage.EsciPage(ListaUC);
            Pannello.BottoneAttivo = string.Empty;
        }

        /// <summary>
        /// Looks up the named control on the top page; only a Controlli.TextBox gets focus, and a
        /// missing name is ignored.
        /// </summary>
        private void TrovaTextBoxFocus(string nomecampo)
        {
            UserControl uc = ListaUC.Peek();
            TextBox textbox = uc.FindName(nomecampo) as TextBox;
            textbox?.Focus();
        }

        /// <summary>
        /// Clears and hides the panel, then adds one button for the current contract: portal prices
        /// for listing kind "P", references for any other kind. The caller shows the panel; with no
        /// contract it stays empty and hidden.
        /// </summary>
        public void CreaPannelloCtrHotel()
        {
            Pannello.Svuota();
            Pannello.Visibility = Visibility.Collapsed;

            if (CtrHotelCorrente == null) return;

            if (CtrHotelCorrente.TipoListino == "P")
                Pannello.AggiungiBottone("Prezzi", RichiamoPannelloPrezziPortali);
            else
                Pannello.AggiungiBottone("Riferimenti", RichiamoPannelloRiferimenti);
        }

        /// <summary>
        /// Clears and hides the panel, then adds the six sub-page buttons of a reference in a fixed
        /// order.
        /// </summary>
        public void CreaPannelloCtrHotelRiferimenti()
        {
            Pannello.Svuota();
            Pannello.Visibility = Visibility.Collapsed;
            Pannello.AggiungiBottone("Stagioni", RichiamoPannelloStagioni);
            Pannello.AggiungiBottone("Prezzi", RichiamoPannelloPrezzi);
            Pannello.AggiungiBottone("Altri dati", RichiamoPannelloAltriDati);
            Pannello.AggiungiBottone("Modifiche", RichiamoPannelloModifiche);
            Pannello.AggiungiBottone("Altri prezzi", RichiamoPannelloPrezziPda);
            Pannello.AggiungiBottone("Altri prezzi servizi", RichiamoPannelloPrezziServizi);
        }

        /// <summary>
        /// Opens the reference list page of the current contract.
        /// </summary>
        private void RichiamoPannelloRiferimenti()
        {
            InfoPage.VediPage<UCCtrHotelRiferimentiVisualizza>(ListaUC, this);
        }

        /// <summary>
        /// Loads the seasons, clears the selected period, hides the panel and opens the seasons
        /// page.
        /// </summary>
        private void RichiamoPannelloStagioni()
        {
            CaricaCtrHotelStagioni();
            CtrHotelDateCorrente = null;
            Pannello.Visibility = Visibility.Collapsed;
            InfoPage.VediPage<UCCtrHotelStagioni>(ListaUC, this);
        }

        /// <summary>
        /// Opens the prices page after checking in order that seasons, arrangements and room types
        /// exist; at the first missing one a message is shown and the page does not open. It clears
        /// the price editor first, and it attaches CurrentChanged to the room-type view used for
        /// the price-field visibility.
        /// </summary>
        private void RichiamoPannelloPrezzi()
        {
            IsEnabledCtrHotelTipologiePrezziTipologie = false;
            IsEnabledCtrHotelTipologiePrezziPrezzi = false;
            CtrHotelTipologiePrezziCorrente = null;

            // Loads the seasons of the current reference and selects the first.
            GetCaricaCtrHotelStagioni();
            if (ListaCtrHotelStagioni.Count() == 0)
            {
                MessageBox.Show("Attenzione bisogna inserire prima le stagioni.", InfoGlobali.TitoloMessaggio);
                return;
            }

            ListaArrangiamenti = provider.GetCaricaArrangiamenti();
            if (ListaArrangiamenti.Count() == 0)
            {
                MessageBox.Show("Attenzione bisogna inserire prima i servizi.", InfoGlobali.TitoloMessaggio);
                return;
            }

            // Prices are loaded before FiltraTipologie, which needs them to keep obsolete types
            // that still have prices.
            CaricaCtrHotelTipologiePrezzi();
            FiltraTipologie();
            if (ListaTipologieRisorse.Count() == 0)
            {
                MessageBox.Show("Attenzione bisogna inserire prima le tipologie.", InfoGlobali.TitoloMessaggio);
                return;
            }

            ListaTipologieRisorseView = CollectionViewSource.GetDefaultView(ListaTipologieRisorse);
            ListaTipologieRisorseView.CurrentChanged += ListaTipologieRisorseView_CurrentChanged;

            Pannello.Visibility = Visibility.Collapsed;
            InfoPage.VediPage<UCCtrHotelTipologiePrezzi>(ListaUC, this);
        }

        /// <summary>
        /// Builds the room types for the prices page: every type not marked obsolete, plus any
        /// obsolete type that already has prices in this reference, ordered by Ordine and then
        /// Codice. Example: an obsolete type with a saved price stays selectable, while one without
        /// prices is hidden.
        /// </summary>
        private void FiltraTipologie()
        {
            // swObsoleto != true also keeps types whose flag is null.
            ListaTipologieRisorse = new ObservableCollection<Tipologierisorse>(ListaTipologieRisorseCompleta.Where(z => z.swObsoleto != true));

            foreach (Ctrhoteltipologieprezzi item in ListaCtrHotelTipologiePrezzi)
            {
                // First throws if a price row points to a type missing from the complete list.
                if (ListaTipologieRisorse.FirstOrDefault(z => z.Id == item.IdTipologieRisorse) == null)
                    ListaTipologieRisorse.Add(ListaTipologieRisorseCompleta.First(x => x.Id == item.IdTipologieRisorse));
            }

            // Sorting creates a new collection, so any view over the old list no longer follows
            // it.
            ListaTipologieRisorse = new ObservableCollection<Tipologierisorse>(ListaTipologieRisorse.OrderBy(o => o.Ordine).ThenBy(o => o.Codice));
        }

        /// <summary>
        /// Opens the other-data page. It needs seasons, then loads services, departments,
        /// arrangements, room types (only if not loaded yet), allotments, discounts and charges.
        /// The season view must be created before CaricaCtrHotelSconti and CaricaCtrHotelAddebiti,
        /// which refresh it, and CurrentChanged is attached before the final refresh so the views
        /// are filtered for the first season.
        /// </summary>
        private void RichiamoPannelloAltriDati()
        {
            IsEnabledCtrHotelSconti = false;

            GetCaricaCtrHotelStagioni();
            if (ListaCtrHotelStagioni.Count() == 0)
            {
                MessageBox.Show("Attenzione bisogna inserire prima le stagioni.", InfoGlobali.TitoloMessaggio);
                return;
            }

            ListaCtrHotelStagioniView = CollectionViewSource.GetDefaultView(ListaCtrHotelStagioni);
            CtrHotelStagioniCorrente = ListaCtrHotelStagioni.FirstOrDefault();

            ListaServizi = provider.GetCaricaServizi();
            ListaReparti = provider.GetCaricaReparti();
            ListaArrangiamenti = provider.GetCaricaArrangiamenti();
            // A room-type list already loaded, for example the filtered one of the prices page, is
            // kept.
            if (ListaTipologieRisorse == null)
                ListaTipologieRisorse = provider.GetCaricaTR();

            ListaCtrHotelTipologie = provider.GetCaricaCtrHotelTipologie(CtrHotelRiferimentiCorrente.Id);
            ListaCtrHotelTipologieView = CollectionViewSource.GetDefaultView(ListaCtrHotelTipologie);

            ListaSS = provider.GetCaricaScontiSupplementi();
            CaricaCtrHotelSconti();

            // The two small tables are built once and kept for later visits.
            if (ListaCtrHotelAltriDatiTipo == null)
            {
                ListaCtrHotelAltriDatiTipo = new ObservableCollection<Tabelle>();
                ListaCtrHotelAltriDatiTipo.Add(new Tabelle { Id = 1, Codice = "C", Descrizione = "Camera" });
                ListaCtrHotelAltriDatiTipo.Add(new Tabelle { Id = 2, Codice = "P", Descrizione = "Persona" });
            }

            if (ListaCtrHotelAltriDatiAddebito == null)
            {
                ListaCtrHotelAltriDatiAddebito = new ObservableCollection<Tabelle>();
                ListaCtrHotelAltriDatiAddebito.Add(new Tabelle { Id = 1, Codice = "D", Descrizione = "Terzi" });
                ListaCtrHotelAltriDatiAddebito.Add(new Tabelle { Id = 2, Codice = "A", Descrizione = "Per conto" });
                ListaCtrHotelAltriDatiAddebito.Add(new Tabelle { Id = 3, Codice = "C", Descrizione = "Cliente" });
            }

            CaricaCtrHotelAddebiti();

            Pannello.Visibility = Visibility.Collapsed;
            ListaCtrHotelStagioniView.CurrentChanged += ListaCtrHotelStagioniView_CurrentChanged;
            ListaCtrHotelStagioniView.Refresh();
            // The selected season is set just before the page opens, to the first season chosen
            // above.
            CtrHotelStagioniSelezionata = CtrHotelStagioniCorrente;
            InfoPage.VediPage<UCCtrHotelAltriDati>(ListaUC, this);
        }

        /// <summary>
        /// Opens the modifications page after loading; without any room type available for
        /// modifications it shows a message instead.
        /// </summary>
        private void RichiamoPannelloModifiche()
        {
            CaricaCtrHotelModifiche();
            if (ListaTipologieModifiche.Count() == 0)
            {
                MessageBox.Show("Attenzione bisogna inserire prima le tipologie.", InfoGlobali.TitoloMessaggio);
                return;
            }

            Pannello.Visibility = Visibility.Collapsed;
            InfoPage.VediPage<UCCtrHotelModifiche>(ListaUC, this);
        }

        /// <summary>
        /// Opens the special-price page once seasons and charge-point types both exist.
        /// </summary>
        private void RichiamoPannelloPrezziPda()
        {
            GetCaricaCtrHotelStagioni();
            if (ListaCtrHotelStagioni.Count() == 0)
            {
                MessageBox.Show("Attenzione bisogna inserire prima le stagioni.", InfoGlobali.TitoloMessaggio);
                return;
            }

            if (ListaTipiPuntiAddebito.Count() == 0)
            {
                MessageBox.Show("Attenzione bisogna inserire prima le tipologie di punti di addebito.", InfoGlobali.TitoloMessaggio);
                return;
            }

            Pannello.Visibility = Visibility.Collapsed;
            InfoPage.VediPage<UCCtrHotelPrezziPda>(ListaUC, this);
        }

        /// <summary>
        /// Loads services, then opens the service-price page if the reference has seasons.
        /// </summary>
        private void RichiamoPannelloPrezziServizi()
        {
            ListaServizi = provider.GetCaricaServizi();
            GetCaricaCtrHotelStagioni();
            if (ListaCtrHotelStagioni.Count() == 0)
            {
                MessageBox.Show("Attenzione bisogna inserire prima le stagioni.", InfoGlobali.TitoloMessaggio);
                return;
            }

            Pannello.Visibility = Visibility.Collapsed;
            InfoPage.VediPage<UCCtrHotelPrezziServizi>(ListaUC, this);
        }

        /// <summary>
        /// Loads the usable room types and the modifications, and leaves the editor disabled and
        /// empty.
        /// </summary>
        private void CaricaCtrHotelModifiche()
        {
            ListaTipologieModifiche = provider.GetCaricaTipologieModifiche(CtrHotelRiferimentiCorrente.Id);
            ListaCtrHotelModifiche = provider.GetCaricaCtrHotelModifiche(CtrHotelRiferimentiCorrente.Id);
            CtrHotelModificheCorrente = null;
            IsEnabledCtrHotelModifiche = false;
        }

        /// <summary>
        /// Starts a new modification for the current reference and focuses the room-type combo box.
        /// </summary>
        public void NuovoCtrHotelModifiche()
        {
            CtrHotelModificheCorrente = new Ctrhotelmodifiche();
            CtrHotelModificheCorrente.IdCtrhotelRiferimenti = CtrHotelRiferimentiCorrente.Id;
            IsEnabledCtrHotelModifiche = true;
            UserControl uc = ListaUC.Peek();
            ComboBox cmbtipologia = uc.FindName("cmbTipologia") as ComboBox;
            cmbtipologia?.Focus();
        }

        /// <summary>
        /// Save needs a room type.
        /// </summary>
        private bool CanAggiornaCtrHotelModifiche()
        {
            if (CtrHotelModificheCorrente == null) return false;

            return CtrHotelModificheCorrente.IdTipologieRisorse != 0;
        }

        /// <summary>
        /// Saves a modification after checking the type, a period with both dates set, the end not
        /// before the start, the whole period inside the reference, and a non-zero room count.
        /// Example: for a reference from day 1 to day 30, a modification from day 5 to day 35 is
        /// refused as "Periodo non corretto".
        /// </summary>
        public void AggiornaCtrHotelModifiche()
        {
            if (CtrHotelModificheCorrente.IdTipologieRisorse == 0)
            {
                MessageBox.Show("Impostare una tipologia.", InfoGlobali.TitoloMessaggio);
                return;
            }

            // The period has to lie fully inside the reference; equal ends are accepted.
            if (FunzioniNumeriche.IsNullOrZero(CtrHotelModificheCorrente.DataInizio)
                || FunzioniNumeriche.IsNullOrZero(CtrHotelModificheCorrente.DataFine)
                || CtrHotelModificheCorrente.DataFine < CtrHotelModificheCorrente.DataInizio
                || CtrHotelModificheCorrente.DataInizio < CtrHotelRiferimentiCorrente.DataInizio
                || CtrHotelModificheCorrente.DataFine > CtrHotelRiferimentiCorrente.DataFine)
            {
                MessageBox.Show("Periodo non corretto.", InfoGlobali.TitoloMessaggio);
                return;
            }

            // A count of zero is refused; non-zero counts of either sign pass this check.
            if (CtrHotelModificheCorrente.NumeroCamere == 0)
            {
                MessageBox.Show("Impostare una quantità.", InfoGlobali.TitoloMessaggio);
                return;
            }

            provider.AggiornaCtrHotelModifiche(CtrHotelModificheCorrente);
            CaricaCtrHotelModifiche();
        }

        /// <summary>
        /// Delete needs a saved row (Id not 0).
        /// </summary>
        private bool CanCancellaCtrHotelModifiche()
        {
            if (CtrHotelModificheCorrente == null) return false;

            return CtrHotelModificheCorrente.Id != 0;
        }

        private void CancellaCtrHotelModifiche()
        {
            if (MessageBox.Show("Confermi la cancellazione dell'addebito?",
                InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            provider.CancellaCtrHotelModifiche(CtrHotelModificheCorrente);
            CaricaCtrHotelModifiche();
        }

        #region 3.9) Serie

        /// <summary>
        /// Prepares the series page: makes sure a current accommodation structure is set, presets
        /// the waiting-list flag, opens the page, preselects the contract's customer when it is in
        /// ListaClifor, and loads the packages of the current company.
        /// </summary>
        private void CreaSerieCtrHotel()
        {
            // When no structure is current, the first one found by the provider becomes current
            // globally, not only for this page.
            if (FunzioniNumeriche.IsNullOrZero(InfoGlobali.IdStrutturaRicettivaCorrente))
                InfoGlobali.IdStrutturaRicettivaCorrente = provider.CercaPrimaStruttura();

            Pannello.Visibility = Visibility.Collapsed;

            swListaAttesaSerie = true;
            // One licence code turns the waiting-list default off.
            if (InfoGlobali.LicenzaUso == "84") swListaAttesaSerie = false;

            InfoPage.VediPage<UCCtrHotelCreazioneSerie>(ListaUC, this);

            // An Id of 0 or one not in the customer list leaves CliforSerie as it was.
            int idclifor = provider.GetCliforContratto(CtrHotelCorrente.Id);
            if (idclifor != 0 && ListaClifor.FirstOrDefault(x => x.Id == idclifor) != null)
                CliforSerie = ListaClifor.First(x => x.Id == idclifor);

            ListaPacchetti = provider.GetCaricaPacchetti((int)InfoGlobali.IdAziendaCorrente);
            PacchettoCorrente = null;
        }

        /// <summary>
        /// Creates a series of bookings after checking the customer, start date, end date order,
        /// length and description, and that the start falls in a season of the contract. From the
        /// start it books every CadenzaSerie days up to the end date, or once when no end is set.
        /// Example: start day 1, end day 15, cadence 7 books on days 1, 8 and 15.
        /// </summary>
        internal void CreazioneSerie()
        {
            if (CliforSerie == null)
            {
                MessageBox.Show("Impostare il cliente!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            if (FunzioniNumeriche.IsNullOrZero(DataInizioSerie))
            {
                MessageBox.Show("Impostare la data iniziale!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            // The end date is optional; when set it must not be before the start.
            if (!FunzioniNumeriche.IsNullOrZero(DataFineSerie) && DataFineSerie < DataInizioSerie)
            {
                MessageBox.Show("Data finale errata!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            if (FunzioniNumeriche.IsNullOrZero(DurataSerie))
            {
                MessageBox.Show("Impostare la durata!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            if (string.IsNullOrEmpty(DescrizioneSerie))
            {
                MessageBox.Show("Impostare la descrizione!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            // The start date must belong to a season of the contract, checked before asking for
            // confirmation.
            Ctrhotelstagioni ctrhotelstagioni = provider.PrendiStagioneSerie(CtrHotelCorrente.Id, DataInizioSerie);

            if (ctrhotelstagioni == null)
            {
                MessageBox.Show("Data inizio non appartenente al contratto!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            if (MessageBox.Show("Confermi la creazione della serie?",
                InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No) return;

            #region 3.10) Creazione serie
            // Without an end date the end equals the start, so the loop runs once.
            DateTime iniziodate = DataInizioSerie;
            DateTime findate = iniziodate;
            if (!FunzioniNumeriche.IsNullOrZero(DataFineSerie)) findate = DataFineSerie;
            // Rows with exceptions are copied from the list loaded by PrendiStagioneSerie before
            // the loop replaces that list for each season.
            ObservableCollection<Ctrhoteltipologie> ctrhoteltipologieserie = new ObservableCollection<Ctrhoteltipologie>();
            if (ListaCtrHotelTipologieSerie != null)
                ctrhoteltipologieserie = new ObservableCollection<Ctrhoteltipologie>(ListaCtrHotelTipologieSerie.Where(x => x.NumeroEccezioni != 0));
            // The date advances only by CadenzaSerie, so the loop ends only when that value is
            // positive or the end equals the start.
            while (iniziodate <= findate)
            {
                ctrhotelstagioni = provider.PrendiStagioneSerie(CtrHotelCorrente.Id, iniziodate);
                if (ctrhotelstagioni == null)
                {
                    // The series stops at the first arrival date outside every season; bookings
                    // already made stay.
                    break;
                }
                // Room types are reloaded for each season the series passes through.
                ListaCtrHotelTipologieSerie = provider.PrendiTipologieserie(CtrHotelCorrente.Id, ctrhotelstagioni);
                provider.Registraprenotazione(ctrhotelstagioni.Id, CliforSerie.Id, iniziodate, DurataSerie, DescrizioneSerie, swListaAttesaSerie, PacchettoCorrente, ListaCtrHotelTipologieSerie, ctrhoteltipologieserie);
                iniziodate = iniziodate.AddDays(CadenzaSerie);
            }
            MessageBox.Show("Serie completata!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            #endregion
        }
        #endregion

        #region 3.11) Stampe
        /// <summary>
        /// Prints the synthetic usage of the current reference. The dialog edits DataInizio,
        /// DataFine and DataAlla, preset to the reference range and empty. The periods are rebuilt
        /// from the seasons' start dates, each ending the day before the next start and the last on
        /// the reference end, then the provider computes the usage.
        /// </summary>
        internal void StampaSinteticaUtilizzo()
        {
            DataInizio = CtrHotelRiferimentiCorrente.DataInizio;
            DataFine = CtrHotelRiferimentiCorrente.DataFine;
            DataAlla = null;

            WPFCtrHotelPeriodoStampa dialog = new WPFCtrHotelPeriodoStampa(this);

            bool? result = dialog.ShowDialog();
            if (result != true) return;

            // Wait cursor during the load; it is set back to the arrow before the report opens.
            Mouse.OverrideCursor = Cursors.Wait;
            GetCaricaCtrHotelStagioni();
            ObservableCollection<ListaPeriodi> lista = new ObservableCollection<ListaPeriodi>();
            foreach (Ctrhotelstagioni stagione in ListaCtrHotelStagioni)
                foreach (Ctrhoteldate date in stagione.CtrHotelDate)
                    lista.Add(new ListaPeriodi { DataInizio = date.DataInizio, IdStagione = stagione.Id, Stagione = stagione.Stagione });
            // Ascending copy, used as the list sent to the provider.
            lista = new ObservableCollection<ListaPeriodi>(lista.OrderBy(o => o.DataInizio));

            DateTime datafinale = CtrHotelRiferimentiCorrente.DataFine;
            // The same objects are walked backwards to set each end. Example: starts on days 1 and
            // 11 with reference end day 30 give periods 1–10 and 11–30.
            foreach (ListaPeriodi record in lista.OrderByDescending(o => o.DataInizio))
            {
                record.DataFine = datafinale;
                datafinale = record.DataInizio.AddDays(-1);
            }

            ObservableCollection<StampaUtilizzo> ctrhotelstampautilizzo = provider.CaricaDatiUtilizzoSintetica(lista, CtrHotelRiferimentiCorrente, DataAlla, DataInizio, DataFine);


            Mouse.OverrideCursor = Cursors.Arrow;

            List<ParametriReport> listaparametri = new List<ParametriReport>();

            ParametriReport parametro1 = new ParametriReport();
            parametro1.Nome = "Intestazione";
            parametro1.Valore = "Situazione sintetica utilizzo contratto " + CtrHotelCorrente.Descrizione + " rif. " + CtrHotelRiferimentiCorrente.Riferimento;
            listaparametri.Add(parametro1);
            List<object> listarecord = new List<object>();
            listarecord.Add(ctrhotelstampautilizzo);

            // The report gets the usage rows and a header with the contract and reference names.
            ElsatixRepo diastarep = new ElsatixRepo("CtrHotel", listarecord, "TabulatoSinteticoUtilizzo.rdlc", listaparametri, true);
            diastarep.ShowDialog();
        }

        /// <summary>
        /// Prints the 28-day analytical usage from a date the user chooses, defaulting to the
        /// working date. A date outside the reference range ends silently. The periods are built as
        /// in the synthetic print, the provider fills detail and summary, and then each summary row
        /// gets its free rooms per day.
        /// </summary>
        internal void StampaAnaliticaUtilizzo()
        {
            InputBox dialog = new InputBox("Dalla data", TipoTexbox.Data);
            Obvitix hoteldata = VarieHotel.GetObviTix();
            dialog.Valore = hoteldata.DataLavoro;
            if (!dialog.ShowDialog()) return;

            DateTime dalladata = dialog.ValoreData;

            // Dates before the reference start or after its end cancel the print without a
            // message.
            if (dalladata < CtrHotelRiferimentiCorrente.DataInizio || dalladata > CtrHotelRiferimentiCorrente.DataFine) return;

            Mouse.OverrideCursor = Cursors.Wait;
            GetCaricaCtrHotelStagioni();
            ObservableCollection<ListaPeriodi> lista = new ObservableCollection<ListaPeriodi>();
            foreach (Ctrhotelstagioni stagione in ListaCtrHotelStagioni)
                foreach (Ctrhoteldate date in stagione.CtrHotelDate)
                    lista.Add(new ListaPeriodi { DataInizio = date.DataInizio, IdStagione = stagione.Id, Stagione = stagione.Stagione });
            lista = new ObservableCollection<ListaPeriodi>(lista.OrderBy(o => o.DataInizio));

            DateTime datafinale = CtrHotelRiferimentiCorrente.DataFine;
            foreach (ListaPeriodi record in lista.OrderByDescending(o => o.DataInizio))
            {
                record.DataFine = datafinale;
                datafinale = record.DataInizio.AddDays(-1);
            }

            ObservableCollection<StampaDettaglio> stampadettaglio = new ObservableCollection<StampaDettaglio>();
            ObservableCollection<StampaRiepilogo> stamparihepilogo = new ObservableCollection<StampaRiepilogo>();
            // The provider fills both lists passed by reference.
            provider.CaricaDatiUtilizzoAnalitica(ref stampadettaglio, ref stamparihepilogo, lista, CtrHotelRiferimentiCorrente, dalladata);

            Mouse.OverrideCursor = Cursors.Arrow;

            List<ParametriReport> listaparametri = new List<ParametriReport>();

            ParametriReport parametro1 = new ParametriReport();
            parametro1.Nome = "Intestazione";
            parametro1.Valore = "Situazione analitica utilizzo contratto " + CtrHotelCorrente.Descrizione + " rif. " + CtrHotelRiferimentiCorrente.Riferimento + " dal " + dalladata.ToShortDateString() + " per 28 giorni";
            listaparametri.Add(parametro1);
            parametro1 = new ParametriReport();
            parametro1.Nome = "FiltroReport";
            parametro1.Valore = "01";
            listaparametri.Add(parametro1);
            parametro1 = new ParametriReport();
            parametro1.Nome = "DataInizio";
            // The report receives the day before the chosen date as bridator DataInizio.
            parametro1.Valore = dalladata.AddDays(-1).ToShortDateString();
            listaparametri.Add(parametro1);

            // Each room type gives one filter label and its Id, passed to the report when names
            // are printed.
            List<string> listatipologie = new List<string>();
            List<object> listatu = new List<object>();
            foreach (StampaRiepilogo record in stamparihepilogo)
            {
                listatipologie.Add(record.CodiceTipologia + " " + record.DescrizioneTipologia);
                listatu.Add(record.IdTipologia);

                // Free rooms per day are committed minus used, never below 0. Example: 10
                // committed and 4 used give 6; 3 committed and 5 used give 0.
                record.Disponibili01 = record.Impegnate01 > record.Utilizzate01 ? record.Impegnate01 - record.Utilizzate01 : 0;
                record.Disponibili02 = record.Impegnate02 > record.Utilizzate02 ? record.Impegnate02 - record.Utilizzate02 : 0;
                record.Disponibili03 = record.Impegnate03 > record.Utilizzate03 ? record.Impegnate03 - record.Utilizzate03 : 0;
                record.Disponibili04 = record.Impegnate04 > record.Utilizzate04 ? record.Impegnate04 - record.Utilizzate04 : 0;
                record.Disponibili05 = record.Impegnate05 > record.Utilizzate05 ? record.Impegnate05 - record.Utilizzate05 : 0;
                record.Disponibili06 = record.Impegnate06 > record.Utilizzate06 ? record.Impegnate06 - record.Utilizzate06 : 0;
                record.Disponibili07 = record.Impegnate07 > record.Utilizzate07 ? record.Impegnate07 - record.Utilizzate07 : 0;
                record.Disponibili08 = record.Impegnate08 > record.Utilizzate08 ? record.Impegnate08 - record.Utilizzate08 : 0;
                record.Disponibili09 = record.Impegnate09 > record.Utilizzate09 ? record.Impegnate09 - record.Utilizzate09 : 0;
                record.Disponibili10 = record.Impegnate10 > record.Utilizzate10 ? record.Impegnate10 - record.Utilizzate10 : 0;
                record.Disponibili11 = record.Impegnate11 > record.Utilizzate11 ? record.Impegnate11 - record.Utilizzate11 : 0;
                record.Disponibili12 = record.Impegnate12 > record.Utilizzate12 ? record.Impegnate12 - record.Utilizzate12 : 0;
                record.Disponibili13 = record.Impegnate13 > record.Utilizzate13 ? record.Impegnate13 - record.Utilizzate13 : 0;
                record.Disponibili14 = record.Impegnate14 > record.Utilizzate14 ? record.Impegnate14 - record.Utilizzate14 : 0;
                record.Disponibili15 = record.Impegnate15 > record.Utilizzate15 ? record.Impegnate15 - record.Utilizzate15 : 0;
                record.Disponibili16 = record.Impegnate16 > record.Utilizzate16 ? record.Impegnate16 - record.Utilizzate16 : 0;
                record.Disponibili17 = record.Impegnate17 > record.Utilizzate17 ? record.Impegnate17 - record.Utilizzate17 : 0;
                record.Disponibili18 = record.Impegnate18 > record.Utilizzate18 ? record.Impegnate18 - record.Utilizzate18 : 0;
                record.Disponibili19 = record.Impegnate19 > record.Utilizzate19 ? record.Impegnate19 - record.Utilizzate19 : 0;
                record.Disponibili20 = record.Impegnate20 > record.Utilizzate20 ? record.Impegnate20 - record.Utilizzate20 : 0;
                record.Disponibili21 = record.Impegnate21 > record.Utilizzate21 ? record.Impegnate21 - record.Utilizzate21 : 0;
                record.Disponibili22 = record.Impegnate22 > record.Utilizzate22 ? record.Impegnate22 - record.Utilizzate22 : 0;
                record.Disponibili23 = record.Impegnate23 > record.Utilizzate23 ? record.Impegnate23 - record.Utilizzate23 : 0;
                record.Disponibili24 = record.Impegnate24 > record.Utilizzate24 ? record.Impegnate24 - record.Utilizzate24 : 0;
                record.Disponibili25 = record.Impegnate25 > record.Utilizzate25 ? record.Impegnate25 - record.Utilizzate25 : 0;
                record.Disponibili26 = record.Impegnate26 > record.Utilizzate26 ? record.Impegnate26 - record.Utilizzate26 : 0;
                record.Disponibili27 = record.Impegnate27 > record.Utilizzate27 ? record.Impegnate27 - record.Utilizzate27 : 0;
                record.Disponibili28 = record.Impegnate28 > record.Utilizzate28 ? record.Impegnate28 - record.Utilizzate28 : 0;
            }

            List<object> listarecord = new List<object>();
            listarecord.Add(stampadettaglio);
            listarecord.Add(stamparihepilogo);
            // Yes prints with guest names and the room-type filter; No uses the other report
            // without filters.
            if (MessageBox.Show("Vuoi la stampa dei nomi?"
                        , InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
            {
                ElsatixRepo diastarep = new ElsatixRepo("CtrHotel", listarecord, "TabulatoAnaliticoUtilizzo.rdlc", listaparametri, true);
                diastarep.MostraFiltri(listatipologie, listatu);
                diastarep.ShowDialog();
            }
            else
            {
                ElsatixRepo diastarep = new ElsatixRepo("CtrHotel", listarecord, "TabulatoUtilizzo.rdlc", listaparametri, true);
                diastarep.ShowDialog();
            }
        }

        /// <summary>
        /// Called when the series start date changes: loads the room types of the season holding
        /// that date, or shows an error when no season contains it.
        /// </summary>
        internal void PrendiStagioneSerie()
        {
            Ctrhotelstagioni ctrhotelstagioni = provider.PrendiStagioneSerie(CtrHotelCorrente.Id, DataInizioSerie);

            if (ctrhotelstagioni == null)
            {
                MessageBox.Show("Data inizio non appartenente al contratto!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            ListaCtrHotelTipologieSerie = provider.PrendiTipologieserie(CtrHotelCorrente.Id, ctrhotelstagioni);
        }

        /// <summary>
        /// Prints the contract card of the current reference. Header values come from the contract
        /// and reference, then one dataset is built per section: seasons with release data, periods
        /// with their policy, modifications, room-type allotments, prices, discounts and charges.
        /// Codes and descriptions are looked up with First in the lookup lists loaded here and in
        /// ListaTipologieModifiche, so a missing Id throws.
        /// </summary>
        internal void StampaScheda()
        {
            ListaArrangiamenti = provider.GetCaricaArrangiamenti();
            ListaSS = provider.GetCaricaScontiSupplementi();
            ListaServizi = provider.GetCaricaServizi();
            ListaReparti = provider.GetCaricaReparti();

            List<ParametriReport> listaparametri = new List<ParametriReport>();
            ParametriReport parametro1 = new ParametriReport();

            parametro1.Nome = "Listino";
            parametro1.Valore = CtrHotelCorrente.Descrizione;
            listaparametri.Add(parametro1);

            parametro1 = new ParametriReport();
            parametro1.Nome = "Colore";
            // A contract without a colour prints an empty colour.
            if (CtrHotelCorrente.Colore != null)
                parametro1.Valore = CtrHotelCorrente.Colore.Descrizione;
            else
                parametro1.Valore = string.Empty;
            listaparametri.Add(parametro1);

            parametro1 = new ParametriReport();
            parametro1.Nome = "TipoSerie";
            parametro1.Valore = string.Empty;
            if (CtrHotelCorrente.swSerie == true) parametro1.Valore = "TIPO SERIE";
            listaparametri.Add(parametro1);

            parametro1 = new ParametriReport();
            parametro1.Nome = "Riferimento";
            parametro1.Valore = CtrHotelRiferimentiCorrente.Riferimento;
            listaparametri.Add(parametro1);

            parametro1 = new ParametriReport();
            parametro1.Nome = "DataInizio";
            parametro1.Valore = CtrHotelRiferimentiCorrente.DataInizio.ToShortDateString();
            listaparametri.Add(parametro1);

            parametro1 = new ParametriReport();
            parametro1.Nome = "DataFine";
            parametro1.Valore = CtrHotelRiferimentiCorrente.DataFine.ToShortDateString();
            listaparametri.Add(parametro1);

            parametro1 = new ParametriReport();
            parametro1.Nome = "GiornoArrivo";
            parametro1.Valore = string.Empty;
            // Requires LGiorni, which exists only after the reference editor has been opened once.
            if (CtrHotelRiferimentiCorrente.GiornoArrivo != null)
                parametro1.Valore = LGiorni.First(x => x.Id == CtrHotelRiferimentiCorrente.GiornoArrivo).Descrizione;
            listaparametri.Add(parametro1);

            parametro1 = new ParametriReport();
            parametro1.Nome = "Note";
            parametro1.Valore = CtrHotelRiferimentiCorrente.Note;
            listaparametri.Add(parametro1);

            parametro1 = new ParametriReport();
            parametro1.Nome = "NoteScarico";
            parametro1.Valore = CtrHotelRiferimentiCorrente.NoteScarico;
            listaparametri.Add(parametro1);

            parametro1 = new ParametriReport();
            parametro1.Nome = "NoteScaricoSoloArrivo";
            parametro1.Valore = string.Empty;
            if (CtrHotelRiferimentiCorrente.swNoteScaricoArrivo == true) parametro1.Valore = "SOLO IL GIORNO DI ARRIVO";
            listaparametri.Add(parametro1);

            // Loads the seasons and selects the first; with none this also goes through
            // NuovoCtrHotelStagioni.
            GetCaricaCtrHotelStagioni();
            ObservableCollection<SchedaStagioni> stagioni = new ObservableCollection<SchedaStagioni>();
            foreach (Ctrhotelstagioni record in ListaCtrHotelStagioni)
            {
                SchedaStagioni schedastagioni = new SchedaStagioni();
                schedastagioni.IdStagione = record.Id;
                schedastagioni.Stagione = record.Stagione;
                // Release days and release date are appended to the season name on separate lines,
                // each only when set.
                if (!FunzioniNumeriche.IsNullOrZero(record.GiorniRelease))
                    schedastagioni.Stagione += Environment.NewLine + "gg.release: " + record.GiorniRelease;
                if (!FunzioniNumeriche.IsNullOrZero(record.DataRelease))
                    schedastagioni.Stagione += Environment.NewLine + "data release: " + ((DateTime)record.DataRelease).ToShortDateString();
                stagioni.Add(schedastagioni);
            }

            ObservableCollection<SchedaPeriodi> periodi = new ObservableCollection<SchedaPeriodi>();
            foreach (Ctrhotelstagioni record in ListaCtrHotelStagioni)
                foreach (Ctrhoteldate date in record.CtrHotelDate)
                    periodi.Add(new SchedaPeriodi { DataInizio = date.DataInizio, IdStagione = record.Id, Stagione = record.Stagione, PoliticaCancellazione = record.IdCancellationPolicy == null ? string.Empty : ListaTipiPoliticheCompleta.First(x => x.Id == record.IdCancellationPolicy).Descrizione });
            periodi = new ObservableCollection<SchedaPeriodi>(periodi.OrderBy(o => o.DataInizio));

            // Same end-date rule as the usage prints: each period ends the day before the next
            // start, the last on the reference end.
            DateTime datafinale = CtrHotelRiferimentiCorrente.DataFine;
            foreach (SchedaPeriodi record in periodi.OrderByDescending(o => o.DataInizio))
            {
                record.DataFine = datafinale;
                datafinale = record.DataInizio.AddDays(-1);
            }

            ObservableCollection<SchedaModifiche> modifiche = new ObservableCollection<SchedaModifiche>();
            ListaTipologieModifiche = provider.GetCaricaTipologieModifiche(CtrHotelRiferimentiCorrente.Id);
            ListaCtrHotelModifiche = provider.GetCaricaCtrHotelModifiche(CtrHotelRiferimentiCorrente.Id);

            foreach (Ctrhotelmodifiche item in ListaCtrHotelModifiche)
                modifiche.Add(new SchedaModifiche
                {
                    IdTipologia = item.IdTipologieRisorse,
                    Codice = ListaTipologieModifiche.First(x => x.Id == item.IdTipologieRisorse).Codice,
                    Descrizione = ListaTipologieModifiche.First(x => x.Id == item.IdTipologieRisorse).Descrizione,
                    DataInizio = item.DataInizio,
                    DataFine = item.DataFine,
                    Motivo = item.Motivo,
                    NumeroCamere = item.NumeroCamere
                });

            ListaCtrHotelTipologie = provider.GetCaricaCtrHotelTipologie(CtrHotelRiferimentiCorrente.Id);
            ObservableCollection<SchedaTipologie> tipologie = new ObservableCollection<SchedaTipologie>();
            foreach (Ctrhoteltipologie item in ListaCtrHotelTipologie)
            {
                tipologie.Add(new SchedaTipologie
                {
                    IdStagione = item.IdCtrHotelStagioni,
                    Codice = ListaTipologieModifiche.First(x => x.Id == item.IdTipologieRisorse).Codice,
                    Descrizione = ListaTipologieModifiche.First(x => x.Id == item.IdTipologieRisorse).Descrizione,
                    IdTipologiaListino = item.Id,
                    IdTipologia = item.IdTipologieRisorse,
                    NumeroCamere = item.NumeroCamere == null ? (int?)null : (int)item.NumeroCamere,
                    NumeroCamereGarantite = item.NumeroCamereGarantite
                });
            }

            ListaCtrHotelTipologiePrezzi = provider.GetCaricaTipologiePrezzi(CtrHotelRiferimentiCorrente.Id);
            ObservableCollection<SchedaPrezzi> prezzi = new ObservableCollection<SchedaPrezzi>();
            foreach (Ctrhoteltipologieprezzi item in ListaCtrHotelTipologiePrezzi)
            {
                prezzi.Add(new SchedaPrezzi
                {
                    IdStagione = item.IdCtrHotelStagioni,
                    Tipologia = ListaTipologieModifiche.First(x => x.Id == item.IdTipologieRisorse).Codice,
                    Arrangiamento = ListaArrangiamenti.First(x => x.Id == item.IdServizi).Codice,
                    Prezzo1 = item.Prezzo1,
                    PrezzoDUS = item.PrezzoDUS,
                    Prezzo2 = item.Prezzo2,
                    Prezzo3 = item.Prezzo3,
                    Prezzo4 = item.Prezzo4,
                    Prezzo5 = item.Prezzo5,
                });
            }

            ListaCtrHotelSconti = provider.GetCaricaCtrHotelSconti(CtrHotelRiferimentiCorrente.Id);
            ObservableCollection<SchedaSconti> sconti = new ObservableCollection<SchedaSconti>();
            foreach (Ctrhotelsconti item in ListaCtrHotelSconti)
            {
                sconti.Add(new SchedaSconti
                {
                    IdStagione = item.IdCtrHotelStagioni,
                    CodiceSconto = ListaSS.First(x => x.Id == item.IdScontiSupplementi).Codice,
                    DescrizioneSconto = ListaSS.First(x => x.Id == item.IdScontiSupplementi).Descrizione,
                    DataInizio = item.DataScontoInizio,
                    DataFine = item.DataScontoFine,
                    MinimoNotti = item.MinimoNotti,
                    Valore = item.Valore
                });
            }

            ListaCtrHotelAddebiti = provider.GetCaricaCtrHotelAddebiti(CtrHotelRiferimentiCorrente.Id);
            ObservableCollection<SchedaAddebiti> addebiti = new ObservableCollection<SchedaAddebiti>();
            foreach (Ctrhoteladdebiti item in ListaCtrHotelAddebiti)
            {
                addebiti.Add(new SchedaAddebiti
                {
                    IdStagione = item.IdCtrHotelStagioni,
                    CodiceAddebito = ListaServizi.First(x => x.Id == item.IdServizi).Codice,
                    DescrizioneAddebito = ListaServizi.First(x => x.Id == item.IdServizi).Descrizione,
                    Giorno = item.Giorno,
                    Periodicita = item.Periodicita,
                    Tipo = item.Tipo,
                    Quantita = item.Quantita,
                    Valore = item.Valore,
                    Addebito = item.Addebito,
                    DescrizioneReparto = ListaReparti.First(x => x.Id == item.IdReparti).Descrizione
                });
            }

            // The report receives the datasets as one ordered list, with the subreport names
            // listed separately.
            ObservableCollection<object> listarecord = new ObservableCollection<object>();
            listarecord.Add(periodi);
            listarecord.Add(stagioni);
            listarecord.Add(modifiche);
            listarecord.Add(periodi);
            listarecord.Add(tipologie);
            listarecord.Add(prezzi);
            listarecord.Add(sconti);
            listarecord.Add(addebiti);

            ObservableCollection<object> listasottoreport = new ObservableCollection<object>();
            listasottoreport.Add("SchedaPeriodi");
            listasottoreport.Add("SchedaTipologie");
            listasottoreport.Add("SchedaPrezzi");
            listasottoreport.Add("SchedaSconti");
            listasottoreport.Add("SchedaAddebiti");

            ElsatixRepo diastarep = new ElsatixRepo("CtrHotel", listarecord, "Scheda.rdlc", listaparametri, true, listasottoreport);
            diastarep.ShowDialog();
        }

        /// <summary>
        /// Runs the provider's price check for the current reference. A non-empty result is written
        /// to a temporary file that is then opened; an empty result gives "Nessuna anomalia!". The
        /// cursor is set back to what it was before, not forced to the arrow.
        /// </summary>
        internal void ControlloPrezzi()
        {
            Obvitix hoteldata = VarieHotel.GetObviTix();
            var wait = Mouse.OverrideCursor;
            Mouse.OverrideCursor = Cursors.Wait;
            string ritorno = provider.ControlloPrezzi(CtrHotelRiferimentiCorrente.Id);
            Mouse.OverrideCursor = wait;

            if (!string.IsNullOrEmpty(ritorno))
            {
                // GetTempFileName creates an empty file with a unique name in the temporary
                // folder, which is then overwritten with the text.
                string filename = System.IO.Path.GetTempFileName();
                System.IO.StreamWriter sw = new System.IO.StreamWriter(filename);
                sw.Write(ritorno);
                sw.Flush();
                sw.Close();
                Varie.ProcessStart(filename);
            }
            else
            {
                MessageBox.Show("Nessuna anomalia!");
            }

        }

        #endregion

        #region 3.12) Stop sale

        /// <summary>
        /// Asks for a stop-sale range, defaulting to today for both ends, and after two
        /// confirmations passes the range and the whole ListaCtrHotel to the provider.
        /// </summary>
        internal void GestioneStopSale()
        {
            DataInizioStop = DateTime.Today;
            DataFineStop = DateTime.Today;

            WCtrHotelStopSales wctrhotelstopsales = new WCtrHotelStopSales(this);
            wctrhotelstopsales.ShowDialog();

            // A closed or cancelled dialog ends without writing.
            if (wctrhotelstopsales.DialogResult == null || wctrhotelstopsales.DialogResult == false) return;

            if (MessageBox.Show("Confermi lo stop sale dal " + DataInizioStop.ToShortDateString() + " al " + DataFineStop.ToShortDateString() + " per i listini selezionati?",
                        InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            provider.StopSale(DataInizioStop, DataFineStop, ListaCtrHotel);
        }
        #endregion

        #region 3.13) Portali

        /// <summary>
        /// Opens the portal price page with a range from today to one day before the same day next
        /// month. Example: from the 15th the range ends on the 14th of the next month; from 31
        /// January AddMonths gives the last day of February, and one day less is the day before it.
        /// </summary>
        internal void RichiamoPannelloPrezziPortali()
        {
            DataInizio = DateTime.Today.Date;
            DataFine = DataInizio.AddMonths(1).AddDays(-1);

            InfoPage.VediPage<UCPrezziPortali>(ListaUC, this);
            Pannello.Visibility = Visibility.Collapsed;
        }

        /// <summary>
        /// Room types for portals come from their own provider call and replace
        /// ListaTipologieRisorse, which CalcolaPrezzo then reads.
        /// </summary>
        internal void CaricaTipologiePortali()
        {
            ListaTipologieRisorse = provider.CaricaTipologiePortali();
        }

        internal void CaricaArrangiamenti()
        {
            ListaArrangiamenti = provider.GetCaricaArrangiamenti();
        }

        /// <summary>
        /// Loads the stored portal prices for the current contract in the DataInizio–DataFine
        /// range.
        /// </summary>
        internal void CaricaPrezziPortali()
        {
            ListaPrezziPortali = provider.CaricaPrezziPortali(CtrHotelCorrente.Id, DataInizio, DataFine);
        }

        /// <summary>
        /// Saves one portal price, adds it to ListaPrezziPortali if it is new, then recalculates
        /// every non-active row of the same day in ListaPrezziCaricati, except the saved one, from
        /// the updated base prices. Example: changing the base price for one day updates the
        /// derived rooms of that day only.
        /// </summary>
        internal void AggiornaPrezziPortali(Ctrhotelprezzidata dato)
        {
            provider.AggiornaPrezziPortali(dato);

            // Adding the saved row here lets CalcolaPrezzo below find it as a base price.
            if (ListaPrezziPortali.IndexOf(dato) < 0) ListaPrezziPortali.Add(dato);

            foreach (Ctrhotelprezzidata item in ListaPrezziCaricati.Where(x => x.Data == dato.Data && !x.swAttiva))
                if (item != dato)
                    item.Valore = CalcolaPrezzo(item.Data, item.IdTipologieRisorse, item.IdArrangiamento, (short?)item.NumeroLetti);
        }

        /// <summary>
        /// Computes a portal price for a day, room type, arrangement and bed count. It finds the
        /// stored price of the base type (for types "D" or "C") and base arrangement (for "D"), at
        /// the base type's bed count; with no stored price the result is 0. For derived types it
        /// then adds the type's variation, an extra-person amount or the single-use amount. For
        /// derived arrangements it adds the arrangement quotas in force on that day.
        /// </summary>
        internal decimal CalcolaPrezzo(DateTime giorno, int idtipologia, int idarrangiamento, short? numeroletti)
        {
            decimal prezzo = 0;

            Tipologierisorse tipologia = ListaTipologieRisorse.First(x => x.Id == idtipologia);
            Tipologierisorse tipologiabase = tipologia;
            // Derived room types ("D" or "C") use the first type flagged as base price; if none is
            // flagged, the type is its own base.
            if ((tipologia.TipoPrezzo == "D" || tipologia.TipoPrezzo == "C") && ListaTipologieRisorse.FirstOrDefault(x => x.swPrezzoBase == true) != null)
                tipologiabase = ListaTipologieRisorse.FirstOrDefault(x => x.swPrezzoBase == true);
            Servizi arrangiamento = ListaArrangiamenti.First(x => x.Id == idarrangiamento);
            Servizi arrangiamentobase = arrangiamento;
            // A derived arrangement uses the first arrangement with htlTipoPrezzo "B"; if none
            // exists, it is its own base.
            if (arrangiamento.htlTipoPrezzo == "D" && ListaArrangiamenti.FirstOrDefault(x => x.htlTipoPrezzo == "B") != null)
                arrangiamentobase = ListaArrangiamenti.First(x => x.htlTipoPrezzo == "B");

            // The stored price is looked up at the base type's bed count, not at the requested
            // one.
            Ctrhotelprezzidata item = ListaPrezziPortali.FirstOrDefault(x => x.Data == giorno && x.IdTipologieRisorse == tipologiabase.Id && x.IdArrangiamento == arrangiamentobase.Id && x.NumeroLetti == tipologiabase.NumeroLetti);

            if (item != null)
            {
                prezzo = item.Valore;

                if (tipologia.TipoPrezzo == "D" || tipologia.TipoPrezzo == "C")
                {

                    // In amount mode the variation is added as it is; otherwise it is a percentage
                    // rounded to two decimals. Example: base 100 with 10 gives 110 either way,
                    // since 10% of 100 is 10; with base 80, amount mode gives 90 and percentage
                    // mode 88.
                    if (!FunzioniNumeriche.IsNullOrZero(tipologia.PercentualeVariazionePrezzo))
                    {
                        if (datigenerali.swVariazionePrezzoBaseImporto == true) prezzo += (decimal)tipologia.PercentualeVariazionePrezzo;
                        else prezzo += FunzioniNumeriche.Arrotonda(prezzo * (decimal)tipologia.PercentualeVariazionePrezzo / 100, 2);
                    }

                    // A null bed count differs from the base count but is neither greater nor
                    // equal to 1, so it adds nothing.
                    if (numeroletti != tipologiabase.NumeroLetti)
                    {
                        if (numeroletti > tipologiabase.NumeroLetti)
                        {
                            // Number of guests beyond the base bed count.
                            decimal turisti = (decimal)numeroletti - (decimal)tipologiabase.NumeroLetti;

                            // Example, percentage mode: price 110 for 2 base beds and 3 requested,
                            // with an adult variation of 20: the bed share is 55, each extra guest
                            // adds 55 + 11, so the result is 176. In amount mode the same inputs
                            // give 110 + 20 = 130.
                            if (!FunzioniNumeriche.IsNullOrZero(tipologia.VariazionePrezzoAdulto))
                            {
                                if (datigenerali.swVariazionePrezzoBaseImporto == true)
                                    prezzo += ((decimal)tipologia.VariazionePrezzoAdulto) * turisti;
                                else
                                {
                                    // The bed share is taken from the price after the type
                                    // variation above, not from the stored base price.
                                    decimal prezzoletto = FunzioniNumeriche.Arrotonda(prezzo / (decimal)tipologiabase.NumeroLetti, 2);
                                    prezzo += (prezzoletto + FunzioniNumeriche.Arrotonda(prezzoletto * (decimal)tipologia.VariazionePrezzoAdulto / 100, 2)) * turisti;
                                }

                            }
                        }
                        else
                        {
                            // A single-use amount applies only to a request for exactly 1 bed; a
                            // request for fewer beds than the base but more than one adds nothing.
                            if (numeroletti == 1 && !FunzioniNumeriche.IsNullOrZero(tipologia.VariazionePrezzoUsoSingola))
                            {
                                if (datigenerali.swVariazionePrezzoBaseImporto == true) prezzo += (decimal)tipologia.VariazionePrezzoUsoSingola;
                                else
                                {
                                    // Single-use percentage mode adds the per-bed share plus bridator
                                    // percentage to the full base price. It does not subtract. For
                                    // example, base 100 over 2 beds with 10 gives 100 + 50 + 5 =
                                    // 155.
                                    decimal prezzoletto = FunzioniNumeriche.Arrotonda(prezzo / (decimal)tipologiabase.NumeroLetti, 2);
                                    prezzo += prezzoletto + FunzioniNumeriche.Arrotonda(prezzoletto * (decimal)tipologia.VariazionePrezzoUsoSingola / 100, 2);
                                }
                            }
                        }
                    }
                }

                // Derived arrangements add quotas from the latest entry whose start date is on or
                // before the day; with no such entry nothing is added.
                if (arrangiamento.htlTipoPrezzo == "D")
                {
                    Serviziquote quote = arrangiamento.Quote.Where(x => x.DataDecorrenza <= giorno).OrderByDescending(o => o.DataDecorrenza).FirstOrDefault();
                    if (quote != null)
                    {
                        // The first quota counts only when the base arrangement has its
                        // breakfast-room flag set.
                        if (arrangiamentobase.htlswIncidenzaSalaBreakfast != null && (bool)arrangiamentobase.htlswIncidenzaSalaBreakfast)
                        {
                            // Per-person arrangements add the quota once; otherwise it is
                            // multiplied by the room type's own bed count, not by the requested
                            // bed count. Example: a quota of 8 for a 2-bed type adds 16.
                            if (arrangiamento.htlswAddebitoPersona == true) prezzo += FunzioniNumeriche.ToDecimal(quote.QuotaReparto01);
                            else prezzo += FunzioniNumeriche.ToDecimal(quote.QuotaReparto01) * FunzioniNumeriche.ToInt(tipologia.NumeroLetti);
                        }

                        // The second quota is added whenever it is not zero, with the same
                        // per-person rule.
                        if (FunzioniNumeriche.ToDecimal(quote.QuotaReparto02) != decimal.Zero)
                        {
                            if (arrangiamento.htlswAddebitoPersona == true) prezzo += FunzioniNumeriche.ToDecimal(quote.QuotaReparto02);
                            else prezzo += FunzioniNumeriche.ToDecimal(quote.QuotaReparto02) * FunzioniNumeriche.ToInt(tipologia.NumeroLetti);
                        }
                    }
                }
            }

            return prezzo;
        }

        /// <summary>
        /// Lets the user change portal prices over a period. The dialog gets the non-derived room
        /// types and arrangements and a new history row for the current contract. A cancelled
        /// dialog returns false. When the dialog range equals one fixed pair of dates, a fixed
        /// series of AggiornaModificaPrezziLodge calls runs instead of the normal update; any other
        /// range saves StoricoCorrente through the provider.
        /// </summary>
        internal bool ModificaPrezziPortali()
        {
            ListaTipologiePeriodo = new ObservableCollection<Tipologierisorse>(provider.GetCaricaTR().Where(x => x.TipoPrezzo != "D" && x.TipoPrezzo != "C"));
            ListaArrangiamentiPeriodo = new ObservableCollection<Servizi>(provider.GetCaricaArrangiamenti().Where(x => x.htlTipoPrezzo != "D"));
            StoricoCorrente = new Ctrhotelstoricoprezzi();
            StoricoCorrente.IdCtrhotel = CtrHotelCorrente.Id;

            WPFPrezziPortaliPeriodo wpfprezziportaliperiodo = new WPFPrezziPortaliPeriodo(this);
            if (wpfprezziportaliperiodo.ShowDialog() != true) return false;

            if (StoricoCorrente.DataIniziale.Date == new DateTime(2019, 9, 1) && StoricoCorrente.DataFinale.Date == new DateTime(2020, 11, 25))
            {
                // Each call writes one range, room type, arrangement, value and bed count given in
                // the call itself, not taken from the dialog.
                AggiornaModificaPrezziLodge("22/09/2019", "27/11/2019", 29, 2, 49, 2);
                AggiornaModificaPrezziLodge("04/05/2020", "04/06/2020", 29, 2, 49, 2);
                AggiornaModificaPrezziLodge("20/09/2020", "25/11/2020", 29, 2, 49, 2);

                AggiornaModificaPrezziLodge("01/09/2019", "21/09/2019", 29, 2, 59, 2);
                AggiornaModificaPrezziLodge("05/06/2020", "02/07/2020", 29, 2, 59, 2);
                AggiornaModificaPrezziLodge("07/09/2020", "19/09/2020", 29, 2, 59, 2);
                AggiornaModificaPrezziLodge("28/11/2019", "05/12/2019", 29, 2, 59, 2);
                AggiornaModificaPrezziLodge("09/12/2019", "22/12/2019", 29, 2, 59, 2);
                AggiornaModificaPrezziLodge("07/01/2020", "15/01/2020", 29, 2, 59, 2);
                AggiornaModificaPrezziLodge("19/01/2020", "22/01/2020", 29, 2, 59, 2);
                AggiornaModificaPrezziLodge("28/01/2020", "30/01/2020", 29, 2, 59, 2);
                AggiornaModificaPrezziLodge("08/03/2020", "09/04/2020", 29, 2, 59, 2);
                AggiornaModificaPrezziLodge("14/04/2020", "03/05/2020", 29, 2, 59, 2);
                AggiornaModificaPrezziLodge("03/07/2020", "01/08/2020", 29, 2, 69, 2);
                AggiornaModificaPrezziLodge("16/08/2020", "06/09/2020", 29, 2, 69, 2);
                AggiornaModificaPrezziLodge("06/12/2019", "08/12/2019", 29, 2, 69, 2);
                AggiornaModificaPrezziLodge("23/12/2019", "28/12/2019", 29, 2, 69, 2);
                AggiornaModificaPrezziLodge("05/01/2020", "06/01/2020", 29, 2, 69, 2);
                AggiornaModificaPrezziLodge("16/01/2020", "18/01/2020", 29, 2, 69, 2);
                AggiornaModificaPrezziLodge("31/01/2020", "07/03/2020", 29, 2, 69, 2);
                AggiornaModificaPrezziLodge("10/04/2020", "13/04/2020", 29, 2, 69, 2);
                AggiornaModificaPrezziLodge("02/08/2020", "15/08/2020", 29, 2, 89, 2);
                AggiornaModificaPrezziLodge("29/12/2019", "04/01/2020", 29, 2, 99, 2);
                AggiornaModificaPrezziLodge("23/01/2020", "27/01/2020", 29, 2, 99, 2);

                AggiornaModificaPrezziLodge("22/09/2019", "27/11/2019", 29, 1, 59, 2);
                AggiornaModificaPrezziLodge("04/05/2020", "04/06/2020", 29, 1, 59, 2);
                AggiornaModificaPrezziLodge("20/09/2020", "25/11/2020", 29, 1, 59, 2);

                AggiornaModificaPrezziLodge("01/09/2019", "21/09/2019", 29, 1, 69, 2);
                AggiornaModificaPrezziLodge("05/06/2020", "02/07/2020", 29, 1, 69, 2);
                AggiornaModificaPrezziLodge("07/09/2020", "19/09/2020", 29, 1, 69, 2);
                AggiornaModificaPrezziLodge("28/11/2019", "05/12/2019", 29, 1, 69, 2);
                AggiornaModificaPrezziLodge("09/12/2019", "22/12/2019", 29, 1, 69, 2);
                AggiornaModificaPrezziLodge("07/01/2020", "15/01/2020", 29, 1, 69, 2);
                AggiornaModificaPrezziLodge("19/01/2020", "22/01/2020", 29, 1, 69, 2);
                AggiornaModificaPrezziLodge("28/01/2020", "30/01/2020", 29, 1, 69, 2);
                AggiornaModificaPrezziLodge("08/03/2020", "09/04/2020", 29, 1, 69, 2);
                AggiornaModificaPrezziLodge("14/04/2020", "03/05/2020", 29, 1, 69, 2);
                AggiornaModificaPrezziLodge("03/07/2020", "01/08/2020", 29, 1, 79, 2);
                AggiornaModificaPrezziLodge("16/08/2020", "06/09/2020", 29, 1, 79, 2);
                AggiornaModificaPrezziLodge("06/12/2019", "08/12/2019", 29, 1, 79, 2);
                AggiornaModificaPrezziLodge("23/12/2019", "28/12/2019", 29, 1, 79, 2);
                AggiornaModificaPrezziLodge("05/01/2020", "06/01/2020", 29, 1, 79, 2);
                AggiornaModificaPrezziLodge("16/01/2020", "18/01/2020", 29, 1, 79, 2);
                AggiornaModificaPrezziLodge("31/01/2020", "07/03/2020", 29, 1, 79, 2);
                AggiornaModificaPrezziLodge("10/04/2020", "13/04/2020", 29, 1, 79, 2);
                AggiornaModificaPrezziLodge("02/08/2020", "15/08/2020", 29, 1, 99, 2);
                AggiornaModificaPrezziLodge("29/12/2019", "04/01/2020", 29, 1, 109, 2);
                AggiornaModificaPrezziLodge("23/01/2020", "27/01/2020", 29, 1, 109, 2);

                AggiornaModificaPrezziLodge("22/09/2019", "27/11/2019", 29, 3, 89, 2);
                AggiornaModificaPrezziLodge("04/05/2020", "04/06/2020", 29, 3, 89, 2);
                AggiornaModificaPrezziLodge("20/09/2020", "25/11/2020", 29, 3, 89, 2);

                AggiornaModificaPrezziLodge("01/09/2019", "21/09/2019", 29, 3, 99, 2);
                AggiornaModificaPrezziLodge("05/06/2020", "02/07/2020", 29, 3, 99, 2);
                AggiornaModificaPrezziLodge("07/09/2020", "19/09/2020", 29, 3, 99, 2);
                AggiornaModificaPrezziLodge("28/11/2019", "05/12/2019", 29, 3, 99, 2);
                AggiornaModificaPrezziLodge("09/12/2019", "22/12/2019", 29, 3, 99, 2);
                AggiornaModificaPrezziLodge("07/01/2020", "15/01/2020", 29, 3, 99, 2);
                AggiornaModificaPrezziLodge("19/01/2020", "22/01/2020", 29, 3, 99, 2);
                AggiornaModificaPrezziLodge("28/01/2020", "30/01/2020", 29, 3, 99, 2);
                AggiornaModificaPrezziLodge("08/03/2020", "09/04/2020", 29, 3, 99, 2);
                AggiornaModificaPrezziLodge("14/04/2020", "03/05/2020", 29, 3, 99, 2);
                AggiornaModificaPrezziLodge("03/07/2020", "01/08/2020", 29, 3, 109, 2);
                AggiornaModificaPrezziLodge("16/08/2020", "06/09/2020", 29, 3, 109, 2);
                AggiornaModificaPrezziLodge("06/12/2019", "08/12/2019", 29, 3, 109, 2);
                AggiornaModificaPrezziLodge("23/12/2019", "28/12/2019", 29, 3, 109, 2);
                AggiornaModificaPrezziLodge("05/01/2020", "06/01/2020", 29, 3, 109, 2);
                AggiornaModificaPrezziLodge("16/01/2020", "18/01/2020", 29, 3, 109, 2);
                AggiornaModificaPrezziLodge("31/01/2020", "07/03/2020", 29, 3, 109, 2);
                AggiornaModificaPrezziLodge("10/04/2020", "13/04/2020", 29, 3, 109, 2);
                AggiornaModificaPrezziLodge("02/08/2020", "15/08/2020", 29, 3, 129, 2);
                AggiornaModificaPrezziLodge("29/12/2019", "04/01/2020", 29, 3, 139, 2);
                AggiornaModificaPrezziLodge("23/01/2020", "27/01/2020", 29, 3, 139, 2);

                AggiornaModificaPrezziLodge("22/09/2019", "27/11/2019", 29, 4, 119, 2);
                AggiornaModificaPrezziLodge("04/05/2020", "04/06/2020", 29, 4, 119, 2);
                AggiornaModificaPrezziLodge("20/09/2020", "25/11/2020", 29, 4, 119, 2);

                AggiornaModificaPrezziLodge("01/09/2019", "21/09/2019", 29, 4, 129, 2);
                AggiornaModificaPrezziLodge("05/06/2020", "02/07/2020", 29, 4, 129, 2);
                AggiornaModificaPrezziLodge("07/09/2020", "19/09/2020", 29, 4, 129, 2);
                AggiornaModificaPrezziLodge("28/11/2019", "05/12/2019", 29, 4, 129, 2);
                AggiornaModificaPrezziLodge("09/12/2019", "22/12/2019", 29, 4, 129, 2);
                AggiornaModificaPrezziLodge("07/01/2020", "15/01/2020", 29, 4, 129, 2);
                AggiornaModificaPrezziLodge("19/01/2020", "22/01/2020", 29, 4, 129, 2);
                AggiornaModificaPrezziLodge("28/01/2020", "30/01/2020", 29, 4, 129, 2);
                AggiornaModificaPrezziLodge("08/03/2020", "09/04/2020", 29, 4, 129, 2);
                AggiornaModificaPrezziLodge("14/04/2020", "03/05/2020", 29, 4, 129, 2);
                AggiornaModificaPrezziLodge("03/07/2020", "01/08/2020", 29, 4, 139, 2);
                AggiornaModificaPrezziLodge("16/08/2020", "06/09/2020", 29, 4, 139, 2);
                AggiornaModificaPrezziLodge("06/12/2019", "08/12/2019", 29, 4, 139, 2);
                AggiornaModificaPrezziLodge("23/12/2019", "28/12/2019", 29, 4, 139, 2);
                AggiornaModificaPrezziLodge("05/01/2020", "06/01/2020", 29, 4, 139, 2);
                AggiornaModificaPrezziLodge("16/01/2020", "18/01/2020", 29, 4, 139, 2);
                AggiornaModificaPrezziLodge("31/01/2020", "07/03/2020", 29, 4, 139, 2);
                AggiornaModificaPrezziLodge("10/04/2020", "13/04/2020", 29, 4, 139, 2);
                AggiornaModificaPrezziLodge("02/08/2020", "15/08/2020", 29, 4, 159, 2);
                AggiornaModificaPrezziLodge("29/12/2019", "04/01/2020", 29, 4, 169, 2);
                AggiornaModificaPrezziLodge("23/01/2020", "27/01/2020", 29, 4, 169, 2);
            }
            else
                AggiornaModificaPrezziPortali();

            return true;
        }

        /// <summary>
        /// Sends the history row filled in by the dialog to the provider.
        /// </summary>
        internal void AggiornaModificaPrezziPortali()
        {
            provider.ModificaPrezziPortali(StoricoCorrente);
        }

        /// <summary>
        /// Builds one history row from its arguments and sends it to the provider.
        /// Convert.ToDateTime parses with the current culture, so the text dates must follow that
        /// culture's order of day and month.
        /// </summary>
        internal void AggiornaModificaPrezziLodge(string datini, string datfin, int idtipologia, int idarrangiamento, decimal valore, int numeroletti)
        {
            Ctrhotelstoricoprezzi ctrhotelstoricoprezzi = new Ctrhotelstoricoprezzi();
            ctrhotelstoricoprezzi.IdCtrhotel = 12;
            ctrhotelstoricoprezzi.DataIniziale = Convert.ToDateTime(datini);
            ctrhotelstoricoprezzi.DataFinale = Convert.ToDateTime(datfin);
            ctrhotelstoricoprezzi.IdTipologieRisorse = idtipologia;
            ctrhotelstoricoprezzi.IdArrangiamento = idarrangiamento;
            ctrhotelstoricoprezzi.Valore = valore;
            ctrhotelstoricoprezzi.NumeroLetti = numeroletti;

            provider.ModificaPrezziPortali(ctrhotelstoricoprezzi);
        }
        #endregion

        #region 3.14) Generazione prezzi date stagione

        /// <summary>
        /// Opens the period dialog for creating dates, with this instance passed in.
        /// </summary>
        internal void CreaDdateStagione()
        {
            WPFDatePeriodo wpfdate = new WPFDatePeriodo(this);
            wpfdate.ShowDialog();
        }
        #endregion

        #region 3.15) Valorizzazione listino

        /// <summary>
        /// Prints the contract value for one arrangement. The code comes from the provider; when it
        /// returns none, the user types one. The seasons are reloaded and VerificaPeriodi rebuilds
        /// the period list, which may again show duplicate-date messages, before the provider
        /// computes the rows.
        /// </summary>
        internal void ValorizzazioneContratto()
        {
            string codice = provider.ContaArrangiamenti(CtrHotelRiferimentiCorrente.Id);
            if (string.IsNullOrEmpty(codice))
            {
                InputBox ibx = new InputBox("Imposta l'arrangiamento", TipoTexbox.Stringa, 10);
                ibx.ShowDialog();
                codice = ibx.ValoreStringa;
            }
            ListaCtrHotelStagioni = provider.GetCaricaCtrHotelStagioni(CtrHotelRiferimentiCorrente.Id);
            // The period list built here is the input the provider uses for the valuation.
            VerificaPeriodi();
            ObservableCollection<Valorizzazione> valorizzazione = provider.CaricaValorizzazione(CtrHotelRiferimentiCorrente.Id, codice, ListaCtrHotelVerificaPeriodi);

            List<ParametriReport> listaparametri = new List<ParametriReport>();
            ParametriReport parametro1 = new ParametriReport();

            parametro1.Nome = "Intestazione";
            parametro1.Valore = "Valorizzazione contratto " + CtrHotelCorrente.Descrizione + " rif. " + CtrHotelRiferimentiCorrente.Riferimento;
            parametro1.Valore += " dal " + CtrHotelRiferimentiCorrente.DataInizio.ToShortDateString() + " al " + CtrHotelRiferimentiCorrente.DataFine.ToShortDateString();
            // The arrangement for the header is matched on Codice ignoring case, and First throws
            // when none matches.
            Servizi arrangiamento = provider.GetCaricaArrangiamenti().First(x => x.Codice.ToLower() == codice.ToLower());
            parametro1.Valore += " in " + arrangiamento.Descrizione;
            listaparametri.Add(parametro1);

            ElsatixRepo diastarep = new ElsatixRepo("CtrHotel", valorizzazione, "TabulatoValorizzazione.rdlc", listaparametri);
            diastarep.ShowDialog();
        }
        #endregion
        #endregion
    }
}
