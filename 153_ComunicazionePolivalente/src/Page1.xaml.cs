/*
 * Code-behind for a WPF screen made of several stacked user controls that all share one
 * ComunicazionePolivalenteVVM. Page1 builds a data provider and the view-model, hands the
 * view-model its StackBottoni panel and a stack of user controls, and shows the first control.
 * Each control sets the shared view-model as its DataContext, so its bindings all read the same
 * state. Every control except the first also stores itself in its own view-model property (UCCPAC,
 * UCCPF, UCCPBL and so on), letting the view-model reach it later. Handlers only forward to
 * view-model methods, passing a selected record's Id or a current record's IdClifor with a section
 * code; the first control's exit button calls Libreria.InfoGlobali.ChiudiPagina instead.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Controlli;
using ComunicazionePolivalente.VVModel;


namespace ComunicazionePolivalente
{
    public partial class Page1 : System.Windows.Controls.Page
    {
        /// <summary>
        /// The single view-model instance for this page; every user control created here receives
        /// this same object.
        /// </summary>
        private ComunicazionePolivalenteVVM model = null;
        public Page1()
        {
            InitializeComponent();
            // The provider is passed only into the view-model's constructor, so all data access
            // from the controls goes through the view-model.
            ComunicazionePolivalente.DataAccess.ComunicazionePolivalenteProvider cp = new ComunicazionePolivalente.DataAccess.ComunicazionePolivalenteProvider();
            model = new ComunicazionePolivalente.VVModel.ComunicazionePolivalenteVVM(cp);
            // The view-model must get the button panel before the first control loads, because
            // that control's Loaded handler collapses model.Pannello and would fail on null.
            model.Pannello = StackBottoni;

            // Created after the view-model is set up, since this constructor assigns the model as
            // DataContext straight away.
            UCComunicazionePolivalente uccp = new UCComunicazionePolivalente(this.model);

            // A fresh stack with an initial capacity of 20; the capacity only presets storage, and
            // a Stack grows past it if more controls are pushed.
            model.ListaUC = new Stack<System.Windows.Controls.UserControl>(20);
            // The first control goes to the bottom of the stack, so any control pushed later sits
            // above it.
            model.ListaUC.Push(uccp);

            // Only the first control is added to the grid here.
            this.zenrelorGrid1.Children.Add(uccp);
        }
    }

    public partial class UCComunicazionePolivalente : System.Windows.Controls.UserControl
    {
        private ComunicazionePolivalenteVVM model = null;
        /// <summary>
        /// This constructor skips InitializeComponent and leaves model null, so the handlers below
        /// would have no view-model if it were used.
        /// </summary>
        public UCComunicazionePolivalente()
        {
        }
        public UCComunicazionePolivalente(ComunicazionePolivalenteVVM model)
        {
            InitializeComponent();
            this.model = model;
            // Setting DataContext to the shared view-model is what lets the XAML bindings of this
            // control read its properties.
            this.DataContext = model;
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Hides the page's StackBottoni panel each time this control loads, using the
            // reference stored in Page1's constructor.
            model.Pannello.Visibility = Visibility.Collapsed;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Exit on the first control closes the page by the name "ComunicazionePolivalente"
            // rather than going through the view-model.
            Libreria.InfoGlobali.ChiudiPagina("ComunicazionePolivalente");
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            // The view-model creates the new communication; this handler passes no data.
            model.AggiungiComunicazione();
        }

        private void lstSpesometro_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            ComunicazionePolivalente.Model.Spesometro spe = new ComunicazionePolivalente.Model.Spesometro();
            // The explicit cast expects the list to hold only Spesometro items; a different item
            // type would throw InvalidCastException.
            spe = (ComunicazionePolivalente.Model.Spesometro)lstSpesometro.SelectedItem;
            // A double-click with no selected item gives null, and the handler then does nothing.
            if (spe == null)
                return;
            // Only the record's Id is passed; the view-model looks up the rest itself.
            model.ModificaFrontespizio(spe.Id);
        }

        private void btnAcquisizione_Click(object sender, RoutedEventArgs e)
        {
            // The four buttons below each open a different view through one view-model method and
            // pass no arguments.
            model.VediPageAcquisizione();
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.VediPageStampa();
        }

        private void btnTelematico_Click(object sender, RoutedEventArgs e)
        {
            model.VediPageTelematico();
        }

        private void btnUtilita_Click(object sender, RoutedEventArgs e)
        {
            model.VediPageUtilita();
        }
    }

    public partial class UCComunicazionePolivalenteAcquisizione : System.Windows.Controls.UserControl
    {
        private ComunicazionePolivalenteVVM model = null;
        public UCComunicazionePolivalenteAcquisizione()
        {
        }
        public UCComunicazionePolivalenteAcquisizione(ComunicazionePolivalenteVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // Storing the control on the view-model must follow InitializeComponent so the
            // view-model receives a fully built control.
            model.UCCPAC = this;
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Leaving acquisition goes through the view-model, unlike the first control's exit
            // which closes the page.
            model.EsciPageAcquisizione();
        }

        private void btnAcquisisci_Click(object sender, RoutedEventArgs e)
        {
            // Starts acquisition on the view-model; any input it uses comes from the bindings set
            // up through DataContext.
            model.AcquisizioneComunicazione();
        }
    }


    public partial class UCComunicazionePolivalenteFrontespizio : System.Windows.Controls.UserControl
    {
        private ComunicazionePolivalenteVVM model = null;
        public UCComunicazionePolivalenteFrontespizio()
        {
        }
        public UCComunicazionePolivalenteFrontespizio(ComunicazionePolivalenteVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // Registers the front-page control on the view-model as UCCPF.
            model.UCCPF = this;
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {

        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // The front page and every section control share this EsciPageQuadri exit.
            model.EsciPageQuadri();
        }



    }

    public partial class UCComunicazionePolivalenteQuadroBL : System.Windows.Controls.UserControl
    {
        private ComunicazionePolivalenteVVM model = null;
        public UCComunicazionePolivalenteQuadroBL()
        {
        }
        public UCComunicazionePolivalenteQuadroBL(ComunicazionePolivalenteVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // Registers this section control as UCCPBL; the sections below follow the same
            // pattern, each with its own property.
            model.UCCPBL = this;
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {

        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageQuadri();
        }

        private void lstSpesometroBL_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            ComunicazionePolivalente.Model.Spesometrobl spebl = new ComunicazionePolivalente.Model.Spesometrobl();
            // Same pattern as the main list: cast the selection, return on null, then pass its Id
            // to the view-model.
            spebl = (ComunicazionePolivalente.Model.Spesometrobl)lstSpesometroBL.SelectedItem;
            if (spebl == null)
                return;
            model.ModificaBL(spebl.Id);
        }

        private void cmbClifor_LostFocus(object sender, RoutedEventArgs e)
        {
            // On leaving the combo box, the customer or supplier Id held by the current BL record
            // is passed with the code "BL" so the view-model knows which section made the call.
            model.LetturaClifor(model.SpesometroBLCorrente.IdClifor, "BL");
        }
    }

    public partial class UCComunicazionePolivalenteQuadroDF : System.Windows.Controls.UserControl
    {
        private ComunicazionePolivalenteVVM model = null;
        public UCComunicazionePolivalenteQuadroDF()
        {
        }
        public UCComunicazionePolivalenteQuadroDF(ComunicazionePolivalenteVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // Registered as UCCPDF.
            model.UCCPDF = this;
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {

        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageQuadri();
        }

        private void lstSpesometroDF_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            ComunicazionePolivalente.Model.Spesometrodf spedf = new ComunicazionePolivalente.Model.Spesometrodf();
            spedf = (ComunicazionePolivalente.Model.Spesometrodf)lstSpesometroDF.SelectedItem;
            if (spedf == null)
                return;
            // Opens the selected DF record by Id for editing.
            model.ModificaDF(spedf.Id);
        }

        private void cmbClifor_LostFocus(object sender, RoutedEventArgs e)
        {
            // Uses the current DF record and the code "DF"; the value read is whatever the binding
            // has written into SpesometroDFCorrente by the time focus leaves.
            model.LetturaClifor(model.SpesometroDFCorrente.IdClifor, "DF");
        }
    }

    public partial class UCComunicazionePolivalenteQuadroFA : System.Windows.Controls.UserControl
    {
        private ComunicazionePolivalenteVVM model = null;
        public UCComunicazionePolivalenteQuadroFA()
        {
        }
        public UCComunicazionePolivalenteQuadroFA(ComunicazionePolivalenteVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // Registered as UCCPFA.
            model.UCCPFA = this;
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {

        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageQuadri();
        }

        private void lstSpesometroFA_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            ComunicazionePolivalente.Model.Spesometrofa spefa = new ComunicazionePolivalente.Model.Spesometrofa();
            spefa = (ComunicazionePolivalente.Model.Spesometrofa)lstSpesometroFA.SelectedItem;
            if (spefa == null)
                return;
            // Opens the selected FA record by Id.
            model.ModificaFA(spefa.Id);
        }

        private void cmbClifor_LostFocus(object sender, RoutedEventArgs e)
        {
            // Same lookup as the other sections, reading SpesometroFACorrente and passing "FA".
            model.LetturaClifor(model.SpesometroFACorrente.IdClifor, "FA");
        }



    }


    public partial class UCComunicazionePolivalenteQuadroFE : System.Windows.Controls.UserControl
    {
        private ComunicazionePolivalenteVVM model = null;
        public UCComunicazionePolivalenteQuadroFE()
        {
        }
        public UCComunicazionePolivalenteQuadroFE(ComunicazionePolivalenteVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // Registered as UCCPFE.
            model.UCCPFE = this;
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {

        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageQuadri();
        }

        private void lstSpesometroFE_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            ComunicazionePolivalente.Model.Spesometrofe spefe = new ComunicazionePolivalente.Model.Spesometrofe();
            spefe = (ComunicazionePolivalente.Model.Spesometrofe)lstSpesometroFE.SelectedItem;
            if (spefe == null)
                return;
            // Opens the selected FE record by Id.
            model.ModificaFE(spefe.Id);
        }

        private void cmbClifor_LostFocus(object sender, RoutedEventArgs e)
        {
            // Reads SpesometroFECorrente and passes "FE".
            model.LetturaClifor(model.SpesometroFECorrente.IdClifor, "FE");
        }
    }

    public partial class UCComunicazionePolivalenteQuadroFN : System.Windows.Controls.UserControl
    {
        private ComunicazionePolivalenteVVM model = null;
        public UCComunicazionePolivalenteQuadroFN()
        {
        }
        public UCComunicazionePolivalenteQuadroFN(ComunicazionePolivalenteVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // Registered as UCCPFN, the last section control in this file.
            model.UCCPFN = this;
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {

        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageQuadri();
        }

        private void lstSpesometroFN_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            ComunicazionePolivalente.Model.Spesometrofn spefn = new ComunicazionePolivalente.Model.Spesometrofn();
            spefn = (ComunicazionePolivalente.Model.Spesometrofn)lstSpesometroFN.SelectedItem;
            if (spefn == null)
                return;
            // Opens the selected FN record by Id.
            model.ModificaFN(spefn.Id);
        }

        private void cmbClifor_LostFocus(object sender, RoutedEventArgs e)
        {
            // Reads SpesometroFNCorrente and passes "FN".
            model.LetturaClifor(model.SpesometroFNCorrente.IdClifor, "FN");
        }
    }
}
