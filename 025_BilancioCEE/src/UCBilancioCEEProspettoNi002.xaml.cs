/*
 * Holds a grid of rows numbered 1 to 18 by Ordine, each with eight value columns, and keeps its
 * totals and subtotals in step with what the user types. After the control loads, and whenever an
 * edit box loses focus, AggiornaTotali rebuilds all derived rows in one pass in Ordine order.
 * SommaValori moves each detail row into a subtotal row and into running sums. The pass then
 * compares the grand total with an amount read from the current balance sheet and marks the edit
 * box in the UCBLNI control red when they differ. swTotali is shared by the focus handler and the
 * recompute, so a recompute is not started while one is running.
 */
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;


using Controlli;

using BilancioCEE;
using Libreria;
using BilancioCEE.VVModel;
using BilancioCEE.Model;

namespace BilancioCEE
{
    public partial class UCBilancioCEEProspettoNi002 : System.Windows.Controls.UserControl
    {
        /// <summary>
        /// True only while AggiornaTotali is running. TextBox_PreviewLostKeyboardFocus checks it so
        /// that a focus change during a recompute does not start another one.
        /// </summary>
        public bool swTotali { get; set; }
        /// <summary>
        /// Source of the row list, the taxonomy lookup and the check fields. Only the constructor
        /// that takes a model assigns it.
        /// </summary>
        BilancioCEEVVM model = null;


        /// <summary>
        /// Builds the control without loading its XAML and without a model. Only the other
        /// constructor sets these.
        /// </summary>
        public UCBilancioCEEProspettoNi002()
        {

        }


        public UCBilancioCEEProspettoNi002(BilancioCEEVVM model )
        {
            InitializeComponent();

            this.model = model;
            // The XAML bindings resolve against the same view model that the code-behind edits, so
            // rows changed here show in the grid after a refresh.
            this.DataContext = model;
        }




        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Shows the check labels and value boxes on the UCBLNI control, which AggiornaTotali
            // fills and colours.
            model.UCBLNI.lblQuadratura.Visibility = Visibility.Visible;
            model.UCBLNI.lblQuadraProspetto.Visibility = Visibility.Visible;
            model.UCBLNI.txtBilancio.Visibility = Visibility.Visible;
            model.UCBLNI.txtValoreNota.Visibility = Visibility.Visible;

            // Clears the guard first, then computes totals once so the grid and the check values
            // are right before any edit.
            swTotali = false;
            AggiornaTotali();
        }

        private void scrLista_ScrollChanged(object sender, ScrollChangedEventArgs e)
        {
            // Keeps the column header and the row header aligned with the scrolled list. When an
            // event carries both changes, only the horizontal one is followed.
            if (e.HorizontalChange != 0) scrIntesta.ScrollToHorizontalOffset(scrLista.HorizontalOffset);
            else scrRighi.ScrollToVerticalOffset(scrLista.VerticalOffset);
        }





