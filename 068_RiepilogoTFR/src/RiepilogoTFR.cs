using System;
using System.Diagnostics;
using System.Windows;
using System.Windows.Automation;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Ink;
using System.Windows.Markup;
using System.Windows.Media.Animation;
using System.Windows.Media.Effects;
using System.Windows.Media.Media3D;
using System.Windows.Media.TextFormatting;
using RiepilogoTFR;


namespace RiepilogoTFR {
    /// <summary>
    /// Page1
    /// </summary>
    public class Page1 : System.Windows.Controls.Page, System.Windows.Markup.IComponentConnector {

        [global::System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Style", "IDE1006:NamingStyle", Justification = "Campi generati")]
        internal Controlli.Grid zenrelorGrid1;

        private bool _contentLoaded;
        private RiepilogoTFR.VVModel.RiepilogoTFRVVM model = null;

        public Page1()
        {
            InitializeComponent();

            RiepilogoTFR.DataAccess.RiepilogoTFRProvider provider = new RiepilogoTFR.DataAccess.RiepilogoTFRProvider();
           
            model = new RiepilogoTFR.VVModel.RiepilogoTFRVVM(provider);

            UCRiepilogoTFRVisualizza PannelloRiepilogoTFRVisualizza;

            if ((Libreria.InfoGlobali.IdAziendaCorrente == null ) || (Libreria.InfoGlobali.IdAziendaCorrente == 0))
                model.RicercaAziende();

            else
                model.AziendaCorrente = GestioneAnagrafica.DataAccess.RicercaAziendaProvider.GetAzienda(Libreria.InfoGlobali.IdAziendaCorrente.Value);

            if (model.AziendaCorrente == null)
            {
                Libreria.InfoGlobali.ChiudiPagina("RiepilogoTFR");           
                return;
            }

            PannelloRiepilogoTFRVisualizza = new UCRiepilogoTFRVisualizza(model);

            DataContext = model;

            zenrelorGrid1.Children.Add(PannelloRiepilogoTFRVisualizza);
        }

        /// <summary>
        /// InitializeComponent
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("PresentationBuildTasks", "9.0.2.0")]
        public void InitializeComponent() {
            if (_contentLoaded) {
                return;
            }
            _contentLoaded = true;
            System.Uri resourceLocater = new System.Uri("/RiepilogoTFR;component/page.xaml", System.UriKind.Relative);
            
            System.Windows.Application.LoadComponent(this, resourceLocater);
        }

        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("PresentationBuildTasks", "9.0.2.0")]
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)]
        void System.Windows.Markup.IComponentConnector.Connect(int connectionId, object target) {
            switch (connectionId)
            {
            case 1:
            this.zenrelorGrid1 = ((Controlli.Grid)(target));
            return;
            }
            this._contentLoaded = true;
        }
    }

    /// <summary>
    /// UCRiepilogoTFRVisualizza
    /// </summary>
    public class UCRiepilogoTFRVisualizza : System.Windows.Controls.UserControl, System.Windows.Markup.IComponentConnector {


        [global::System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Style", "IDE1006:NamingStyle", Justification = "Campi generati")]
        internal Controlli.MeseAnno cmbMese;

        
        [global::System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Style", "IDE1006:NamingStyle", Justification = "Campi generati")]
        internal Controlli.Label label8;

        
        [global::System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Style", "IDE1006:NamingStyle", Justification = "Campi generati")]
        internal Controlli.ComboBox comboBox1;

        
        [global::System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Style", "IDE1006:NamingStyle", Justification = "Campi generati")]
        internal Controlli.Label label9;

        
        [global::System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Style", "IDE1006:NamingStyle", Justification = "Campi generati")]
        internal Controlli.ComboBox comboBox2;

        
        [global::System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Style", "IDE1006:NamingStyle", Justification = "Campi generati")]
        internal Controlli.ComboRicerca cmbDipendente;

        private bool _contentLoaded;
        private RiepilogoTFR.VVModel.RiepilogoTFRVVM model = null;

        public UCRiepilogoTFRVisualizza()
        {
            InitializeComponent();
        }

        public UCRiepilogoTFRVisualizza(RiepilogoTFR.VVModel.RiepilogoTFRVVM model)
        {
            InitializeComponent();

            this.model = model;
            DataContext = model;
        }

        /// <summary>
        /// InitializeComponent
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("PresentationBuildTasks", "9.0.2.0")]
        public void InitializeComponent() {
            if (_contentLoaded) {
                return;
            }
            _contentLoaded = true;
            System.Uri resourceLocater = new System.Uri("/RiepilogoTFR;component/ucriepilogotfrvisualizza.xaml", System.UriKind.Relative);
            
            System.Windows.Application.LoadComponent(this, resourceLocater);
        }

        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.CodeDom.Compiler.GeneratedCodeAttribute("PresentationBuildTasks", "9.0.2.0")]
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)]
        void System.Windows.Markup.IComponentConnector.Connect(int connectionId, object target) {
            switch (connectionId)
            {
            case 1:
            this.cmbMese = ((Controlli.MeseAnno)(target));
            return;
            case 2:
            this.label8 = ((Controlli.Label)(target));
            return;
            case 3:
            this.comboBox1 = ((Controlli.ComboBox)(target));
            return;
            case 4:
            this.label9 = ((Controlli.Label)(target));
            return;
            case 5:
            this.comboBox2 = ((Controlli.ComboBox)(target));
            return;
            case 6:
            this.cmbDipendente = ((Controlli.ComboRicerca)(target));
            return;
            }
            this._contentLoaded = true;
        }
    }
}
