/*
 * Keeps the computed rows of the prospetto grid (model.ListaProspettoNI, shown in lstProspetto) in
 * step with the editable rows, then checks the grand total against a balance-sheet amount.
 * AggiornaTotali runs on load and whenever an edited text box loses focus. It clears the computed
 * rows and sets each editable row's sixth column to the sum of its first five. Through SommaValori
 * it routes each editable row into one of rows 14–17, and it writes running subtotals into rows 5,
 * 13 and 18. The sixth-column total left after row 18 becomes model.ValoreNota, and the UCBLNI
 * control's txtValoreNota turns red when that total differs from the stored amount.
 */
using System;
using System.Linq;

namespace BilancioCEE
{
    public partial class UCBilancioCEEProspettoNi003
    {
        /// <summary>
        /// Set to true for the whole run of AggiornaTotali; the focus handler reads it so that no
        /// second pass starts inside a running one.
        /// </summary>
        public bool swTotali { get; set; }
        /// <summary>
        /// Supplies the row list, the taxonomy, the current balance and the UCBLNI control whose
        /// labels and text box this control updates.
        /// </summary>
        BilancioCEE.VVModel.BilancioCEEVVM model = null;
        /// <summary>
        /// Leaves model null and skips InitializeComponent, so Loaded and the totals code need the
        /// one-argument constructor.
        /// </summary>
        public UCBilancioCEEProspettoNi003()
        {
        }

        public UCBilancioCEEProspettoNi003(BilancioCEE.VVModel.BilancioCEEVVM model)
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
            // Clearing swTotali first makes sure this first pass is not treated as one already
            // running, so the computed rows are filled before any edit.
            AggiornaTotali();
        }
        /// <summary>
        /// Keeps the header and row scrollers aligned with the data scroller. A horizontal move
        /// scrolls scrIntesta; any other change scrolls scrRighi vertically. When both offsets
        /// change in one event, only the header follows.
        /// </summary>
        private void scrLista_ScrollChanged(object sender, System.Windows.Controls.ScrollChangedEventArgs e)
        {
            if (e.HorizontalChange != 0)
                scrIntesta.ScrollToHorizontalOffset(scrLista.HorizontalOffset);
            else
                scrRighi.ScrollToVerticalOffset(scrLista.VerticalOffset);
        }
        /// <summary>
        /// Recomputes after each edit, as its text box gives up focus, unless a pass is already in
        /// progress.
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
            // Set before any row is touched, so a focus change raised during the pass does not
            // nest another pass.
            swTotali = true;
            // Valorzza variabili totale di comodo
            Int32 totValore01 = 0;
            // Running column totals: they collect rows 1–4 for row 5, then rows 6–12 for row 13,
            // then rows 14–17 for row 18.
            Int32 totValore02 = 0, totValore03 = 0, totValore04 = 0, totValore05 = 0, totValore06 = 0;

            // Azzera i totali e le HC nello schema
            foreach (var item in model.ListaProspettoNI.Where(x => x.Ordine == 5 || x.Ordine > 12).OrderBy(o => o.Ordine))
            {
                // Rows 14–17 are the accumulation targets of SommaValori, so they must start
                // empty, or each recalculation would add onto the previous result; rows 5, 13 and
                // 18 are overwritten anyway.
                item.Valore01 = null;
                item.Valore02 = null;
                item.Valore03 = null;
                item.Valore04 = null;
                item.Valore05 = null;
                item.Valore06 = null;
            }

