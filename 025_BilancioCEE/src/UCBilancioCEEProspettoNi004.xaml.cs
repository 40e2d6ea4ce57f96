/*
 * Keeps the computed rows of a seven-column prospetto grid (model.ListaProspettoNI, shown in
 * lstProspetto) in step with the editable rows and checks the result against a balance-sheet
 * amount. AggiornaTotali runs on load and whenever an edited text box loses focus. It clears the
 * computed rows, sets each editable row's fifth column to the sum of its first four, and routes
 * each editable row into one of rows 12–14 through SommaValori. Rows 4, 11 and 15 receive running
 * subtotals. The last three columns of row 15 are added up into model.ValoreNota, and the UCBLNI
 * control's txtValoreNota turns red when that total differs from the stored amount.
 */
using System;
using System.Linq;

namespace BilancioCEE
{
    public partial class UCBilancioCEEProspettoNi004
    {
        /// <summary>
        /// Set to true for the whole run of AggiornaTotali; the focus handler checks it to avoid
        /// starting a nested pass.
        /// </summary>
        public bool swTotali { get; set; }
        /// <summary>
        /// Supplies the row list, the taxonomy, the current balance and the UCBLNI control whose
        /// quadrature fields this control shows and colours.
        /// </summary>
        BilancioCEE.VVModel.BilancioCEEVVM model = null;
        /// <summary>
        /// Leaves model null and skips InitializeComponent; Loaded and the totals code need the
        /// one-argument constructor.
        /// </summary>
        public UCBilancioCEEProspettoNi004()
        {
        }

