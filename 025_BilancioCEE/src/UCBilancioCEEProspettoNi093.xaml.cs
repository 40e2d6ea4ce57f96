/*
 * Keeps the single total cell of a one-row prospetto up to date. Valore09 of the row with Ordine 1
 * in model.ListaProspettoNI is rebuilt from its Valore01–Valore08 on load and whenever an edited
 * TextBox loses focus. Loading also makes the balance-check widgets on model.UCBLNI visible,
 * though this control writes no value into them. The scroll handler keeps the header and row panes
 * aligned with the list.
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
    /// Logica di interazione per UCBilancioCEEProspettoNi093.xaml
    /// </summary>
    public partial class UCBilancioCEEProspettoNi093 : UserControl
    {
        /// <summary>
        /// True while AggiornaTotali runs; focus-loss events that arrive meanwhile are ignored, so
        /// refreshing lstProspetto cannot start a nested recalculation.
        /// </summary>
        public Boolean swTotali { get; set; }
        private BilancioCEEVVM model = null;
        public UCBilancioCEEProspettoNi093()
        {
        }
        public UCBilancioCEEProspettoNi093(BilancioCEEVVM model)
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
		private void scrLista_ScrollChanged(object sender, ScrollChangedEventArgs e)
		{
			if (e.HorizontalChange != 0)
				scrIntesta.ScrollToHorizontalOffset(scrLista.HorizontalOffset);
			else
				scrRighi.ScrollToVerticalOffset(scrLista.VerticalOffset);	
		}
        private void TextBox_PreviewLostKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            if (!swTotali)
                AggiornaTotali();
        }
        private void AggiornaTotali()
        {
            swTotali = true;
            // The loop covers only Ordine 1, and First throws if that row is missing.
            for (Int32 i=1;i<=1;i++)
            {
                Ceebilancionivalori o = model.ListaProspettoNI.First(x => x.Ordine == i);
                // Valore09 is reset before Valore01–Valore08 are folded in through AggiungiValore,
                // so the previous total is not counted again.
                o.Valore09 = null;
                o.Valore09 = FunzioniNumeriche.AggiungiValore(o.Valore09, o.Valore01);
                o.Valore09 = FunzioniNumeriche.AggiungiValore(o.Valore09, o.Valore02);
                o.Valore09 = FunzioniNumeriche.AggiungiValore(o.Valore09, o.Valore03);
                o.Valore09 = FunzioniNumeriche.AggiungiValore(o.Valore09, o.Valore04);
                o.Valore09 = FunzioniNumeriche.AggiungiValore(o.Valore09, o.Valore05);
                o.Valore09 = FunzioniNumeriche.AggiungiValore(o.Valore09, o.Valore06);
                o.Valore09 = FunzioniNumeriche.AggiungiValore(o.Valore09, o.Valore07);
                o.Valore09 = FunzioniNumeriche.AggiungiValore(o.Valore09, o.Valore08);
                lstProspetto.Items.Refresh();
            }
            // The flag is cleared only after a complete pass; an exception above leaves it set and
            // blocks later recalculation on focus loss.
            swTotali = false;
        }
    }
}
