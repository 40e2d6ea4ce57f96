/*
 * Runs the screens for contribution sectors in a WPF application. It covers the sector list, an
 * editor for one sector with its dated rate rows (SettoriContributi), the sector's qualifications
 * (Qualifiche) with their own dated rate rows and linked bodies, and export or import of a whole
 * sector as a zip of XML files. Pages are opened and closed through Libreria.InfoPage on the
 * shared ListaUC stack, and each page is handed this same object. The "current" properties
 * (SettoreCorrente, QualificaCorrente and the rate rows) are the state all pages share, and most
 * methods read SettoreCorrente.Id, so a sector must be chosen first. Each group of commands is
 * created when its page is shown and disposed when that page is left, so the matching VediPage
 * call has to come before the Esci call.
 */
using System;
using System.ComponentModel;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows.Controls;
using System.IO;
using System.Xml.Serialization;
using Controlli.Command;
using Libreria.GestioneTabelle;
using SettoriContributivi.DataAccess;
using SettoriContributivi.Model;
using System.Windows;
using Microsoft.Win32;
using System.Windows.Data;
using System.Collections.Generic;

namespace SettoriContributivi.VVModel
{
  /// <summary>
  /// Every read and write of data goes through the provider given to the constructor. Property
  /// setters raise PropertyChanged so bound pages follow the current selection.
  /// </summary>
  public class SettoriContributiviVVM: INotifyPropertyChanged
   {

        #region Proprieta' Viste
        /// <summary>
        /// The five fields below are the inputs for VariazioneAliquota: the start date, the
        /// contribution chosen (an Id from ContributiVariazione), and the old and new values,
        /// either of which may be null.
        /// </summary>
        private DateTime decorrenzavariazione;
        public DateTime DecorrenzaVariazione { get => decorrenzavariazione; set { decorrenzavariazione = value; OnPropertyChanged("DecorrenzaVariazione"); } }
        private Int32? contributovariazione;
        public Int32? ContributoVariazione { get => contributovariazione; set { contributovariazione = value; OnPropertyChanged("ContributoVariazione"); } }
        private Decimal? vecchiovalorevariazione;
        public Decimal? VecchioValoreVariazione { get => vecchiovalorevariazione; set { vecchiovalorevariazione = value; OnPropertyChanged("VecchioValoreVariazione"); } }
        private Decimal? nuovovalorevariazione;
        public Decimal? NuovoValoreVariazione { get => nuovovalorevariazione; set { nuovovalorevariazione = value; OnPropertyChanged("NuovoValoreVariazione"); } }
        private ObservableCollection<Tabelle> contributivariazione;
        public ObservableCollection<Tabelle> ContributiVariazione { get => contributivariazione; set { contributivariazione = value; OnPropertyChanged("ContributiVariazione"); } }

        #endregion

        /// <summary>
        /// These stay null until VediPageGestione first runs, and EsciPageGestione disposes them,
        /// so the sector page must be open while they are used.
        /// </summary>
        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }
        public DelegateCommand AggiornaSettoriContributiCommand { get; private set; }
        /// <summary>
        /// Sends one rate change for the current sector to the provider, passing the nullable old
        /// and new values as they are. Any result the provider gives is ignored here.
        /// </summary>
        internal void VariazioneAliquota() {
            // ContributoVariazione must be selected before this runs, since .Value throws when it
            // is null. Bridator value is one of the Ids 1–9 listed in ContributiVariazione.
            provider.VariazioneAliquota(SettoreCorrente.Id, ContributoVariazione.Value, DecorrenzaVariazione, VecchioValoreVariazione, NuovoValoreVariazione);
        }

        /// <summary>
        /// Together with AggiornaSettoriContributiCommand, these are created in VediPageGestione
        /// and act on SettoriContributiCorrente.
        /// </summary>
        public DelegateCommand CancellaSettoriContributiCommand { get; private set; }
        public DelegateCommand DuplicaSettoriContributiCommand { get; private set; }
        /// <summary>
        /// The three qualification commands are rebuilt on each call to VediPageQualifiche and
        /// disposed in EsciPageQualificheGestione.
        /// </summary>
        public DelegateCommand AggiornaQualificheCommand { get; private set; }
        public DelegateCommand CancellaQualificheCommand { get; private set; }
        public DelegateCommand DuplicaQualificheCommand { get; private set; }
        
        /// <summary>
        /// The three qualification-rate commands are rebuilt in VediPageQualificheContributi and
        /// disposed in EsciPageQualificheContributi.
        /// </summary>
        public DelegateCommand AggiornaQualificheContributiCommand { get; private set; }
        public DelegateCommand CancellaQualificheContributiCommand { get; private set; }
        public DelegateCommand DuplicaQualificheContributiCommand { get; private set; }
        public event PropertyChangedEventHandler PropertyChanged;
        /// <summary>
        /// Must be assigned before CreaPannello runs, because that method clears it and fills it
        /// with the section buttons.
        /// </summary>
        public Controlli.PannelloBottoni Pannello { get; set; }
        /// <summary>
        /// The same stack is passed to every VediPage, CambiaPage and EsciPage call, so the pages
        /// this object opens are tracked in one place.
        /// </summary>
        public Stack<UserControl> ListaUC = new();
        private double altezzapannello;
        public double AltezzaPannello { get => altezzapannello; set { altezzapannello = value; OnPropertyChanged("AltezzaPannello"); } }
        /// <summary>
        /// The sector being edited. Aggiungi sets it to a new instance and Modifica sets it to the
        /// chosen item, and most later methods read its Id.
        /// </summary>
        private Settori settorecorrente;
        public Settori SettoreCorrente { get => settorecorrente; set { settorecorrente = value; OnPropertyChanged("SettoreCorrente"); } }

