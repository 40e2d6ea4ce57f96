/*
 * Hosts the HACCP main screen, bound to a shared HACCPVVM, which rebuilds its button panel on load
 * with "Azienda" active; the exit button closes the "HACCP" page.
 */
using HACCP.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace HACCP {
    /// <summary>
    /// Logica di interazione per UCHACCP.xaml
    /// </summary>
    public partial class UCHACCP : UserControl {
        HACCPVVM model = null;

        public UCHACCP() {
            
        }
        public UCHACCP (HACCPVVM model) {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
        }
        /// <summary>
        /// Calls CreaPannello again after Page1 already did, and only then sets the active button;
        /// model.Pannello must already be assigned, which Page1 does before creating this control.
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e) {
            model.CreaPannello() ;
            model.Pannello.BottoneAttivo = "Azienda";
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e) {
            InfoGlobali.ChiudiPagina("HACCP");
        }
    }
}
