/*
 * Manages resource types and their features for a WPF page: the constructor fills fixed lookup
 * lists and loads services, CTR hotels and colours from the provider, and CaricaTR loads the types
 * and wraps them in a filterable view. Editing pages are pushed onto and popped from the ListaUC
 * stack through InfoPage, and Esci shows the "Caratteristiche" button again whenever the type page
 * is back on top. Each command works on the shared TRCorrente or TRCCorrente. Saves first check
 * duplicates against the in-memory lists and then go to the provider. ListaUC and Pannello must be
 * assigned, and CaricaTR must run, before navigation, filtering or saving.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Globalization;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Input;
using Controlli;
using Controlli.Command;
using Libreria;
using Libreria.GestioneTabelle;
using TipologieRisorse.DataAccess;
using TipologieRisorse.Model;

namespace TipologieRisorse.VVModel
{
    // ViewModel UserControl TipologieRisorse

    public class TipologieRisorseVVM : ZENRELORModel
    {
        #region Dichiarazioni

        ObservableCollection<Tabelle> aree;
        ObservableCollection<Tabelle> areerisorse;
        Tabelle areacorrente;
        /// <summary>
        /// Navigation stack of pages, with the visible page on top. VediPage and EsciPage change
        /// it, and Esci peeks at it right after popping.
        /// </summary>
        public Stack<UserControl> ListaUC;

        /// <summary>
        /// A new double is 0, so the panel height starts at zero.
        /// </summary>
        double altezzapannello = new double();
        string descrizionetrfiltro;
        Tipologierisorse trcorrente;
        ObservableCollection<Tabelle> listatipi;
        ObservableCollection<Servizi> listaservizi;
        ObservableCollection<CTRHotel> listactrhotel;
        ObservableCollection<Tipologierisorse> listatr;
        Tipologierisorsecaratteristiche trccorrente;
        ObservableCollection<Tipologierisorsecaratteristiche> listatrc;
        ObservableCollection<Caratteristicherisorse> listacaratteristiche;
        /// <summary>
        /// Stays null until CaricaTR builds it over ListaTR, and it is rebuilt each time ListaTR is
        /// reloaded.
        /// </summary>
        public ICollectionView ListaTRView;
        readonly TipologieRisorseProvider provider;
        bool swcambiocodice;
        ObservableCollection<Tabelle> listacolori;
        ObservableCollection<Tabelle> listatipiprezzo;
        ObservableCollection<Tipologierisorse> listatipologiesostitutive;
        ObservableCollection<TipologierisorseAccorpabili> listatipologierisorseaccorpabili;

        public ObservableCollection<Tabelle> Aree
        {
            get { return aree; }
            set { aree = value; OnPropertyChanged("Aree"); }
        }
        public ObservableCollection<Tabelle> AreeRisorse
        {
            get { return areerisorse; }
            set { areerisorse = value; OnPropertyChanged("AreeRisorse"); }
        }
        public Tabelle AreaCorrente
        {
            get { return areacorrente; }
            set { areacorrente = value; OnPropertyChanged("AreaCorrente"); }
        }

        /// <summary>
        /// Every method that shows, hides or fills the panel dereferences it, so it must be set
        /// from outside before CreaPannelloTR or any navigation.
        /// </summary>
        public PannelloBottoni Pannello { get; set; }

        public DelegateCommand ChiudiCommand { get; private set; }
        public DelegateCommand EsciCommand { get; private set; }

        public DelegateCommand NuovoTRCommand { get; private set; }
        public DelegateCommand AggiornaTRCommand { get; private set; }
        public DelegateCommand CancellaTRCommand { get; private set; }

        public DelegateCommand NuovoTRCCommand { get; private set; }
        public DelegateCommand AggiornaTRCCommand { get; private set; }
        public DelegateCommand CancellaTRCCommand { get; private set; }

        public double AltezzaPannello
        {
            get { return altezzapannello; }
            set { altezzapannello = value; OnPropertyChanged("AltezzaPannello"); }
        }

        public string DescrizioneTRFiltro
        {
            get { return descrizionetrfiltro; }
            // Assigning Filter makes the view re-run ListaTRFiltroDati on every item. This setter
            // throws if CaricaTR has not created ListaTRView yet.
            set { descrizionetrfiltro = value; ListaTRView.Filter = ListaTRFiltroDati; OnPropertyChanged("DescrizioneTRFiltro"); }
        }

        public ObservableCollection<Tabelle> ListaTipi
        {
            get { return listatipi; }
            set { listatipi = value; OnPropertyChanged("ListaTipi"); }
        }

        public Tipologierisorse TRCorrente
        {
            get { return trcorrente; }
            set { trcorrente = value; OnPropertyChanged("TRCorrente"); }
        }

        public ObservableCollection<Servizi> ListaServizi
        {
            get { return listaservizi; }
            set { listaservizi = value; OnPropertyChanged("ListaServizi"); }
        }

        public ObservableCollection<CTRHotel> ListaCtrHotel
        {
            get { return listactrhotel; }
            set { listactrhotel = value; OnPropertyChanged("ListaCtrHotel"); }
        }

        public ObservableCollection<Tipologierisorse> ListaTR
        {
            get { return listatr; }
            set { listatr = value; OnPropertyChanged("ListaTR"); }
        }

        public Tipologierisorsecaratteristiche TRCCorrente
        {
            get { return trccorrente; }
            set { trccorrente = value; OnPropertyChanged("TRCCorrente"); }
        }

        public ObservableCollection<Tipologierisorsecaratteristiche> ListaTRC
        {
            get { return listatrc; }
            set { listatrc = value; OnPropertyChanged("ListaTRC"); }
        }

        public ObservableCollection<Caratteristicherisorse> ListaCaratteristiche
        {
            get { return listacaratteristiche; }
            set { listacaratteristiche = value; OnPropertyChanged("ListaCaratteristiche"); }
        }

        public bool swCambioCodice
        {
            get { return swcambiocodice; }
            set { swcambiocodice = value; OnPropertyChanged("swCambioCodice"); }
        }

        public ObservableCollection<Tabelle> ListaColori
        {
            get { return listacolori; }
            set { listacolori = value; OnPropertyChanged("ListaColori"); }
        }

        public ObservableCollection<Tabelle> ListaTipiPrezzo
        {
            get { return listatipiprezzo; }
            set { listatipiprezzo = value; OnPropertyChanged("ListaTipiPrezzo"); }
        }

        public ObservableCollection<Tipologierisorse> ListaTipologieSostitutive
        {
            get { return listatipologiesostitutive; }
            set { listatipologiesostitutive = value; OnPropertyChanged("ListaTipologieSostitutive"); }
        }

        public ObservableCollection<TipologierisorseAccorpabili> ListaTipologierisorseAccorpabili
        {
            get { return listatipologierisorseaccorpabili; }
            set { listatipologierisorseaccorpabili = value; OnPropertyChanged("ListaTipologierisorseAccorpabili"); }
        }

        #endregion

        #region Costruttore

        public TipologieRisorseVVM(TipologieRisorseProvider provider)
        {
            this.provider = provider;

            // The field is always null at this point in a new instance, so this block always runs.
            // The codes C, A, R and O are the ones the Tipo checks and TipoRisorsaConverter use.
            if (ListaTipi == null)
            {
                ListaTipi = new ObservableCollection<Tabelle>();
                ListaTipi.Add(new Tabelle() { Id = 1, Codice = "C", Descrizione = "Camere" });
                ListaTipi.Add(new Tabelle() { Id = 2, Codice = "A", Descrizione = "Allotments" });
                ListaTipi.Add(new Tabelle() { Id = 3, Codice = "R", Descrizione = "Risorse" });
                ListaTipi.Add(new Tabelle() { Id = 4, Codice = "O", Descrizione = "Aree comuni" });
            }

            ListaTipiPrezzo = new ObservableCollection<Tabelle>();
            ListaTipiPrezzo.Add(new Tabelle() { Id = 1, Codice = "F", Descrizione = "FINITO" });
            ListaTipiPrezzo.Add(new Tabelle() { Id = 2, Codice = "D", Descrizione = "DERIVATO" });
            ListaTipiPrezzo.Add(new Tabelle() { Id = 3, Codice = "C", Descrizione = "CALCOLATO DA OSPITI" });
            // Services and CTR hotels are loaded only once, here, and are never reloaded by this
            // class.
            ListaServizi = this.provider.GetCaricaServizi();
            ListaCtrHotel = this.provider.GetCaricaLH();

            EsciCommand = new DelegateCommand(o => Esci(), o => true);
            ChiudiCommand = new DelegateCommand(o => Chiudi(), o => true);

            NuovoTRCommand = new DelegateCommand(o => NuovoTR(), o => true);
            // Saving is enabled only while a current type exists and reports itself valid, and
            // deleting only once it has a non-zero Id.
            AggiornaTRCommand = new DelegateCommand(o => AggiornaTR(), o => CanAggiornaTR());
            CancellaTRCommand = new DelegateCommand(o => CancellaTR(), o => CanCancellaTR());

            NuovoTRCCommand = new DelegateCommand(o => NuovoTRC(), o => true);
            AggiornaTRCCommand = new DelegateCommand(o => AggiornaTRC(), o => CanAggiornaTRC());
            CancellaTRCCommand = new DelegateCommand(o => CancellaTRC(), o => CanCancellaTRC());

            ListaColori = this.provider.GetColori();
        }

        // La funzione seguente serve esclusivamente per POTER filtrare per parte della descrizione della tipologia
        private bool ListaTRFiltroDati(object item)
        {
            // A null filter text hides every item. Otherwise the match is a case-insensitive
            // substring test: the filter "dop" upper-cases to "DOP" and matches "Camera Doppia".
            Tipologierisorse tmp = (Tipologierisorse)item;
            if (tmp == null || DescrizioneTRFiltro == null)
                return false;
            else
                return tmp.Descrizione.ToUpper().Contains(DescrizioneTRFiltro.ToUpper());
        }

        #endregion

        #region Metodi Publici

        public void CaricaTR()
        {
            // A new collection replaces the old one, so the default view is fetched again; the old
            // view would still point at the previous list.
            ListaTR = provider.GetCaricaTR();

            ListaTRView = CollectionViewSource.GetDefaultView(ListaTR);
        }

        public void NuovoTR()
        {
            // New types start as kind C with these flags preset; Id stays 0, which later code
            // reads as "not yet saved".
            TRCorrente = new Tipologierisorse();
            TRCorrente.Tipo = "C";
            TRCorrente.swCodiceTipo = true;
            TRCorrente.swOverbooking = false;
            TRCorrente.swStampaLibroScarico = false;
            VediPageTRVisualizza();
        }

        public void VediPageTRVisualizza()
        {
            // A type cannot be bridator own substitute, so once saved it is removed from the list; a
            // new record (Id 0) sees every loaded type.
            ListaTipologieSostitutive = new ObservableCollection<Tipologierisorse>(ListaTR);
            // Example: with loaded Ids 1, 2 and 3 and a current type with Id 2, the substitute
            // list holds only 1 and 3.
            if (TRCorrente != null && TRCorrente.Id != 0)
                ListaTipologieSostitutive = new ObservableCollection<Tipologierisorse>(ListaTR.Where(x => x.Id != TRCorrente.Id));

            // The page is pushed first and the panel is shown afterwards. Only saved types of a
            // kind other than R or O get the features button.
            InfoPage.VediPage<UCTipologieRisorse>(ListaUC, this);
            if (TRCorrente.Id != 0 && TRCorrente.Tipo != "R" && TRCorrente.Tipo != "O")
            {
                Pannello.Visibility = Visibility.Visible;
                Pannello.AbilitaBottone("Caratteristiche");
            }
        }

        bool CanAggiornaTR()
        {
            if (TRCorrente == null) return false;
            else return TRCorrente.IsValid;
        }

        public void AggiornaTR()
        {
            // Checks run only when ListaTR is loaded. The code check applies only to new records:
            // an existing C with code "DBL" blocks a new C "DBL", while an A "DBL" is allowed.
            if (ListaTR != null)
            {
                if (TRCorrente.Id == 0)
                {
                    if (ListaTR.Where(z => z.Tipo == TRCorrente.Tipo && z.Codice == TRCorrente.Codice).Count() > 0)
                    {
                        MessageBox.Show("Attenzione esiste già questo codice per questo tipo.", InfoGlobali.TitoloMessaggio);
                        return;
                    }
                }
                // Only one type may carry the price-base flag. The current record is excluded by
                // Id, so saving it again with the flag still set passes.
                if (TRCorrente.swPrezzoBase == true && ListaTR.FirstOrDefault(x => x.swPrezzoBase == true && x.Id != TRCorrente.Id) != null)
                {
                    MessageBox.Show("Attenzione esiste già la tipologia contrassegnata come prezzo base!", InfoGlobali.TitoloMessaggio);
                    return;
                }
            }
            provider.AggiornaTR(TRCorrente);
            // After a save, kinds other than R and O stay on the page with the features button
            // enabled; R and O go straight back to the previous page.
            if (TRCorrente.Tipo != "R" && TRCorrente.Tipo != "O")
            {
                Pannello.Visibility = Visibility.Visible;
                Pannello.AbilitaBottone("Caratteristiche");
            }
            else
                Esci();
        }

        bool CanCancellaTR()
        {
            if (TRCorrente == null) return false;
            else return (TRCorrente.Id != 0);
        }

        /// <summary>
        /// The provider is called only after the user confirms, and then the page is left.
        /// </summary>
        void CancellaTR()
        {
            // The default button is No, so pressing Enter does not delete; the provider deletes
            // the type together with bridator linked tables.
            if (MessageBox.Show("Confermi la cancellazione della tipologia risorse e di tutte le tabelle collegate?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo,
                MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            provider.CancellaTR(TRCorrente);
            Esci();
        }

        /// <summary>
        /// Reads TRCorrente.Id, so it throws if no current type is set.
        /// </summary>
        public void CaricaTRC()
        {
            // Requires TRCorrente to be set; features are loaded for bridator Id.
            ListaTRC = provider.GetCaricaTRC(TRCorrente.Id);
        }

        public void NuovoTRC()
        {
            // The new feature is linked to the current type; its own Id stays 0, marking it new
            // for AggiornaTRC.
            TRCCorrente = new Tipologierisorsecaratteristiche();
            TRCCorrente.IdTipologiaRisorsa = TRCorrente.Id;
            VediPageTRCVisualizza();
        }

        public void VediPageTRCVisualizza()
        {
            InfoPage.VediPage<UCTipologieRisorseCaratteristiche>(ListaUC, this);
        }

        bool CanAggiornaTRC()
        {
            // Save becomes available only once a feature has been chosen, that is, when
            // IdCaratteristicaRisorsa is not zero.
            if (TRCCorrente == null) return false;
            else return TRCCorrente.IdCaratteristicaRisorsa != 0;
        }

        public void AggiornaTRC()
        {
            if (ListaTRC != null)
            {
                if (TRCCorrente.Id == 0)
                {
                    // ListaTRC holds only the current type's features, as CaricaTRC loads them by
                    // TRCorrente.Id. So the check stops the same feature from being added twice to
                    // one type.
                    if (ListaTRC.Where(z => z.IdCaratteristicaRisorsa == TRCCorrente.IdCaratteristicaRisorsa).Count() > 0)
                    {
                        MessageBox.Show("Attenzione esiste già questa caratteristica per questa tipologia risorsa.", InfoGlobali.TitoloMessaggio);
                        return;
                    }
                }
            }
            provider.AggiornaTRC(TRCCorrente);
            // Saving always returns to the previous page, unlike AggiornaTR.
            Esci();
        }

        bool CanCancellaTRC()
        {
            if (TRCCorrente == null) return false;
            else return TRCCorrente.Id != 0;
        }

        /// <summary>
        /// Same confirm-then-delete flow as CancellaTR, with No as the default button; afterwards
        /// the page is left.
        /// </summary>
        void CancellaTRC()
        {
            if (MessageBox.Show("Confermi la cancellazione della caratteristica?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo,
                MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            provider.CancellaTRC(TRCCorrente);
            Esci();
        }

        void Chiudi()
        {
            // Closes the whole hosting page by its name rather than popping one level.
            InfoGlobali.ChiudiPagina("TipologieRisorse");
        }

        public void Esci()
        {
            // After the pop the stack must still hold a page, or Peek throws
            // InvalidOperationException.
            InfoPage.EsciPage(ListaUC);
            UserControl uc = ListaUC.Peek();
            // RichiamoPannelloTR hides the panel when it opens the features page, so returning to
            // the type page shows it again here.
            if (uc is UCTipologieRisorse)
            {
                Pannello.Visibility = Visibility.Visible;
                Pannello.AbilitaBottone("Caratteristiche");
            }
        }

        internal void Accorpa()
        {
            ListaTipologierisorseAccorpabili = new ObservableCollection<TipologierisorseAccorpabili>();
            // Candidates are the other types of kind A or C. With Ids 1 (C), 2 (R) and 3 (A) and
            // the current type Id 1, only 3 is offered.
            foreach (Tipologierisorse x in ListaTR.Where(x => x.Id != TRCorrente.Id && (x.Tipo == "A" || x.Tipo == "C")))
                ListaTipologierisorseAccorpabili.Add(new TipologierisorseAccorpabili(x));

            WPFTipologieRisorseAccorpa wpfAccorpa = new WPFTipologieRisorseAccorpa(this);
            // The dialog is modal, so the Selezionato flags set in it are read only after it
            // closes.
            wpfAccorpa.ShowDialog();

            // Closing the dialog with nothing selected ends the operation without asking or
            // calling the provider.
            if (ListaTipologierisorseAccorpabili.Where(x => x.Selezionato).Count() == 0)
                return;

            if (MessageBox.Show("Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.OKCancel, MessageBoxImage.Question, MessageBoxResult.OK) == MessageBoxResult.Cancel)
                return;

            Mouse.OverrideCursor = Cursors.Wait;
            // Each selected Id is passed to the provider together with the current type's Id, one
            // call per selection, with the wait cursor shown meanwhile.
            foreach (TipologierisorseAccorpabili x in ListaTipologierisorseAccorpabili.Where(x => x.Selezionato))
                provider.Accorpa(x.Id, TRCorrente.Id);
            Mouse.OverrideCursor = Cursors.Arrow;
            MessageBox.Show("Operazione Completata");

            Esci();

        }

        #endregion

        #region Gestione tipologierisorse caratteristiche

        public void CreaPannelloTR()
        {
            // Clears and hides the panel and adds the single features button;
            // VediPageTRVisualizza, AggiornaTR and Esci make it visible later.
            Pannello.Svuota();
            Pannello.Visibility = Visibility.Collapsed;

            Pannello.AggiungiBottone("Caratteristiche", RichiamoPannelloTR);
        }

        void RichiamoPannelloTR()
        {
            // Features are fetched only on the first open and reused afterwards, so later changes
            // are not reloaded here.
            if (ListaCaratteristiche == null)
                ListaCaratteristiche = provider.GetCaricaCaratteristiche();
            Pannello.Visibility = Visibility.Collapsed;
            InfoPage.VediPage<UCTipologieRisorseCaratteristicheVisualizza>(ListaUC, this);
        }

        #endregion

        #region Aree

        internal void GetAree()
        {
            // Reloads all areas each time the dialog opens; AreaCorrente is set only when the type
            // already has a stored area.
            Aree = provider.GetAree();

            // The area of a type is looked up by bridator Codice, and the stored Descrizione holds the
            // area code, which is then matched against Aree.Codice.
            Tabelle arearis = provider.GetAreaRisorsa(TRCorrente.Codice);
            if (arearis != null)
                AreaCorrente = Aree.FirstOrDefault(x => x.Codice == arearis.Descrizione);

            // The dialog is modal and gets this view model, so it works on Aree, AreaCorrente and
            // TRCorrente directly.
            WPFArea wpfArea = new WPFArea(this);
            wpfArea.WindowStartupLocation = WindowStartupLocation.CenterScreen;
            wpfArea.ShowDialog();
        }

        internal void AssegnaArea(string value)
        {
            // Stores the pair in the same shape GetAree reads: the type's Codice, with the area
            // code in Descrizione.
            Tabelle tabella = new Tabelle()
            {
                Codice = TRCorrente.Codice,
                Descrizione = value
            };
            provider.AggiornaAreaRisorsa(tabella);
        }

        internal void NuovaArea(string value)
        {
            // Builds the same Codice/Descrizione pair as AssegnaArea but sends it to AggiornaArea
            // instead.
            Tabelle tabella = new Tabelle()
            {
                Codice = TRCorrente.Codice,
                Descrizione = value
            };
            provider.AggiornaArea(tabella);
        }

        #endregion
        internal void GestioneDescrizioneDettaglio()
        {
            // Only saved types have a detailed description, so a new record does nothing.
            if (TRCorrente.Id == 0) return;
            WPFDettaglio wpfDettaglio = new WPFDettaglio(this);
            wpfDettaglio.ShowDialog();
            // A dialog closed without setting DialogResult leaves it null, and that is treated
            // like OK: the description is saved unless the result is explicitly false.
            if (wpfDettaglio.DialogResult == null || wpfDettaglio.DialogResult == true)
            {                
                provider.AggiornaDescrizioneDettagliata(TRCorrente);
                return;
            }
                
        }
    } // fine classe

    // Classi di conversione

    public class TipoRisorsaConverter : IValueConverter
    {
        /// <summary>
        /// Maps the one-letter kind code to bridator label; an unknown code or null gives null, and
        /// ConvertBack always returns null, so the binding is display-only.
        /// </summary>
        public object Convert(object value, Type targetType, object parameter, CultureInfo culture)
        {
            if (value == null) return null;
            else
            {
                // ToString lets any value whose text is one of the four codes map; any other text
                // falls through to null.
                switch (value.ToString())
                {
                    case "C":
                        return "CAMERE";
                    case "A":
                        return "ALLOTMENTS";
                    case "R":
                        return "RISORSE";
                    case "O":
                        return "AREE COMUNI";
                }
                return null;
            }
        }

        public object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture)
        {
            return null;
        }
    }
}