        /// <summary>
        /// The rate row shown in the editor. Its Id decides whether delete and duplicate are
        /// enabled: 0 means it is not yet saved.
        /// </summary>
        private SettoriContributi settoricontributicorrente;
        public SettoriContributi SettoriContributiCorrente { get => settoricontributicorrente; set { settoricontributicorrente = value; OnPropertyChanged("SettoriContributiCorrente"); } }
        
        private Qualifiche qualificacorrente;
        public Qualifiche QualificaCorrente { get => qualificacorrente; set { qualificacorrente = value; OnPropertyChanged("QualificaCorrente"); } }
        
        /// <summary>
        /// The data-access object supplied at construction. It is the only path to stored data in
        /// this class.
        /// </summary>
        private SettoriContributiviProvider provider;
        /// <summary>
        /// The setter is private and raises no notification. AggiornaStato raises
        /// "ListaSettoriContributivi" by hand after the list is reloaded.
        /// </summary>
        public ObservableCollection<Settori> ListaSettoriContributivi { get; private set; }

        /// <summary>
        /// Lookup lists. Four are read from GestoreTabelle in the constructor, and the minimum and
        /// sickness types are built in code.
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipiSettori { get; set; }
        public ObservableCollection<Tabelle> ListaQualificheAssicurative { get; set; }
        public ObservableCollection<Tabelle> ListaTipiContribuzione { get; set; }
        public ObservableCollection<Tabelle> ListaTipiMinimale { get; set; }
        public ObservableCollection<Tabelle> ListaTipiMalattia { get; set; }
        public ObservableCollection<Tabelle> ListaCodiciEnpals { get; set; }

        /// <summary>
        /// The row picked by date in the rate-row selector. VisualizzaSettoriContributi copies it
        /// into SettoriContributiCorrente, and CaricaSettoriContributi sets both to the same row.
        /// </summary>
        private SettoriContributi decorrenzasettoricontributicorrente;
        public SettoriContributi DecorrenzaSettoriContributiCorrente { get => decorrenzasettoricontributicorrente; set { decorrenzasettoricontributicorrente = value; OnPropertyChanged("DecorrenzaSettoriContributiCorrente"); } }

        private ObservableCollection<SettoriContributi> listasettoricontributi;
        public ObservableCollection<SettoriContributi> ListaSettoriContributi { get => listasettoricontributi; set { listasettoricontributi = value; OnPropertyChanged("ListaSettoriContributi"); } }

        private ObservableCollection<Qualifiche> listaqualifiche;
        public ObservableCollection<Qualifiche> ListaQualifiche { get => listaqualifiche; set { listaqualifiche = value; OnPropertyChanged("ListaQualifiche"); } }
        /// <summary>
        /// The default view over ListaQualifiche, rebuilt on every CaricaQualifiche. It must exist
        /// before FiltroQualifiche is set, because the setter writes its Filter.
        /// </summary>
        public System.ComponentModel.ICollectionView ListaQualificheView;
        /// <summary>
        /// This private property is only the backing store of FiltroQualifiche.
        /// </summary>
        private string filtroqualifiche { get; set; }
        /// <summary>
        /// Assigning Filter makes the view evaluate every row again. The same predicate can be
        /// reassigned each time because it reads FiltroQualifiche when it runs.
        /// </summary>
        public string FiltroQualifiche { get => filtroqualifiche; set { filtroqualifiche = value; ListaQualificheView.Filter = new Predicate<object>(ListaQualificheViewFiltro); OnPropertyChanged("FiltroQualifiche"); } }

        private ObservableCollection<QualificheContributi> listaqualifichecontributi;
        public ObservableCollection<QualificheContributi> ListaQualificheContributi { get => listaqualifichecontributi; set { listaqualifichecontributi = value; OnPropertyChanged("ListaQualificheContributi"); } }

        /// <summary>
        /// The qualification rate row open in its editor. DecorrenzaQualificheContributiCorrente
        /// below plays the date-picker role, as the sector-level pair does.
        /// </summary>
        private QualificheContributi qualifichecontributicorrente;
        public QualificheContributi QualificheContributiCorrente { get => qualifichecontributicorrente; set { qualifichecontributicorrente = value; OnPropertyChanged("QualificheContributiCorrente"); } }
        
        private QualificheContributi decorrenzaqualifichecontributicorrente;
        public QualificheContributi DecorrenzaQualificheContributiCorrente { get => decorrenzaqualifichecontributicorrente; set { decorrenzaqualifichecontributicorrente = value; OnPropertyChanged("DecorrenzaQualificheContributiCorrente"); } }

        /// <summary>
        /// Bodies loaded by GetAltriEnti. The one chosen in EnteCorrente is what AggiungiEnte links
        /// to the current qualification.
        /// </summary>
        private ObservableCollection<Ritenuteenti> listaenti;
        public ObservableCollection<Ritenuteenti> ListaEnti { get => listaenti; set { listaenti = value; OnPropertyChanged("ListaEnti"); } }

        private Ritenuteenti entecorrente;
        public Ritenuteenti EnteCorrente { get => entecorrente; set { entecorrente = value; OnPropertyChanged("EnteCorrente"); } }

        /// <summary>
        /// Passed to provider.Aggiorna to tell a new sector from an edited one. Aggiungi sets it to
        /// true and Modifica sets it to false.
        /// </summary>
        public bool NuovoItem = false;

