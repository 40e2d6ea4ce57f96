/*
 * Code-behind for a note schedule whose first row has one computed column. The constructor binds
 * the control to a shared BilancioCEEVVM. On load it computes the total and then hides four UCBLNI
 * controls. After that it recomputes whenever a text box is about to lose keyboard focus, with
 * swTotali blocking re-entry. AggiornaTotali rebuilds Valore05 of the row with Ordine 1 from
 * columns 01 to 04 and refreshes lstProspetto.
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
    public partial class UCBilancioCEEProspettoNi058 : System.Windows.Controls.UserControl
    {
        /// <summary>
        /// True only while AggiornaTotali runs.
        /// </summary>
        public bool swTotali { get; set; }
        private BilancioCEEVVM model = null;

        /// <summary>
        /// This form loads no XAML content and leaves model null, which the handlers read, so the
        /// control needs the other constructor.
        /// </summary>
        public UCBilancioCEEProspettoNi058()
        {
        }
        public UCBilancioCEEProspettoNi058(BilancioCEEVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        // Evento del controllo *****************************************************************************
        private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e)
        {
            this.swTotali = false;
            AggiornaTotali();
            model.UCBLNI.lblQuadratura.Visibility = Visibility.Hidden;
            model.UCBLNI.lblQuadraProspetto.Visibility = Visibility.Hidden;
            model.UCBLNI.txtBilancio.Visibility = Visibility.Hidden;
            model.UCBLNI.txtValoreNota.Visibility = Visibility.Hidden;
        }
        // Evento di modifica del prospetto *****************************************************************
        private void TextBox_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Skipped during a running recalculation, so a refresh that moves focus cannot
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
                cee.Valore05 = null;
                // Starting from the null set above keeps the old Valore05 out of the result.
                // Columns 01 to 04 are then chained in order.
                cee.Valore05 = cee.Valore05.AggiungiValore(cee.Valore01);
                cee.Valore05 = cee.Valore05.AggiungiValore(cee.Valore02);
                cee.Valore05 = cee.Valore05.AggiungiValore(cee.Valore03);
                cee.Valore05 = cee.Valore05.AggiungiValore(cee.Valore04);
                lstProspetto.Items.Refresh();
            }
            // -------------------------------------------------------------------------------------------- +
            this.swTotali = false;
        }
    }
}
