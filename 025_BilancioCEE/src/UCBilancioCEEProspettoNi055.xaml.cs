/*
 * Code-behind for a note schedule whose row 3 holds computed totals. The constructor binds the
 * control to a shared BilancioCEEVVM. On load it hides four controls on the view model's UCBLNI
 * and computes the totals once. After that, it recomputes whenever a text box is about to lose
 * keyboard focus. AggiornaTotali reads rows 1 and 2 of model.ListaProspettoNI, writes their sums
 * into row 3 and refreshes lstProspetto, with swTotali blocking re-entry while it runs. Scrolling
 * the list keeps the header and the lower rows aligned.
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
    public partial class UCBilancioCEEProspettoNi055 : System.Windows.Controls.UserControl
    {
        /// <summary>
        /// True only while AggiornaTotali runs, so the focus handler does not start a second
        /// recalculation during a refresh.
        /// </summary>
        public bool swTotali { get; set; }
        private BilancioCEEVVM model = null;

        /// <summary>
        /// This form loads no XAML content and leaves model null, yet every handler reads model, so
        /// the control needs the other constructor.
        /// </summary>
        public UCBilancioCEEProspettoNi055()
        {
        }
        public UCBilancioCEEProspettoNi055(BilancioCEEVVM model)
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
            // Opened before the first recalculation so that later focus changes can trigger
            // updates.
            this.swTotali = false;
            AggiornaTotali();
        }
        // Scroll della lista *******************************************************************************
        private void scrLista_ScrollChanged(object sender, System.Windows.Controls.ScrollChangedEventArgs e)
        {
            // Any change without a horizontal part is taken as vertical, and scrRighi then follows
            // scrLista's vertical offset.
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
            if (!swTotali)
                AggiornaTotali();
        }
        // Aggiornamento righe totali ***********************************************************************
        private void AggiornaTotali()
        {
            swTotali = true;
            // 01 Rendiconto art. 2423/B163/B109/B127bis -------------------------------------------------- +
            int i2016 = 0;
            int i2017 = 0;
            for (int i = 1; i <= 4; i++)
            { 
                // First throws InvalidOperationException when no row has this Ordine, so rows 1 to
                // 4 must all be in the list.
                Ceebilancionivalori cee = model.ListaProspettoNI.First(x => x.Ordine == i);
                int ordine = cee.Ordine;
                switch (ordine)
                {
                    // Rows 1 and 2 feed the running sums through ToInt, column 01 into i2016 and
                    // column 04 into i2017.
                    case 1:
                    case 2:
                        i2016 += cee.Valore01.ToInt();
                        i2017 += cee.Valore04.ToInt();
                        break;
                    case 3:
                        // Row 3 is overwritten on every pass, so anything typed in bridator columns 01
                        // and 04 is replaced. Example: row 1 holds 100/40 and row 2 holds 50/10,
                        // so row 3 becomes 150/50.
                        cee.Valore01 = i2016;
                        cee.Valore04 = i2017;
                        break;
                }
                // Called on every pass, four times per recalculation, so the grid shows the
                // rewritten row 3.
                lstProspetto.Items.Refresh();
            }
            // -------------------------------------------------------------------------------------------- +
            this.swTotali = false;
        }
    }
}
