/*
 * Code-behind for a three-column prospectus with a row total and a totals row, checked against an
 * amount from the current balance. AggiornaTotali walks the rows in Ordine order. It writes each
 * row's sum into Valore04, adds rows 1 and 2 into column totals and writes those totals into row
 * 3. The grand total goes to model.ValoreNota and is compared with the balance amount for a
 * taxonomy code; txtValoreNota turns red when they differ. It runs on load and whenever a text box
 * is about to lose focus, with swTotali blocking re-entry while it runs.
 */
using System;
using System.Collections.Generic;
using System.Data.Common;
using System.Linq;
using BilancioCEE.Model;
using BilancioCEE.VVModel;
using Libreria;
using Microsoft.EntityFrameworkCore;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Documents;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Media.Media3D;
using System.Runtime.InteropServices.ComTypes;
using DataTable = System.Data.DataTable;
using Nota = BilancioCEE.Model.Ceebilancioni;
using ValoriNiErr = System.Collections.Generic.List<string>;

namespace BilancioCEE
{
    public partial class UCBilancioCEEProspettoNi046 : System.Windows.Controls.UserControl
    {
        private BilancioCEEVVM model = null;

        // senza questa piccola variabile sotto gli aggiornamenti vengono eseguiti mille volte se non uno per modifica
        public bool swTotali { get; set; }

        public UCBilancioCEEProspettoNi046()
        {
        }

        public UCBilancioCEEProspettoNi046(BilancioCEEVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.UCBLNI.lblQuadratura.Visibility = Visibility.Visible;
            model.UCBLNI.lblQuadraProspetto.Visibility = Visibility.Visible;
            model.UCBLNI.txtBilancio.Visibility = Visibility.Visible;
            model.UCBLNI.txtValoreNota.Visibility = Visibility.Visible;
            // Cleared so the first focus-loss recomputation is not suppressed.
            this.swTotali = false;
            AggiornaTotali();
        }

        private void TextBox_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Skipped while swTotali is set, that is while AggiornaTotali is already running.
            if (!this.swTotali) AggiornaTotali();
        }

        private void AggiornaTotali()
        {
            swTotali = true;
            int tot01 = 0;
            int tot02 = 0;
            int tot03 = 0;
            int tot04 = 0;
            // The order matters: rows 1 and 2 must be summed before row 3 receives the totals.
            // Example: row 1 = 10, 20, 30 and row 2 = 5, 5, 5 give row totals 60 and 15, and row 3
            // becomes 15, 25, 35, 75.
            foreach (Ceebilancionivalori r in model.ListaProspettoNI.OrderBy(x => x.Ordine))
            {
                // Cleared so the row total starts afresh on every run rather than building on the
                // last one.
                r.Valore04 = null;
                // Row 3 gets no row total from bridator own cells because case 3 below overwrites all
                // four columns with the column totals.
                if (r.Ordine != 3)
                {
                    r.Valore04 = r.Valore04.AggiungiValore(r.Valore01);
                    r.Valore04 = r.Valore04.AggiungiValore(r.Valore02);
                    r.Valore04 = r.Valore04.AggiungiValore(r.Valore03);
                }
                switch (r.Ordine)
                {
                    case 1:
                    case 2:
                        // Valore04 here is the row total just computed, so tot04 is the sum of
                        // both rows' totals. Rows with Ordine above 3 get a row total but add
                        // nothing to the column totals.
                        tot01 += r.Valore01.ToInt();
                        tot02 += r.Valore02.ToInt();
                        tot03 += r.Valore03.ToInt();
                        tot04 += r.Valore04.ToInt();
                        break;

                    case 3:
                        r.Valore01 = tot01;
                        r.Valore02 = tot02;
                        r.Valore03 = tot03;
                        r.Valore04 = tot04;
                        break;
                }
                ((System.Windows.Data.CollectionView)lstProspetto.Items).Refresh();
            }
            model.ValoreBilancio = null;
            model.ValoreNota = null;
            // The amount to check against is found by taxonomy code: TipoBilancio trimmed,
            // followed by the suffix PPE. First throws if no taxonomy entry has that code.
            int idTassonomia = model.ListaTassonomia.First(x => x.CodiceCompleto == model.TipoBilancio.Trim() + "PPE").Id;
            model.ValoreBilancio = model.BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == idTassonomia).Importo;

            // The note's value is the grand total of rows 1 and 2, the same figure written into
            // row 3's Valore04.
            model.ValoreNota = tot04;
            // Zero becomes null on both sides so that a missing amount and a zero total compare
            // equal. For example, Importo 0 and tot04 0 both become null and the box turns white,
            // while 1500 against 1200 turns it red.
            if (model.ValoreBilancio == 0) model.ValoreBilancio = null;
            if (model.ValoreNota == 0) model.ValoreNota = null;
            if (model.ValoreBilancio != model.ValoreNota) model.UCBLNI.txtValoreNota.Background = Brushes.Red;
            else model.UCBLNI.txtValoreNota.Background = Brushes.White; ;

            swTotali = false;
        }
    }
}