        /// <summary>
        /// Loads the sector list, the list of bodies and the lookup tables from the provider and
        /// GestoreTabelle, then builds the fixed lists that are not stored anywhere.
        /// </summary>
        public SettoriContributiviVVM(SettoriContributiviProvider provider)
        {
            this.provider = provider;
            ListaSettoriContributivi = this.provider.GetSettoriContributivi();
            ListaEnti = this.provider.GetAltriEnti();
            ListaTipiSettori = GestoreTabelle.GetTabelle(30, OrdineTabelle.Descrizione);
            ListaQualificheAssicurative = GestoreTabelle.GetTabelle(32, OrdineTabelle.Codice);
            ListaTipiContribuzione = GestoreTabelle.GetTabelle(27, OrdineTabelle.Codice);
            ListaCodiciEnpals = GestoreTabelle.GetTabelle(26, OrdineTabelle.Nessuno);
            
            // The first entry is an empty Tabelle, so a blank choice comes before codes "1" to
            // "6". ListaTipiMalattia below starts the same way.
            ListaTipiMinimale = new ObservableCollection<Tabelle>();
            ListaTipiMinimale.Add(new Tabelle());
            ListaTipiMinimale.Add(new Tabelle { Codice = "1", Descrizione = "NORMALE" });
            ListaTipiMinimale.Add(new Tabelle { Codice = "2", Descrizione = "AGRICOLI" });
            ListaTipiMinimale.Add(new Tabelle { Codice = "3", Descrizione = "SOCI COOP." });
            ListaTipiMinimale.Add(new Tabelle { Codice = "4", Descrizione = "DIRIGENTI" });
            ListaTipiMinimale.Add(new Tabelle { Codice = "5", Descrizione = "AGRICOLI IMPIEGATI" });
            ListaTipiMinimale.Add(new Tabelle { Codice = "6", Descrizione = "AGRICOLI DIRIGENTE" });

            ListaTipiMalattia = new ObservableCollection<Tabelle>();
            ListaTipiMalattia.Add(new Tabelle());
            ListaTipiMalattia.Add(new Tabelle { Codice = "O", Descrizione = "OPERAI" });
            ListaTipiMalattia.Add(new Tabelle { Codice = "I", Descrizione = "IMPIEGATI" });
            ListaTipiMalattia.Add(new Tabelle { Codice = "M", Descrizione = "SOLO MATERNITA'" });
            ListaTipiMalattia.Add(new Tabelle { Codice = "N", Descrizione = "NON COMPETE LA MALATTIA" });

            // These entries carry an Id rather than a Codice, because the Id is what becomes
            // ContributoVariazione and is passed to provider.VariazioneAliquota.
            ContributiVariazione = new ObservableCollection<Tabelle>();
            ContributiVariazione.Add(new Tabelle { Id=1, Descrizione = "IVS" });
            ContributiVariazione.Add(new Tabelle { Id = 2, Descrizione = "DS" });
            ContributiVariazione.Add(new Tabelle { Id = 3, Descrizione = "TFR" });
            ContributiVariazione.Add(new Tabelle { Id = 4, Descrizione = "CUAF" });
            ContributiVariazione.Add(new Tabelle { Id = 5, Descrizione = "CIG" });
            ContributiVariazione.Add(new Tabelle { Id = 6, Descrizione = "MALATTIA" });
            ContributiVariazione.Add(new Tabelle { Id = 7, Descrizione = "MATERNITA'" });
            ContributiVariazione.Add(new Tabelle { Id = 8, Descrizione = "AGG. 1" });
            ContributiVariazione.Add(new Tabelle { Id = 9, Descrizione = "AGG. 2" });
        }
        #region Metodi
        /// <summary>
        /// Runs as the command's CanExecute, so it may be called many times. Each call clears
        /// IsDuplicate before reading IsValid, and no duplicate check is made for the sector
        /// itself.
        /// </summary>
        private bool AbilitaAggiornaCommand()
        {
            SettoreCorrente.IsDuplicate = false;
            var temp = SettoreCorrente.IsValid;   
            return temp;
        }
        /// <summary>
        /// Delete is allowed only for a sector that has already been saved, meaning its Id is not
        /// 0.
        /// </summary>
        private bool AbilitaCancellaCommand()
        {
            if (ControlloCommand()) return true;
            else return false;
        }
        private bool ControlloCommand()
        {
            if (SettoreCorrente.Id == 0) return false;
            else return true;
        }
        /// <summary>
        /// Needed because ListaSettoriContributivi has no notifying setter. Without this call a
        /// bound list would keep showing the old collection.
        /// </summary>
        private void AggiornaStato()
        {
            OnPropertyChanged("ListaSettoriContributivi");
        }
        protected void OnPropertyChanged(string propertyName) => PropertyChanged?.Invoke(this, new PropertyChangedEventArgs(propertyName));
        
        
        #endregion

        #region Comandi
        /// <summary>
        /// Starts a new sector with NuovoItem set to true so the provider treats it as new, then
        /// opens the editor page.
        /// </summary>
        public void Aggiungi()
        {
            SettoreCorrente = new();
            NuovoItem = true;
            VediPageGestione();
        }
        /// <summary>
        /// Edits the given sector in place. Changes are made to the same object that sits in
        /// ListaSettoriContributivi until the list is reloaded.
        /// </summary>
        public void Modifica(Settori item)
        {
            SettoreCorrente = item;
            NuovoItem = false; VediPageGestione();
        }
   
        /// <summary>
        /// Reloads the sector list from the provider, closes the page, and disposes the save and
        /// delete commands. After this, AggiornaCommand and CancellaCommand must not be used until
        /// VediPageGestione runs again.
        /// </summary>
        public void EsciPageGestione()
        {
            ListaSettoriContributivi = provider.GetSettoriContributivi(); Libreria.InfoPage.EsciPage(ListaUC);
            AggiornaCommand.Dispose(); CancellaCommand.Dispose();
        }
        /// <summary>
        /// Each call replaces all five sector-page commands with new objects bound to the current
        /// state.
        /// </summary>
        public void VediPageGestione()
        {
            AggiornaCommand = new DelegateCommand((o) => Aggiorna(), (o) => AbilitaAggiornaCommand());
            CancellaCommand = new DelegateCommand((o) => Cancella(), (o) => AbilitaCancellaCommand());
            AggiornaSettoriContributiCommand = new DelegateCommand((o) => AggiornaSettoriContributi(), (o) => AbilitaAggiornaSettoriContributiCommand());
            CancellaSettoriContributiCommand = new DelegateCommand((o) => CancellaSettoriContributi(), (o) => AbilitaCancellaSettoriContributiCommand());
            DuplicaSettoriContributiCommand = new DelegateCommand((o) => DuplicaSettoriContributi(), (o) => AbilitaDuplicaSettoriContributiCommand());
            // The page is shown once its commands stand, as its buttons bind them when it is made.
            Libreria.InfoPage.VediPage<UCSettoriContributiviGestione>(ListaUC, this);
        }
        /// <summary>
        /// Duplicating needs a saved row (non-null, Id not 0), the same rule that enables delete.
        /// </summary>
        private bool AbilitaDuplicaSettoriContributiCommand()
        {
            if (ControlloSettoriContributiCommand()) return true;
            else return false;
        }

