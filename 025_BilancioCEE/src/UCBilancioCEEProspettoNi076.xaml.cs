/*
 * Code-behind for a prospetto whose row with Ordine 1 holds, in Valore06, a total built from
 * Valore01 through Valore05. The total is recomputed on load and whenever a text box is about to
 * lose keyboard focus. While a recomputation runs, swTotali stays true, so focus events raised
 * during it do not start another one.
 */
using BilancioCEE.VVModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Controlli;

namespace BilancioCEE
{
    public partial class UCBilancioCEEProspettoNi076
    {
        public bool swTotali { get; set; }

        private BilancioCEEVVM model = null;

        public UCBilancioCEEProspettoNi076()
        {
        }

        public UCBilancioCEEProspettoNi076(BilancioCEEVVM model)
        { 
            InitializeComponent();
            this.model = model;
            DataContext = model;              
        }           

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            swTotali = false;
            AggiornaTotali();
            model.UCBLNI.lblQuadratura.Visibility = System.Windows.Visibility.Hidden;
            model.UCBLNI.lblQuadraProspetto.Visibility = System.Windows.Visibility.Hidden;
            model.UCBLNI.txtBilancio.Visibility = System.Windows.Visibility.Hidden;
            model.UCBLNI.txtValoreNota.Visibility = System.Windows.Visibility.Hidden;
        }

        private void TextBox_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Skipped while AggiornaTotali has swTotali set, which prevents a nested
            // recomputation.
            if (!swTotali) AggiornaTotali();
        }
    
        private void AggiornaTotali()
        {
            swTotali = true;
            // Runs once, for Ordine 1 only. First throws InvalidOperationException if
            // ListaProspettoNI has no row with that Ordine.
            for (int cnt = 1; cnt <= 1;cnt++)
            {
                var val = model.ListaProspettoNI.First(x => x.Ordine == cnt);
                // Starts the sum from null so the old total is not fed back into the new one. Each
                // following call then combines the running total with one more column.
                val.Valore06 = null;
                val.Valore06 = Libreria.FunzioniNumeriche.AggiungiValore(val.Valore06, val.Valore01); 
                val.Valore06 = Libreria.FunzioniNumeriche.AggiungiValore(val.Valore06, val.Valore02);
                val.Valore06 = Libreria.FunzioniNumeriche.AggiungiValore(val.Valore06, val.Valore03);
                val.Valore06 = Libreria.FunzioniNumeriche.AggiungiValore(val.Valore06, val.Valore04);
                val.Valore06 = Libreria.FunzioniNumeriche.AggiungiValore(val.Valore06, val.Valore05);                

                ((System.Windows.Data.CollectionView)lstProspetto.Items).Refresh();
            }
            swTotali = false;
        }
    }
}
