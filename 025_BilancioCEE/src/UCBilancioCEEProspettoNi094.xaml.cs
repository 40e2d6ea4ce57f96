/*
 * Totals a three-column prospetto and checks it against the balance. For each row in
 * model.ListaProspettoNI, Valore03 is rebuilt from Valore01 and Valore02; rows 1 and 2 are summed
 * column by column into row 3, whose Valore03 becomes model.ValoreNota. model.ValoreBilancio is
 * looked up in the current balance through a taxonomy code, and txtValoreNota on model.UCBLNI
 * turns white when the two values match and red otherwise. The check runs on load and on focus
 * loss outside a running pass.
 */
using BilancioCEE.Model;
using BilancioCEE.VVModel;
using Controlli;
using Libreria;
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
    

namespace BilancioCEE
{
    /// <summary>
    /// Logica di interazione per UCBilancioCEEProspettoNi094.xaml
    /// </summary>
    public partial class UCBilancioCEEProspettoNi094 : UserControl
    {
        /// <summary>
        /// True while AggiornaTotali runs, so focus changes caused by the list refresh do not start
        /// a nested pass.
        /// </summary>
        public Boolean swTotali { get; set; }
        private BilancioCEEVVM model = null;
        public UCBilancioCEEProspettoNi094()
        {
        }
        public UCBilancioCEEProspettoNi094(BilancioCEEVVM model)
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

            swTotali = false;
            AggiornaTotali();
        }
        private void TextBox_PreviewLostKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            if (!swTotali)
                AggiornaTotali();
        }
        private void AggiornaTotali()
        {
            swTotali = true;
            Int32 D1 = 0, D2 = 0, D3 = 0;
            // Ordering by Ordine puts rows 1 and 2 before row 3, so D1–D3 are complete when row 3
            // is written; rows after 3 get their own Valore03 but add nothing to the totals.
            foreach (Ceebilancionivalori o in model.ListaProspettoNI.OrderBy(o => o.Ordine))
            {
                o.Valore03 = null;
                // Row 3 is a total row, so bridator Valore03 comes from D3 and not from bridator own cells.
                if (o.Ordine != 3)
                {
                    o.Valore03 = FunzioniNumeriche.AggiungiValore(o.Valore03, o.Valore01);
                    o.Valore03 = FunzioniNumeriche.AggiungiValore(o.Valore03, o.Valore02);
                }

                switch (o.Ordine)
                {

                    case 1:
                    case 2:
                        {
                            // Example: Valore01 of 40 in row 1 and 60 in row 2 gives D1 = 100,
                            // which is written to row 3's Valore01.
                            D1 += o.Valore01.ToInt();
                            D2 += o.Valore02.ToInt();
                            D3 += o.Valore03.ToInt();
                            break;
                        }
                    case 3:
                        {
                            o.Valore01 = D1;
                            o.Valore02 = D2;
                            o.Valore03 = D3;
                            break;
                        }
                    default:
                        {
                            break;
                        }
                }
                lstProspetto.Items.Refresh();
            }
            // Both values are cleared first, so a lookup that throws below leaves them null rather
            // than stale.
            model.ValoreBilancio =model.ValoreNota= null;
            // The taxonomy code is the trimmed TipoBilancio followed by PPE; First throws if no
            // entry has it, while a missing value in BilancioCorrente yields null through
            // ?.Importo.
            Int32 i = model.ListaTassonomia.First(x => x.CodiceCompleto == model.TipoBilancio.Trim() + "PPE").Id;
            model.ValoreBilancio = model.BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == i)?.Importo;
            model.ValoreNota = D3;

            // Zero and missing are both turned into null so they compare equal. For example,
            // Importo 0 with D3 0 gives null == null and a white box, while Importo null with D3
            // 500 gives red.
            if (model.ValoreBilancio == 0)  model.ValoreBilancio = null;
            
            if (model.ValoreNota == 0)  model.ValoreNota = null;
            
            if (model.ValoreBilancio == model.ValoreNota)   model.UCBLNI.txtValoreNota.Background =System.Windows.Media.Brushes.White;
            else                                            model.UCBLNI.txtValoreNota.Background = System.Windows.Media.Brushes.Red;

            // Cleared only after the comparison, so an exception in the lookup leaves the flag set
            // and stops further recalculation.
            swTotali = false;
        }

    }
}
