/*
 * Code-behind for a WPF user control that shows a six-row prospetto with fifteen value columns,
 * bound to a BilancioCEEVVM. AggiornaTotali runs on load and whenever a text box is about to lose
 * keyboard focus, with swTotali stopping its own list refreshes from restarting it. For each row
 * other than 4 and 6, it rebuilds Valore15 from columns 01 to 14. It then fills rows 4 and 6
 * column by column with running totals. Scrolling the list moves the header horizontally and the
 * row viewer vertically.
 */
using BilancioCEE.VVModel;
using Libreria;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace BilancioCEE
{
    /// <summary>
    /// Logica di interazione per UCBilancioCEEProspettoNi042.xaml
    /// </summary>
    public partial class UCBilancioCEEProspettoNi042 : UserControl
    {
        BilancioCEEVVM model = null;
        /// <summary>
        /// Set to true only while AggiornaTotali is running. TextBox_PreviewLostKeyboardFocus
        /// checks it to avoid a nested recalculation.
        /// </summary>
        public bool swTotali { get; set; }

        public UCBilancioCEEProspettoNi042()
        {
        }

        public UCBilancioCEEProspettoNi042(BilancioCEEVVM model)
        {
            InitializeComponent();

            this.model = model;
            DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.UCBLNI.lblQuadratura.Visibility = Visibility.Hidden;
            model.UCBLNI.lblQuadraProspetto.Visibility = Visibility.Hidden;
            model.UCBLNI.txtBilancio.Visibility = Visibility.Hidden;
            model.UCBLNI.txtValoreNota.Visibility = Visibility.Hidden;

            swTotali = false;

            AggiornaTotali();
        }

        private void scrLista_ScrollChanged(object sender, ScrollChangedEventArgs e)
        {
            // A horizontal change moves scrIntesta. Any other change moves scrRighi to the list's
            // vertical offset.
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
        /// Keeps one running total per column, Tot01 to Tot15, collected over the rows with Ordine
        /// 1, 2, 3 and 5 in that order. Because the totals are never reset, row 4 gets the sums of
        /// rows 1 to 3 and row 6 gets the sums of rows 1, 2, 3 and 5. For one column, 10, 20 and 30
        /// in rows 1 to 3 give 60 in row 4, and a 5 in row 5 then gives 65 in row 6.
        /// </summary>
        private void AggiornaTotali()
        {
            System.Int32 Tot01 = 0;
            System.Int32 Tot02 = 0;
            System.Int32 Tot03 = 0;
            System.Int32 Tot04 = 0;
            System.Int32 Tot05 = 0;
            System.Int32 Tot06 = 0;
            System.Int32 Tot07 = 0;
            System.Int32 Tot08 = 0;
            System.Int32 Tot09 = 0;
            System.Int32 Tot10 = 0;
            System.Int32 Tot11 = 0;
            System.Int32 Tot12 = 0;
            System.Int32 Tot13 = 0;
            System.Int32 Tot14 = 0;
            System.Int32 Tot15 = 0;
            
            swTotali = true;

            // All fifteen columns of both total rows are blanked first. This includes Valore15,
            // which the rebuild step below skips for these rows.
            foreach (var x in model.ListaProspettoNI.Where(x => x.Ordine == 4 || x.Ordine == 6).OrderBy(o => o.Ordine))
            {
                x.Valore01 = null;
                x.Valore02 = null;
                x.Valore03 = null;
                x.Valore04 = null;
                x.Valore05 = null;
                x.Valore06 = null;
                x.Valore07 = null;
                x.Valore08 = null;
                x.Valore09 = null;
                x.Valore10 = null;
                x.Valore11 = null;
                x.Valore12 = null;
                x.Valore13 = null;
                x.Valore14 = null;
                x.Valore15 = null;
            }

            for (int i = 1; i <= 6; i++)
            {
                var xx = model.ListaProspettoNI.First(x => x.Ordine == i);

                // Rows other than 4 and 6 get Valore15 rebuilt by chaining AggiungiValore over
                // Valore01 to Valore14. This must happen before the switch, which reads the same
                // row's Valore15 into Tot15.
                if (xx.Ordine != 4 && xx.Ordine != 6)
                {
                    // Resetting to null first makes the result depend only on columns 01 to 14,
                    // not on the earlier Valore15.
                    xx.Valore15 = null;
                    xx.Valore15 = xx.Valore15.AggiungiValore(xx.Valore01);
                    xx.Valore15 = xx.Valore15.AggiungiValore(xx.Valore02);
                    xx.Valore15 = xx.Valore15.AggiungiValore(xx.Valore03);
                    xx.Valore15 = xx.Valore15.AggiungiValore(xx.Valore04);
                    xx.Valore15 = xx.Valore15.AggiungiValore(xx.Valore05);
                    xx.Valore15 = xx.Valore15.AggiungiValore(xx.Valore06);
                    xx.Valore15 = xx.Valore15.AggiungiValore(xx.Valore07);
                    xx.Valore15 = xx.Valore15.AggiungiValore(xx.Valore08);
                    xx.Valore15 = xx.Valore15.AggiungiValore(xx.Valore09);
                    xx.Valore15 = xx.Valore15.AggiungiValore(xx.Valore10);
                    xx.Valore15 = xx.Valore15.AggiungiValore(xx.Valore11);
                    xx.Valore15 = xx.Valore15.AggiungiValore(xx.Valore12);
                    xx.Valore15 = xx.Valore15.AggiungiValore(xx.Valore13);
                    xx.Valore15 = xx.Valore15.AggiungiValore(xx.Valore14);
                }

                switch (xx.Ordine)
                {
                    case 1:
                    case 2:
                    case 3:
                    case 5:
                        Tot01 += xx.Valore01.ToInt();
                        Tot02 += xx.Valore02.ToInt();
                        Tot03 += xx.Valore03.ToInt();
                        Tot04 += xx.Valore04.ToInt();
                        Tot05 += xx.Valore05.ToInt();
                        Tot06 += xx.Valore06.ToInt();
                        Tot07 += xx.Valore07.ToInt();
                        Tot08 += xx.Valore08.ToInt();
                        Tot09 += xx.Valore09.ToInt();
                        Tot10 += xx.Valore10.ToInt();
                        Tot11 += xx.Valore11.ToInt();
                        Tot12 += xx.Valore12.ToInt();
                        Tot13 += xx.Valore13.ToInt();
                        Tot14 += xx.Valore14.ToInt();
                        Tot15 += xx.Valore15.ToInt();
                        break;

                    // Total rows take the values accumulated so far, including Tot15, which was
                    // built from the freshly rebuilt Valore15 of each ordinary row.
                    case 4:
                    case 6:
                        xx.Valore01 = Tot01;
                        xx.Valore02 = Tot02;
                        xx.Valore03 = Tot03;
                        xx.Valore04 = Tot04;
                        xx.Valore05 = Tot05;
                        xx.Valore06 = Tot06;
                        xx.Valore07 = Tot07;
                        xx.Valore08 = Tot08;
                        xx.Valore09 = Tot09;
                        xx.Valore10 = Tot10;
                        xx.Valore11 = Tot11;
                        xx.Valore12 = Tot12;
                        xx.Valore13 = Tot13;
                        xx.Valore14 = Tot14;
                        xx.Valore15 = Tot15;
                        break;
                }

                // Re-reads every item's bindings so that the totals written for this row show up
                // in the list.
                lstProspetto.Items.Refresh();
            }

            swTotali = false;
        }
    }
}
