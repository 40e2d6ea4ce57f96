/*
 * Drives a WPF prospectus grid bound to a BilancioCEEVVM, whose ListaProspettoNI rows are keyed by
 * Ordine 1 to 6 and use the Valore01 column. On load it shows the four reconciliation controls of
 * model.UCBLNI and runs AggiornaTotali. AggiornaTotali runs again whenever a TextBox in the grid
 * loses keyboard focus. It rewrites rows 5 and 6, then compares the row 6 total with the balance
 * amount stored for the taxonomy code and colours txtValoreNota to match. The swTotali flag,
 * shared by the focus handler and AggiornaTotali, stops a recalculation from starting while one is
 * already running.
 */
using Controlli;
using Libreria;
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Input;
using System.Windows.Media;

namespace BilancioCEE
{
    /// <summary>
    /// Logica di interazione per UCBilancioCEEProspettoNi037.xaml
    /// </summary>
    public partial class UCBilancioCEEProspettoNi037 : UserControl
    {
        /// <summary>
        /// Set while AggiornaTotali runs so a focus change raised by bridator own list refresh does not
        /// start a second recalculation.
        /// </summary>
        public bool swTotali { get; set; }
        /// <summary>
        /// Shared view model, assigned only by the constructor that takes it and read by the load
        /// handler and by AggiornaTotali.
        /// </summary>
        VVModel.BilancioCEEVVM model = null;
        public UCBilancioCEEProspettoNi037()
        {
        }

        public UCBilancioCEEProspettoNi037(VVModel.BilancioCEEVVM model)
        {
            InitializeComponent();
            // Set the data context
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // These four controls live on the shared UCBLNI control, so each prospectus sets their
            // visibility when it loads. This one shows them because it fills ValoreBilancio and
            // ValoreNota and colours txtValoreNota. The other prospectus controls in this
            // namespace hide them.
            model.UCBLNI.lblQuadratura.Visibility = System.Windows.Visibility.Visible;
            model.UCBLNI.lblQuadraProspetto.Visibility = System.Windows.Visibility.Visible;
            model.UCBLNI.txtBilancio.Visibility = System.Windows.Visibility.Visible;
            model.UCBLNI.txtValoreNota.Visibility = System.Windows.Visibility.Visible;

            // Reset before the first recalculation, because the focus handler only recalculates
            // while this flag is false.
            swTotali = false;
            AggiornaTotali();
        }

        private void scrLista_ScrollChanged(object sender, ScrollChangedEventArgs e)
        {
            // A horizontal move of the main grid is copied to scrIntesta, and any other change is
            // copied to scrRighi's vertical offset. Only one axis is synced per event, and
            // horizontal wins when both change.
            if (e.HorizontalChange != 0)
                scrIntesta.ScrollToHorizontalOffset(scrLista.HorizontalOffset);
            else
                scrRighi.ScrollToVerticalOffset(scrLista.VerticalOffset);
        }

        private void TextBox_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Because the whole calculation reruns on every focus loss, the totals update as soon
            // as the user leaves an edited cell.
            if (!swTotali)
                AggiornaTotali();
        }

        private void AggiornaTotali()
        {
            swTotali = true;
            int di1TotaleFormatiColonna1 = 0;
            int di2TotaleFormatiColonna1 = 0;

            // Rows 5 and 6 are outputs, so their old Valore01 is cleared before the summing loop
            // reads any row.
            foreach (var r in model.ListaProspettoNI.Where(x => x.Ordine == 5 || x.Ordine == 6).OrderBy(o => o.Ordine))
            {
                r.Valore01 = null;
            }
            for (int i = 1; i <= 6; i++)
            {
                // First throws if any Ordine from 1 to 6 has no row, and a second row with the
                // same Ordine is never reached. Walking the rows in Ordine order makes sure rows 1
                // to 4 are summed before rows 5 and 6 are written.
                var r = model.ListaProspettoNI.First(x => x.Ordine == i);
                switch (r.Ordine)
                {
                    // Row 1 goes into bridator own total; rows 2 to 4 form a second total as row 2
                    // minus rows 3 and 4. Example: 100, 50, 10, 5 gives 35 for row 5 and 135 for
                    // row 6.
                    case 1:
                        di1TotaleFormatiColonna1 += FunzioniNumeriche.ToInt(r.Valore01);
                        break;
                    case 2:
                        di2TotaleFormatiColonna1 += FunzioniNumeriche.ToInt(r.Valore01);
                        break;
                    case 3:
                        di2TotaleFormatiColonna1 -= FunzioniNumeriche.ToInt(r.Valore01);
                        break;
                    case 4:
                        di2TotaleFormatiColonna1 -= FunzioniNumeriche.ToInt(r.Valore01);
                        break;
                    case 5:
                        r.Valore01 = di2TotaleFormatiColonna1;
                        break;
                    case 6:
                        r.Valore01 = di1TotaleFormatiColonna1 + di2TotaleFormatiColonna1;
                        break;
                }
                lstProspetto.Items.Refresh();
            }

            model.ValoreBilancio = null;
            model.ValoreNota = null;
            // The balance amount comes from the current balance entry whose taxonomy code is the
            // trimmed TipoBilancio followed by PPC. First throws if no taxonomy has that code,
            // while a missing value entry only leaves ValoreBilancio null.
            int IdTassonomia = model.ListaTassonomia.First(x => x.CodiceCompleto == model.TipoBilancio.Trim() + "PPC").Id;
            model.ValoreBilancio = model.BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == IdTassonomia)?.Importo;
            model.ValoreNota = di1TotaleFormatiColonna1 + di2TotaleFormatiColonna1;
            // Zero becomes null on both sides, so an empty balance and a zero total compare equal.
            // For example, a balance of 0 and a row 6 total of 0 both end up null, and the
            // background stays white.
            if (model.ValoreBilancio == 0)
                model.ValoreBilancio = null;
            if (model.ValoreNota == 0)
                model.ValoreNota = null;
            // The note value is shown in red whenever it differs from the balance amount, with
            // null counting as a value of bridator own.
            if (model.ValoreBilancio != model.ValoreNota)
                model.UCBLNI.txtValoreNota.Background = Brushes.Red;
            else
                model.UCBLNI.txtValoreNota.Background = Brushes.White;
            swTotali = false;
        }
    }
}
