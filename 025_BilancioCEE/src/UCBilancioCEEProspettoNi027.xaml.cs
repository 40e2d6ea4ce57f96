/*
 * Two grid controls for the notes to the financial statements share a BilancioCEEVVM. Each
 * recomputes the row and column totals of a three-row prospetto and checks them against a
 * balance-sheet figure. On load and whenever an edited cell loses focus, AggiornaTotali fills the
 * last column of rows 1 and 2 with their row sums, writes the column sums into row 3, and compares
 * the grand total with the balance amount stored under a taxonomy code. A mismatch turns the
 * model's UCBLNI note-value box red, then model.CalcoloProspetto030 is called, and the swTotali
 * flag stops focus events raised during a recalculation from starting another.
 */
using BilancioCEE.Model;
using BilancioCEE.VVModel;
using Controlli;
using Libreria;
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace BilancioCEE
{
    public partial class UCBilancioCEEProspettoNi027 : UserControl
    {
        /// <summary>
        /// Set true for the length of AggiornaTotali; while it is set, focus-loss events do not
        /// trigger a nested recalculation.
        /// </summary>
        public bool swTotali { get; set; }

        /// <summary>
        /// Shared view model; it supplies the row list, the taxonomy, the current balance and the
        /// UCBLNI control whose quadrature fields are updated here.
        /// </summary>
        BilancioCEEVVM model = null;

        public UCBilancioCEEProspettoNi027()
        {
        }

        /// <summary>
        /// DataContext is set to the model so the XAML bindings read ListaProspettoNI and the other
        /// properties directly from it.
        /// </summary>
        public UCBilancioCEEProspettoNi027(BilancioCEEVVM model)
        {
            InitializeComponent();

            this.model = model;

            DataContext = model;
        }

        
        /// <summary>
        /// Shows the quadrature labels and boxes on UCBLNI, clears the guard and computes the
        /// totals once, so the comparison is shown before any edit.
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
        /// Keeps the column header and the row-label pane aligned with the scrolled data area: a
        /// horizontal move shifts the header only, otherwise the row labels follow vertically.
        /// </summary>
        private void scrLista_ScrollChanged(object sender, ScrollChangedEventArgs e)
        {
            if (e.HorizontalChange != 0)
                scrIntesta.ScrollToHorizontalOffset(scrLista.HorizontalOffset);
            else
                scrRighi.ScrollToVerticalOffset(scrLista.VerticalOffset);
        }


        /// <summary>
        /// Recalculates whenever an edited cell gives up focus, unless a recalculation is already
        /// running.
        /// </summary>
        private void TextBox_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (!swTotali)
                AggiornaTotali();
        }
        private void AggiornaTotali()
        {
            // Raised first so that any focus-loss event fired while the rows are rewritten does
            // not re-enter this method.
            swTotali = true;

            // Running column sums over rows 1 and 2; tn accumulates the row totals held in
            // Valore07.
            int pp = 0;
            int ad = 0;
            int rp = 0;
            int ar = 0;
            int sp = 0;
            int t = 0;
            int tn = 0;

            // The totals row is cleared before summing so that none of bridator earlier values survive
            // into the new pass.
            foreach (Ceebilancionivalori o in model.ListaProspettoNI.Where(x => x.Ordine == 3).OrderBy(o => o.Ordine))
            {
                o.Valore01 = null;
                o.Valore02 = null;
                o.Valore03 = null;
                o.Valore04 = null;
                o.Valore05 = null;
                o.Valore06 = null;
                o.Valore07 = null;
            }
            // Rows are fetched by Ordine 1, 2, 3 in that order, so row 3 is reached only after
            // both data rows are summed; First throws if any of the three is missing from
            // ListaProspettoNI.
            for (int i = 1; i <= 3; i++)
            {
                Ceebilancionivalori o = model.ListaProspettoNI.First(x => x.Ordine == i);
                // Rows 1 and 2 get Valore07 rebuilt as Valore01 through Valore06 added one by one
                // with AggiungiValore; starting from null discards the previous total.
                if (o.Ordine != 3)
                {
                    o.Valore07 = null;
                    o.Valore07 = o.Valore07.AggiungiValore(o.Valore01);
                    o.Valore07 = o.Valore07.AggiungiValore(o.Valore02);
                    o.Valore07 = o.Valore07.AggiungiValore(o.Valore03);
                    o.Valore07 = o.Valore07.AggiungiValore(o.Valore04);
                    o.Valore07 = o.Valore07.AggiungiValore(o.Valore05);
                    o.Valore07 = o.Valore07.AggiungiValore(o.Valore06);
                }
                switch (o.Ordine)
                {
                    case 1:
                    case 2:
                        pp += o.Valore01.ToInt();
                        ad += o.Valore02.ToInt();
                        rp += o.Valore03.ToInt();
                        ar += o.Valore04.ToInt();
                        sp += o.Valore05.ToInt();
                        t += o.Valore06.ToInt();
                        tn += o.Valore07.ToInt();
                        break;
                    // Example: row 1 columns 1-6 of 10,0,0,0,0,5 give Valore07 15, and row 2 of
                    // 20,0,0,0,0,0 gives 20; row 3 then receives 30,0,0,0,0,5 and 35.
                    case 3:
                        {
                            o.Valore01 = pp;
                            o.Valore02 = ad;
                            o.Valore03 = rp;
                            o.Valore04 = ar;
                            o.Valore05 = sp;
                            o.Valore06 = t;
                            o.Valore07 = tn;
                            pp = 0;
                            ad = 0;
                            rp = 0;
                            ar = 0;
                            sp = 0;
                            t = 0;
                            break;
                        }
                }

                // Redraws the list after each row so the values changed in place on the row
                // objects appear.
                lstProspetto.Items.Refresh();
            }

            model.ValoreBilancio = null;
            model.ValoreNota = null;

            // The reference figure is the balance entry whose taxonomy code is the trimmed
            // TipoBilancio followed by APCIII; First throws if the taxonomy has no such code,
            // while a balance without that entry leaves ValoreBilancio null.
            int id = model.ListaTassonomia.First(x => x.CodiceCompleto == model.TipoBilancio.Trim() + "APCIII").Id;
            model.ValoreBilancio = model.BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == id)?.Importo;
            model.ValoreNota = tn;

            // Zero is turned into null on both sides so that an empty balance entry and a zero
            // note total count as matching.
            if (model.ValoreBilancio == 0)
                model.ValoreBilancio = null;
            if (model.ValoreNota == 0)
                model.ValoreNota = null;

            // White marks agreement; red marks any difference, including one side null and the
            // other not.
            if (model.ValoreBilancio == model.ValoreNota)
                model.UCBLNI.txtValoreNota.Background = System.Windows.Media.Brushes.White;
            else
                model.UCBLNI.txtValoreNota.Background = System.Windows.Media.Brushes.Red;

            // The guard is released here, before CalcoloProspetto030 runs, so later cell exits
            // recalculate again.
            swTotali = false;

            model.CalcoloProspetto030();
        }
    }

    public partial class UCBilancioCEEProspettoNi028 : UserControl
    {
        /// <summary>
        /// Same re-entry guard as in UCBilancioCEEProspettoNi027.
        /// </summary>
        public bool swTotali { get; set; }

        BilancioCEEVVM model = null;

        public UCBilancioCEEProspettoNi028()
        {
        }

        public UCBilancioCEEProspettoNi028(BilancioCEEVVM model)
        {
            InitializeComponent();

            this.model = model;

            DataContext = model;
        }

        
        /// <summary>
        /// Same setup as the 027 control: quadrature fields shown and an initial calculation run.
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
        /// Four-column form of the 027 calculation: Valore04 is the row total of Valore01 to
        /// Valore03, and the sum of those totals is the note value compared with the balance.
        /// </summary>
        private void AggiornaTotali()
        {
            swTotali = true;

            int pp = 0;
            int ad = 0;
            int rp = 0;
            int ar = 0;

            foreach (Ceebilancionivalori o in model.ListaProspettoNI.Where(x=> x.Ordine==3).OrderBy(o => o.Ordine))
            {
                o.Valore01 = null;
                o.Valore02 = null;
                o.Valore03 = null;
                o.Valore04 = null;
            }
            for (int i=1; i <= 3; i++)
            {
                Ceebilancionivalori o = model.ListaProspettoNI.First(x => x.Ordine == i);
                // Example: row 1 of 100,50,0 gives Valore04 150, and row 2 of 0,25,25 gives 50;
                // row 3 becomes 100,75,25,200 and ValoreNota 200.
                if (o.Ordine != 3)
                {
                    o.Valore04 = null;
                    o.Valore04 = o.Valore04.AggiungiValore(o.Valore01);
                    o.Valore04 = o.Valore04.AggiungiValore(o.Valore02);
                    o.Valore04 = o.Valore04.AggiungiValore(o.Valore03);
                }
                int t = o.Ordine;
                switch (t)
                {
                    case 1:
                    case 2:
                        pp += o.Valore01.ToInt();
                        ad += o.Valore02.ToInt();
                        rp += o.Valore03.ToInt();
                        ar += o.Valore04.ToInt();
                        break;
                    case 3:
                        {
                            o.Valore01 = pp;
                            o.Valore02 = ad;
                            o.Valore03 = rp;
                            o.Valore04 = ar;
                            pp = 0;
                            ad = 0;
                            rp = 0;
                            break;
                        }
                }

                lstProspetto.Items.Refresh();
            }

            model.ValoreBilancio = null;
            model.ValoreNota = null;

            // Compared against the balance entry coded with the trimmed TipoBilancio plus APCIV;
            // First throws if that code is absent from the taxonomy.
            int id = model.ListaTassonomia.First(x => x.CodiceCompleto == model.TipoBilancio.Trim() + "APCIV").Id;
            model.ValoreBilancio = model.BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == id)?.Importo;
            // Here ar is the sum of the row totals, playing the part tn has in the 027 control.
            model.ValoreNota = ar;

            if (model.ValoreBilancio == 0)
                model.ValoreBilancio = null;
            if (model.ValoreNota == 0)
                model.ValoreNota = null;

            if (model.ValoreBilancio == model.ValoreNota)
                model.UCBLNI.txtValoreNota.Background = System.Windows.Media.Brushes.White;
            else
                model.UCBLNI.txtValoreNota.Background = System.Windows.Media.Brushes.Red;

            // Unlike in 027, CalcoloProspetto030 runs while swTotali is still true, so focus-loss
            // events raised during it do not recalculate this prospetto.
            model.CalcoloProspetto030();

            swTotali = false;
        }
    }
}
