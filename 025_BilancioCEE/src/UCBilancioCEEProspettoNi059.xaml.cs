/*
 * Code-behind for an editable list of schedule rows that has no computed totals. Loading hides the
 * four UCBLNI controls on the shared view model. The new, update and delete buttons, and a
 * double-click on a row, each call the matching BilancioCEEVVM method, so all row handling stays
 * in the view model. Only horizontal scrolling is passed on to the header.
 */
using Controlli;
using BilancioCEE.Model;
using BilancioCEE.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace BilancioCEE
{
    /// <summary>
    /// Logica di interazione per UCProspetto.xaml
    /// </summary>
    // Applicazione BILANCIOCEE ******************************************************************************+
    public partial class UCBilancioCEEProspettoNi059 : System.Windows.Controls.UserControl
    {
        private BilancioCEEVVM model = null;

        /// <summary>
        /// This form loads no XAML content and leaves model null, which every handler reads, so the
        /// control needs the other constructor.
        /// </summary>
        public UCBilancioCEEProspettoNi059()
        {
        }
        public UCBilancioCEEProspettoNi059(BilancioCEEVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        // Evento del controllo *****************************************************************************
        private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e)
        {
            model.UCBLNI.lblQuadratura.Visibility = Visibility.Hidden;
            model.UCBLNI.lblQuadraProspetto.Visibility = Visibility.Hidden;
            model.UCBLNI.txtBilancio.Visibility = Visibility.Hidden;
            model.UCBLNI.txtValoreNota.Visibility = Visibility.Hidden;
        }
        // Scroll della lista *******************************************************************************
        private void scrLista_ScrollChanged(object sender, System.Windows.Controls.ScrollChangedEventArgs e)
        {
            // Vertical scrolling is not mirrored here, because there is no lower-row viewer to
            // keep in step.
            if (e.HorizontalChange != 0d)
                // se scorrimento sinistra e destra traslo la lista inrizzontale
                scrIntesta.ScrollToHorizontalOffset(scrLista.HorizontalOffset);
        }

        // Bottiniera prospetto invii ************************************************************************
        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            // New, update and delete all act on the view model's list; this control holds no state
            // of bridator own.
            model.NuovoProspetto();
        }
        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaProspetto();
        }
        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaProspetto();
        }
        private void lstProspetto_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            // With no row selected, SelectedItem is null and the cast passes null on. An item of
            // another type makes the cast throw InvalidCastException.
            model.ModificaProspetto((Ceebilancionivalori)lstProspetto.SelectedItem);
        }
    }
}
