/*
 * Recomputes the subtotal and total rows of a note schedule held in the shared view model's
 * ListaProspettoNI, whose rows are addressed by Ordine 1 to 18, and checks the final total against
 * the balance-sheet amount. Recalculation runs when the control loads and whenever a text box
 * loses focus, and swTotali keeps runs from overlapping. AggiornaTotali walks the rows in Ordine
 * order, and SommaValori pushes each detail row into its target total row and into running sums.
 * The result is shown through controls on model.UCBLNI, which this control makes visible.
 */
using BilancioCEE.Model;
using BilancioCEE.VVModel;
using Libreria;
using System;
using System.Linq;
using System.Data;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;

namespace BilancioCEE
{
    /// <summary>
    /// Logica di interazione per UCBilancioCEEProspettoNi069.xaml
    /// </summary>
    public partial class UCBilancioCEEProspettoNi069 : UserControl
    {
        /// <summary>
        /// True while AggiornaTotali is running, so focus changes that happen during a
        /// recalculation do not start another one.
        /// </summary>
        public bool swTotali { get; set; }
        BilancioCEEVVM model = null;
        public UCBilancioCEEProspettoNi069()
        {
        }

        /// <summary>
        /// The model supplies the schedule rows, the balance data and the host control UCBLNI used
        /// for the reconciliation display.
        /// </summary>
        public UCBilancioCEEProspettoNi069(BilancioCEEVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // This schedule shows the comparison between bridator total and the balance sheet. The
            // companion schedule hides these same controls.
            model.UCBLNI.lblQuadratura.Visibility = Visibility.Visible;
            model.UCBLNI.lblQuadraProspetto.Visibility = Visibility.Visible;
            model.UCBLNI.txtBilancio.Visibility = Visibility.Visible;
            model.UCBLNI.txtValoreNota.Visibility = Visibility.Visible;
            // Cleared before the first calculation so that a flag left set cannot stop later focus
            // changes from recalculating.
            swTotali = false;
            AggiornaTotali();
        }

        private void scrLista_ScrollChanged(object sender, ScrollChangedEventArgs e)
        {
            // A horizontal scroll moves the column header; any other change is vertical and the
            // row-label pane follows, keeping the three panes aligned.
            if (e.HorizontalChange != 0)
                scrIntesta.ScrollToHorizontalOffset(scrLista.HorizontalOffset);
            else
                scrRighi.ScrollToVerticalOffset(scrLista.VerticalOffset);
        }

        private void TextBox_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (!swTotali)
                AggiornaTotali();
        }

