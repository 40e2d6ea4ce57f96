/*
 * Shows and recomputes a fifteen-row table held in model.ListaProspettoNI, whose rows are found by
 * their Ordine value from 1 to 15. Each detail row gets column 6 rebuilt as the total of its first
 * five columns and is then posted into one of the subtotal rows 12, 13 or 14, or into row 1, while
 * rows 4, 11 and 15 receive running sums. AggiornaTotali runs once on load and again from the
 * keyboard-focus-loss handler, with swTotali stopping it from restarting while its own list
 * refreshes run; SommaValori does the posting for each detail row. At the end, the sum of columns
 * 6 to 8 carried into row 15 is compared with an amount read from the current balance sheet, and
 * the note text box on model.UCBLNI turns red when the two differ.
 */
using Controlli;
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;

namespace BilancioCEE
{
    /// <summary>
    /// Interaction logic for UCBilancioCEEProspettoNI071.xaml
    /// </summary>
    public partial class UCBilancioCEEProspettoNi071 : UserControl
    {
        /// <summary>
        /// Set while AggiornaTotali runs, so focus changes caused by bridator own list refreshes do not
        /// start a second, nested recalculation.
        /// </summary>
        public bool swTotali { get; set; }

        /// <summary>
        /// View model shared with the host view; its UCBLNI member exposes the quadrature labels
        /// and text boxes that this control shows and colours.
        /// </summary>
        private BilancioCEE.VVModel.BilancioCEEVVM model = null;
        /// <summary>
        /// Leaves model null and loads no XAML, so only the constructor that takes a view model
        /// gives a control whose handlers can run.
        /// </summary>
        public UCBilancioCEEProspettoNi071()
        {
        }

        /// <summary>
        /// Loads the XAML and binds it to the given view model, which every handler below reads
        /// through the model field.
        /// </summary>
        public UCBilancioCEEProspettoNi071(BilancioCEE.VVModel.BilancioCEEVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        /// <summary>
        /// Reveals the quadrature controls on the host view, which the 072 and 073 controls hide,
        /// then computes the totals once so the loaded data shows consistent subtotals.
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

        /// <summary>
        /// Keeps the column header and the row-label scrollers aligned with the main list: a
        /// horizontal move scrolls the header, and any other change scrolls the row labels; when
        /// both change in one event, only the header follows.
        /// </summary>
        private void scrLista_ScrollChanged(object sender, ScrollChangedEventArgs e)
        {
            if (e.HorizontalChange != 0)
                scrIntesta.ScrollToHorizontalOffset(scrLista.HorizontalOffset);
            else
                scrRighi.ScrollToVerticalOffset(scrLista.VerticalOffset);
        }

        /// <summary>
        /// Recomputes every total, not just the edited row's, each time a bound text box loses
        /// focus.
        /// </summary>
        private void TextBox_PreviewLostKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            if (!swTotali) AggiornaTotali();   
        }