        public UCBilancioCEEProspettoNi004(BilancioCEE.VVModel.BilancioCEEVVM model)
        {
            // Questa chiamata è richiesta dalla finestra di progettazione.
            InitializeComponent();

            // Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent
            this.model = model;
            // Bindings in the markup resolve against the same view model that the code-behind
            // edits.
            DataContext = model;
        }
        private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e)
        {
            // Visualizza totali
            model.UCBLNI.lblQuadratura.Visibility = System.Windows.Visibility.Visible;
            model.UCBLNI.lblQuadraProspetto.Visibility = System.Windows.Visibility.Visible;
            model.UCBLNI.txtBilancio.Visibility = System.Windows.Visibility.Visible;
            model.UCBLNI.txtValoreNota.Visibility = System.Windows.Visibility.Visible;

            // Calcola Totali
            swTotali = false;
            // Clearing swTotali first makes sure this first pass runs, so the computed rows are
            // filled before any edit.
            AggiornaTotali();
        }
        /// <summary>
        /// Aligns the header and row scrollers with the data scroller: a horizontal change scrolls
        /// scrIntesta, any other change scrolls scrRighi vertically, and an event with both changes
        /// moves only the header.
        /// </summary>
        private void scrLista_ScrollChanged(object sender, System.Windows.Controls.ScrollChangedEventArgs e)
        {
            if (e.HorizontalChange != 0)
                scrIntesta.ScrollToHorizontalOffset(scrLista.HorizontalOffset);
            else
                scrRighi.ScrollToVerticalOffset(scrLista.VerticalOffset);
        }
        /// <summary>
        /// Recomputes after each edit as its text box gives up focus, unless a pass is already
        /// running.
        /// </summary>
        private void TextBox_PreviewLostKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            if (!swTotali)
            {
                AggiornaTotali();
            }
        }
        void AggiornaTotali()
        {
            // Set before any row changes, so a focus change raised during the pass does not nest
            // another pass.
            swTotali = true;
            // Valorzza variabili totale di comodo
            Int32 totValore01 = 0;
            // Running column totals: rows 1–3 collect for row 4, rows 5–10 for row 11, and rows
            // 12–14 for row 15.
            Int32 totValore02 = 0, totValore03 = 0, totValore04 = 0, totValore05 = 0, totValore06 = 0, totValore07 = 0;

            // Azzera i totali e le HC nello schema
            foreach (var item in model.ListaProspettoNI.Where(x => x.Ordine == 4 || x.Ordine > 10).OrderBy(o => o.Ordine))
            {
                // Rows 12–14 are accumulation targets of SommaValori and must start empty, or each
                // pass would add onto the previous one; rows 4, 11 and 15 are overwritten anyway.
                item.Valore01 = null;
                item.Valore02 = null;
                item.Valore03 = null;
                item.Valore04 = null;
                item.Valore05 = null;
                item.Valore06 = null;
                item.Valore07 = null;
            }

            // Aggiorna totali e HC
            Model.Ceebilancionivalori x;
            // The switch relies on visiting Ordine 1 to 15 in order, so each subtotal row comes
            // after the rows it closes; First throws if any Ordine is missing.
            for (int i = 1; i <= 15; i++)
            {
                x = model.ListaProspettoNI.First(x => x.Ordine == i);
                // Only the editable rows (1–3 and 5–10) get a computed fifth column; the sixth and
                // seventh columns keep their entered values and are not part of that sum.
                if (x.Ordine != 4 && x.Ordine != 11 && x.Ordine != 12 && x.Ordine != 13 && x.Ordine != 14 && x.Ordine != 15)
                {
                    // Reset before summing so the fifth column is columns one to four alone; e.g.
                    // 200 and 30 in the first two columns give 230.
                    x.Valore05 = null;
                    x.Valore05 = Libreria.FunzioniNumeriche.AggiungiValore(x.Valore05, x.Valore01);
                    x.Valore05 = Libreria.FunzioniNumeriche.AggiungiValore(x.Valore05, x.Valore02);
                    x.Valore05 = Libreria.FunzioniNumeriche.AggiungiValore(x.Valore05, x.Valore03);
                    x.Valore05 = Libreria.FunzioniNumeriche.AggiungiValore(x.Valore05, x.Valore04);
                }
                switch (x.Ordine)
                {
                    case 1:
                    case 2:
                    case 3:
                        // Rows 1–3 go in turn to rows 12–14 (11 + Ordine) and also feed the totals
                        // that row 4 receives.
                        SommaValori(ref totValore01, ref totValore02, ref totValore03, ref totValore04, ref totValore05, ref totValore06, ref totValore07, x, 11 + x.Ordine);
                        break;

                    case 5:
                        // Rows 5–10 are spread over rows 12–14: rows 5 and 6 go to 12, row 7 goes
                        // to 14, and rows 8, 9 and 10 go to 13.
                        SommaValori(ref totValore01, ref totValore02, ref totValore03, ref totValore04, ref totValore05, ref totValore06, ref totValore07, x, 12);
                        break;

                    case 6:
                        SommaValori(ref totValore01, ref totValore02, ref totValore03, ref totValore04, ref totValore05, ref totValore06, ref totValore07, x, 12);
                        break;

                    case 7:
                        SommaValori(ref totValore01, ref totValore02, ref totValore03, ref totValore04, ref totValore05, ref totValore06, ref totValore07, x, 14);
                        break;

                    case 8:
                        SommaValori(ref totValore01, ref totValore02, ref totValore03, ref totValore04, ref totValore05, ref totValore06, ref totValore07, x, 13);
                        break;

                    case 9:
                        SommaValori(ref totValore01, ref totValore02, ref totValore03, ref totValore04, ref totValore05, ref totValore06, ref totValore07, x, 13);
                        break;

                    case 10:
                        SommaValori(ref totValore01, ref totValore02, ref totValore03, ref totValore04, ref totValore05, ref totValore06, ref totValore07, x, 13);
                        break;

                    case 4:
                    case 11:
                        // Row 4 gets the totals of rows 1–3 and row 11 those of rows 5–10; zeroing
                        // afterwards starts the next group fresh.
                        x.Valore01 = totValore01;
                        x.Valore02 = totValore02;
                        x.Valore03 = totValore03;
                        x.Valore04 = totValore04;
                        x.Valore05 = totValore05;
                        x.Valore06 = totValore06;
                        x.Valore07 = totValore07;
                        totValore01 = 0;
                        totValore02 = 0;
                        totValore03 = 0;
                        totValore04 = 0;
                        totValore05 = 0;
                        totValore06 = 0;
                        totValore07 = 0;
                        break;

                    case 12:
                    case 13:
                    case 14:
                        // Rows 12–14 now hold everything routed to them, so their sum gives row 15
                        // a total over every editable row.
                        totValore01 += Libreria.FunzioniNumeriche.ToInt(x.Valore01);
                        totValore02 += Libreria.FunzioniNumeriche.ToInt(x.Valore02);
                        totValore03 += Libreria.FunzioniNumeriche.ToInt(x.Valore03);
                        totValore04 += Libreria.FunzioniNumeriche.ToInt(x.Valore04);
                        totValore05 += Libreria.FunzioniNumeriche.ToInt(x.Valore05);
                        totValore06 += Libreria.FunzioniNumeriche.ToInt(x.Valore06);
                        totValore07 += Libreria.FunzioniNumeriche.ToInt(x.Valore07);
                        break;

                    case 15:
                        x.Valore01 = totValore01;
                        x.Valore02 = totValore02;
                        x.Valore03 = totValore03;
                        x.Valore04 = totValore04;
                        x.Valore05 = totValore05;
                        x.Valore06 = totValore06;
                        x.Valore07 = totValore07;
                        // Columns five to seven are not zeroed, so after the loop they still equal
                        // row 15's last three columns, which are summed into ValoreNota.
                        totValore01 = 0;
                        totValore02 = 0;
                        totValore03 = 0;
                        totValore04 = 0;
                        break;
                }

                // Refreshes inside the loop so the bound cells show each step's changes.
                lstProspetto.Items.Refresh();
            }


            // Totali per quadratura schema
            model.ValoreBilancio = null;
            model.ValoreNota = null;

            // Looks up the taxonomy entry whose full code is the trimmed TipoBilancio followed by
            // APBIIIb; First throws if no entry matches.
            var idTassonomia = model.ListaTassonomia.First(x => x.CodiceCompleto == model.TipoBilancio.Trim() + "APBIIIb").Id;
            model.ValoreBilancio = model.BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == idTassonomia).Importo;
            // E.g. row 15 with 500, 20 and 30 in its last three columns gives a note total of 550
            // to compare with the balance.
            model.ValoreNota = totValore05 + totValore06 + totValore07;
            // Zero becomes null on both sides, so a missing amount and a zero total count as
            // equal.
            if (model.ValoreBilancio == 0) model.ValoreBilancio = null;
            if (model.ValoreNota == 0) model.ValoreNota = null;

            // Red marks a mismatch; equal values, including both null, restore white.
            if (model.ValoreBilancio != model.ValoreNota) model.UCBLNI.txtValoreNota.Background = System.Windows.Media.Brushes.Red;
            else model.UCBLNI.txtValoreNota.Background = System.Windows.Media.Brushes.White;

            swTotali = false;
        }
        /// <summary>
        /// Adds one editable row, column by column, into the computed row with the given Ordine and
        /// into the caller's seven running totals passed by ref. E.g. row 8 with 60 in its second
        /// column raises row 13's second column by 60 and totValore02 by 60.
        /// </summary>
        private void SommaValori(ref Int32 importo01, ref Int32 importo02, ref Int32 importo03, ref Int32 importo04, ref Int32 importo05, ref Int32 importo06, ref Int32 importo07, Model.Ceebilancionivalori valori, Int32 ordine)
        {
            var valTempNi = model.ListaProspettoNI.First(x => x.Ordine == ordine);
            valTempNi.Valore01 = Libreria.FunzioniNumeriche.AggiungiValore(valTempNi.Valore01, valori.Valore01);
            valTempNi.Valore02 = Libreria.FunzioniNumeriche.AggiungiValore(valTempNi.Valore02, valori.Valore02);
            valTempNi.Valore03 = Libreria.FunzioniNumeriche.AggiungiValore(valTempNi.Valore03, valori.Valore03);
            valTempNi.Valore04 = Libreria.FunzioniNumeriche.AggiungiValore(valTempNi.Valore04, valori.Valore04);
            valTempNi.Valore05 = Libreria.FunzioniNumeriche.AggiungiValore(valTempNi.Valore05, valori.Valore05);
            valTempNi.Valore06 = Libreria.FunzioniNumeriche.AggiungiValore(valTempNi.Valore06, valori.Valore06);
            valTempNi.Valore07 = Libreria.FunzioniNumeriche.AggiungiValore(valTempNi.Valore07, valori.Valore07);

            // The running totals go through ToInt, while the row cells above are combined with
            // AggiungiValore.
            importo01 += Libreria.FunzioniNumeriche.ToInt(valori.Valore01);
            importo02 += Libreria.FunzioniNumeriche.ToInt(valori.Valore02);
            importo03 += Libreria.FunzioniNumeriche.ToInt(valori.Valore03);
            importo04 += Libreria.FunzioniNumeriche.ToInt(valori.Valore04);
            importo05 += Libreria.FunzioniNumeriche.ToInt(valori.Valore05);
            importo06 += Libreria.FunzioniNumeriche.ToInt(valori.Valore06);
            importo07 += Libreria.FunzioniNumeriche.ToInt(valori.Valore07);
        }
    }
}