        /// <summary>
        /// Makes one pass over rows 1 to 18. Each detail row gets column 4 as the sum of columns 1
        /// to 3 and is then added into its total row (14 to 17) and into running sums. Rows 5, 13
        /// and 18 receive those running sums and then reset them. Total rows must come after their
        /// detail rows in Ordine for this to work.
        /// </summary>
        void AggiornaTotali()
        {
            swTotali = true;
            int importo01 = 0;
            int importo02 = 0;
            int importo03 = 0;
            int importo04 = 0;
            // Rows 5 and 13 to 18 are emptied first, because SommaValori adds into rows 14 to 17
            // and would otherwise build on the previous result.
            foreach (var v in model.ListaProspettoNI.Where(x => x.Ordine == 5 || x.Ordine > 12).OrderBy(o => o.Ordine))
            {
                v.Valore01 = null;
                v.Valore02 = null;
                v.Valore03 = null;
                v.Valore04 = null;
            }
            for (int i = 1; i < 19; i++)
            {
                var v = model.ListaProspettoNI.First(x => x.Ordine == i);
                // Rows 3, 10 and 16 never carry a column 3 value, so it is discarded before it can
                // reach any sum.
                if (v.Ordine == 3 || v.Ordine == 10 || v.Ordine == 16)
                    v.Valore03 = null;
                // Only detail rows 1 to 4 and 6 to 12 get column 4 as their row sum; the total
                // rows get column 4 from the running sums instead.
                if (v.Ordine != 5 && v.Ordine != 13 && v.Ordine != 14 && v.Ordine != 15 && v.Ordine != 16 && v.Ordine != 17 && v.Ordine != 18)
                {
                    v.Valore04 = null;
                    v.Valore04 = FunzioniNumeriche.AggiungiValore(v.Valore04, v.Valore01);
                    v.Valore04 = FunzioniNumeriche.AggiungiValore(v.Valore04, v.Valore02);
                    v.Valore04 = FunzioniNumeriche.AggiungiValore(v.Valore04, v.Valore03);
                }

                switch (v.Ordine)
                {
                    case 1:
                    case 2:
                    case 3:
                    case 4:
                        // Rows 1 to 4 feed total rows 14 to 17 one to one; for example, row 2 goes
                        // to 13 + 2 = 15.
                        SommaValori(ref importo01, ref importo02, ref importo03, ref importo04, v, 13 + v.Ordine); //14...17 1..4
                        break;
                    case 6:
                        SommaValori(ref importo01, ref importo02, ref importo03, ref importo04, v, 14); //14 6
                        break;
                    case 7:
                        SommaValori(ref importo01, ref importo02, ref importo03, ref importo04, v, 15); //15 7
                        break;
                    case 8:
                        SommaValori(ref importo01, ref importo02, ref importo03, ref importo04, v, 15); //15 8
                        break;
                    case 9:
                        SommaValori(ref importo01, ref importo02, ref importo03, ref importo04, v, 15); //15 9
                        break;
                    case 10:
                        SommaValori(ref importo01, ref importo02, ref importo03, ref importo04, v, 16); //16 10
                        break;
                    case 11:
                        SommaValori(ref importo01, ref importo02, ref importo03, ref importo04, v, 17); //17 11
                        break;
                    case 12:
                        SommaValori(ref importo01, ref importo02, ref importo03, ref importo04, v, 15); //15 12
                        break;
                    // Row 5 receives the running sums of rows 1 to 4 and restarts them, so row 13
                    // then gets only rows 6 to 12.
                    case 5:
                        v.Valore01 = importo01;
                        v.Valore02 = importo02;
                        v.Valore03 = importo03;
                        v.Valore04 = importo04;
                        importo01 = 0;
                        importo02 = 0;
                        importo03 = 0;
                        importo04 = 0;
                        break;
                    case 13:
                        v.Valore01 = importo01;
                        v.Valore02 = importo02;
                        v.Valore03 = importo03;
                        v.Valore04 = importo04;
                        importo01 = 0;
                        importo02 = 0;
                        importo03 = 0;
                        importo04 = 0;
                        break;
                    // By now rows 14 to 17 hold every contribution from rows 1 to 12, so adding
                    // them gives the grand total for row 18.
                    case 14:
                    case 15:
                    case 16:
                    case 17:
                        importo01 = importo01 + v.Valore01.ToInt();
                        importo02 = importo02 + v.Valore02.ToInt();
                        importo03 = importo03 + v.Valore03.ToInt();
                        importo04 = importo04 + v.Valore04.ToInt();
                        break;

                    // importo04 is not reset here, so after the loop it still holds row 18's
                    // column 4 total, which is used as ValoreNota below.
                    case 18:
                        v.Valore01 = importo01;
                        v.Valore02 = importo02;
                        v.Valore03 = importo03;
                        v.Valore04 = importo04;
                        importo01 = 0;
                        importo02 = 0;
                        importo03 = 0;
                        break;
                }
                // Redraws the list so that its rows show the values just written.
                lstProspetto.Items.Refresh();
            }
            model.ValoreBilancio = null;
            model.ValoreNota = null;
            // The balance-sheet item is found by the taxonomy code made of the trimmed
            // TipoBilancio followed by "APB"; First throws if no such code exists.
            var idTassonomiaBilancio = model.ListaTassonomia.First(x => x.CodiceCompleto == model.TipoBilancio.Trim() + "APB").Id;
            model.ValoreBilancio = model.BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == idTassonomiaBilancio).Importo;
            model.ValoreNota = importo04;
            // Zero becomes null on both sides so that a zero amount and a missing amount compare
            // as equal; for example, a balance of 0 and a note total of 0 both become null and the
            // box turns white.
            if (model.ValoreBilancio == 0)
                model.ValoreBilancio = null;
            if (model.ValoreNota == 0)
                model.ValoreNota = null;
            // A red background on the note total marks a mismatch with the balance sheet.
            if (model.ValoreBilancio != model.ValoreNota)
                model.UCBLNI.txtValoreNota.Background = Brushes.Red;
            else
                model.UCBLNI.txtValoreNota.Background = Brushes.White;
            swTotali = false;
        }

        /// <summary>
        /// Adds one detail row's four columns into the total row with the given Ordine and into the
        /// caller's running sums, which are passed by ref so the switch in AggiornaTotali sees the
        /// updated values.
        /// </summary>
        void SommaValori(ref int importo01, ref int importo02, ref int importo03, ref int importo04, Ceebilancionivalori valori, int ordine)
        {
            var v = model.ListaProspettoNI.First(x => x.Ordine == ordine);
            v.Valore01 = FunzioniNumeriche.AggiungiValore(v.Valore01, valori.Valore01);
            v.Valore02 = FunzioniNumeriche.AggiungiValore(v.Valore02, valori.Valore02);
            v.Valore03 = FunzioniNumeriche.AggiungiValore(v.Valore03, valori.Valore03);
            v.Valore04 = FunzioniNumeriche.AggiungiValore(v.Valore04, valori.Valore04);
            importo01 = importo01 + valori.Valore01.ToInt();
            importo02 = importo02 + valori.Valore02.ToInt();
            importo03 = importo03 + valori.Valore03.ToInt();
            importo04 = importo04 + valori.Valore04.ToInt();
        }
        
    }
}
