/*
 * Lets the user pick a storage cell from lstCelle and save changes through the shared HACCPVVM,
 * and registers itself on that model as UCHC. Only the constructor taking a model loads the XAML
 * and sets the handlers' model.
 */
using Controlli;
using HACCP.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace HACCP {
    /// <summary>
    /// Logica di interazione per UCHACCPCelle.xaml
    /// </summary>
    public partial class UCHACCPCelle : UserControl {
        HACCPVVM model = null;

        public UCHACCPCelle() {
           
        }
        public UCHACCPCelle(HACCPVVM model) {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
            model.UCHC = this;
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e) {

           
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e) {
            InfoGlobali.ChiudiPagina("HACCP");
        }

        /// <summary>
        /// Direct cast: with nothing selected the model receives null, and an item of another type
        /// throws InvalidCastException.
        /// </summary>
        private void ModificaCella(object sender, MouseButtonEventArgs e) {
            model.ModificaCella((HACCP.Model.Deposito)lstCelle.SelectedItem);
        }

        private void btnAggiornaCella_Click(object sender, RoutedEventArgs e) {
            model.AggiornaCella();
        }
    }
}