        /// <summary>
        /// Enables saving a rate row only when it is valid and its Decorrenza is not already used
        /// in ListaSettoriContributi for this sector. IsDuplicate is reset and then set again on
        /// each call so the page can show why saving is blocked.
        /// </summary>
        private bool AbilitaAggiornaSettoriContributiCommand()
        {
            if (SettoriContributiCorrente is null) return false;
            else
            {
                SettoriContributiCorrente.IsDuplicate = false;
                // A rate row is a duplicate when another row for the same sector has the same
                // Decorrenza. Bridator own Id is excluded so that editing an existing row does not flag
                // itself. A new row has Id 0, so it collides with any saved row of that date.
                var duplicati = ListaSettoriContributi.Where(x => x.Decorrenza == SettoriContributiCorrente.Decorrenza && x.IdSettore == SettoreCorrente.Id && x.Id != SettoriContributiCorrente.Id).Count();
                var valido = SettoriContributiCorrente.IsValid;
                // Example: saved row Id 5 and the new row Id 0 have the same Decorrenza, so the
                // count is 1, valido becomes false and IsDuplicate is set. Editing row 5 itself
                // gives a count of 0, so IsValid alone decides.
                if (duplicati != 0)
                {
                    valido = false;
                    SettoriContributiCorrente.IsDuplicate = true;
                }
                return valido;
            }
        }

