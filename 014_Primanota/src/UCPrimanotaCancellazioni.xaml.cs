/*
 * Deletion panel for prima nota, bound to the shared PrimanotaVVM. It puts focus on the year box
 * when loaded and sends exit and delete clicks to the model. It checks the year filter whenever
 * that box loses keyboard focus.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Primanota
{
    /// <summary>
    /// Logica di interazione per UCPrimanotaCancellazioni.xaml
    /// </summary>
    public partial class UCPrimanotaCancellazioni : UserControl
    {
        private Primanota.VVModel.PrimanotaVVM model = null;

        /// <summary>
        /// This constructor skips InitializeComponent and sets no model, so the control is empty
        /// and bridator handlers would find the model null.
        /// </summary>
        public UCPrimanotaCancellazioni()
        {
        }
        public UCPrimanotaCancellazioni(Primanota.VVModel.PrimanotaVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtEsercizio.Focus();
        }
        //============================================================================
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.ChiudiPaginaCancellazionii();
        }
        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellazioniPN();
        }
        //============================================================================
        private void txtEsercizio_LostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Moving focus with Shift held, for example Shift+Tab, skips the year check entirely.
            if (Keyboard.Modifiers == ModifierKeys.Shift) return;
            // The model checks EsercizioFiltro with "I" and an empty string. When it returns
            // false, focus is put back on the year box, so an invalid year keeps the user there.
            if (!model.CtrEsercizio(model.EsercizioFiltro, "I", ""))
                txtEsercizio.Focus();
        }

    }
}
