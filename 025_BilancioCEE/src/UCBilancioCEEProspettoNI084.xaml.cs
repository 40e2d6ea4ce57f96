/*
 * Totals a nine-column prospectus grid and checks the result against a balance-sheet amount,
 * working through the view model shared with the parent control. On load and whenever a cell loses
 * keyboard focus, AggiornaTotali sums columns 01–08 of the Ordine 1 and 2 rows into their column
 * 09, writes the column sums of both rows into the Ordine 3 row, and paints the parent's note
 * field red when the grand total differs from the balance value. The swTotali flag stops focus
 * changes from restarting the calculation while it runs.
 */
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using BilancioCEE.Model;
using System.Linq.Expressions;
using BilancioCEE.VVModel;

namespace BilancioCEE
{
    /// <summary>
    /// Logica di interazione per UCBilancioCEEProspettoNI084.xaml
    /// </summary>
    public partial class UCBilancioCEEProspettoNi084 : UserControl
    {
        /// <summary>
        /// Set while AggiornaTotali runs; focus-loss recalculation is skipped while it is true.
        /// </summary>
        public bool swTotali { get; set; }

        BilancioCEEVVM model = null;

        /// <summary>
        /// Leaves model null and skips InitializeComponent; Loaded and AggiornaTotali dereference
        /// model, so the other constructor is the one to use.
        /// </summary>
        public UCBilancioCEEProspettoNi084()
        {
        }

        public UCBilancioCEEProspettoNi084(BilancioCEEVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        /// <summary>
        /// Shows the quadrature fields on the parent that the sibling 085 and 086 controls hide,
        /// then computes the totals once.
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
        /// Mirrors horizontal scrolling to the column header and vertical scrolling to the row
        /// header; an event with a horizontal change syncs only the header.
        /// </summary>
        private void scrLista_ScrollChanged(object sender, ScrollChangedEventArgs e)
        {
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

        private void AggiornaTotali()
        {
            swTotali = true;
            int tBilancio01 = 0;
            int tBilancio02 = 0;
            int tBilancio03 = 0;
            int tBilancio04 = 0;
            int tBilancio05 = 0;
            int tBilancio06 = 0;
            int tBilancio07 = 0;
            int tBilancio08 = 0;
            int tBilancio09 = 0;

            // Clears the Ordine 3 totals so stale values are not kept; the OrderBy on the same key
            // as the filter leaves the order unchanged.
            foreach (Ceebilancionivalori riga in model.ListaProspettoNI.Where(x => x.Ordine == 3).OrderBy(o => o.Ordine))
            {
                riga.Valore01 = null;
                riga.Valore02 = null;
                riga.Valore03 = null;
                riga.Valore04 = null;
                riga.Valore05 = null;
                riga.Valore06 = null;
                riga.Valore07 = null;
                riga.Valore08 = null;
                riga.Valore09 = null;
            }

            // Ordine 1 and 2 are summed before Ordine 3 is written; First throws if a row is
            // missing, and only the first row per Ordine is used.
            for (int i = 1; i <= 3; i++)
            {
                Ceebilancionivalori dr = (Ceebilancionivalori)model.ListaProspettoNI.First(x => x.Ordine == i);
                if (dr.Ordine != 3)
                {
                    dr.Valore09 = null;
                    dr.Valore09 = Libreria.FunzioniNumeriche.AggiungiValore(dr.Valore09, dr.Valore01);
                    dr.Valore09 = Libreria.FunzioniNumeriche.AggiungiValore(dr.Valore09, dr.Valore02);
                    dr.Valore09 = Libreria.FunzioniNumeriche.AggiungiValore(dr.Valore09, dr.Valore03);
                    dr.Valore09 = Libreria.FunzioniNumeriche.AggiungiValore(dr.Valore09, dr.Valore04);
                    dr.Valore09 = Libreria.FunzioniNumeriche.AggiungiValore(dr.Valore09, dr.Valore05);
                    dr.Valore09 = Libreria.FunzioniNumeriche.AggiungiValore(dr.Valore09, dr.Valore06);
                    dr.Valore09 = Libreria.FunzioniNumeriche.AggiungiValore(dr.Valore09, dr.Valore07);
                    dr.Valore09 = Libreria.FunzioniNumeriche.AggiungiValore(dr.Valore09, dr.Valore08);
                }
                switch (dr.Ordine)
                {
                    case 1:
                    case 2:
                        tBilancio01 += Libreria.FunzioniNumeriche.ToInt(dr.Valore01);
                        tBilancio02 += Libreria.FunzioniNumeriche.ToInt(dr.Valore02);
                        tBilancio03 += Libreria.FunzioniNumeriche.ToInt(dr.Valore03);
                        tBilancio04 += Libreria.FunzioniNumeriche.ToInt(dr.Valore04);
                        tBilancio05 += Libreria.FunzioniNumeriche.ToInt(dr.Valore05);
                        tBilancio06 += Libreria.FunzioniNumeriche.ToInt(dr.Valore06);
                        tBilancio07 += Libreria.FunzioniNumeriche.ToInt(dr.Valore07);
                        tBilancio08 += Libreria.FunzioniNumeriche.ToInt(dr.Valore08);
                        tBilancio09 += Libreria.FunzioniNumeriche.ToInt(dr.Valore09);
                        break;
                    // E.g. 100 and 50 in columns 01–02 of Ordine 1 plus 20 in column 01 of Ordine
                    // 2 give 120, 50 and 170 (column 09) here.
                    case 3:
                        dr.Valore01 = tBilancio01;
                        dr.Valore02 = tBilancio02;
                        dr.Valore03 = tBilancio03;
                        dr.Valore04 = tBilancio04;
                        dr.Valore05 = tBilancio05;
                        dr.Valore06 = tBilancio06;
                        dr.Valore07 = tBilancio07;
                        dr.Valore08 = tBilancio08;
                        dr.Valore09 = tBilancio09;
                        // tBilancio09 keeps its value, as it becomes ValoreNota below.
                        tBilancio01 = 0;
                        tBilancio02 = 0;
                        tBilancio03 = 0;
                        tBilancio04 = 0;
                        tBilancio05 = 0;
                        tBilancio06 = 0;
                        tBilancio07 = 0;
                        tBilancio08 = 0;
                        break;
                }

                lstProspetto.Items.Refresh();
            }
            model.ValoreBilancio = null;
            model.ValoreNota = null;

            // Reference amount: the current balance's value for the taxonomy code formed by the
            // trimmed TipoBilancio plus "APCIII"; First throws if that code is not in
            // ListaTassonomia.
            int id = model.ListaTassonomia.First(x => x.CodiceCompleto == model.TipoBilancio.Trim() + "APCIII").Id;
            model.ValoreBilancio = model.BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == id).Importo;
            model.ValoreNota = tBilancio09;

            // Zero becomes null on both sides, so a missing amount and a zero total count as
            // equal.
            if (model.ValoreBilancio == 0) { model.ValoreBilancio = null; }
            if (model.ValoreNota == 0) { model.ValoreNota = null; }

            // Nullable comparison: two nulls match, null against a number does not.
            if (model.ValoreBilancio != model.ValoreNota)
                model.UCBLNI.txtValoreNota.Background = Brushes.Red;
            else
                model.UCBLNI.txtValoreNota.Background = Brushes.White;

            // From here on focus losses trigger recalculation again, including during
            // CalcoloProspetto030.
            swTotali = false;
            model.CalcoloProspetto030();
        }
    }
}
