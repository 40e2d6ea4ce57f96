/*
 * WPF code-behind for a page and five user controls that all work on one shared
 * GestioneDatabaseVVM. Page1 creates the provider and the view model, builds the main
 * UCGestioneDatabase, puts it at the bottom of model.ListaUC and places it in the grid. Each user
 * control built with the model stores it and sets it as DataContext, so its XAML bindings read the
 * same current database, table, field and lists. The handlers do little themselves: most forward
 * to a model method that reloads a list or opens or leaves another page. The exceptions are
 * keeping the selection after a delete, select-all toggling, print parameters and enabling the
 * length box.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Documents;
using System.Windows.Input;
using GestioneDatabase.DataAccess;
using GestioneDatabase.VVModel;
using Libreria;

namespace GestioneDatabase
{
    #region BINDING PAGE 1
    /// <summary>
    /// Interaction logic for page.xaml
    /// </summary>
    public partial class Page1 : System.Windows.Controls.Page
    {
        /// <summary>
        /// The single view model instance; every user control opened from this page receives this
        /// same object.
        /// </summary>
        private GestioneDatabaseVVM model = null;
        public Page1()
        {
            InitializeComponent();

            GestioneDatabaseProvider dbProvider = new GestioneDatabaseProvider();

            model = new GestioneDatabaseVVM(dbProvider);

            UCGestioneDatabase userControl = new UCGestioneDatabase(model);

            // 20 is only the initial capacity, so the stack can grow past it; the same stack is
            // later passed to InfoPage.VediPage together with the model.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(userControl);

            // Only the main control is added to the grid here.
            zenrelorGrid1.Children.Add(userControl);
        }
    }
    #endregion

    #region BINDING UC PAGINA PRINCIPALE
    /// <summary>
    /// Interaction logic for UCGestioneDatabase.xaml
    /// </summary>
    public partial class UCGestioneDatabase : System.Windows.Controls.UserControl
    {
        private GestioneDatabaseVVM model = null;
        public UCGestioneDatabase()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Constructor used when a model exists; setting DataContext makes the bindings resolve
        /// against the shared model.
        /// </summary>
        public UCGestioneDatabase(GestioneDatabaseVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiTabelleDB();
        }

        private void btnModifica_Click(object sender, RoutedEventArgs e)
        {
            model.VediPageGestioneTabelleDB();
        }

        private void lstVModuli_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            model.VediPageCampi();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // The page is closed by the name string "GestioneDatabase" through InfoGlobali.
            InfoGlobali.ChiudiPagina("GestioneDatabase");
        }

        private void cboDbase_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Changing the database reloads bridator table list.
            model.GetTabelleDB();
        }

        /// <summary>
        /// An Id of 0 means no current database yet, so the first combo entry is chosen; the combo
        /// must hold at least one item by then. Setting SelectedItem can raise
        /// cboDbase_SelectionChanged, which reloads the tables.
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            if (model.DatabaseCorrente.Id == 0)
                cboDbase.SelectedItem = cboDbase.Items[0];
            else
                cboDbase.SelectedItem = model.DatabaseCorrente;
        }

        /// <summary>
        /// The table list is reloaded on every keystroke in the filter box.
        /// </summary>
        private void txtVisualizza_TextChanged(object sender, TextChangedEventArgs e)
        {
            model.GetTabelleDB();
        }

        private void btnTipicampi_Click(object sender, RoutedEventArgs e)
        {
            model.VediPageTipiCampi();
        }
        private void btnCreaSQL_Click(object sender, RoutedEventArgs e)
        {
            model.VediPageGestioneCreaSQL();
        }

        private void btnControllo_Click(object sender, RoutedEventArgs e)
        {
            model.VediPageControllo();
        }

        private void btnAggiornaDB_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaDatabases();
        }
    }
    #endregion

    #region BINDING UC PAGINA CAMPI
    /// <summary>
    /// Interaction logic for UCGestioneDatabaseCampi.xaml
    /// </summary>
    public partial class UCGestioneDatabaseCampi : System.Windows.Controls.UserControl
    {
        public bool Rivisualizza { get; set; }
        private GestioneDatabaseVVM model = null;

        public UCGestioneDatabaseCampi()
        {
            InitializeComponent();
        }

        public UCGestioneDatabaseCampi(GestioneDatabaseVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiCampi();
        }

        private void btnModifica_Click(object sender, RoutedEventArgs e)
        {
            // Nothing happens when no field is selected.
            if (lstvcampi.SelectedItem == null)
                return;
            model.VediPageGestioneCampi();
        }

        private void lstVModuli_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            model.VediPageGestioneCampi();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageCampi();
        }

        private void txtFiltrocampi_TextChanged(object sender, TextChangedEventArgs e)
        {
            model.GetCampiFiltrati();
        }

        private void btnCreamodel_Click(object sender, RoutedEventArgs e)
        {
            model.CreaModel();
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            // The report gets one parameter, "nometabella", holding the current table name
            // trimmed, e.g. "Clienti " becomes "Clienti".
            Main.ParametriReport parametri = new Main.ParametriReport();
            parametri.Nome = "nometabella";
            parametri.Valore = model.TabellaCorrente.Nome.Trim();
            List<Main.ParametriReport> listaparametri = new List<Main.ParametriReport>();
            listaparametri.Add(parametri);

            // This must run before the report is built, because ListaPerStampa is passed to it as
            // the data.
            model.CaricaDatiPerStampa();
            Main.ElsatixRepo report = new Main.ElsatixRepo("GestioneDatabase", model.ListaPerStampa, "StampaTabella.rdlc", listaparametri);
            report.ShowDialog();
        }

        private void lstvcampi_PreviewKeyDown(object sender, KeyEventArgs e)
        {
            // The current field's index is taken before the delete so the selection can stay at
            // the same position. Example: with A, B, C and B deleted at index 1, C moves to index
            // 1 and becomes current. Deleting the last item leaves the index equal to Count, so
            // nothing is selected. An IndexOf result of -1 is also skipped.
            if (e.Key == Key.Delete && lstvcampi.SelectedItem != null)
            {
                int posizione = lstvcampi.Items.IndexOf(model.CampoCorrente);
                model.CancellaCampo();
                if (posizione >= 0 && posizione < lstvcampi.Items.Count && lstvcampi.Items[posizione] != null)
                    model.CampoCorrente = lstvcampi.Items[posizione] as GestioneDatabase.Model.Campi;
            }
        }
    }
    #endregion

    #region BINDING UC PAGINA CONTROLLO
    /// <summary>
    /// Interaction logic for UCGestioneDatabaseControllo.xaml
    /// </summary>
    public partial class UCGestioneDatabaseControllo : System.Windows.Controls.UserControl
    {
        private GestioneDatabaseVVM model = null;

        public UCGestioneDatabaseControllo()
        {
            InitializeComponent();
        }

        public UCGestioneDatabaseControllo(GestioneDatabaseVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // The differences are computed each time this control is created, before it is shown.
            this.model.DifferenzeControllo();
        }

        private void Esci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageControllo();
        }
    }
    #endregion

    #region BINDING UC PAGINA CREA SQL
    /// <summary>
    /// Interaction logic for UCGestioneDatabaseCreaSQL.xaml
    /// </summary>
    public partial class UCGestioneDatabaseCreaSQL : System.Windows.Controls.UserControl
    {
        private GestioneDatabaseVVM model = null;


        public UCGestioneDatabaseCreaSQL()
        {
            InitializeComponent();
        }

        public UCGestioneDatabaseCreaSQL(GestioneDatabaseVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }


        private void btnDirectory_Click(object sender, RoutedEventArgs e)
        {
            model.Sceltadirectory();
        }

        private void btnSeleziona_Click(object sender, RoutedEventArgs e)
        {
            // An empty list exits without changing the caption.
            if (lstVTabelle.Items.Count == 0)
                return;

            // The current state is read from the button caption itself, including the access-key
            // underscore. Any other caption text falls into the deselect branch. The check uses
            // lstVTabelle.Items, but the flags are set on model.ListaTabelleDB.
            if (btnSeleziona.Content.ToString() == "_Seleziona tutto")
            {
                btnSeleziona.Content = "_Deseleziona tutto";
                foreach (GestioneDatabase.Model.TabelleDB item in model.ListaTabelleDB)
                {
                    item.Selezionato = true;
                }
            }
            else
            {
                btnSeleziona.Content = "_Seleziona tutto";
                foreach (GestioneDatabase.Model.TabelleDB item in model.ListaTabelleDB)
                {
                    item.Selezionato = false;
                }
            }

        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestioneCreaSQL();
        }

        private void cboDatabase_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.VisualizzaTabelleCreaSQL();
        }

        private void btnCrea_Click(object sender, RoutedEventArgs e)
        {
            model.CreaSQL();
        }

    }
    #endregion

    #region BINDING UC PAGINA CAMPO GESTIONE
    public partial class UCGestioneDatabaseGestioneCampi : System.Windows.Controls.UserControl
    {
        private GestioneDatabaseVVM model = null;


        public UCGestioneDatabaseGestioneCampi()
        {
            InitializeComponent();
        }

        public UCGestioneDatabaseGestioneCampi(GestioneDatabaseVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
            this.ctrAbilitaLunghezza();
        }

        /// <summary>
        /// Focusable is reset to true first, so switching back to a type that allows a length
        /// re-enables the box. The current field's IdTipiCampi must match an entry in
        /// ListaTipiCampi, because the result of FirstOrDefault is used without a null check.
        /// </summary>
        private void ctrAbilitaLunghezza()
        {
            txtLunghezza.Focusable = true;
            if (model.ListaTipiCampi.FirstOrDefault(z => z.Id == model.CampoCorrente.IdTipiCampi).AbilitaLunghezza == false)
            {
                txtLunghezza.Focusable = false;
            }
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            // The field is saved before the page is left.
            model.AggiornaCampi();
            model.EsciPageGestioneCampi();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            // The delete runs before leaving, as with the update button.
            model.CancellaCampi();
            model.EsciPageGestioneCampi();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestioneCampi();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Focus goes to the progressive-number box, but a new field (Id 0) moves it on to the
            // name box.
            txtProgressivo.Focus();
            if (model.CampoCorrente.Id == 0)
                txtNome.Focus();
        }

        private void cboTipoCampo_LostFocus(object sender, RoutedEventArgs e)
        {
            // The length box is rechecked when the type combo loses focus, not on every selection
            // change.
            ctrAbilitaLunghezza();
        }

        private void txtFK_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            // Opens the foreign-key page for the current field, passing the shared stack and
            // model.
            InfoPage.VediPage<UCGestioneDatabaseGestioneCampiFK>(model.ListaUC, model);
        }

        private void btnDuplica_Click(object sender, RoutedEventArgs e)
        {
            // After duplicating, focus moves to the name box so the copy can be renamed.
            model.DuplicaCampi();
            txtNome.Focus();
        }

        private void btnUtilizzo_Click(object sender, RoutedEventArgs e)
        {
            // Forwards to the model's foreign-key usage check for the current field.
            model.UtilizzoFK();
        }
    }
    #endregion
}
