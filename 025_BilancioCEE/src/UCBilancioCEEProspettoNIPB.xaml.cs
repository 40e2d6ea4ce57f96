/*
 * Sums the three entries of the first prospetto row into its Valore04 and checks that sum against
 * the balance-sheet amount. The balance-sheet amount is the Importo of the balance entry whose
 * taxonomy code is the trimmed TipoBilancio followed by "EC17". The box showing the note's value
 * turns red when the two amounts differ. The shared reconciliation widgets are shown on load, and
 * the swTotali flag stops a focus change during a recompute from starting a second one.
 */
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;

namespace BilancioCEE
{
    public partial class UCBilancioCEEProspettoNi051 : UserControl
    {
        VVModel.BilancioCEEVVM model = null;

        public bool swTotali { get; set; }

        public UCBilancioCEEProspettoNi051() 
        {
        }

        public UCBilancioCEEProspettoNi051(VVModel.BilancioCEEVVM model) 
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Shows the shared balance-check controls, since this prospetto is the one compared
            // against the balance sheet.
            model.UCBLNI.lblQuadratura.Visibility = Visibility.Visible;
            model.UCBLNI.lblQuadraProspetto.Visibility = Visibility.Visible;
            model.UCBLNI.txtBilancio.Visibility = Visibility.Visible;
            model.UCBLNI.txtValoreNota.Visibility = Visibility.Visible;
            swTotali = false;
            AggiornaTotali();
        }

        private void TextBox_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (!swTotali) AggiornaTotali();
        }

        private void AggiornaTotali()
        {
            swTotali = true;
            int valore=0;
            // Runs only for the row with Ordine 1, whose fourth column holds the total of the
            // first three.
            for (int i = 1; i <= 1; i++)
            {
                Model.Ceebilancionivalori x = model.ListaProspettoNI.First(x => x.Ordine == i);
                // Clearing first makes AggiungiValore start from null rather than adding onto the
                // previous total.
                x.Valore04 = null;
                x.Valore04 = Libreria.FunzioniNumeriche.AggiungiValore(x.Valore04, x.Valore01);
                x.Valore04 = Libreria.FunzioniNumeriche.AggiungiValore(x.Valore04, x.Valore02);
                x.Valore04 = Libreria.FunzioniNumeriche.AggiungiValore(x.Valore04, x.Valore03);
                valore = Libreria.FunzioniNumeriche.ToInt(x.Valore04);
                lstProspetto.Items.Refresh();
            }
            // Both amounts are reset before the lookup so no value from an earlier check survives.
            model.ValoreBilancio = null;
            model.ValoreNota = null;
            int idtassonomiabilancioT = model.ListaTassonomia.First(x => x.CodiceCompleto == model.TipoBilancio.Trim() + "EC17").Id;
            model.ValoreBilancio = model.BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == idtassonomiabilancioT).Importo;
            model.ValoreNota = valore;
            // Zero is turned into null on both sides, so a zero on one side and a zero on the
            // other count as matching. For example, a balance of 0 and a note total of 0 both
            // become null, and the box stays white.
            if (model.ValoreBilancio == 0)
            {
                model.ValoreBilancio = null;
            }
            if (model.ValoreNota == 0)
            {
                model.ValoreNota = null;
            }
            // Any other difference, such as a balance of 500 against a note total of 480, paints
            // the note box red.
            if (model.ValoreBilancio != model.ValoreNota)
                model.UCBLNI.txtValoreNota.Background = Brushes.Red;
            else
                model.UCBLNI.txtValoreNota.Background = Brushes.White;
            swTotali = false;
        }
    }
}
