/*
 * Runs a modal window for entering a new warehouse article and returns the id the save produced.
 * The window is its own data context, so the bound lookup lists and flags are the public
 * properties below, and each setter raises PropertyChanged. Window_Loaded fills the lookup lists
 * from the archive providers and from fixed code tables. The two combo handlers keep each
 * coefficient in line with its load or unload type. The custom ShowDialog blocks until the window
 * closes and then returns IdArticolo, which is 0 unless btnAggiorna stored a non-zero id from the
 * save.
 */
using Controlli;
using LibreriaContabilita.DataAccess;
using LibreriaContabilita.Model;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;

namespace LibreriaMagazzino
{
    public partial class WPFNuovoArticolo : Window, INotifyPropertyChanged
    {
        /// <summary>
        /// The article being edited. Nothing in this class assigns it, and btnAggiorna reads it
        /// without a null check, so it has to be set before the user saves.
        /// </summary>
        private Model.Articoli itemarticolonuovo;
        /// <summary>
        /// Bound flags for the coefficient fields. They are false when the matching type is "P"
        /// (pieces) and true for any other type.
        /// </summary>
        private bool swtipocarico;
        private bool swtiposcarico;
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listatipoarticolo;
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listatipocaricoscarico;
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listatiposcadenze;
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listamatricole;
        private ObservableCollection<Model.Unitamisure> listaunitamisure;
        private ObservableCollection<Model.GruppiMerceologici> listagruppimerceologici;
        private ObservableCollection<LibreriaContabilita.Model.Codiciiva> listacodiciiva;
        private ObservableCollection<Model.Produttori> listaproduttori;

        public event PropertyChangedEventHandler? PropertyChanged;

        /// <summary>
        /// Each setter passes its property name as a string literal, so renaming a property also
        /// means changing its literal or bindings stop updating.
        /// </summary>
        public Model.Articoli ItemArticoloNuovo { get { return itemarticolonuovo; } set { itemarticolonuovo = value; OnPropertyChanged("ItemArticoloNuovo"); } }
        public bool swTipoCarico { get { return swtipocarico; } set { swtipocarico = value; OnPropertyChanged("swTipoCarico"); } }
        public bool swTipoScarico { get { return swtiposcarico; } set { swtiposcarico = value; OnPropertyChanged("swTipoScarico"); } }
        /// <summary>
        /// The dialog's result. It is a plain auto-property that raises no notification and is read
        /// only by ShowDialog after the window closes.
        /// </summary>
        public int IdArticolo { get; set; }

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoArticolo { get { return listatipoarticolo; } set { listatipoarticolo = value; OnPropertyChanged("ListaTipoArticolo"); } }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoCaricoScarico { get { return listatipocaricoscarico; } set { listatipocaricoscarico = value; OnPropertyChanged("ListaTipoCaricoScarico"); } }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoScadenze { get { return listatiposcadenze; } set { listatiposcadenze = value; OnPropertyChanged("ListaTipoScadenze"); } }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaMatricole { get { return listamatricole; } set { listamatricole = value; OnPropertyChanged("ListaMatricole"); } }
        public ObservableCollection<Model.Unitamisure> ListaUnitaMisure { get { return listaunitamisure; } set { listaunitamisure = value; OnPropertyChanged("ListaUnitaMisure"); } }
        public ObservableCollection<Model.GruppiMerceologici> ListaGruppiMerceologici { get { return listagruppimerceologici; } set { listagruppimerceologici = value; OnPropertyChanged("ListaGruppiMerceologici"); } }
        public ObservableCollection<LibreriaContabilita.Model.Codiciiva> ListaCodiciIva { get { return listacodiciiva; } set { listacodiciiva = value; OnPropertyChanged("ListaCodiciIva"); } }
        public ObservableCollection<Model.Produttori> ListaProduttori { get { return listaproduttori; } set { listaproduttori = value; OnPropertyChanged("ListaProduttori"); } }

        public WPFNuovoArticolo()
        {
            InitializeComponent();
            // Bindings in the XAML resolve against this window's own properties.
            DataContext = this;
        }

