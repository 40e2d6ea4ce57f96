/*
 * Manages usage periods of storage cells through the shared HACCPVVM, and registers itself on the
 * model as UCHPU. Double-clicking a cell in lstCelle loads its periods. Double-clicking a period
 * in lstCelleUtilizzo opens it for editing. The new, update and delete buttons act on periods
 * through the model. The three period buttons are disabled each time the control loads.
 */
using Controlli;
using HACCP.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
namespace HACCP {
    /// <summary>
    /// Logica di interazione per UCHACCPCellePeriodoUtilizzo.xaml
    /// </summary>
    public partial class UCHACCPCellePeriodoUtilizzo: UserControl {
        HACCPVVM model = null;

        public UCHACCPCellePeriodoUtilizzo() {

        }
        public UCHACCPCellePeriodoUtilizzo(HACCPVVM model) {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
            model.UCHPU = this;
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e) {
            // Loaded can fire more than once in WPF, for example when the control is added back to
            // the visual tree, so these buttons are disabled again each time.
            btnNuovoPeriodo.IsEnabled=false ;
            btnAggiornaPeriodo.IsEnabled = false;
            btnCancellaPeriodo.IsEnabled = false;

        }

        private void btnEsci_Click(object sender, RoutedEventArgs e) {
            InfoGlobali.ChiudiPagina("HACCP");
        }

        /// <summary>
        /// Double-clicking a cell in the upper list loads bridator usage periods; SelectedItem must be a
        /// Deposito or null.
        /// </summary>
        private void ModificaCella(object sender, MouseButtonEventArgs e) {
            model.ModificaCellaUtilizzo((HACCP.Model.Deposito)lstCelle.SelectedItem) ;
        }

        private void btnNuovoPeriodo_Click(object sender, RoutedEventArgs e) {
            model.NuovoPeriodoUtilizzo();
        }

        private void btnAggiornaPeriodo_Click(object sender, RoutedEventArgs e) {
            model.AggiornaPeriodoUtilizzo();
        }

        private void ModificaCellaUtilizzo(object sender, MouseButtonEventArgs e) {
            // Same cast rule as for cells: null when nothing is selected, InvalidCastException for
            // any other item type.
            model.ModificaPeriodoUtilizzo((HACCP.Model.Depositoperiodoutilizzo)lstCelleUtilizzo.SelectedItem);
        }

        private void btnCancellaPeriodo_Click(object sender, RoutedEventArgs e) {
            model.CancellaPeriodUtilizzo();
        }
    }
}
