/*
 * Keeps the totals of a grid of rows, keyed by Ordine 1 to 6 with value columns Valore01 to
 * Valore16, up to date while the user edits it. Loading the control and each focus loss from an
 * edit box both run AggiornaTotali. AggiornaTotali fills Valore16 of each non-total row from that
 * row's other fifteen columns, then writes the column sums of rows 1 and 2 into row 3. The
 * swTotali flag is shared by both paths, so a recompute that is already running is not started
 * again. Scrolling the main list keeps a header and a side row panel aligned with it.
 */
using Controlli;
using Libreria;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using BilancioCEE.VVModel;

namespace BilancioCEE
{
    public partial class UCBilancioCEEProspettoNi089 : UserControl
    {
        /// <summary>
        /// True only while AggiornaTotali runs; the focus handler reads it to avoid starting a
        /// nested recompute.
        /// </summary>
        public bool swTotali { get; set; }

        /// <summary>
        /// Builds the control without its XAML content and with no model; the handlers below need
        /// the model passed to the other constructor.
        /// </summary>
        public UCBilancioCEEProspettoNi089()
        {
        }

        private BilancioCEEVVM model = null;

        /// <summary>
        /// The model is both the binding source of the XAML and the holder of the row list and of
        /// the UCBLNI elements hidden on load.
        /// </summary>
        public UCBilancioCEEProspettoNi089(BilancioCEEVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        /// <summary>
        /// Hides four elements of model.UCBLNI while this grid is shown, then computes the totals
        /// once so the loaded rows show them straight away.
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.UCBLNI.lblQuadratura.Visibility = Visibility.Hidden;
            model.UCBLNI.lblQuadraProspetto.Visibility = Visibility.Hidden;
            model.UCBLNI.txtBilancio.Visibility = Visibility.Hidden;
            model.UCBLNI.txtValoreNota.Visibility = Visibility.Hidden;
            swTotali = false;
            AggiornaTotali();
        }

        // *********************************************************************************
        private void scrLista_ScrollChanged(object sender, ScrollChangedEventArgs e)
        {
            // A horizontal scroll moves the header with the list; any other change is treated as
            // vertical and moves the row panel.
            if (e.HorizontalChange != 0)
                scrIntesta.ScrollToHorizontalOffset(scrLista.HorizontalOffset);
            else
                scrRighi.ScrollToVerticalOffset(scrLista.VerticalOffset);
        }

        // *********************************************************************************
        private void TextBox_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Recomputes after every focus loss of an edit box, unless a recompute is already
            // running.
            if (!swTotali)
                AggiornaTotali();
        }

        // *********************************************************************************
        private void AggiornaTotali()
        {
            swTotali = true;

            // Running column sums for rows 1 and 2; c01 to c15 are written into row 3 and then
            // zeroed there.
            int c01 = 0;
            int c02 = 0;
            int c03 = 0;
            int c04 = 0;
            int c05 = 0;
            int c06 = 0;
            int c07 = 0;
            int c08 = 0;
            int c09 = 0;
            int c10 = 0;
            int c11 = 0;
            int c12 = 0;
            int c13 = 0;
            int c14 = 0;
            int c15 = 0;
            int c16 = 0;

            // Svuota le righe di totale
            var rtot = from x in model.ListaProspettoNI where x.Ordine == 3 orderby x.Ordine select x;
            // Every row with Ordine 3 is blanked, not only the first one, which is the only one
            // the loop below refills.
            foreach (var r in rtot)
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
                r.Valore16 = null;
            }