            // Aggiorna totali e HC
            Model.Ceebilancionivalori x;
            // The switch depends on visiting Ordine 1 to 18 in order, because each subtotal row
            // must come after all the rows it closes.
            for (int i = 1; i <= 18; i++)
            {
                // First throws if any Ordine from 1 to 18 is missing from the list.
                x = model.ListaProspettoNI.First(x => x.Ordine == i);
                // Only the editable rows (1–4 and 6–12) get a computed sixth column; the subtotal
                // rows take theirs from the running totals.
                if (x.Ordine != 5 && x.Ordine != 13 && x.Ordine != 14 && x.Ordine != 15 && x.Ordine != 16 && x.Ordine != 17 && x.Ordine != 18)
                {
                    // Reset before summing so the result is columns one to five alone, not added
                    // to the old value; e.g. 100 and 50 in the first two columns give 150.
                    x.Valore06 = null;
                    x.Valore06 = Libreria.FunzioniNumeriche.AggiungiValore(x.Valore06, x.Valore01);
                    x.Valore06 = Libreria.FunzioniNumeriche.AggiungiValore(x.Valore06, x.Valore02);
                    x.Valore06 = Libreria.FunzioniNumeriche.AggiungiValore(x.Valore06, x.Valore03);
                    x.Valore06 = Libreria.FunzioniNumeriche.AggiungiValore(x.Valore06, x.Valore04);
                    x.Valore06 = Libreria.FunzioniNumeriche.AggiungiValore(x.Valore06, x.Valore05);
                }
                switch (x.Ordine)
                {
                    case 1:
                    case 2:
                    case 3:
                    case 4:
                        // Rows 1–4 go in turn to rows 14–17 (13 + Ordine) and also feed the
                        // running totals that row 5 receives.
                        SommaValori(ref totValore01, ref totValore02, ref totValore03, ref totValore04, ref totValore05, ref totValore06, x, 13 + x.Ordine);
                        break;

                    case 6:
                        // Rows 6–12 are spread over rows 14–17: row 6 goes to 14; rows 7, 8, 9 and
                        // 12 go to 15; row 10 goes to 16; row 11 goes to 17.
                        SommaValori(ref totValore01, ref totValore02, ref totValore03, ref totValore04, ref totValore05, ref totValore06, x, 14);
                        break;

                    case 7:
                        SommaValori(ref totValore01, ref totValore02, ref totValore03, ref totValore04, ref totValore05, ref totValore06, x, 15);
                        break;

                    case 8:
                        SommaValori(ref totValore01, ref totValore02, ref totValore03, ref totValore04, ref totValore05, ref totValore06, x, 15);
                        break;

                    case 9:
                        SommaValori(ref totValore01, ref totValore02, ref totValore03, ref totValore04, ref totValore05, ref totValore06, x, 15);
                        break;

                    case 10:
                        SommaValori(ref totValore01, ref totValore02, ref totValore03, ref totValore04, ref totValore05, ref totValore06, x, 16);
                        break;

                    case 11:
                        SommaValori(ref totValore01, ref totValore02, ref totValore03, ref totValore04, ref totValore05, ref totValore06, x, 17);
                        break;

                    case 12:
                        SommaValori(ref totValore01, ref totValore02, ref totValore03, ref totValore04, ref totValore05, ref totValore06, x, 15);
                        break;

                    case 5:
                    case 13:
                        // Row 5 gets the totals of rows 1–4 and row 13 those of rows 6–12; zeroing
                        // afterwards starts the next group fresh.
                        x.Valore01 = totValore01;
                        x.Valore02 = totValore02;
                        x.Valore03 = totValore03;
                        x.Valore04 = totValore04;
                        x.Valore05 = totValore05;
                        x.Valore06 = totValore06;
                        totValore01 = 0;
                        totValore02 = 0;
                        totValore03 = 0;
                        totValore04 = 0;
                        totValore05 = 0;
                        totValore06 = 0;
                        break;

                    case 14:
                    case 15:
                    case 16:
                    case 17:
                        // By this point rows 14–17 hold everything routed to them, so summing them
                        // gives row 18 a total over every editable row.
                        totValore01 += Libreria.FunzioniNumeriche.ToInt(x.Valore01);
                        totValore02 += Libreria.FunzioniNumeriche.ToInt(x.Valore02);
                        totValore03 += Libreria.FunzioniNumeriche.ToInt(x.Valore03);
                        totValore04 += Libreria.FunzioniNumeriche.ToInt(x.Valore04);
                        totValore05 += Libreria.FunzioniNumeriche.ToInt(x.Valore05);
                        totValore06 += Libreria.FunzioniNumeriche.ToInt(x.Valore06);
                        break;

                    case 18:
                        x.Valore01 = totValore01;
                        x.Valore02 = totValore02;
                        x.Valore03 = totValore03;
                        x.Valore04 = totValore04;
                        x.Valore05 = totValore05;
                        x.Valore06 = totValore06;
                        // totValore06 is not zeroed here, so after the loop it still equals row
                        // 18's sixth column, which becomes ValoreNota.
                        totValore01 = 0;
                        totValore02 = 0;
                        totValore03 = 0;
                        totValore04 = 0;
                        totValore05 = 0;
                        break;
                }

                // Refreshes inside the loop so the bound cells show the values changed in this
                // step.
                lstProspetto.Items.Refresh();
            }


