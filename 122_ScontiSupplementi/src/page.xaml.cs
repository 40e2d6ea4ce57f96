/*
 * Code-behind for the page and its two user controls, which all share one ScontiSupplementiVVM.
 * Page1 creates the provider and the view model, starts the navigation stack with the list control
 * and places that control in the grid. The list control reloads its data whenever it is loaded and
 * opens the edit control on a double-click. The edit control sets focus and defaults depending on
 * whether SSCorrente is new.
 */
using System.Linq;

namespace ScontiSupplementi {
    
    
    /// <summary>
    /// Page1
    /// </summary>
    public partial class Page1 : System.Windows.Controls.Page {
        
        private ScontiSupplementi.VVModel.ScontiSupplementiVVM model = null;

        public Page1() {
            InitializeComponent();
            ScontiSupplementi.DataAccess.ScontiSupplementiProvider provider = new ScontiSupplementi.DataAccess.ScontiSupplementiProvider();
            model = new ScontiSupplementi.VVModel.ScontiSupplementiVVM(provider);
            UCScontiSupplementiVisualizza ucVisualizza = new UCScontiSupplementiVisualizza(model);
            // ListaUC is assigned here, before the view model can navigate, and the list control
            // is pushed as its first entry.
            model.ListaUC = new System.Collections.Generic.Stack<System.Windows.Controls.UserControl>(20);
            model.ListaUC.Push(ucVisualizza);
            zenrelorGrid1.Children.Add(ucVisualizza);
        }
    }
}

namespace ScontiSupplementi {
    
    
    /// <summary>
    /// UCScontiSupplementi
    /// </summary>
    public partial class UCScontiSupplementi : System.Windows.Controls.UserControl {
        
        private ScontiSupplementi.VVModel.ScontiSupplementiVVM model = null;

        public UCScontiSupplementi() {
            InitializeComponent();
        }

        public UCScontiSupplementi(ScontiSupplementi.VVModel.ScontiSupplementiVVM model) {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            
        }

        /// <summary>
        /// An Id of 0 marks a new entry: the code is editable and gets defaults. A stored entry
        /// keeps bridator code locked so it can't change bridator identity.
        /// </summary>
        private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e) {
            if (model.SSCorrente.Id == 0)
            {
                txtCodice.Focus();
                // A new item gets the first type ("P") and the first department loaded by CaricaSS
                // as its defaults, so ListaReparti must already be filled.
                model.SSCorrente.Tipo = model.ListaTipi.FirstOrDefault().Codice;
                model.SSCorrente.IdReparto = model.ListaReparti.FirstOrDefault().Id;
            }
            else
            {
                txtCodice.IsEnabled = false;
                txtDescrizione.Focus();
            }
        }
    }
}

namespace ScontiSupplementi {
    
    
    /// <summary>
    /// UCScontiSupplementiVisualizza
    /// </summary>
    public partial class UCScontiSupplementiVisualizza : System.Windows.Controls.UserControl {
        
        private ScontiSupplementi.VVModel.ScontiSupplementiVVM model = null;

        public UCScontiSupplementiVisualizza() {
            InitializeComponent();
        }

        public UCScontiSupplementiVisualizza(ScontiSupplementi.VVModel.ScontiSupplementiVVM model) {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            
        }

        private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e) {
            // Opens the edit control for whatever SSCorrente holds at that moment.
            model.VediPageSSVisualizza();
        }

        private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e) {
            // Runs on every Loaded event, so the lists and ListaSSView are rebuilt from the
            // database each time the control is loaded.
            model.CaricaSS();
            txtDescrizione.Focus();
        }
    }
}