        protected void OnPropertyChanged(string propertyName)
        {
            PropertyChanged?.Invoke(this, new PropertyChangedEventArgs(propertyName));
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            // The lists are loaded here rather than in the constructor, so they exist only once
            // the window has loaded.
            ListaUnitaMisure = DataAccess.ArchiviProvider.GetUnitaMisure();
            ListaGruppiMerceologici = DataAccess.ArchiviProvider.GetGruppiMerceologici();

            ListaCodiciIva = LibreriaContabilita.DataAccess.ArchiviProvider.GetCodiciIva();
            ListaProduttori = DataAccess.ArchiviProvider.GetProduttori();

            ListaTipoArticolo = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipoArticolo.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "M", Descrizione = "Merce" });
            ListaTipoArticolo.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "S", Descrizione = "Servizi" });
            // "K" and "k" are separate codes that differ only in case, so any comparison of
            // TipoArticolo must stay case-sensitive.
            ListaTipoArticolo.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "K", Descrizione = "Kit con esistenza" });
            ListaTipoArticolo.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "k", Descrizione = "Kit senza esistenza" });

            ListaTipoCaricoScarico = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipoCaricoScarico.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "P", Descrizione = "Pezzi" });
            ListaTipoCaricoScarico.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "C", Descrizione = "Confezioni" });

            ListaTipoScadenze = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            // A null Codice stands for "non gestito", so choosing this entry leaves the bound
            // field null instead of setting a code.
            ListaTipoScadenze.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = null, Descrizione = "non gestito" });
            ListaTipoScadenze.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "A", Descrizione = "Creazione da acquisto" });
            ListaTipoScadenze.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "V", Descrizione = "Creazione da vendite" });

            ListaMatricole = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaMatricole.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = null, Descrizione = "non gestito" });
            ListaMatricole.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "S", Descrizione = "Gestione matricole" });
            ListaMatricole.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "Q", Descrizione = "Matricole a quantità" });

            // Resetting here means a window closed without saving returns 0.
            IdArticolo = 0;

        }

        /// <summary>
        /// This method hides Window.ShowDialog rather than overriding it, so a caller holding the
        /// window as a plain Window gets the base bool? result and not the id.
        /// </summary>
        public int ShowDialog()
        {
            base.ShowDialog();
            return IdArticolo;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            IdArticolo = 0;
            Close();
        }

        private void cmbtipocarico_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            ctrTipoCarico();
        }

        /// <summary>
        /// With the type "P", the load coefficient is forced to 0 and its field is flagged off. Any
        /// other value, null included, turns the flag on. When the article is null, nothing
        /// changes.
        /// </summary>
        private void ctrTipoCarico()
        {

            if (ItemArticoloNuovo != null)
            {
                if (ItemArticoloNuovo.TipoCarico == "P")
                {
                    ItemArticoloNuovo.CoefficienteCarico = 0;
                    swTipoCarico = false;
                }
                else
                    swTipoCarico = true;
            }
        }



        private void cmbTipoScarico_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            ctrTipoScarico();
        }

        /// <summary>
        /// Follows the same rule as ctrTipoCarico, applied to the unload type and
        /// CoefficienteScarico.
        /// </summary>
        private void ctrTipoScarico()
        {
            if (ItemArticoloNuovo != null)
            {
                if (ItemArticoloNuovo.TipoScarico == "P")
                {
                    ItemArticoloNuovo.CoefficienteScarico = 0;
                    swTipoScarico = false;
                }
                else
                    swTipoScarico = true;
            }
        }

        /// <summary>
        /// Saves only when the code is unused and both code and description are filled in. On
        /// either error it shows a message and leaves the window open.
        /// </summary>
        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            bool swok = true;

            // The duplicate check runs before the empty-field check, so an empty code is first
            // counted by ContaArticoli and is reported as missing only if that count is 0.
            if(ArticoliProvider.ContaArticoli(ItemArticoloNuovo.Codice) > 0)
            {
                MessageBox.Show("Codice articolo già esistente", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                swok = false;
            }
            else if(string.IsNullOrEmpty(ItemArticoloNuovo.Codice) || string.IsNullOrEmpty(ItemArticoloNuovo.Descrizione))
            {
                MessageBox.Show("Manca codice e/o descrizione", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                swok=false;
            }
            else
            { 
                // The provider's return value becomes the article's Id. If it is 0, IdArticolo
                // keeps the 0 set at load time.
                ItemArticoloNuovo.Id = ArticoliProvider.AggiornaArticolo(ItemArticoloNuovo);
                if (ItemArticoloNuovo.Id != 0) 
                    IdArticolo=ItemArticoloNuovo.Id;
            }

            // swok stays true even when the save returned 0, so the window still closes and
            // ShowDialog returns 0.
            if (swok)
                DialogResult = true;
        }
    }
}
