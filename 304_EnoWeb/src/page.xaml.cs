/*
 * Builds the EnoWeb screen set around one shared view-model: Page1 creates one EnoWebProvider and
 * one EnoWebVVM, wraps them in the UCEnoWeb menu control and puts that menu into zenrelorGrid1.
 * Every user control here takes that same EnoWebVVM instance as its DataContext, so all screens
 * read and write the same state. Their button handlers add no logic of their own and forward
 * straight to one model method. The exceptions are the department combo on the orders screen,
 * which syncs RepartoCorrente, and the stock-movement screen, which enables its date and number
 * fields from the selected document.
 */
using Controlli;
using EnoWeb.DataAccess;
using EnoWeb.Model;
using EnoWeb.VVModel;
using Libreria;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace EnoWeb
{
    public partial class Page1 : Page
    {
        /// <summary>
        /// Kept so the page holds the view-model for bridator whole lifetime.
        /// </summary>
        private EnoWebVVM model = null;

        /// <summary>
        /// Wires the provider, the view-model and the menu in order, so the menu control already
        /// has its model when it becomes visible.
        /// </summary>
        public Page1()
        {
            InitializeComponent();
            // One provider per page instance, handed only to the view-model; the controls reach
            // data only through the model.
            EnoWebProvider prov = new();
            model = new EnoWebVVM(prov);
            var usc = new UCEnoWeb(model);
            // ListaUC must exist before the first Push. Twenty is only the initial capacity, and
            // the Stack grows past it if more screens are pushed.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(usc);
            // The menu is pushed before it is shown, so it sits at the bottom of ListaUC beneath
            // any screen opened later.
            zenrelorGrid1.Children.Add(usc);
        }        
    }


    public partial class UCEnoWeb : UserControl
    {
        /// <summary>
        /// The same EnoWebVVM instance that Page1 created, shared with every other screen.
        /// </summary>
        private EnoWebVVM model = null;

        /// <summary>
        /// Neither calls InitializeComponent nor sets the model, so the click handlers need an
        /// instance built with the other constructor.
        /// </summary>
        public UCEnoWeb() { }

        public UCEnoWeb(EnoWebVVM model)
        {
            InitializeComponent();
            this.model = model;
            // The XAML bindings resolve against the shared model, so values set by one screen show
            // up in the others.
            DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {  }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Closes the whole page by bridator registered name, unlike the sub-screens, which only pop
            // themselves back to the menu.
            InfoGlobali.ChiudiPagina("EnoWeb");
        }

        /// <summary>
        /// Each menu button calls one model method; which screen opens, and how, is decided there.
        /// </summary>
        private void btnDGH_Click(object sender, RoutedEventArgs e)
        {
            model.RichiamoDGH();
        }

        private void btnDepositi_Click(object sender, RoutedEventArgs e)
        {
            model.RichiamoDepositi();
        }

        private void btnReparti_Click(object sender, RoutedEventArgs e)
        {
            model.RichiamoReparti();
        }

        private void btnGrumer_Click(object sender, RoutedEventArgs e)
        {
            model.RichiamoGrumer();
        }

        private void btnArticoli_Click(object sender, RoutedEventArgs e)
        {
            model.RichiamoArticoli();
        }

        private void btnComande_Click(object sender, RoutedEventArgs e)
        {
            model.RichiamoComande();
        }

        private void btnGiacenze_Click(object sender, RoutedEventArgs e)
        {
            model.RichiamoGiacenze();
        }

        private void btnMovimenti_Click(object sender, RoutedEventArgs e)
        {
            model.MovimentiMagazzino();
        }

        private void btnSito_Click(object sender, RoutedEventArgs e)
        {
            // Appends "/login" directly to IndirizzoEnoweb, so an address that already ends in "/"
            // gives "//login".
            Libreria.Varie.ProcessStart(model.IndirizzoEnoweb + "/login");
        }
    }

    public partial class UCEnoWebDGH : UserControl
    {
        /// <summary>
        /// Shared model; the pattern here repeats in every sub-screen below.
        /// </summary>
        private EnoWebVVM model = null;

        public UCEnoWebDGH() { }

        public UCEnoWebDGH(EnoWebVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        { }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Sub-screens leave through the model, not through InfoGlobali as the menu does, so
            // the page itself stays open.
            model.ChiudiPagina();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            // The refresh runs entirely in the model; this control sees the new data only through
            // its bindings.
            model.AggiornaDGH();
        }
    }

    public partial class UCEnoWebDepositi : UserControl
    {
        private EnoWebVVM model = null;

        public UCEnoWebDepositi() { }

        public UCEnoWebDepositi(EnoWebVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        { }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.ChiudiPagina();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaDepositi();
        }
    }

    public partial class UCEnoWebReparti : UserControl
    {
        private EnoWebVVM model = null;

        public UCEnoWebReparti() { }

        public UCEnoWebReparti(EnoWebVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        { }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.ChiudiPagina();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaReparti();
        }
    }

    public partial class UCEnoWebGruppiMerceologici : UserControl
    {
        private EnoWebVVM model = null;

        public UCEnoWebGruppiMerceologici() { }

        public UCEnoWebGruppiMerceologici(EnoWebVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        { }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.ChiudiPagina();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaGruMer();
        }
    }

    public partial class UCEnoWebArticoli : UserControl
    {
        private EnoWebVVM model = null;

        public UCEnoWebArticoli() { }

        public UCEnoWebArticoli(EnoWebVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        { }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.ChiudiPagina();
        }

        private void btnDownLoadListino_Click(object sender, RoutedEventArgs e)
        {
            // The price-list download and the article sheet both act on whatever state the model
            // currently holds for this screen.
            model.DownLoadListino();
        }

        private void btnSchedaArticolo_Click(object sender, RoutedEventArgs e)
        {
            model.SchedaArticolo();
        }
    }

    public partial class UCEnoWebComande : UserControl
    {
        private EnoWebVVM model = null;

        public UCEnoWebComande() { }

        public UCEnoWebComande(EnoWebVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        { }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.ChiudiPagina();
        }

        private void btnInviaComande_Click(object sender, RoutedEventArgs e)
        {
            // Send, delete and print act on the model's current department and order state, which
            // the combo handler below keeps in step.
            model.InviaComande();
        }

        private void btnCancellaComande_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaComande();
        }

        private void btnStampaComande_Click(object sender, RoutedEventArgs e)
        {
            model.StampaComande();
        }

        /// <summary>
        /// Runs after the combo has written the new id into model.IdReparto through its binding, so
        /// the lookup uses the fresh value.
        /// </summary>
        private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // A null or zero id, for example a cleared selection, leaves RepartoCorrente as it
            // was.
            if (!model.IdReparto.IsNullOrZero())
            {
                // First throws InvalidOperationException if no element of ElencoReparti has this
                // Id, so the combo's values must come from that same list.
                model.RepartoCorrente = model.ElencoReparti.First(x => x.Id == model.IdReparto);
                // A department with no cause set gets 20. For example, choosing Id 3 whose
                // EnowebIdCausale is 0 leaves RepartoCorrente at Id 3 with cause 20, while a cause
                // already set is kept.
                if (model.RepartoCorrente.EnowebIdCausale.IsNullOrZero())
                    model.RepartoCorrente.EnowebIdCausale = 20;
            }
        }
    }

    public partial class UCEnoWebMovimentiMagazzino : UserControl
    {
        private EnoWebVVM model = null;

        public UCEnoWebMovimentiMagazzino() { }

        public UCEnoWebMovimentiMagazzino(EnoWebVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        { }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.ChiudiPagina();
        }

        /// <summary>
        /// Both this handler and the checkbox one recompute field state, so it follows
        /// IdDocumentoMagazzino after either change.
        /// </summary>
        private void ComboRicerca_SelectedItemChanged(object sender, ElementoEventArgs e)
        {
            AttivaCampi();
        }

        private void CheckBox_Checked(object sender, RoutedEventArgs e)
        {
            AttivaCampi();
        }

        /// <summary>
        /// Date and number are editable only while a warehouse document is chosen, meaning its id
        /// is neither null nor zero.
        /// </summary>
        internal void AttivaCampi()
        {
            if (!model.IdDocumentoMagazzino.IsNullOrZero())
            {
                txtData.IsEnabled = true;
                txtNumero.IsEnabled = true;
            }
            else
            {
                txtData.IsEnabled = false;
                txtNumero.IsEnabled = false;
            }
        }

        private void btnInviaMovimenti_Click(object sender, RoutedEventArgs e)
        {
            model.InviaMovimenti();
        }

        private void btnCancellaMovimenti_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaMovimenti();
        }

        private void btnNonInviatiMovimenti_Click(object sender, RoutedEventArgs e)
        {
            // Listing unsent movements, like sending and deleting them, is handled in the model.
            model.MovimentiNonInviati();
        }
    }

    public partial class UCEnoWebGiacenze : UserControl
    {
        private EnoWebVVM model = null;

        public UCEnoWebGiacenze() { }

        public UCEnoWebGiacenze(EnoWebVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        { }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.ChiudiPagina();
        }

        private void btnDownloadGiacenze_Click(object sender, RoutedEventArgs e)
        {
            // Downloading stock and loading the inventory are both model calls, and the results
            // reach this screen through its bindings.
            model.DownloadGiacenze();
        }

        private void btnInventario_Click(object sender, RoutedEventArgs e)
        {
            model.CaricoInventario();
        }
    }
}
