/*
 * Binds this control to the view-model it receives, so the XAML bindings and the handlers below
 * share one state object. Exit hands the page name to InfoGlobali.ChiudiPagina, print calls the
 * model's Stampa, and focus can leave the construction-site combo only when the model's check
 * accepts the current filter values.
 */
using Controlli;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Libreria;
using SchedaArticolo.VVModel;

namespace SchedaArticolo{
    public partial class UCSchedaArticolo : UserControl{
        private SchedaArticoloVVM model = null;
        public UCSchedaArticolo(SchedaArticoloVVM model) {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e){}

        #region Bottoni
        private void btnEsci_Click(object sender, RoutedEventArgs e){
            InfoGlobali.ChiudiPagina("SchedaArticolo");
        }
        private void btnStampa_Click(object sender, RoutedEventArgs e) {
            model.Stampa();
        }
        #endregion

        #region Commesse Cantieri
        private void cmbCantiere_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e) {
            // With only Alt held the check is skipped; otherwise a failed check marks the event
            // handled, which in WPF keeps focus in the combo.
            if (Keyboard.Modifiers == ModifierKeys.Alt) return;
            if (!model.ctrCantiere(model.IdAppaltoCommessaFiltro, model.IdCantiereFiltro, "T"))
                e.Handled = true;
        }
        #endregion
    }
}
