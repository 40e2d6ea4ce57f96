/*
 * Keeps column 05 of the first row of model.ListaProspettoNI equal to the sum of columns 01 to 04.
 * Totals are rebuilt once on load and again each time a text box is about to lose keyboard focus.
 * The swTotali flag is set while a recalculation runs, so a focus change raised during it does not
 * start another one. Load also hides the check controls on model.UCBLNI.
 */
using Controlli;
using BilancioCEE.Model;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using BilancioCEE.VVModel;
using System.Linq;

namespace BilancioCEE
{
    /// <summary>
    /// Interaction logic for UCBilancioCEEProspettoNi011.xaml
    /// </summary>
    public partial class UCBilancioCEEProspettoNi011 : UserControl
    {
        private BilancioCEEVVM model = null;
        public bool swTotali { get; set; }
        public UCBilancioCEEProspettoNi011()
        {
        }

        public UCBilancioCEEProspettoNi011(BilancioCEEVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Cleared before the first recalculation so the guard in the focus handler starts
            // open.
            swTotali = false;
            AggiornaTotali();
            model.UCBLNI.lblQuadratura.Visibility = Visibility.Hidden;
            model.UCBLNI.lblQuadraProspetto.Visibility = Visibility.Hidden;
            model.UCBLNI.txtBilancio.Visibility = Visibility.Hidden;
            model.UCBLNI.txtValoreNota.Visibility = Visibility.Hidden;
        }

        private void TextBox_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (!swTotali) AggiornaTotali();
        }

        private void AggiornaTotali()
        {
            swTotali = true;
            // Runs for Ordine 1 only, and First throws if the list has no row with that Ordine.
            for (int i = 1; i <= 1; i++)
            {
                var riga = model.ListaProspettoNI.First(x=> x.Ordine == i);
                // Clearing the field first makes the sum start from scratch instead of adding onto
                // the previous total.
                riga.Valore05 = null;
                riga.Valore05 = Libreria.FunzioniNumeriche.AggiungiValore(riga.Valore05, riga.Valore01);
                riga.Valore05 = Libreria.FunzioniNumeriche.AggiungiValore(riga.Valore05, riga.Valore02);
                riga.Valore05 = Libreria.FunzioniNumeriche.AggiungiValore(riga.Valore05, riga.Valore03);
                riga.Valore05 = Libreria.FunzioniNumeriche.AggiungiValore(riga.Valore05, riga.Valore04);
                // Redraws the list, so the rebuilt Valore05 is shown at once.
                lstProspetto.Items.Refresh();
            }
            swTotali = false;
        }
    }
}
