/*
 * Code-behind for a note schedule with one computed column on its first row. The constructor binds
 * the control to a shared BilancioCEEVVM. Loading makes the four UCBLNI controls visible and
 * computes the total once. The total is recomputed whenever a text box is about to lose keyboard
 * focus, with swTotali blocking re-entry. AggiornaTotali rebuilds Valore06 of the row with Ordine
 * 1 from columns 01 to 05 and refreshes lstProspetto. Scrolling keeps the header and the lower
 * rows aligned with the list.
 */
using Controlli;
using BilancioCEE.Model;
using BilancioCEE.VVModel;
using Libreria;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace BilancioCEE
{
    /// <summary>
    /// Logica di interazione per UCProspetto.xaml
    /// </summary>
    // Applicazione BILANCIOCEE ******************************************************************************+
    public partial class UCBilancioCEEProspettoNi056 : System.Windows.Controls.UserControl
    {
        public bool swTotali { get; set; }
        private BilancioCEEVVM model = null;

        /// <summary>
        /// This form loads no XAML content and leaves model null, which the handlers read, so the
        /// control needs the other constructor.
        /// </summary>
        public UCBilancioCEEProspettoNi056()
        {
        }
        public UCBilancioCEEProspettoNi056(BilancioCEEVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        // Evento del controllo *****************************************************************************
        private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e)
        {
            model.UCBLNI.lblQuadratura.Visibility = Visibility.Visible;
            model.UCBLNI.lblQuadraProspetto.Visibility = Visibility.Visible;
            model.UCBLNI.txtBilancio.Visibility = Visibility.Visible;
            model.UCBLNI.txtValoreNota.Visibility = Visibility.Visible;
            this.swTotali = false;
            AggiornaTotali();
        }
        // Scroll della lista *******************************************************************************
        private void scrLista_ScrollChanged(object sender, System.Windows.Controls.ScrollChangedEventArgs e)
        {
            // Any change without a horizontal part is taken as vertical and mirrored on scrRighi.
            if (e.HorizontalChange != 0d)
            {
                // se scorrimento sinistra e destra traslo la lista inrizzontale
                scrIntesta.ScrollToHorizontalOffset(scrLista.HorizontalOffset);
            }
            else
            {
                // altrimenti forzo il ricalcolo righe inferiori indietro
                scrRighi.ScrollToVerticalOffset(scrLista.VerticalOffset);
            }
        }
        // Evento di modifica del prospetto *****************************************************************
        private void TextBox_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Skipped while a recalculation is running, so a refresh that moves focus cannot
            // recurse.
            if (!swTotali)
                AggiornaTotali();
        }
        // Aggiornamento righe totali ***********************************************************************
        private void AggiornaTotali()
        {
            swTotali = true;
            // 01 Rendiconto art. 2423/B163/B109/B127bis -------------------------------------------------- +
            for (int i = 1; i <= 1; i++)
            {
                // The loop runs once, and First throws if no row has Ordine 1.
                Ceebilancionivalori cee = model.ListaProspettoNI.First(x => x.Ordine == i);
                // Valori ------------------------
                cee.Valore06 = null;
                // Valore06 starts from null rather than its old value, so a previous total is
                // never folded into the new one. Columns are then chained in order 01 to 05.
                cee.Valore06 = cee.Valore06.AggiungiValore(cee.Valore01);
                cee.Valore06 = cee.Valore06.AggiungiValore(cee.Valore02);
                cee.Valore06 = cee.Valore06.AggiungiValore(cee.Valore03);
                cee.Valore06 = cee.Valore06.AggiungiValore(cee.Valore04);
                cee.Valore06 = cee.Valore06.AggiungiValore(cee.Valore05);
                // Refresh redraws the row, because setting Valore06 in code is not relied on to
                // update the grid.
                lstProspetto.Items.Refresh();
            }
            // -------------------------------------------------------------------------------------------- +
            this.swTotali = false;
        }
    }
}