        /// <summary>
        /// Rebuilds the derived cells from the entered ones in a single pass over Ordine 1 to 15,
        /// and depends on that order: rows 1 to 3 feed running sums that land in row 4, rows 5 to
        /// 10 feed sums that land in row 11, and rows 12 to 14, already filled by SommaValori, feed
        /// row 15. For example, with the other rows empty, column 1 values of 100, 40 and 10 in
        /// rows 1, 2 and 3 give row 4 a column 1 of 150, and add 100 to row 12, 40 to row 13 and 10
        /// to row 14.
        /// </summary>
        private void AggiornaTotali()
        {
            swTotali = true;
            // Running sums, one per column, passed by reference into SommaValori; they are ints,
            // so each cell goes through ToInt before it is added.
            int importo01 = 0;
            int importo02 = 0;
            int importo03 = 0;
            int importo04 = 0;
            int importo05 = 0;
            int importo06 = 0;
            int importo07 = 0;
            int importo08 = 0;

            // Empties row 4 and every row with an Ordine above 10, because SommaValori accumulates
            // into rows 12 to 14 starting from whatever those rows already contain.
            foreach (var o in model.ListaProspettoNI.Where(x => x.Ordine == 4 || x.Ordine > 10).OrderBy(o => o.Ordine))
            {
                o.Valore01 = null;
                o.Valore02 = null;
                o.Valore03 = null;
                o.Valore04 = null;
                o.Valore05 = null;
                o.Valore06 = null;
                o.Valore07 = null;
                o.Valore08 = null;
            }
            // First throws if any Ordine from 1 to 15 is missing from the list.
            for (int idx = 1; idx <= 15; idx++)
            {
                BilancioCEE.Model.Ceebilancionivalori valori = model.ListaProspettoNI.First(x => x.Ordine == idx);
                // Only detail rows have column 6 rebuilt, starting from null, as the total of
                // columns 1 to 5; total rows keep the column 6 they receive from running sums or
                // from SommaValori.
                if (valori.Ordine != 4 && valori.Ordine != 11 && valori.Ordine != 12 && valori.Ordine != 13 && valori.Ordine != 14 && valori.Ordine != 15)
                {
                    valori.Valore06 = null;
                    valori.Valore06 = Libreria.FunzioniNumeriche.AggiungiValore(valori.Valore06, valori.Valore01);
                    valori.Valore06 = Libreria.FunzioniNumeriche.AggiungiValore(valori.Valore06, valori.Valore02);
                    valori.Valore06 = Libreria.FunzioniNumeriche.AggiungiValore(valori.Valore06, valori.Valore03);
                    valori.Valore06 = Libreria.FunzioniNumeriche.AggiungiValore(valori.Valore06, valori.Valore04);
                    valori.Valore06 = Libreria.FunzioniNumeriche.AggiungiValore(valori.Valore06, valori.Valore05);
                }

                // Routes each row: detail rows post into a subtotal row through SommaValori, rows
                // 4 and 11 take the running sums and then reset them, and rows 12 to 14 feed the
                // sums for row 15.
                switch (valori.Ordine)
                {
                    case 1:
                    case 2:
                    case 3:
                        // Rows 1, 2 and 3 post into rows 12, 13 and 14 respectively, because the
                        // target is 11 + Ordine.
                        SommaValori(ref importo01, ref importo02, ref importo03, ref importo04, ref importo05, ref importo06, ref importo07, ref importo08, valori, 11 + valori.Ordine);
                        break;

                    // Rows 5 and 6 both post into row 12, row 7 into row 14, and rows 8 and 10
                    // into row 13; each also adds to the running sums that row 11 will receive.
                    case 5:
                        SommaValori(ref importo01, ref importo02, ref importo03, ref importo04, ref importo05, ref importo06, ref importo07, ref importo08, valori, 12);
                        break;

                    case 6:
                        SommaValori(ref importo01, ref importo02, ref importo03, ref importo04, ref importo05, ref importo06, ref importo07, ref importo08, valori, 12);
                        break;

                    case 7:
                        SommaValori(ref importo01, ref importo02, ref importo03, ref importo04, ref importo05, ref importo06, ref importo07, ref importo08, valori, 14);
                        break;

                    case 8:
                        SommaValori(ref importo01, ref importo02, ref importo03, ref importo04, ref importo05, ref importo06, ref importo07, ref importo08, valori, 13);
                        break;

                    case 9:
                        // Row 9 is added into row 1, which has already been processed, so bridator
                        // contribution shows in row 1 but not in row 12 during this pass.
                        SommaValori(ref importo01, ref importo02, ref importo03, ref importo04, ref importo05, ref importo06, ref importo07, ref importo08, valori, 1);
                        break;

                    case 10:
                        SommaValori(ref importo01, ref importo02, ref importo03, ref importo04, ref importo05, ref importo06, ref importo07, ref importo08, valori, 13);
                        break;

                    // Row 4 receives the sum of rows 1 to 3, and row 11 the sum of rows 5 to 10;
                    // the sums are then zeroed so the next block starts from nothing.
                    case 4:
                    case 11:
                        valori.Valore01 = importo01;
                        valori.Valore02 = importo02;
                        valori.Valore03 = importo03;
                        valori.Valore04 = importo04;
                        valori.Valore05 = importo05;
                        valori.Valore06 = importo06;
                        valori.Valore07 = importo07;
                        valori.Valore08 = importo08;
                        importo01 = 0;
                        importo02 = 0;
                        importo03 = 0;
                        importo04 = 0;
                        importo05 = 0;
                        importo06 = 0;
                        importo07 = 0;
                        importo08 = 0;
                        break;

                    // These rows are reached only after row 11 has reset the sums, so the sums now
                    // hold just rows 12 to 14, which the detail rows above have completed.
                    case 12:
                    case 13:
                    case 14:
                        importo01 += Libreria.FunzioniNumeriche.ToInt(valori.Valore01);
                        importo02 += Libreria.FunzioniNumeriche.ToInt(valori.Valore02);
                        importo03 += Libreria.FunzioniNumeriche.ToInt(valori.Valore03);
                        importo04 += Libreria.FunzioniNumeriche.ToInt(valori.Valore04);
                        importo05 += Libreria.FunzioniNumeriche.ToInt(valori.Valore05);
                        importo06 += Libreria.FunzioniNumeriche.ToInt(valori.Valore06);
                        importo07 += Libreria.FunzioniNumeriche.ToInt(valori.Valore07);
                        importo08 += Libreria.FunzioniNumeriche.ToInt(valori.Valore08);
                        break;

                    // Row 15 gets the total of rows 12 to 14. Only columns 1 to 4 are zeroed, so
                    // importo06 to importo08 still hold row 15's values when ValoreNota is
                    // computed below.
                    case 15:
                        valori.Valore01 = importo01;
                        valori.Valore02 = importo02;
                        valori.Valore03 = importo03;
                        valori.Valore04 = importo04;
                        valori.Valore05 = importo05;
                        valori.Valore06 = importo06;
                        valori.Valore07 = importo07;
                        valori.Valore08 = importo08;
                        importo01 = 0;
                        importo02 = 0;
                        importo03 = 0;
                        importo04 = 0;
                        break;
                }

                ((System.Windows.Data.CollectionView)lstProspetto.Items).Refresh();
            }

            model.ValoreBilancio = null;
            model.ValoreNota = null;
            // Finds the taxonomy id whose full code is the trimmed balance type followed by
            // APBIII; First throws if there is no such entry.
            int CodiceIdBilancio = model.ListaTassonomia.First(x => x.CodiceCompleto == model.TipoBilancio.Trim() + "APBIII").Id;
            // FirstOrDefault with ?. leaves ValoreBilancio null when the current balance has no
            // amount for that id.
            model.ValoreBilancio = model.BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == CodiceIdBilancio)?.Importo;
            // This is the sum of row 15's columns 6 to 8, as still held in the running sums.
            model.ValoreNota = importo06 + importo07 + importo08;

