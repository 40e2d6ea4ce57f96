/*
 * Screen for checking document numbering, bound to the shared view model. It focuses the year
 * field on load. The check, print and exit buttons each call the matching view-model method, so
 * all state lives in the model.
 */
using MovimentiMagazzino.VVModel;
using System.Windows;

namespace MovimentiMagazzino
{
    /// <summary>
    /// Logica di interazione per UCMovimentiMagazzinoControlloNumerazioni.xaml
    /// </summary>
    public partial class UCMovimentiMagazzinoControlloNumerazioni : System.Windows.Controls.UserControl
    {
        MovimentiMagazzinoVVM model = null;
        public UCMovimentiMagazzinoControlloNumerazioni()
        {
        }
        /// <summary>
        /// Binding DataContext to the model lets the year field and results read and write the same
        /// properties that CtrNumerazioni and StampaCtrNumerazioni use.
        /// </summary>
        public UCMovimentiMagazzinoControlloNumerazioni(MovimentiMagazzinoVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e) { txtEsercizio.Focus(); }
        private void btnEsci_Click(object sender, RoutedEventArgs e) { model.ChiudiPaginaControlloNumerazioneDocumenti(); }
        private void btnControllo_Click(object sender, RoutedEventArgs e) { model.CtrNumerazioni(); }
        /// <summary>
        /// Printing is a separate action from the check, so it works from whatever data the model
        /// holds at that moment.
        /// </summary>
        private void btnStampa_Click(object sender, RoutedEventArgs e) { model.StampaCtrNumerazioni(); }
    }
}