            // Totali per quadratura schema
            model.ValoreBilancio = null;
            model.ValoreNota = null;

            // Looks up the taxonomy entry whose full code is the trimmed TipoBilancio followed by
            // APBII; First throws if no entry matches.
            var idTassonomia = model.ListaTassonomia.First(x => x.CodiceCompleto == model.TipoBilancio.Trim() + "APBII").Id;
            model.ValoreBilancio = model.BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == idTassonomia).Importo;
            model.ValoreNota = totValore06;
            // Zero is mapped to null on both sides, so a missing amount and a zero total count as
            // matching.
            if (model.ValoreBilancio == 0) model.ValoreBilancio = null;
            if (model.ValoreNota == 0) model.ValoreNota = null;

            // Red marks a mismatch; equal values, including both null, restore white.
            if (model.ValoreBilancio != model.ValoreNota) model.UCBLNI.txtValoreNota.Background = System.Windows.Media.Brushes.Red;
            else model.UCBLNI.txtValoreNota.Background = System.Windows.Media.Brushes.White;

            swTotali = false;
        }
        /// <summary>
        /// Adds one editable row, column by column, into the computed row with the given Ordine and
        /// into the caller's running totals passed by ref. E.g. row 7 with 40 in its first column
        /// raises row 15's first column by 40 and totValore01 by 40.
        /// </summary>
        private void SommaValori(ref Int32 importo01, ref Int32 importo02, ref Int32 importo03, ref Int32 importo04, ref Int32 importo05, ref Int32 importo06, Model.Ceebilancionivalori valori, Int32 ordine)
        {
            var valTempNi = model.ListaProspettoNI.First(x => x.Ordine == ordine);
            valTempNi.Valore01 = Libreria.FunzioniNumeriche.AggiungiValore(valTempNi.Valore01, valori.Valore01);
            valTempNi.Valore02 = Libreria.FunzioniNumeriche.AggiungiValore(valTempNi.Valore02, valori.Valore02);
            valTempNi.Valore03 = Libreria.FunzioniNumeriche.AggiungiValore(valTempNi.Valore03, valori.Valore03);
            valTempNi.Valore04 = Libreria.FunzioniNumeriche.AggiungiValore(valTempNi.Valore04, valori.Valore04);
            valTempNi.Valore05 = Libreria.FunzioniNumeriche.AggiungiValore(valTempNi.Valore05, valori.Valore05);
            valTempNi.Valore06 = Libreria.FunzioniNumeriche.AggiungiValore(valTempNi.Valore06, valori.Valore06);

            // The running totals go through ToInt, while the row cells above are combined with
            // AggiungiValore.
            importo01 += Libreria.FunzioniNumeriche.ToInt(valori.Valore01);
            importo02 += Libreria.FunzioniNumeriche.ToInt(valori.Valore02);
            importo03 += Libreria.FunzioniNumeriche.ToInt(valori.Valore03);
            importo04 += Libreria.FunzioniNumeriche.ToInt(valori.Valore04);
            importo05 += Libreria.FunzioniNumeriche.ToInt(valori.Valore05);
            importo06 += Libreria.FunzioniNumeriche.ToInt(valori.Valore06);
        }
    }
}
