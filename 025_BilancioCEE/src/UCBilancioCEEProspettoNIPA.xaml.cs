/*
 * Lets the user enter three amounts and shows their total in the row with Ordine 4 of
 * model.ListaProspettoNI, recomputed when the control loads and whenever an edited box loses
 * focus. It also hides the shared reconciliation widgets on model.UCBLNI. The swTotali flag stops
 * a focus change during a recompute from starting a second recompute.
 */
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace BilancioCEE
{
    public partial class UCBilancioCEEProspettoNi050 : UserControl
    {
        VVModel.BilancioCEEVVM model = null;

        public bool swTotali { get; set; }

        public UCBilancioCEEProspettoNi050()
        {
        }

        public UCBilancioCEEProspettoNi050(VVModel.BilancioCEEVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        /// <summary>
        /// Hides the four balance-check controls on the shared model.UCBLNI, which this prospetto
        /// does not use, then computes the initial total.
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
            // Skipped while swTotali is true, so a list refresh that moves focus mid-computation
            // does not re-enter AggiornaTotali.
            if (!swTotali) AggiornaTotali();
        }

        private void AggiornaTotali()
        {
            swTotali = true;
            int valore = 0;
            // Clears the total row first, so a stale result is never left in place.
            foreach (Model.Ceebilancionivalori o in model.ListaProspettoNI.Where(x => x.Ordine == 4).OrderBy(o => o.Ordine))
            {
                o.Valore01 = null;
            }
            // Rows 1 to 3 are summed into valore and the sum is written to row 4; for example 10,
            // 20 and 5 give 35. First throws if any of rows 1 to 4 is missing.
            for (int i = 1; i <= 4; i++)
            {
                Model.Ceebilancionivalori x = model.ListaProspettoNI.First(x => x.Ordine == i);
                switch (x.Ordine)
                {
                    case 4:
                        x.Valore01 = valore;
                        break;
                    default:
                        valore = valore + Libreria.FunzioniNumeriche.ToInt(x.Valore01);
                        break;
                }
                lstProspetto.Items.Refresh();
            }
            swTotali = false;
        }
    }
}