        private void TextBox_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (!swTotali) AggiornaTotali();
        }




        /// <summary>
        /// Recomputes columns 1 to 8 of rows 5 and 13 to 18, plus column 8 of rows 1 to 4 and 6 to
        /// 12, from the values the user entered. Any Ordine from 1 to 18 missing from the list
        /// makes First throw.
        /// </summary>
        private void AggiornaTotali()
        {
            swTotali=true;

            int valore01 = 0;
            int valore02 = 0;
            int valore03 = 0;
            int valore04 = 0;
            int valore05 = 0;
            int valore06 = 0;
            int valore07 = 0;
            int valore08 = 0;

            // Blanks every derived row first, because SommaValori accumulates into rows 14 to 17
            // rather than overwriting them.
            foreach (Ceebilancionivalori valori in model.ListaProspettoNI.Where(x => x.Ordine == 5 || x.Ordine > 12).OrderBy(o => o.Ordine)) 
            {
                valori.Valore01 = null;
                valori.Valore02 = null;
                valori.Valore03 = null;
                valori.Valore04 = null;
                valori.Valore05 = null;
                valori.Valore06 = null;
                valori.Valore07 = null;
                valori.Valore08 = null;
            }
            

            // Rows must be visited in Ordine order. Sources 1 to 12 have to finish filling rows 14
            // to 17 before those rows are read into the running sums.
            for ( var i=1; i<= 18; i++)
            {
                Ceebilancionivalori valori = model.ListaProspettoNI.First(x => x.Ordine == i);

                // aggiorna la colonna totale
                if (valori.Ordine != 5 && valori.Ordine != 13 && valori.Ordine != 14 && valori.Ordine != 15 && valori.Ordine != 16 && valori.Ordine != 17 && valori.Ordine != 18)
                {
                    // Column 8 of a detail row is the sum of its columns 1 to 7. Rows 14 to 17
                    // skip this step and get column 8 only from the column 8 of their sources.
                    valori.Valore08 = null;
                    valori.Valore08 = valori.Valore08.AggiungiValore(valori.Valore01);
                    valori.Valore08 = valori.Valore08.AggiungiValore(valori.Valore02);
                    valori.Valore08 = valori.Valore08.AggiungiValore(valori.Valore03);
                    valori.Valore08 = valori.Valore08.AggiungiValore(valori.Valore04);
                    valori.Valore08 = valori.Valore08.AggiungiValore(valori.Valore05);
                    valori.Valore08 = valori.Valore08.AggiungiValore(valori.Valore06);
                    valori.Valore08 = valori.Valore08.AggiungiValore(valori.Valore07);
                }



                // Detail rows go to subtotal rows as follows: 1 to 14, 2 to 15, 3 to 16, 4 to 17,
                // 6 to 14, 7, 8, 9 and 12 to 15, 10 to 16, and 11 to 17. Example: if Valore01 of
                // rows 1 to 4 is 10, 20, 30 and 40, row 5 gets 100, and rows 14 to 17 get 10, 20,
                // 30 and 40 plus whatever rows 6 to 12 add.
                switch (valori.Ordine)
                {
                    case 1: // sotto totale attivo non corrente
                    case 2: // sotto totale attivo corrente
                    case 3: // sotto totale patrimonio
                    case 4: // sotto totale passivo
                        SommaValori(ref valore01, ref valore02, ref valore03, ref valore04, ref valore05, ref valore06, ref valore07, ref valore08, valori, (13 + valori.Ordine) );

                        break;

                    case 6: // sotto totale ricavi
                        SommaValori(ref valore01, ref valore02, ref valore03, ref valore04, ref valore05, ref valore06, ref valore07, ref valore08, valori, 14);
                        break;

                    case 7: // sotto totale voce a)
                        SommaValori(ref valore01, ref valore02, ref valore03, ref valore04, ref valore05, ref valore06, ref valore07, ref valore08, valori, 15);
                        break;
                    case 8: // sotto totale voce b.1)
                        SommaValori(ref valore01, ref valore02, ref valore03, ref valore04, ref valore05, ref valore06, ref valore07, ref valore08, valori, 15);
                        break;
                    case 9: // sotto totale voce b.2)
                        SommaValori(ref valore01, ref valore02, ref valore03, ref valore04, ref valore05, ref valore06, ref valore07, ref valore08, valori, 15);
                        break;
                    case 10: // sotto totale costi
                        SommaValori(ref valore01, ref valore02, ref valore03, ref valore04, ref valore05, ref valore06, ref valore07, ref valore08, valori, 16);
                        break;
                    case 11: // sotto totale imposte
                        SommaValori(ref valore01, ref valore02, ref valore03, ref valore04, ref valore05, ref valore06, ref valore07, ref valore08, valori, 17);
                        break;
                    case 12: // sotto totale risultato del periodo
                        SommaValori(ref valore01, ref valore02, ref valore03, ref valore04, ref valore05, ref valore06, ref valore07, ref valore08, valori, 15);
                        break;


                    // Row 5 receives the sum of rows 1 to 4, and row 13 receives the sum of rows 6
                    // to 12. The running sums then restart, so each total covers only bridator own
                    // block.
                    case 5: // totale attivo
                    case 13: // totale passivo
                        valori.Valore01 = valore01;
                        valori.Valore02 = valore02;
                        valori.Valore03 = valore03;
                        valori.Valore04 = valore04;
                        valori.Valore05 = valore05;
                        valori.Valore06 = valore06;
                        valori.Valore07 = valore07;
                        valori.Valore08 = valore08;
                        valore01 = 0;
                        valore02 = 0;
                        valore03 = 0;
                        valore04 = 0;
                        valore05 = 0;
                        valore06 = 0;
                        valore07 = 0;
                        valore08 = 0;
                        break;

                    // At this point the sums were reset at row 13. Rows 14 to 17 now hold their
                    // full totals, so adding them builds the value for row 18 alone.
                    case 14:
                    case 15:
                    case 16:
                    case 17:
                        valore01 = valore01 + valori.Valore01.ToInt();
                        valore02 = valore02 + valori.Valore02.ToInt();
                        valore03 = valore03 + valori.Valore03.ToInt();
                        valore04 = valore04 + valori.Valore04.ToInt();
                        valore05 = valore05 + valori.Valore05.ToInt();
                        valore06 = valore06 + valori.Valore06.ToInt();
                        valore07 = valore07 + valori.Valore07.ToInt();
                        valore08 = valore08 + valori.Valore08.ToInt();
                        break;

                    case 18: // totale a pareggio
                        // Row 18 gets the sum of rows 14 to 17. valore08 is not reset below, so
                        // after the loop it still holds the Valore08 of row 18, which is used as
                        // ValoreNota.
                        valori.Valore01 = valore01;
                        valori.Valore02 = valore02;
                        valori.Valore03 = valore03;
                        valori.Valore04 = valore04;
                        valori.Valore05 = valore05;
                        valori.Valore06 = valore06;
                        valori.Valore07 = valore07;
                        valori.Valore08 = valore08;
                        valore01 = 0;
                        valore02 = 0;
                        valore03 = 0;
                        valore04 = 0;
                        valore05 = 0;
                        valore06 = 0;
                        valore07 = 0;
                        break;

                    default:
                        // non esiste mai siccome il for si ferma a 18
                        break;
                }

                // Redraws the list after each row so the changed row values show in the grid.
                lstProspetto.Items.Refresh();
            }


            // aggiorna i valori di controllo
            model.ValoreBilancio = null;
            model.ValoreNota = null;


            // Finds the taxonomy entry whose code is the trimmed balance type followed by a fixed
            // suffix. First throws if no such entry exists.
            int idValore = model.ListaTassonomia.First(x => x.CodiceCompleto == model.TipoBilancio.Trim() + "APBI").Id;
            // Null when the current balance sheet has no value for that taxonomy id.
            model.ValoreBilancio = model.BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == idValore)?.Importo;
            model.ValoreNota = valore08;


            // Zero is turned into null on both sides, so a missing amount and a zero amount
            // compare as equal and do not turn the box red.
            if (model.ValoreBilancio == 0) model.ValoreBilancio = null;
            if (model.ValoreNota == 0) model.ValoreNota = null;

            // Red shows that the grand total of the grid does not match the amount in the balance
            // sheet.
            if (model.ValoreBilancio != model.ValoreNota) model.UCBLNI.txtValoreNota.Background = Brushes.Red;
            else model.UCBLNI.txtValoreNota.Background = Brushes.White;

            // Releasing the guard here lets later focus changes start a new recompute.
            swTotali = false;
            return;
        }




        /// <summary>
        /// Adds one row into bridator target subtotal row and into the running sums passed by reference.
        /// Nulls in the source are read as 0 in the running sums through ToInt.
        /// </summary>
        private void SommaValori(ref int importo01, ref int importo02, ref int importo03, ref int importo04, ref int importo05, ref int importo06, ref int importo07, ref int importo08, Ceebilancionivalori valori, int ordine)
        {
            // The target row must exist. First throws otherwise. The row receives each column of
            // valori, including column 8, through AggiungiValore.
            Ceebilancionivalori valoriNE = model.ListaProspettoNI.First(x => x.Ordine == ordine);

            valoriNE.Valore01 = valoriNE.Valore01.AggiungiValore(valori.Valore01);
            valoriNE.Valore02 = valoriNE.Valore02.AggiungiValore(valori.Valore02);
            valoriNE.Valore03 = valoriNE.Valore03.AggiungiValore(valori.Valore03);
            valoriNE.Valore04 = valoriNE.Valore04.AggiungiValore(valori.Valore04);
            valoriNE.Valore05 = valoriNE.Valore05.AggiungiValore(valori.Valore05);
            valoriNE.Valore06 = valoriNE.Valore06.AggiungiValore(valori.Valore06);
            valoriNE.Valore07 = valoriNE.Valore07.AggiungiValore(valori.Valore07);
            valoriNE.Valore08 = valoriNE.Valore08.AggiungiValore(valori.Valore08);

            // The running sums passed by reference are updated along with the target row, so the
            // caller can write them into rows 5, 13 and 18.
            importo01 = importo01 + valori.Valore01.ToInt();
            importo02 = importo02 + valori.Valore02.ToInt();
            importo03 = importo03 + valori.Valore03.ToInt();
            importo04 = importo04 + valori.Valore04.ToInt();
            importo05 = importo05 + valori.Valore05.ToInt();
            importo06 = importo06 + valori.Valore06.ToInt();
            importo07 = importo07 + valori.Valore07.ToInt();
            importo08 = importo08 + valori.Valore08.ToInt();
        }
    }
}