        private bool AbilitaCancellaSettoriContributiCommand()
        {
            if (ControlloSettoriContributiCommand()) return true;
            else return false;
        }
        private bool ControlloSettoriContributiCommand()
        {
            if (SettoriContributiCorrente is null) return false;
            else if (SettoriContributiCorrente.Id == 0) return false;
            else return true;
        }
        /// <summary>
        /// The clone gets Id 0, so it will be saved as a new row. It keeps the same Decorrenza, so
        /// the duplicate check blocks saving until the date is changed.
        /// </summary>
        private void DuplicaSettoriContributi()
        {
            SettoriContributiCorrente = (SettoriContributi)SettoriContributiCorrente.Clone();
            SettoriContributiCorrente.Id = 0;
        }
        /// <summary>
        /// Asks for confirmation, with No as the default button. After a successful delete it
        /// reloads the rows, which also picks a new current row.
        /// </summary>
        private void CancellaSettoriContributi()
        {
            if (MessageBox.Show("Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No) return;
            if (!provider.CancellaSettoriContributi(SettoriContributiCorrente)) return;

            CaricaSettoriContributi();
            AggiornaStato();
        }
        /// <summary>
        /// After saving, the list is reloaded. CaricaSettoriContributi then picks the current row
        /// again, so the editor may move away from the row just saved.
        /// </summary>
        private void AggiornaSettoriContributi()
        {
            if (!provider.AggiornaSettoriContributi(SettoriContributiCorrente)) return;
            CaricaSettoriContributi();
            AggiornaStato();
        }
        /// <summary>
        /// If the provider reports failure, the page stays open with its edits. On success the page
        /// is closed and the list is reloaded.
        /// </summary>
        public void Aggiorna()
        {
            if (!provider.Aggiorna(SettoreCorrente, NuovoItem)) return;  EsciPageGestione(); AggiornaStato();
        }
        /// <summary>
        /// Asks for confirmation with No as default, deletes through the provider, and on success
        /// leaves the page as Aggiorna does.
        /// </summary>
        public void Cancella()
        {
            if (MessageBox.Show("Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No) return; if (!provider.Cancella(SettoreCorrente)) return; EsciPageGestione(); AggiornaStato();
        }

        /// <summary>
        /// Rebuilds the side panel from empty with three sections and marks "Testata" as active.
        /// The panel is made visible first if it was hidden.
        /// </summary>
        internal void CreaPannello()
        {
            Pannello.Svuota();
            if (Pannello.Visibility == Visibility.Hidden) Pannello.Visibility = Visibility.Visible;
            Pannello.AggiungiBottone("Testata", RichiamoTestata);
            Pannello.AggiungiBottone("Ctr. aggiuntivi", RichiamoCtrAggiuntivi);
            Pannello.AggiungiBottone("Qualifiche", RichiamoQualifiche);
            Pannello.BottoneAttivo = "Testata";
        }
        /// <summary>
        /// The three handlers switch the shown page through CambiaPage on the same stack and hand
        /// it this object again, so every section shares the current sector.
        /// </summary>
        private void RichiamoTestata()
        {
            Libreria.InfoPage.CambiaPage <UCSettoriContributiviGestione>(ListaUC, this);
        }
        private void RichiamoCtrAggiuntivi()
        {
            Libreria.InfoPage.CambiaPage<UCSettoriContributiviCtrAggiuntivi>(ListaUC, this);
        }
        private void RichiamoQualifiche()
        {
            Libreria.InfoPage.CambiaPage<UCSettoriContributiviQualifiche>(ListaUC, this);
        }

        /// <summary>
        /// Makes a blank rate row tied to the current sector. With Id 0, delete and duplicate stay
        /// disabled until it is saved.
        /// </summary>
        internal void AggiungiSettoriContributi()
        {
            SettoriContributiCorrente = new SettoriContributi();
            SettoriContributiCorrente.IdSettore = SettoreCorrente.Id;
        }

        internal void VisualizzaSettoriContributi()
        {
            SettoriContributiCorrente = DecorrenzaSettoriContributiCorrente;
        }

        /// <summary>
        /// Reloads the sector's rate rows. It selects the first row, in the order the provider
        /// returns them, whose Decorrenza is not after today. An empty list gives a new blank row
        /// for the sector instead, and the date picker is pointed at the same row.
        /// </summary>
        internal void CaricaSettoriContributi()
        {
            ListaSettoriContributi = provider.GetSettoriContributi(SettoreCorrente.Id);
            if (ListaSettoriContributi.Count != 0)  SettoriContributiCorrente= ListaSettoriContributi.Where(d => d.Decorrenza <= DateTime.Today).First();
            else {
                SettoriContributiCorrente = new SettoriContributi();
                SettoriContributiCorrente.IdSettore = SettoreCorrente.Id;
            }
            DecorrenzaSettoriContributiCorrente = SettoriContributiCorrente;
        }

        /// <summary>
        /// Every call creates a new view, so the filter has to be applied again. It is reapplied
        /// only when the filter text is not empty.
        /// </summary>
        internal void CaricaQualifiche()
        {
            ListaQualifiche = provider.GetQualifiche(SettoreCorrente.Id);
            ListaQualificheView = CollectionViewSource.GetDefaultView(ListaQualifiche);
            if(!string.IsNullOrEmpty(FiltroQualifiche)) ListaQualificheView.Filter = new Predicate<object>(ListaQualificheViewFiltro);
        }

        /// <summary>
        /// Matches when the description contains the filter text, ignoring case because both sides
        /// are upper-cased. Example: filter "imp" keeps "IMPIEGATO". A null filter hides every row,
        /// while an empty string keeps every row.
        /// </summary>
        private bool ListaQualificheViewFiltro(object item)
        {
            var prestazione = (Qualifiche)item;
            return prestazione == null || FiltroQualifiche == null ? false : prestazione.Descrizione.ToUpper().Contains(FiltroQualifiche.ToUpper());
        }

        /// <summary>
        /// Makes a blank qualification for the current sector and opens its editor. It has Id 0
        /// until it is saved.
        /// </summary>
        internal void AggiungiQualifiche()
        {
            QualificaCorrente = new Qualifiche();
            QualificaCorrente.IdSettore = SettoreCorrente.Id;
            VediPageQualifiche();
        }
        private void VediPageQualifiche()
        {
            AggiornaQualificheCommand = new DelegateCommand((o) => AggiornaQualifiche(), (o) => AbilitaAggiornaQualificheCommand());
            CancellaQualificheCommand = new DelegateCommand((o) => CancellaQualifiche(), (o) => AbilitaCancellaQualificheCommand());
            DuplicaQualificheCommand = new DelegateCommand((o) => DuplicaQualifiche(), (o) => AbilitaDuplicaQualificheCommand());
            Libreria.InfoPage.VediPage<UCSettoriContributiviQualificheGestione>(ListaUC, this);
        }

        private bool AbilitaDuplicaQualificheCommand()
        {
            if (ControlloQualificheCommand()) return true;
            else return false;
        }

        /// <summary>
        /// Blocks saving when another qualification of this sector already uses the same Codice.
        /// The comparison uses ==, so case matters here, and the row's own Id is excluded as for
        /// rate rows.
        /// </summary>
        private bool AbilitaAggiornaQualificheCommand()
        {
            if (QualificaCorrente is null) return false;
            else
            {
                QualificaCorrente.IsDuplicate = false;
                var duplicati = ListaQualifiche.Where(x=> x.Codice==QualificaCorrente.Codice && x.IdSettore==SettoreCorrente.Id&& x.Id != QualificaCorrente.Id).Count();
                var valido = QualificaCorrente.IsValid;
                if (duplicati != 0)
                { 
                    valido = false;
                    QualificaCorrente.IsDuplicate = true;
                }
                return valido;
            }
        }

        private bool AbilitaCancellaQualificheCommand()
        {
            if (ControlloQualificheCommand()) return true;
            else return false;
        }
        /// <summary>
        /// Delete and duplicate both require a saved qualification, meaning non-null with Id not 0.
        /// </summary>
        private bool ControlloQualificheCommand()
        {
            if (QualificaCorrente is null) return false;
            else if (QualificaCorrente.Id == 0) return false;
            else return true;
        }
        /// <summary>
        /// Asks for a new code, then stops silently on cancel, an empty code, or a code already in
        /// ListaQualifiche. Otherwise it saves a copy of the current qualification under that code,
        /// together with its latest rate row and all its linked bodies.
        /// </summary>
        private void DuplicaQualifiche()
        {
          Controlli.InputBox box = new Controlli.InputBox("Imposta il nuovo codice", Controlli.TipoTexbox.Stringa,4);
            box.ShowDialog();
            if (box.DialogResult == false) return;
            string nuovocodice=box.Valore.ToString();
            if (string.IsNullOrEmpty(nuovocodice)) return;
            nuovocodice = nuovocodice.ToUpper();
            // Both sides are upper-cased here, so "ab" is refused when "AB" already exists.
            if (ListaQualifiche.FirstOrDefault(x=>x.Codice.ToUpper()==nuovocodice)!=null)return;
            // The original is kept in a local variable because QualificaCorrente is replaced by
            // the clone. Bridator lists are the source for the copied rates and bodies.
            var qualificacorrente = QualificaCorrente;
            this.QualificaCorrente = (Qualifiche)qualificacorrente.Clone();
            this.QualificaCorrente.Id = 0;
            this.QualificaCorrente.Codice = nuovocodice;
            // The clone is saved first so the database assigns bridator Id. The copied rate and body
            // rows need that Id as IdQualifica.
            if (!provider.AggiornaQualifiche(QualificaCorrente)) return;
            // The clone gets new empty lists before the copies are added, so its lists hold only
            // rows tied to its new Id.
            this.QualificaCorrente.ListaContributi = new ObservableCollection<QualificheContributi>();
            this.QualificaCorrente.ListaEnti = new ObservableCollection<QualificheEnti>();
            // Only the rate row with the latest Decorrenza is copied. OrderBy sorts ascending and
            // LastOrDefault takes the end, and no row is copied when the list is empty.
            var itemcontributo = qualificacorrente.ListaContributi.OrderBy(o => o.Decorrenza).LastOrDefault();
            if (itemcontributo != null)
            {
                var itemContributoDup = (QualificheContributi)itemcontributo.Clone();
                itemContributoDup.Id = 0;
                itemContributoDup.IdQualifica = QualificaCorrente.Id;
                QualificaCorrente.ListaContributi.Add(itemContributoDup);
                provider.AggiornaQualificheContributi(itemContributoDup);
            }
            // Every body linked to the original is copied with Id 0 and the clone's IdQualifica,
            // then saved through AggiungiQualificheEnti.
            foreach (QualificheEnti ente in qualificacorrente.ListaEnti)
            {
              var  itemente= (QualificheEnti)ente.Clone();
                itemente.Id = 0;
                itemente.IdQualifica = QualificaCorrente.Id;
                QualificaCorrente.ListaEnti.Add(itemente);
                provider.AggiungiQualificheEnti(itemente);
             }
        }
        /// <summary>
        /// Asks for confirmation with No as default. On a successful delete it leaves the page,
        /// which also reloads the qualification list.
        /// </summary>
        private void CancellaQualifiche()
        {
            if (MessageBox.Show("Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No) return;
            if (!provider.CancellaQualifiche(QualificaCorrente)) return;
            EsciPageQualificheGestione();
        }
        /// <summary>
        /// The page stays open when the save fails. On success it closes through
        /// EsciPageQualificheGestione.
        /// </summary>
        private void AggiornaQualifiche()
        {
            if (!provider.AggiornaQualifiche(QualificaCorrente)) return; EsciPageQualificheGestione();
        }

        /// <summary>
        /// Disposes the page's commands, reloads the qualifications (reapplying any filter), and
        /// then closes the page.
        /// </summary>
        internal void EsciPageQualificheGestione()
        {
            DuplicaQualificheCommand.Dispose();
            AggiornaQualificheCommand.Dispose();
            CancellaQualificheCommand.Dispose();
            CaricaQualifiche();
            Libreria.InfoPage.EsciPage(ListaUC);
        }

        /// <summary>
        /// Edits the given qualification in place and opens its editor with new commands.
        /// </summary>
        internal void ModificaQualifiche(Qualifiche item)
        {
            QualificaCorrente = item;
            VediPageQualifiche();
        }

        /// <summary>
        /// Points the date picker at the rate row currently open.
        /// </summary>
        internal void CaricaQualificheContributi()
        {
            DecorrenzaQualificheContributiCorrente=QualificheContributiCorrente;
        }

        /// <summary>
        /// Closes the rate-row page and disposes its three commands. They must be created again by
        /// VediPageQualificheContributi before they are used.
        /// </summary>
        internal void EsciPageQualificheContributi()
        {
            Libreria.InfoPage.EsciPage(ListaUC);
            // The page is closed before bridator commands are disposed. The order is reversed in
            // EsciPageQualificheGestione, so any binding that relies on one order should be
            // checked there.
            DuplicaQualificheContributiCommand.Dispose(); AggiornaQualificheContributiCommand.Dispose(); CancellaQualificheContributiCommand.Dispose();
        }

        /// <summary>
        /// Loads the row picked by date into the editor.
        /// </summary>
        internal void VisualizzaQualificheContributi()
        {
            QualificheContributiCorrente = DecorrenzaQualificheContributiCorrente;
        }
        private void VediPageQualificheContributi()
        {
            AggiornaQualificheContributiCommand = new DelegateCommand((o) => AggiornaQualificheContributi(), (o) => AbilitaAggiornaQualificheContributiCommand());
            CancellaQualificheContributiCommand = new DelegateCommand((o) => CancellaQualificheContributi(), (o) => AbilitaCancellaQualificheContributiCommand());
            DuplicaQualificheContributiCommand = new DelegateCommand((o) => DuplicaQualificheContributi(), (o) => AbilitaDuplicaQualificheContributiCommand());
            Libreria.InfoPage.VediPage<UCSettoriContributiviQualificheGestioneContributi>(ListaUC, this);
        }

        /// <summary>
        /// Opens the page first and then sets a new blank rate row for the current qualification.
        /// Both properties notify, so the open page picks them up.
        /// </summary>
        internal void AggiungiQualificheContributi()
        {
            VediPageQualificheContributi();
            QualificheContributiCorrente = new QualificheContributi();
            QualificheContributiCorrente.IdQualifica= QualificaCorrente.Id;
            this.DecorrenzaQualificheContributiCorrente = QualificheContributiCorrente;
        }

        /// <summary>
        /// Edits the given rate row in place and opens its editor.
        /// </summary>
        internal void ModificaQualificheContributi(QualificheContributi item)
        {
            QualificheContributiCorrente = item;
            VediPageQualificheContributi();
        }

        private bool AbilitaDuplicaQualificheContributiCommand()
        {
            if (ControlloQualificheContributiCommand()) return true;
            else return false;
        }

        /// <summary>
        /// Checks for duplicate dates against the in-memory QualificaCorrente.ListaContributi, not
        /// a reloaded list. Rows added or removed in this session are therefore taken into account.
        /// </summary>
        private bool AbilitaAggiornaQualificheContributiCommand()
        {
            if (QualificheContributiCorrente is null) return false;
            else
            {
                QualificheContributiCorrente.IsDuplicate = false;
                var duplicati = QualificaCorrente.ListaContributi.Where(x => x.Decorrenza == QualificheContributiCorrente.Decorrenza && x.IdQualifica == QualificaCorrente.Id && x.Id != QualificheContributiCorrente.Id).Count();
                var valido = QualificheContributiCorrente.IsValid;
                if (duplicati != 0)
                {
                    valido = false;
                    QualificheContributiCorrente.IsDuplicate = true;
                }
                return valido;
            }
        }

        private bool AbilitaCancellaQualificheContributiCommand()
        {
            if (ControlloQualificheContributiCommand()) return true;
            else return false;
        }
        /// <summary>
        /// A rate row can be deleted or duplicated only once it is saved.
        /// </summary>
        private bool ControlloQualificheContributiCommand()
        {
            if (QualificheContributiCorrente is null) return false;
            else if (QualificheContributiCorrente.Id == 0) return false;
            else return true;
        }
        /// <summary>
        /// The copy keeps the same Decorrenza with Id 0, so saving stays blocked until the date
        /// changes.
        /// </summary>
        private void DuplicaQualificheContributi()
        {
            QualificheContributiCorrente = (QualificheContributi)QualificheContributiCorrente.Clone();
            QualificheContributiCorrente.Id = 0;
        }
        /// <summary>
        /// After the delete succeeds, the row is also removed from the in-memory list so the
        /// duplicate check and the page stay in step without a reload.
        /// </summary>
        private void CancellaQualificheContributi()
        {
            if (MessageBox.Show("Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No) return;
            if (!provider.CancellaQualificheContributi(QualificheContributiCorrente)) return;
            QualificaCorrente.ListaContributi.Remove(QualificheContributiCorrente);
            EsciPageQualificheContributi();
        }
        /// <summary>
        /// After a save, a row whose Id is not yet in the list (a new one) is added. The list is
        /// then replaced by a copy sorted newest first. Rows already in the list were edited in
        /// place and are left where they are.
        /// </summary>
        private void AggiornaQualificheContributi()
        {
            if (!provider.AggiornaQualificheContributi(QualificheContributiCorrente)) return;
            if (QualificaCorrente.ListaContributi.FirstOrDefault(x=>x.Id==QualificheContributiCorrente.Id)==null)
            {
                QualificaCorrente.ListaContributi.Add(QualificheContributiCorrente);
                QualificaCorrente.ListaContributi = new ObservableCollection<QualificheContributi>(QualificaCorrente.ListaContributi.OrderByDescending(o => o.Decorrenza));
            }
          
            EsciPageQualificheContributi();
        }

        /// <summary>
        /// Ignores null. Otherwise it deletes the link between the body and the current
        /// qualification.
        /// </summary>
        internal void CancellaQualificheEnti(QualificheEnti qualificheEnti)
        {
            if (qualificheEnti is null) return;
            provider.CancellaQualificheEnti(qualificheEnti);
            // The row is removed from the list whatever the outcome of the delete call, because
            // bridator result is not checked.
            QualificaCorrente.ListaEnti.Remove(qualificheEnti);
        }

        /// <summary>
        /// Links EnteCorrente to the current qualification. An unsaved qualification is saved first
        /// so the link can use its Id, and a body already linked (same Ente.Id) is skipped without
        /// a message.
        /// </summary>
        internal void AggiungiEnte()
        {
            if (EnteCorrente is null) return;
            if (QualificaCorrente.Id == 0)
            {
                if (!provider.AggiornaQualifiche(QualificaCorrente)) return;
            }
            if (QualificaCorrente.ListaEnti.FirstOrDefault(x => x.Ente.Id == EnteCorrente.Id) != null) return;
            var qualificaente = new QualificheEnti();
            qualificaente.IdQualifica = QualificaCorrente.Id;
            qualificaente.Ente = this.EnteCorrente;
            provider.AggiungiQualificheEnti(qualificaente);
            QualificaCorrente.ListaEnti.Add(qualificaente);
        }
        #endregion


        /// <summary>
        /// Exports the current sector as a zip: the terminal folder is emptied, the user picks a
        /// target, four XML files are written, the folder is zipped as tempsettore.zip, and the zip
        /// is copied to the chosen file.
        /// </summary>
        public void EsportaSettore()
        {
            // The export works in a per-terminal folder on the shared server. Each workstation
            // gets bridator own staging area, so concurrent exports from different terminals do not mix
            // files.
            var pathcomune = @"\\" + Libreria.InfoGlobali.NomeServer + @"\" + Libreria.InfoGlobali.NomeCartellaCondivisa + @"\ImportExport\" + Libreria.InfoGlobali.NomeTerminale + @"\";
            if (!Directory.Exists(pathcomune)) Directory.CreateDirectory(pathcomune);
            // Clearing the folder first means only this export's files end up in the zip.
            IEnumerable<string> files = Directory.EnumerateFiles(pathcomune);
            foreach (string file in files)
            {
                File.Delete(file);
            }
            SaveFileDialog saveFileDialog = new SaveFileDialog { FileName = SettoreCorrente.Descrizione + ".zip" };
            if (saveFileDialog.ShowDialog() != true || saveFileDialog.FileName == null) return;
            // File.Copy without the overwrite flag throws when the target exists, so any file
            // already at the chosen path is deleted first.
            if (File.Exists(saveFileDialog.FileName)) File.Delete(saveFileDialog.FileName);
            var item = provider.GetSettore(SettoreCorrente.Id);
            serializzaperexport(item, "Settore");
            var itemsettoricontributi = provider.GetSettoriContributiExport(SettoreCorrente.Id);
            serializzaperexport(itemsettoricontributi, "SettoriContributi");
            var itemqualifiche = provider.GetQualificheExport(SettoreCorrente.Id);
            serializzaperexport(itemqualifiche, "Qualifiche");
            var itemqualificheContributi = provider.GetQualificheContributiExport(SettoreCorrente.Id);
            serializzaperexport(itemqualificheContributi, "QualificheContributi");
            Libreria.Zip.ZipFiles(pathcomune, "tempsettore.zip", string.Empty);
            File.Copy(pathcomune + "tempsettore.zip", saveFileDialog.FileName);
            MessageBox.Show("Esportazione Completata");
        }

        /// <summary>
        /// Writes any object as XML with an XmlSerializer built for its runtime type. The file is
        /// named from nomefile, so "Settore" becomes Settore.xml in the terminal folder.
        /// </summary>
        private void serializzaperexport(object oggetto, string nomefile)
        {
            var pathcomune = @"\\" + Libreria.InfoGlobali.NomeServer + @"\" + Libreria.InfoGlobali.NomeCartellaCondivisa + @"\ImportExport\" + Libreria.InfoGlobali.NomeTerminale + @"\";
            var t = oggetto.GetType();
            XmlSerializer x = new XmlSerializer(t);
            var filenameexport = pathcomune + nomefile+".xml";
            StreamWriter sw = new StreamWriter(filenameexport);
            x.Serialize(sw, oggetto);
            sw.Flush(); sw.Close();
        }

        /// <summary>
        /// Imports a sector from a zip chosen by the user. The zip must contain settore.xml, and
        /// the terminal folder is emptied before unzipping. The sector is added as a new one, then
        /// its rate rows and qualifications, with every foreign key repointed to the new Ids.
        /// </summary>
        public void ImportaSettore() {
            
            

            var pathcomune = @"\\" + Libreria.InfoGlobali.NomeServer + @"\" + Libreria.InfoGlobali.NomeCartellaCondivisa + @"\ImportExport\" + Libreria.InfoGlobali.NomeTerminale + @"\";
            if (!Directory.Exists(pathcomune)) Directory.CreateDirectory(pathcomune);
            OpenFileDialog op = new OpenFileDialog();
            op.Filter = "File zip |*.zip;";
            if (op.ShowDialog() != true || op.FileName == null) return;
            if (!Libreria.Zip.FileExists(op.FileName, "settore.xml"))
            {
                MessageBox.Show("File settore non valido");
                return;
            }
            //cancello tutti i file nella cartella temporanea
            IEnumerable<string> files = Directory.EnumerateFiles(pathcomune);
            foreach (string file in files)
            {
                File.Delete(file);
            }
            // Extracts the archive into the emptied terminal folder, which is where the XML files
            // are then read from.
            Libreria.Zip.UnZipFiles(op.FileName, pathcomune, string.Empty, false);
            var filesettore = new FileInfo(pathcomune + "settore.xml");
            if (filesettore.Exists)
            {
                XmlSerializer xmlSerializer = new XmlSerializer(typeof(Libreria.Model.settori));
                var settore = xmlSerializer.Deserialize(filesettore.OpenRead()) as Libreria.Model.settori;
                if (settore == null)
                {
                    MessageBox.Show("Impossibile importare il settore");
                    return;
                }
                // Id 0 makes the provider insert a new sector. The suffix marks it in the list, so
                // "EDILIZIA" becomes "EDILIZIA(Duplicato)".
                settore.Id = 0;
                settore.Descrizione += "(Duplicato)";
                if (!provider.ImportaSettore(settore))
                {
                    MessageBox.Show("Impossibile importare il settore");
                    return;
                }
                // The new key is read back from settore.Id after ImportaSettore, which is where
                // the provider places it.
                var idsettore = settore.Id;
                ObservableCollection<Libreria.Model.settoricontributi> settoricontributi = null;
                ObservableCollection<Libreria.Model.qualifiche> qualifiche = null;
                ObservableCollection<Libreria.Model.qualifichecontributi> qualifichecontributi = null;

                filesettore = new FileInfo(pathcomune + "settoricontributi.xml");
                if (filesettore.Exists) {
                    xmlSerializer = new XmlSerializer(typeof(ObservableCollection<Libreria.Model.settoricontributi>));
                    settoricontributi = xmlSerializer.Deserialize(filesettore.OpenRead()) as ObservableCollection<Libreria.Model.settoricontributi>;
                    if (settoricontributi != null)
                    {
                        // Every imported rate row is pointed at the new sector before all of them
                        // go to the provider in one call.
                        foreach (var item in settoricontributi) { 
                        item.IdSettore = idsettore;
                        }
                        provider.ImportaSettoriContributi(settoricontributi);

                    }

                }
                filesettore = new FileInfo(pathcomune + "qualifiche.xml");
                if (filesettore.Exists)
                {

                    // Qualifications and their rate rows are only read here. They are imported
                    // below, one qualification at a time, because each rate row needs its
                    // qualification's new key.
                    xmlSerializer = new XmlSerializer(typeof(ObservableCollection<Libreria.Model.qualifiche>));
                    qualifiche = xmlSerializer.Deserialize(filesettore.OpenRead()) as ObservableCollection<Libreria.Model.qualifiche>;

                }
                filesettore = new FileInfo(pathcomune + "qualifichecontributi.xml");
                if (filesettore.Exists)
                {
                    xmlSerializer = new XmlSerializer(typeof(ObservableCollection<Libreria.Model.qualifichecontributi>));
                    qualifichecontributi = xmlSerializer.Deserialize(filesettore.OpenRead()) as ObservableCollection<Libreria.Model.qualifichecontributi>;
                }

                foreach (var item in qualifiche)
                {
                    item.IdSettore = idsettore;
                    // Contribution rows are matched by the qualification's exported Id (item.Id),
                    // not by bridator new one. item.Id must therefore still hold the old key after
                    // ImportaQualifica, which returns the new key separately.
                    var idqualificaimport = provider.ImportaQualifica(item);
                    foreach (var item1 in qualifichecontributi.Where(x=>x.IdQualifica==item.Id))
                    {
                        // Each matched rate row takes the key returned for its qualification
                        // before it is saved.
                        item1.IdQualifica = idqualificaimport;
                        provider.ImportaQualificaContributo(item1);
                    }
                }
                MessageBox.Show("Importazione Completata");
            }
        }

    }
}
