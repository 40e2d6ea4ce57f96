/*
 * Holds the bindable state of a view model that is split across several source files as a partial
 * class. Almost every property stores its value in a backing field and then calls
 * OnPropertyChanged with its own name. Three setters carry extra logic: AziendaFile and
 * SelezioneAnagraficaFile clear each other, and StudioCorrente reloads AziendeFile from the
 * provider. The DelegateCommand properties can be assigned only from inside the class. The other
 * members are plain stores for the current row or section of each form section and the collections
 * that list them.
 */
using System.Windows.Controls;
using Libreria;
using GestioneAnagrafica.AccessoDati;
using Controlli;
using Controlli.Command;
using DichiarazioniAnnuali.Model;
using System.Collections.ObjectModel;
using Libreria.GestioneTabelle;
using GestioneAnagrafica.Model;
using Libreria.AccessoDati;
using Main;
using System.Windows.Media.Imaging;
using System.Windows;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM: ZENRELORModel

    {
            /// <summary>
            /// Backing stores for the properties below. Assigning one directly, rather than through
            /// its property, changes the value without the OnPropertyChanged call that the setter
            /// makes.
            /// </summary>
            private int totaledichiarazionielenco;
            private Visibility correzioneaivisible;
            private bool swcorrezioneai;
            private Visibility irepavisible;
            private bool swirepa;
            private bool nuovosyestero;
            private int totquadrisy;

        /// <summary>
        /// Each setter here stores the value first and notifies second, so a handler reacting to
        /// the notice reads the new value through the getter. The name is passed as a string
        /// literal, so renaming a property means editing that literal by hand as well.
        /// </summary>
        public int TotaleDichiarazioniElenco
        {
            get { return totaledichiarazionielenco; }
            set { totaledichiarazionielenco = value; OnPropertyChanged("TotaleDichiarazioniElenco"); }
        }
        public bool NuovoSyEstero
        {
            get { return nuovosyestero; }
            set { nuovosyestero = value; OnPropertyChanged("NuovoSyEstero"); }
        }
        public int TotQuadriSY
        {
            get { return totquadrisy; }
            set { totquadrisy = value; OnPropertyChanged("TotQuadriSY"); }
        }
        public Visibility CorrezioneAIVisible
        {
            get { return correzioneaivisible; }
            set { correzioneaivisible = value; OnPropertyChanged("CorrezioneAIVisible"); }
        }
        /// <summary>
        /// swCorrezioneAI and CorrezioneAIVisible are separate stores. Neither setter touches the
        /// other, so code that wants them to agree must set both; the same holds for swIrepa and
        /// IrepaVisible.
        /// </summary>
        public bool swCorrezioneAI
        {
            get { return swcorrezioneai; }
            set { swcorrezioneai = value; OnPropertyChanged("swCorrezioneAI"); }
        }
        public Visibility IrepaVisible
        {
            get { return irepavisible; }
            set { irepavisible = value; OnPropertyChanged("IrepaVisible"); }
        }
        public bool swIrepa
        {
            get { return swirepa; }
            set { swirepa = value; OnPropertyChanged("swIrepa"); }
        }
        public SelezioniAnagrafiche SelezioneAnagraficaFile
        {
            get { return selezioneanagraficafile; }
            // Setting a non-null selection assigns null to AziendaFile through its property. That
            // setter stores null, skips its own clearing branch and raises its notice, so the two
            // setters never recurse into each other. The AziendaFile notice fires before this one,
            // and setting null here leaves AziendaFile unchanged.
            set { selezioneanagraficafile = value; if (selezioneanagraficafile != null) AziendaFile = null; OnPropertyChanged("SelezioneAnagraficaFile"); }
        }
        public ObservableCollection<SelezioniAnagrafiche> ListaSelezioniAnagrafiche
        {
            get { return listaselezionianagrafiche; }
            set { listaselezionianagrafiche = value; OnPropertyChanged("ListaSelezioniAnagrafiche"); }
        }
        public BitmapImage IconaSeleziona
        {
            get { return iconaseleziona; }
            set { iconaseleziona = value; OnPropertyChanged("IconaSeleziona"); }
        }
        /// <summary>
        /// TotaleDichiarazioniElenco is stored separately and is not recomputed when this
        /// collection is replaced or changed.
        /// </summary>
        public ObservableCollection<DatoDichiarazione> DatiElencoDichiarazioni
        {
            get { return datielencodichiarazioni; }
            set { datielencodichiarazioni = value; OnPropertyChanged("DatiElencoDichiarazioni"); }
        }
        /// <summary>
        /// These three auto-properties raise no notice when they are replaced, so a view that has
        /// already read them does not see a new collection swapped in. Adding or removing items in
        /// the existing collection is still reported by ObservableCollection itself.
        /// </summary>
        public ObservableCollection<SezioneFrontespizio> SezioniFrontespizio { get; set; }
        public ObservableCollection<Tabelle> TipiTrasmissioniFrontespizio { get; set; }
        public ObservableCollection<SezioneFrontespizio> TipiImpegniFrontespizio { get; set; }

        /// <summary>
        /// The command properties have private setters and raise no notice. A view that reads one
        /// before it is assigned gets null and is not told when the command is set later.
        /// </summary>
        public DelegateCommand Esci770Command { get; private set; }
        public DelegateCommand NuovoEstintoCommand { get; private set; }
        public DelegateCommand ModificaEstintoCommand { get; private set; }
        public DelegateCommand CancellaEstintoCommand { get; private set; }
        public DelegateCommand EsciEstintoCommand { get; private set; }
        public DelegateCommand EsciLACommand { get; private set; }
        public DelegateCommand VisualizzaLACommand { get; private set; }
        public DelegateCommand NuovoLACommand { get; private set; }
        public DelegateCommand AggiornaQuadroLACommand { get; private set; }
        public DelegateCommand StampaQuadroLACommand { get; private set; }
        public DelegateCommand CancellaQuadroLACommand { get; private set; }
        public DelegateCommand EsciQuadroLACommand { get; private set; }
        public DelegateCommand RigoPrecedenteLACommand { get; private set; }
        public DelegateCommand RigoSuccessivoLACommand { get; private set; }
        public DelegateCommand NuovoRigoLACommand { get; private set; }
        public DelegateCommand RinumeraLACommand { get; private set; }
        public DelegateCommand AccorpaLACommand { get; private set; }
        public DelegateCommand VisualizzaSTCommand { get; private set; }
        public DelegateCommand NuovoRigoSTCommand { get; private set; }
        public DelegateCommand AggiornaRigoSTCommand { get; private set; }
        public DelegateCommand CancellaRigoSTCommand { get; private set; }
        public DelegateCommand RinumeraRigoSTCommand { get; private set; }
        public DelegateCommand EsciQuadroSTCommand { get; private set; }
        public DelegateCommand DateSTCommand { get; private set; }
        public DelegateCommand NuovoRigoST2Command { get; private set; }
        public DelegateCommand AggiornaRigoST2Command { get; private set; }
        public DelegateCommand CancellaRigoST2Command { get; private set; }
        public DelegateCommand RinumeraRigoST2Command { get; private set; }
        public DelegateCommand EsciQuadroST2Command { get; private set; }
        public DelegateCommand DateST2Command { get; private set; }
        public DelegateCommand NuovoRigoSVCommand { get; private set; }
        public DelegateCommand AggiornaRigoSVCommand { get; private set; }
        public DelegateCommand CancellaRigoSVCommand { get; private set; }
        public DelegateCommand RinumeraRigoSVCommand { get; private set; }
        public DelegateCommand EsciQuadroSVCommand { get; private set; }
        public DelegateCommand DateSVCommand { get; private set; }
        public DelegateCommand AggiornaQuadroSXCommand { get; private set; }
        public DelegateCommand CancellaQuadroSXCommand { get; private set; }
        public DelegateCommand NuovoRigoSXCommand { get; private set; }
        public DelegateCommand AggiornaRigoSXCommand { get; private set; }
        public DelegateCommand CancellaRigoSXCommand { get; private set; }
        public DelegateCommand EsciQuadroSXCommand { get; private set; }
        public DelegateCommand PrecedenteSSCommand { get; private set; }
        public DelegateCommand SuccessivoSSCommand { get; private set; }
        public DelegateCommand AggiornaQuadroSSCommand { get; private set; }
        public DelegateCommand EsciQuadroSSCommand { get; private set; }
        public DelegateCommand NuovoQuadroSYCommand { get; private set; }
        public DelegateCommand AggiornaQuadroSYCommand { get; private set; }
        public DelegateCommand CancellaQuadroSYCommand { get; private set; }
        public DelegateCommand EsciQuadroSYCommand { get; private set; }
        public DelegateCommand NuovoSyEsteroCommand { get; private set; }
        public DelegateCommand AggiornaSyEsteroCommand { get; private set; }
        public DelegateCommand CancellaSyEsteroCommand { get; private set; }
        public DelegateCommand EsciFrontespizioCommand { get; private set; }
        public DelegateCommand AggiornaFrontespizioCommand { get; private set; }
        public DelegateCommand CancellaFrontespizioCommand { get; private set; }
        public DelegateCommand RicalcolaFrontespizioCommand { get; private set; }
        public DelegateCommand RecuperaSoggettoCommand { get; private set; }

        /// <summary>
        /// Exposes nomefile through a method rather than a property, so callers cannot assign it
        /// and no change notice exists for it.
        /// </summary>
        public string GetNomefile()
        {
            return nomefile;
        }

        /// <summary>
        /// Holds a UserControl instance rather than a data object.
        /// </summary>
        public UserControl QuadroAttivo
        {
            get { return quadroattivo; }
            set { quadroattivo = value; OnPropertyChanged("QuadroAttivo"); }
        }
        /// <summary>
        /// ListaLA holds InfoCud items and QuadriLA holds Ladettaglio770 items. They are distinct
        /// lists, and neither setter updates the other.
        /// </summary>
        public ObservableCollection<InfoCud> ListaLA
        {
            get { return listala; }
            set { listala = value; OnPropertyChanged("ListaLA"); }
        }
        public Latestata770 TestataLACorrente
        {
            get { return testatalacorrente; }
            set { testatalacorrente = value; OnPropertyChanged("TestataLACorrente"); }
        }
        public Ladettaglio770 QuadroLACorrente
        {
            get { return quadrolacorrente; }
            set { quadrolacorrente = value; OnPropertyChanged("QuadroLACorrente"); }
        }
        public ObservableCollection<Soggettiestinti> ListaEstinti
        {
            get { return listaestinti; }
            set { listaestinti = value; OnPropertyChanged("ListaEstinti"); }
        }
        public Soggettiestinti EstintoCorrente
        {
            get { return estintocorrente; }
            set { estintocorrente = value; OnPropertyChanged("EstintoCorrente"); }
        }
        public ObservableCollection<Ladettaglio770> QuadriLA
        {
            get { return quadrila; }
            set { quadrila = value; OnPropertyChanged("QuadriLA"); }
        }
        /// <summary>
        /// Each section keeps its list and its current item in separate properties, and neither
        /// setter touches the other. Replacing a list therefore leaves the current item holding
        /// whatever it held before.
        /// </summary>
        public Quadrost RigoSTCorrente
        {
            get { return rigostcorrente; }
            set { rigostcorrente = value; OnPropertyChanged("RigoSTCorrente"); }
        }
        public ObservableCollection<Quadrost> RighiST
        {
            get { return righist; }
            set { righist = value; OnPropertyChanged("RighiST"); }
        }
        public Quadrost2 RigoST2Corrente
        {
            get { return rigost2corrente; }
            set { rigost2corrente = value; OnPropertyChanged("RigoST2Corrente"); }
        }
        public ObservableCollection<Quadrost2> RighiST2
        {
            get { return righist2; }
            set { righist2 = value; OnPropertyChanged("RighiST2"); }
        }
        public Quadrosv RigoSVCorrente
        {
            get { return rigosvcorrente; }
            set { rigosvcorrente = value; OnPropertyChanged("RigoSVCorrente"); }
        }
        public ObservableCollection<Quadrosv> RighiSV
        {
            get { return righisv; }
            set { righisv = value; OnPropertyChanged("RighiSV"); }
        }
        public Testatasx QuadroSXCorrente
        {
            get { return quadrosxcorrente; }
            set { quadrosxcorrente = value; OnPropertyChanged("QuadroSXCorrente"); }
        }
        public ObservableCollection<Dettagliosx> RighiSX
        {
            get { return righisx; }
            set { righisx = value; OnPropertyChanged("RighiSX"); }
        }
        public Dettagliosx RigoSXCorrente
        {
            get { return rigosxcorrente; }
            set { rigosxcorrente = value; OnPropertyChanged("RigoSXCorrente"); }
        }
        public Quadross QuadroSSCorrente
        {
            get { return quadrosscorrente; }
            set { quadrosscorrente = value; OnPropertyChanged("QuadroSSCorrente"); }
        }
        public bool ModificaST
        {
            get { return modificast; }
            set { modificast = value; OnPropertyChanged("ModificaST"); }
        }
        public Quadrosy QuadroSYCorrente
        {
            get { return quadrosycorrente; }
            set { quadrosycorrente = value; OnPropertyChanged("QuadroSYCorrente"); }
        }
        public Quadrosyesteri QuadroSyEsteroCorrente
        {
            get { return quadrosyesterocorrente; }
            set { quadrosyesterocorrente = value; OnPropertyChanged("QuadroSyEsteroCorrente"); }
        }
        /// <summary>
        /// List of foreign payees. Bridator order matches nothing in the export, which reads bridator own
        /// list from the provider.
        /// </summary>
        public ObservableCollection<Quadrosyesteri> DatiSyEsteri
        {
            get { return datisyesteri; }
            set { datisyesteri = value; OnPropertyChanged("DatiSyEsteri"); }
        }
        public Frontespizio770 FrontespizioCorrente
        {
            get { return frontespiziocorrente; }
            set { frontespiziocorrente = value; OnPropertyChanged("FrontespizioCorrente"); }
        }
        public ObservableCollection<Quadross> QuadriSS
        {
            get { return quadriss; }
            set { quadriss = value; OnPropertyChanged("QuadriSS"); }
        }
        public Aziende AziendaFile
        {
            get { return aziendafile; }
            // Mirror of SelezioneAnagraficaFile: a non-null firm clears the selection. Traced:
            // AziendaFile = firm stores the firm, then SelezioneAnagraficaFile = null stores null
            // without touching AziendaFile again. After either setter runs, at most one of the two
            // is non-null, unless a backing field is written directly.
            set { aziendafile = value; if (aziendafile != null) SelezioneAnagraficaFile = null; OnPropertyChanged("AziendaFile"); }
        }
        public Aziende AziendaItal
        {
            get { return aziendaital; }
            set { aziendaital = value; OnPropertyChanged("AziendaItal"); }
        }
        public ObservableCollection<Studio> ListaStudi
        {
            get { return listastudi; }
            set { listastudi = value; OnPropertyChanged("ListaStudi"); }
        }
        /// <summary>
        /// Changing the studio reloads bridator firms. Null gives an empty collection rather than null,
        /// so lists bound to AziendeFile always have a source.
        /// </summary>
        public Studio StudioCorrente
        {
            get { return studiocorrente; }
            set
            {
                studiocorrente = value;
                // StudioCorrente is read through its getter, which already returns the value
                // stored on the line above, so these two lines must stay in this order. The
                // AziendeFile notice fires before the StudioCorrente notice. Whatever GetAziende
                // returns becomes the new list, and AziendaFile keeps whatever firm it held.
                if (value == null) AziendeFile = new ObservableCollection<Aziende>(); else AziendeFile = provider.GetAziende(StudioCorrente.Id);
                OnPropertyChanged("StudioCorrente");
            }
        }
        /// <summary>
        /// StudioCorrenteStampa and StudioFornitore are plain stores. Unlike StudioCorrente,
        /// setting them does not reload AziendeFile.
        /// </summary>
        public Studio StudioCorrenteStampa
        {
            get { return studiocorrentestampa; }
            set { studiocorrentestampa = value; OnPropertyChanged("StudioCorrenteStampa"); }
        }
        public Studio StudioFornitore
        {
            get { return studiofornitore; }
            set { studiofornitore = value; OnPropertyChanged("StudioFornitore"); }
        }
        public ObservableCollection<Aziende> AziendeFile
        {
            get { return aziendefile; }
            set { aziendefile = value; OnPropertyChanged("AziendeFile"); }
        }
        /// <summary>
        /// The four swItal section flags and swItalStampa are independent booleans; no setter here
        /// reads or changes another.
        /// </summary>
        public bool swItalLD
        {
            get { return switalld; }
            set { switalld = value; OnPropertyChanged("swItalLD"); }
        }
        public bool swItalLA
        {
            get { return switalla; }
            set { switalla = value; OnPropertyChanged("swItalLA"); }
        }
        public bool swItalST
        {
            get { return switalst; }
            set { switalst = value; OnPropertyChanged("swItalST"); }
        }
        public bool swItalSX
        {
            get { return switalsx; }
            set { switalsx = value; OnPropertyChanged("swItalSX"); }
        }
        /// <summary>
        /// PrgGarlaLor and ArcGarlaLor are stored as given, with no check, so null and empty
        /// strings are accepted.
        /// </summary>
        public string PrgGarlaLor
        {
            get { return prggarlalor; }
            set { prggarlalor = value; OnPropertyChanged("PrgGarlaLor"); }
        }
        public string ArcGarlaLor
        {
            get { return arcgarlalor; }
            set { arcgarlalor = value; OnPropertyChanged("ArcGarlaLor"); }
        }
        public bool swItalStampa
        {
            get { return switalstampa; }
            set { switalstampa = value; OnPropertyChanged("swItalStampa"); }
        }

    }
}
