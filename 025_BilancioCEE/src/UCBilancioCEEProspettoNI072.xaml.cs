/*
 * Recomputes a six-row table in model.ListaProspettoNI, with rows found by Ordine from 1 to 6, on
 * load and on each keyboard-focus loss; swTotali blocks re-entry while the control's own list
 * refreshes run. Every row except row 3 gets column 6 rebuilt as the total of columns 1 to 5, and
 * row 3 receives the sum of rows 1 and 2. Unlike the 071 control, it hides the quadrature controls
 * on the host view and makes no comparison with the balance sheet.
 */
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Data;
using System.Windows.Input;
using Controlli;

namespace BilancioCEE
{
    /// <summary>
    /// Interaction logic for UCBilancioCEEProspettoNI072.xaml
    /// </summary>
    public partial class UCBilancioCEEProspettoNi072 : UserControl
    {
        /// <summary>
        /// Set while AggiornaTotali runs to block re-entry from focus events raised by bridator own
        /// refreshes.
        /// </summary>
        public bool swTotali { get; set; }

        private BilancioCEE.VVModel.BilancioCEEVVM model = null;
        /// <summary>
        /// Leaves model null and loads no XAML; only the other constructor gives a control whose
        /// handlers can run.
        /// </summary>
        public UCBilancioCEEProspettoNi072()
        {
        }
        public UCBilancioCEEProspettoNi072(BilancioCEE.VVModel.BilancioCEEVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        /// <summary>
        /// Hides the quadrature controls, which only the 071 control shows, then computes the
        /// totals once.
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

        private void TextBox_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (!swTotali) AggiornaTotali();
        }

        /// <summary>
        /// Makes one pass over Ordine 1 to 6, in which rows 1 and 2 accumulate into running sums
        /// and row 3 takes them. For example, row 1 with columns 1 and 2 set to 100 and 50, plus
        /// row 2 with column 1 set to 20, gives row 1 a column 6 of 150 and row 2 a column 6 of 20,
        /// and fills row 3 with 120 and 50 in columns 1 and 2 and 170 in column 6.
        /// </summary>
        private void AggiornaTotali()
        {
            swTotali = true;
            int importo01 = 0;
            int importo02 = 0;
            int importo03 = 0;
            int importo04 = 0;
            int importo05 = 0;
            int importo06 = 0;

            // Only row 3 is emptied, because it is the only row that is written as a whole here.
            foreach (var o in model.ListaProspettoNI.Where(x => x.Ordine == 3).OrderBy(o => o.Ordine))
            {
                o.Valore01 = null;
                o.Valore02 = null;
                o.Valore03 = null;
                o.Valore04 = null;
                o.Valore05 = null;
                o.Valore06 = null;
            }
            // First throws if any Ordine from 1 to 6 is missing from the list.
            for (int idx = 1; idx <= 6; idx++)
            {
                BilancioCEE.Model.Ceebilancionivalori valori = model.ListaProspettoNI.First(x => x.Ordine == idx);

                if (valori.Ordine != 3)
                {
                    valori.Valore06 = null;
                    valori.Valore06 = Libreria.FunzioniNumeriche.AggiungiValore(valori.Valore06, valori.Valore01);
                    valori.Valore06 = Libreria.FunzioniNumeriche.AggiungiValore(valori.Valore06, valori.Valore02);
                    valori.Valore06 = Libreria.FunzioniNumeriche.AggiungiValore(valori.Valore06, valori.Valore03);
                    valori.Valore06 = Libreria.FunzioniNumeriche.AggiungiValore(valori.Valore06, valori.Valore04);
                    valori.Valore06 = Libreria.FunzioniNumeriche.AggiungiValore(valori.Valore06, valori.Valore05);
                }

                switch (valori.Ordine)
                {
                    case 1:
                    case 2:
                        importo01 += Libreria.FunzioniNumeriche.ToInt(valori.Valore01);
                        importo02 += Libreria.FunzioniNumeriche.ToInt(valori.Valore02);
                        importo03 += Libreria.FunzioniNumeriche.ToInt(valori.Valore03);
                        importo04 += Libreria.FunzioniNumeriche.ToInt(valori.Valore04);
                        importo05 += Libreria.FunzioniNumeriche.ToInt(valori.Valore05);
                        importo06 += Libreria.FunzioniNumeriche.ToInt(valori.Valore06);
                        break;

                    case 3:
                        valori.Valore01 = importo01;
                        valori.Valore02 = importo02;
                        valori.Valore03 = importo03;
                        valori.Valore04 = importo04;
                        valori.Valore05 = importo05;
                        valori.Valore06 = importo06;
                        // Columns 1 to 5 of the sums are zeroed; importo06 keeps its value, and
                        // row 4 then adds its own column 6 to it.
                        importo01 = 0;
                        importo02 = 0;
                        importo03 = 0;
                        importo04 = 0;
                        importo05 = 0;
                        break;

                    case 4:
                        importo06 += Libreria.FunzioniNumeriche.ToInt(valori.Valore06);
                        break;
                }
                ((System.Windows.Data.CollectionView)lstProspetto.Items).Refresh();
            }
            swTotali = false;
        }
    }
}
