/*
 * Drives a WPF grid of six ListaProspettoNI rows, keyed by Ordine, with fourteen entry columns
 * Valore01 to Valore14 and a row total in Valore15. On load it hides the four reconciliation
 * controls of model.UCBLNI and runs AggiornaTotali. Leaving any TextBox runs AggiornaTotali again,
 * unless swTotali shows a recalculation is already under way. AggiornaTotali walks the rows in
 * Ordine order and fills Valore15 of every row except row 3 with that row's total. It then makes
 * row 3 the column-by-column sum of rows 1 and 2. No balance amount is read or compared here.
 */
using Controlli;
using Libreria;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace BilancioCEE
{
    /// <summary>
    /// Logica di interazione per UCBilancioCEEProspettoNi038.xaml
    /// </summary>
    public partial class UCBilancioCEEProspettoNi038 : UserControl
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
        public UCBilancioCEEProspettoNi038()
        {
        }

        public UCBilancioCEEProspettoNi038(VVModel.BilancioCEEVVM model)
        {
            InitializeComponent();
            // Set the data context
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // The shared UCBLNI reconciliation controls are hidden because this grid computes no
            // ValoreBilancio or ValoreNota for them to show.
            model.UCBLNI.lblQuadratura.Visibility = Visibility.Hidden;
            model.UCBLNI.lblQuadraProspetto.Visibility = Visibility.Hidden;
            model.UCBLNI.txtBilancio.Visibility = Visibility.Hidden;
            model.UCBLNI.txtValoreNota.Visibility = Visibility.Hidden;

            swTotali = false;
            AggiornaTotali();
        }
        private void scrLista_ScrollChanged(object sender, ScrollChangedEventArgs e)
        {
            // A horizontal move of the main grid is copied to scrIntesta, and any other change is
            // copied to scrRighi's vertical offset. Horizontal wins when both change in one event.
            if (e.HorizontalChange != 0)
                scrIntesta.ScrollToHorizontalOffset(scrLista.HorizontalOffset);
            else
                scrRighi.ScrollToVerticalOffset(scrLista.VerticalOffset);
        }

        private void TextBox_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Each edit that loses focus recalculates the whole grid, not just the edited row.
            if (!swTotali)
                AggiornaTotali();
        }

        private void AggiornaTotali()
        {
            swTotali = true;
            // There is one accumulator per entry column, Valore01 to Valore14.
            // dimTotaleFormatiColonna1 accumulates the Valore15 row totals in the same way.
            int di1TotaleFormatiColonna1 = 0;
            int di2TotaleFormatiColonna1 = 0;
            int di3TotaleFormatiColonna1 = 0;
            int di4TotaleFormatiColonna1 = 0;
            int di5TotaleFormatiColonna1 = 0;
            int di6TotaleFormatiColonna1 = 0;
            int di7TotaleFormatiColonna1 = 0;
            int di8TotaleFormatiColonna1 = 0;
            int di9TotaleFormatiColonna1 = 0;
            int di10TotaleFormatiColonna1 = 0;
            int di11TotaleFormatiColonna1 = 0;
            int di12TotaleFormatiColonna1 = 0;
            int di13TotaleFormatiColonna1 = 0;
            int di14TotaleFormatiColonna1 = 0;
            int dimTotaleFormatiColonna1 = 0;

            // Row 3 is entirely computed, so all bridator columns are cleared before summing.
            var lista = model.ListaProspettoNI.Where(x => x.Ordine == 3).OrderBy(o => o.Ordine);
            foreach (var r in lista)
            {
                r.Valore01 = null;
                r.Valore02 = null;
                r.Valore03 = null;
                r.Valore04 = null;
                r.Valore05 = null;
                r.Valore06 = null;
                r.Valore07 = null;
                r.Valore08 = null;
                r.Valore09 = null;
                r.Valore10 = null;
                r.Valore11 = null;
                r.Valore12 = null;
                r.Valore13 = null;
                r.Valore14 = null;
                r.Valore15 = null;
            }
            for (int i = 1; i <= 6; i++)
            {
                // First throws if an Ordine from 1 to 6 has no row, and a second row with the same
                // Ordine is never reached. Processing the rows from 1 to 6 in order is what lets
                // row 3 see rows 1 and 2 already totalled.
                var r = model.ListaProspettoNI.First(x => x.Ordine == i);
                // Row 3 is skipped here because its Valore15 is filled from the accumulated totals
                // in the switch below, not from its own cells.
                if (r.Ordine != 3)
                {
                    // Valore15 is reset and then rebuilt by folding in each of the fourteen
                    // columns through AggiungiValore, so a total from an earlier pass never
                    // carries over. This has to run before the switch, because rows 1 and 2 add
                    // this fresh Valore15 into dimTotaleFormatiColonna1.
                    r.Valore15 = null;
                    r.Valore15 = FunzioniNumeriche.AggiungiValore(r.Valore15, r.Valore01);
                    r.Valore15 = FunzioniNumeriche.AggiungiValore(r.Valore15, r.Valore02);
                    r.Valore15 = FunzioniNumeriche.AggiungiValore(r.Valore15, r.Valore03);
                    r.Valore15 = FunzioniNumeriche.AggiungiValore(r.Valore15, r.Valore04);
                    r.Valore15 = FunzioniNumeriche.AggiungiValore(r.Valore15, r.Valore05);
                    r.Valore15 = FunzioniNumeriche.AggiungiValore(r.Valore15, r.Valore06);
                    r.Valore15 = FunzioniNumeriche.AggiungiValore(r.Valore15, r.Valore07);
                    r.Valore15 = FunzioniNumeriche.AggiungiValore(r.Valore15, r.Valore08);
                    r.Valore15 = FunzioniNumeriche.AggiungiValore(r.Valore15, r.Valore09);
                    r.Valore15 = FunzioniNumeriche.AggiungiValore(r.Valore15, r.Valore10);
                    r.Valore15 = FunzioniNumeriche.AggiungiValore(r.Valore15, r.Valore11);
                    r.Valore15 = FunzioniNumeriche.AggiungiValore(r.Valore15, r.Valore12);
                    r.Valore15 = FunzioniNumeriche.AggiungiValore(r.Valore15, r.Valore13);
                    r.Valore15 = FunzioniNumeriche.AggiungiValore(r.Valore15, r.Valore14);
                }
                switch (r.Ordine)
                {
                    case 1:
                    case 2:
                        // Rows 1 and 2 feed the column totals through ToInt. For example, a
                        // Valore01 of 10 on row 1 and 20 on row 2 leaves di1TotaleFormatiColonna1
                        // at 30, which row 3 then receives as its Valore01.
                        di1TotaleFormatiColonna1 += FunzioniNumeriche.ToInt(r.Valore01);
                        di2TotaleFormatiColonna1 += FunzioniNumeriche.ToInt(r.Valore02);
                        di3TotaleFormatiColonna1 += FunzioniNumeriche.ToInt(r.Valore03);
                        di4TotaleFormatiColonna1 += FunzioniNumeriche.ToInt(r.Valore04);
                        di5TotaleFormatiColonna1 += FunzioniNumeriche.ToInt(r.Valore05);
                        di6TotaleFormatiColonna1 += FunzioniNumeriche.ToInt(r.Valore06);
                        di7TotaleFormatiColonna1 += FunzioniNumeriche.ToInt(r.Valore07);
                        di8TotaleFormatiColonna1 += FunzioniNumeriche.ToInt(r.Valore08);
                        di9TotaleFormatiColonna1 += FunzioniNumeriche.ToInt(r.Valore09);
                        di10TotaleFormatiColonna1 += FunzioniNumeriche.ToInt(r.Valore10);
                        di11TotaleFormatiColonna1 += FunzioniNumeriche.ToInt(r.Valore11);
                        di12TotaleFormatiColonna1 += FunzioniNumeriche.ToInt(r.Valore12);
                        di13TotaleFormatiColonna1 += FunzioniNumeriche.ToInt(r.Valore13);
                        di14TotaleFormatiColonna1 += FunzioniNumeriche.ToInt(r.Valore14);
                        dimTotaleFormatiColonna1 += FunzioniNumeriche.ToInt(r.Valore15);
                        break;
                    case 3:
                        // Row 3 takes the accumulated sums, Valore15 included, so its Valore15 is
                        // the sum of the row totals of rows 1 and 2. For example, row totals of 15
                        // and 20 give 35.
                        r.Valore01 = di1TotaleFormatiColonna1;
                        r.Valore02 = di2TotaleFormatiColonna1;
                        r.Valore03 = di3TotaleFormatiColonna1;
                        r.Valore04 = di4TotaleFormatiColonna1;
                        r.Valore05 = di5TotaleFormatiColonna1;
                        r.Valore06 = di6TotaleFormatiColonna1;
                        r.Valore07 = di7TotaleFormatiColonna1;
                        r.Valore08 = di8TotaleFormatiColonna1;
                        r.Valore09 = di9TotaleFormatiColonna1;
                        r.Valore10 = di10TotaleFormatiColonna1;
                        r.Valore11 = di11TotaleFormatiColonna1;
                        r.Valore12 = di12TotaleFormatiColonna1;
                        r.Valore13 = di13TotaleFormatiColonna1;
                        r.Valore14 = di14TotaleFormatiColonna1;
                        r.Valore15 = dimTotaleFormatiColonna1;
                        // The fourteen column accumulators are zeroed once row 3 has been written,
                        // while dimTotaleFormatiColonna1 keeps its value.
                        di1TotaleFormatiColonna1 = 0;
                        di2TotaleFormatiColonna1 = 0;
                        di3TotaleFormatiColonna1 = 0;
                        di4TotaleFormatiColonna1 = 0;
                        di5TotaleFormatiColonna1 = 0;
                        di6TotaleFormatiColonna1 = 0;
                        di7TotaleFormatiColonna1 = 0;
                        di8TotaleFormatiColonna1 = 0;
                        di9TotaleFormatiColonna1 = 0;
                        di10TotaleFormatiColonna1 = 0;
                        di11TotaleFormatiColonna1 = 0;
                        di12TotaleFormatiColonna1 = 0;
                        di13TotaleFormatiColonna1 = 0;
                        di14TotaleFormatiColonna1 = 0;
                        break;
                    case 4:
                    case 5:
                    case 6:
                        dimTotaleFormatiColonna1 += FunzioniNumeriche.ToInt(r.Valore15);
                        break;
                }
                // The list is refreshed after each row so the grid redraws the values just written
                // to that row.
                lstProspetto.Items.Refresh();
            }
            swTotali = false;
        }
    }
}