            // Zero is turned into null on both sides, so an empty amount and a zero one count as
            // matching. For example, 0 and null both end up null, and since two nulls compare
            // equal, the box turns white.
            if (model.ValoreBilancio == 0) model.ValoreBilancio = null;
            if (model.ValoreNota == 0) model.ValoreNota = null;
            if (model.ValoreBilancio != model.ValoreNota)
                model.UCBLNI.txtValoreNota.Background = System.Windows.Media.Brushes.Red;
            else
                model.UCBLNI.txtValoreNota.Background = System.Windows.Media.Brushes.White;
            swTotali = false;
        }

        /// <summary>
        /// Posts one detail row into the row whose Ordine equals ordine, combining each of the
        /// eight columns with AggiungiValore, and adds the same cells, converted by ToInt, to the
        /// caller's running sums. For example, a row with Valore01 = 30 raises importo01 by 30.
        /// </summary>
        private void SommaValori(ref int importo01, ref int importo02, ref int importo03, ref int importo04, ref int importo05, ref int importo06, ref int importo07, ref int importo08, Model.Ceebilancionivalori valori, int ordine)
        {
            // First throws if no row has the target Ordine.
            BilancioCEE.Model.Ceebilancionivalori valoriSubTotale = model.ListaProspettoNI.First(x => x.Ordine == ordine);
            valoriSubTotale.Valore01 = Libreria.FunzioniNumeriche.AggiungiValore(valoriSubTotale.Valore01, valori.Valore01);
            valoriSubTotale.Valore02 = Libreria.FunzioniNumeriche.AggiungiValore(valoriSubTotale.Valore02, valori.Valore02);
            valoriSubTotale.Valore03 = Libreria.FunzioniNumeriche.AggiungiValore(valoriSubTotale.Valore03, valori.Valore03);
            valoriSubTotale.Valore04 = Libreria.FunzioniNumeriche.AggiungiValore(valoriSubTotale.Valore04, valori.Valore04);
            valoriSubTotale.Valore05 = Libreria.FunzioniNumeriche.AggiungiValore(valoriSubTotale.Valore05, valori.Valore05);
            valoriSubTotale.Valore06 = Libreria.FunzioniNumeriche.AggiungiValore(valoriSubTotale.Valore06, valori.Valore06);
            valoriSubTotale.Valore07 = Libreria.FunzioniNumeriche.AggiungiValore(valoriSubTotale.Valore07, valori.Valore07);
            valoriSubTotale.Valore08 = Libreria.FunzioniNumeriche.AggiungiValore(valoriSubTotale.Valore08, valori.Valore08);
            importo01 += Libreria.FunzioniNumeriche.ToInt(valori.Valore01);
            importo02 += Libreria.FunzioniNumeriche.ToInt(valori.Valore02);
            importo03 += Libreria.FunzioniNumeriche.ToInt(valori.Valore03);
            importo04 += Libreria.FunzioniNumeriche.ToInt(valori.Valore04);
            importo05 += Libreria.FunzioniNumeriche.ToInt(valori.Valore05);
            importo06 += Libreria.FunzioniNumeriche.ToInt(valori.Valore06);
            importo07 += Libreria.FunzioniNumeriche.ToInt(valori.Valore07);
            importo08 += Libreria.FunzioniNumeriche.ToInt(valori.Valore08);
        }
    }
}