            // Rows are visited in Ordine order 1 to 6, so rows 1 and 2 are summed before row 3
            // takes the sums.
            for (int i = 1; i <= 6; i++)
            {
                // First throws if any Ordine from 1 to 6 is missing from the list; with
                // duplicates, only the first matching row is used.
                var vb = model.ListaProspettoNI.First(x => x.Ordine == i);

                // Aggiorno la colonna totale delle righe diverse dal totale
                if (vb.Ordine != 3)
                {
                    // Valore16 is reset before summing so the previous total is not added into
                    // itself.
                    vb.Valore16 = null;

                    vb.Valore16 = vb.Valore16.AggiungiValore(vb.Valore01);
                    vb.Valore16 = vb.Valore16.AggiungiValore(vb.Valore02);
                    vb.Valore16 = vb.Valore16.AggiungiValore(vb.Valore03);
                    vb.Valore16 = vb.Valore16.AggiungiValore(vb.Valore04);
                    vb.Valore16 = vb.Valore16.AggiungiValore(vb.Valore05);
                    vb.Valore16 = vb.Valore16.AggiungiValore(vb.Valore06);
                    vb.Valore16 = vb.Valore16.AggiungiValore(vb.Valore07);
                    vb.Valore16 = vb.Valore16.AggiungiValore(vb.Valore08);
                    vb.Valore16 = vb.Valore16.AggiungiValore(vb.Valore09);
                    vb.Valore16 = vb.Valore16.AggiungiValore(vb.Valore10);
                    vb.Valore16 = vb.Valore16.AggiungiValore(vb.Valore11);
                    vb.Valore16 = vb.Valore16.AggiungiValore(vb.Valore12);
                    vb.Valore16 = vb.Valore16.AggiungiValore(vb.Valore13);
                    vb.Valore16 = vb.Valore16.AggiungiValore(vb.Valore14);
                    vb.Valore16 = vb.Valore16.AggiungiValore(vb.Valore15);
                }

                switch (vb.Ordine)
                {
                    // Totali parziali
                    case 1:
                    case 2:
                        c01 += FunzioniNumeriche.ToInt(vb.Valore01);
                        c02 += FunzioniNumeriche.ToInt(vb.Valore02);
                        c03 += FunzioniNumeriche.ToInt(vb.Valore03);
                        c04 += FunzioniNumeriche.ToInt(vb.Valore04);
                        c05 += FunzioniNumeriche.ToInt(vb.Valore05);
                        c06 += FunzioniNumeriche.ToInt(vb.Valore06);
                        c07 += FunzioniNumeriche.ToInt(vb.Valore07);
                        c08 += FunzioniNumeriche.ToInt(vb.Valore08);
                        c09 += FunzioniNumeriche.ToInt(vb.Valore09);
                        c10 += FunzioniNumeriche.ToInt(vb.Valore10);
                        c11 += FunzioniNumeriche.ToInt(vb.Valore11);
                        c12 += FunzioniNumeriche.ToInt(vb.Valore12);
                        c13 += FunzioniNumeriche.ToInt(vb.Valore13);
                        c14 += FunzioniNumeriche.ToInt(vb.Valore14);
                        c15 += FunzioniNumeriche.ToInt(vb.Valore15);
                        c16 += FunzioniNumeriche.ToInt(vb.Valore16);
                        break;
                    // Totale
                    case 3:
                        // Row 3 takes the column sums instead of summing its own columns; for
                        // example, Valore01 of 10 in row 1 and 5 in row 2 gives 15 here, and
                        // Valore16 gets the sum of the two rows' Valore16.
                        vb.Valore01 = c01;
                        vb.Valore02 = c02;
                        vb.Valore03 = c03;
                        vb.Valore04 = c04;
                        vb.Valore05 = c05;
                        vb.Valore06 = c06;
                        vb.Valore07 = c07;
                        vb.Valore08 = c08;
                        vb.Valore09 = c09;
                        vb.Valore10 = c10;
                        vb.Valore11 = c11;
                        vb.Valore12 = c12;
                        vb.Valore13 = c13;
                        vb.Valore14 = c14;
                        vb.Valore15 = c15;
                        vb.Valore16 = c16;
                        // c01 to c15 start again from zero once row 3 is filled.
                        c01 = 0;
                        c02 = 0;
                        c03 = 0;
                        c04 = 0;
                        c05 = 0;
                        c06 = 0;
                        c07 = 0;
                        c08 = 0;
                        c09 = 0;
                        c10 = 0;
                        c11 = 0;
                        c12 = 0;
                        c13 = 0;
                        c14 = 0;
                        c15 = 0;
                        break;
                    // Sommano i valori della colonna totale delle righe successive
                    case 4:
                    // Rows 4 to 6 add only their Valore16 to c16.
                    case 5:
                    case 6:
                        c16 += FunzioniNumeriche.ToInt(vb.Valore16);
                        break;
                }

                // Refreshing inside the loop redraws the bound list after each row so it shows the
                // values just written.
                lstProspetto.Items.Refresh();
            }

            swTotali = false;
        }
    }
}
