/*
 * Code-behind for the UCBilancioCEENotaIntegrativa page. It binds to the shared BilancioCEEVVM and
 * registers itself as UCBLNI. Every button click and combo selection change calls one model method
 * with no arguments, so all state lives in the model.
 */
using Controlli;
using System.Windows;
using System.Windows.Controls;

namespace BilancioCEE
{
    /// <summary>
    /// Logica di interazione per UCBilancioCEENotaIntegrativa.xaml
    /// </summary>
    public partial class UCBilancioCEENotaIntegrativa : UserControl
    {
        VVModel.BilancioCEEVVM model = null;
        public UCBilancioCEENotaIntegrativa()
        {
        }
        public UCBilancioCEENotaIntegrativa(VVModel.BilancioCEEVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            model.UCBLNI = this;
        }

        //UserControl_Loaded
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
        }

        #region ---------------------Bottoni Funzioni---------------------



        /// <summary>
        /// Leaves through the model's EsciPage, not through the global page-closing helper the main
        /// view uses.
        /// </summary>
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPage();
        }
        //ComboBox_SelectionChanged
        private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Every selection change in the combo re-runs PreparaUCNI on the model.
            model.PreparaUCNI();
        }

        private void btnAggiornaNota_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaNotaNI();
        }

        private void btnCancellaNota_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaNotaNI();
        }

        private void btnCalcoloNi_Click(object sender, RoutedEventArgs e)
        {
            model.CalcoloNi();
        }

        #endregion
    }
}
