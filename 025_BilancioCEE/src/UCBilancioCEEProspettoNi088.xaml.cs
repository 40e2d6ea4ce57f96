/*
 * Drives a six-row note schedule with four value columns and a row-total column, bound to the
 * shared BilancioCEEVVM. On load, and whenever an edited text box loses focus, AggiornaTotali
 * rebuilds each input row's total and fills the subtotal and grand-total rows. It then checks the
 * grand total against the balance amount stored under the taxonomy code made of TipoBilancio plus
 * "PPB". The host's txtValoreNota turns white when they match and red when they differ, and
 * swTotali keeps a recalculation from starting while one is running.
 */
using BilancioCEE.Model;
using BilancioCEE.VVModel;
using Controlli;
using Libreria;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace BilancioCEE
{
    /// <summary>
    /// Logica di interazione per UCBilancioCEEProspettoNi088.xaml
    /// </summary>
    public partial class UCBilancioCEEProspettoNi088 : UserControl
    {
        public bool swTotali { get; set; } = false;
        private BilancioCEEVVM model = null;
        public UCBilancioCEEProspettoNi088()
        {
        }

        public UCBilancioCEEProspettoNi088(BilancioCEEVVM model)
        {
            InitializeComponent();

            this.model = model;
            DataContext = model;
        }

        /// <summary>
        /// Shows the host's comparison fields, then clears the guard and computes totals once so
        /// the view opens with consistent sums.
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.UCBLNI.lblQuadratura.Visibility = Visibility.Visible;
            model.UCBLNI.lblQuadraProspetto.Visibility = Visibility.Visible;
            model.UCBLNI.txtBilancio.Visibility = Visibility.Visible;
            model.UCBLNI.txtValoreNota.Visibility = Visibility.Visible;


            swTotali = false;
            AggiornaTotali();
        }

        private void scrLista_ScrollChanged(object sender, ScrollChangedEventArgs e)
        {
            if (e.HorizontalChange != 0)
            {
                scrIntesta.ScrollToHorizontalOffset(scrLista.HorizontalOffset);
            }
            else
            {
                scrRighi.ScrollToVerticalOffset(scrLista.VerticalOffset);
            }
        }


        /// <summary>
        /// Skipped while swTotali is true, so a focus change raised during a recalculation does not
        /// start a second one.
        /// </summary>
        private void TextBox_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (!swTotali)
                AggiornaTotali();
        }

        /// <summary>
        /// Row 1 is accumulated on bridator own, rows 2-4 into a separate set of accumulators. Row 5
        /// receives the rows 2-4 subtotal and row 6 receives row 1 plus that subtotal. Valore05 of
        /// each input row is the sum of Valore01 to Valore04. Example: row totals 100, 20, 30, 50
        /// give row 5 = 100 and row 6 = 200.
        /// </summary>
        private void AggiornaTotali()
        {
            swTotali = true;
            int valore01 = 0;
            int valore02 = 0;
            int valore03 = 0;
            int valore04 = 0;
            int valore05 = 0;

            // These accumulators collect rows 2-4 only, so row 5 can show that subtotal alone
            // while row 6 adds row 1's separate sums.
            int valore01R = 0;
            int valore02R = 0;
            int valore03R = 0;
            int valore04R = 0;
            int valore05R = 0;


            // Only Valore01 of rows 5 and 6 is cleared here; every column of those rows is
            // overwritten in the switch below.
            foreach (var o in model.ListaProspettoNI.Where(x => x.Ordine == 5 || x.Ordine == 6).OrderBy(o => o.Ordine))
            {
                o.Valore01 = null;
            }

            // The ascending loop reaches rows 5 and 6 only after rows 1-4 are accumulated; First
            // throws if any Ordine from 1 to 6 is missing.
            for (int i = 1; i <= 6; i++)
            {
                var tr = model.ListaProspettoNI.First(x => x.Ordine == i);

                // Rows 5 and 6 keep the values the switch assigns instead of summing their own
                // columns.
                if (tr.Ordine != 5 && tr.Ordine != 6)
                {
                    // Cleared before adding, so the row total is rebuilt rather than added onto
                    // bridator old value.
                    tr.Valore05 = null;

                    tr.Valore05 = tr.Valore05.AggiungiValore(tr.Valore01);
                    tr.Valore05 = tr.Valore05.AggiungiValore(tr.Valore02);
                    tr.Valore05 = tr.Valore05.AggiungiValore(tr.Valore03);
                    tr.Valore05 = tr.Valore05.AggiungiValore(tr.Valore04);
                }
                switch (tr.Ordine)
                {
                    case 1:
                        valore01 += tr.Valore01.ToInt();
                        valore02 += tr.Valore02.ToInt();
                        valore03 += tr.Valore03.ToInt();
                        valore04 += tr.Valore04.ToInt();
                        valore05 += tr.Valore05.ToInt();
                        break;
                    case 2:
                    case 3:
                    case 4:
                        valore01R += tr.Valore01.ToInt();
                        valore02R += tr.Valore02.ToInt();
                        valore03R += tr.Valore03.ToInt();
                        valore04R += tr.Valore04.ToInt();
                        valore05R += tr.Valore05.ToInt();
                        break;
                    case 5:
                        tr.Valore01 = valore01R;
                        tr.Valore02 = valore02R;
                        tr.Valore03 = valore03R;
                        tr.Valore04 = valore04R;
                        tr.Valore05 = valore05R;
                        break;
                    case 6:
                        tr.Valore01 = valore01 + valore01R;
                        tr.Valore02 = valore02 + valore02R;
                        tr.Valore03 = valore03 + valore03R;
                        tr.Valore04 = valore04 + valore04R;
                        tr.Valore05 = valore05 + valore05R;
                        break;
                }
                // Refreshes the list after each row so the bound items show the new values.
                lstProspetto.Items.Refresh();
            }

            model.ValoreBilancio = null;
            model.ValoreNota = null;
            // Finds the taxonomy id for the trimmed TipoBilancio followed by PPB; First throws if
            // no entry has that code.
            var valore = model.ListaTassonomia.First(x => x.CodiceCompleto == model.TipoBilancio.Trim() + "PPB").Id;

            model.ValoreBilancio = model.BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == valore).Importo;

            // This equals row 6's Valore05, the grand total: with the example above, 100 + 100 =
            // 200.
            model.ValoreNota = valore05 + valore05R;

            // Zero becomes null on both sides, so a zero total and a missing balance amount
            // compare equal and leave the box white.
            if (model.ValoreBilancio == 0)
                model.ValoreBilancio = null;

            if (model.ValoreNota == 0)
                model.ValoreNota = null;

            if (model.ValoreBilancio == model.ValoreNota)
                model.UCBLNI.txtValoreNota.Background = System.Windows.Media.Brushes.White;
            else
                model.UCBLNI.txtValoreNota.Background = System.Windows.Media.Brushes.Red;

            swTotali = false;
        }
    }
}
