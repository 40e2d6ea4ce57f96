/*
 * Recalculates a six-row prospetto whose rows in model.ListaProspettoNI are identified by Ordine,
 * each with fifteen value columns and a sixteenth row-total column. Loading the control hides the
 * balance-check widgets on model.UCBLNI and runs AggiornaTotali once. After that, each edited
 * TextBox that loses focus reruns it, unless a run is already in progress. AggiornaTotali writes
 * the row totals and the column totals of rows 4 and 6 straight into the shared row objects, then
 * refreshes lstProspetto so the grid shows them.
 */
using BilancioCEE.Model;
using BilancioCEE.VVModel;
using Controlli;
using Libreria;
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace BilancioCEE
{
    /// <summary>
    /// Logica di interazione per UCBilancioCEEProspettoNi092.xaml
    /// </summary>
    public partial class UCBilancioCEEProspettoNi092 : UserControl
    {
        /// <summary>
        /// Set while AggiornaTotali runs so that focus changes caused by bridator own list refresh do
        /// not start a second, nested recalculation.
        /// </summary>
        public Boolean swTotali { get; set; }
        /// <summary>
        /// Shared view-model: its ListaProspettoNI rows are read and overwritten in place, and its
        /// UCBLNI control owns the widgets that are toggled on load.
        /// </summary>
        private BilancioCEEVVM model = null;
        
        /// <summary>
        /// Leaves model null and skips InitializeComponent, so only the constructor that takes a
        /// view-model prepares the control for UserControl_Loaded, which dereferences model.
        /// </summary>
        public UCBilancioCEEProspettoNi092()
        {
           
        }
        public UCBilancioCEEProspettoNi092(BilancioCEEVVM model)
        {
            InitializeComponent();
            this.model = model;
            // Binding the XAML to the same view-model whose rows AggiornaTotali edits lets the
            // recalculated values show up in lstProspetto after each refresh.
            this.DataContext = model;
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // This control never sets ValoreBilancio or ValoreNota, so the quadratura labels and
            // both comparison boxes are hidden; the Ni093 and Ni094 controls make them visible
            // again on their own load.
            model.UCBLNI.lblQuadratura.Visibility = Visibility.Hidden;
            model.UCBLNI.lblQuadraProspetto.Visibility = Visibility.Hidden;
            model.UCBLNI.txtBilancio.Visibility = Visibility.Hidden;
            model.UCBLNI.txtValoreNota.Visibility = Visibility.Hidden;

			swTotali = false;
			// Totals are computed once on load, so stored rows show consistent totals before any
			// edit.
			AggiornaTotali(); 
        }

		private void scrLista_ScrollChanged(object sender, ScrollChangedEventArgs e)
		{
			// Horizontal scrolling of the data list moves the column header scrIntesta, and any
			// other change moves the row header scrRighi; a scroll that changes both offsets at
			// once moves only scrIntesta.
			if (e.HorizontalChange != 0)
				scrIntesta.ScrollToHorizontalOffset(scrLista.HorizontalOffset);
			else
				scrRighi.ScrollToVerticalOffset(scrLista.VerticalOffset);	
		}
        private void TextBox_PreviewLostKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            // Handling the preview event means the totals are current as soon as the user tabs out
            // of a cell.
            if (!swTotali)
                AggiornaTotali();
        }
        /// <summary>
        /// Rows 4 and 6 are total rows: each receives the column sums of rows 1, 2, 3 and 5 that
        /// precede it, and every other row gets bridator row total in Valore16.
        /// </summary>
        private void AggiornaTotali()
        {
            swTotali = true;
            // One accumulator per column; D16 gathers the row totals of the rows being summed.
            Int32 D1 = 0, D2 = 0, D3 = 0, D4 = 0, D5 = 0, D6 = 0, D7 = 0, D8 = 0, D9 = 0, D10 = 0, D11 = 0, D12 = 0, D13 = 0, D14 = 0, D15 = 0, D16 = 0;
            foreach (Ceebilancionivalori o in model.ListaProspettoNI.Where(x => x.Ordine == 4 || x.Ordine == 6).OrderBy(o => o.Ordine))
            {
                o.Valore01 = null;
                o.Valore02 = null;
                o.Valore03 = null;
                o.Valore04 = null;
                o.Valore05 = null;
                o.Valore06 = null;
                o.Valore07 = null;
                o.Valore08 = null;
                o.Valore09 = null;
                o.Valore10 = null;
                o.Valore11 = null;
                o.Valore12 = null;
                o.Valore13 = null;
                o.Valore14 = null;
                o.Valore15 = null;
                o.Valore16 = null;

            }
                // Rows are visited in Ordine order 1 to 6, so D1–D16 already hold rows 1–3 when
                // row 4 is reached, and rows 1–3 plus 5 when row 6 is reached; First throws if any
                // Ordine in that range is missing.
                for (Int32 i = 1; i <= 6; i++)
            {
                Ceebilancionivalori vb = model.ListaProspettoNI.First(x => x.Ordine == i);
                if (vb.Ordine != 4 && vb.Ordine != 6)
                {
                    // Valore16 starts from null and folds in Valore01–Valore15 through
                    // AggiungiValore, so a previous total is never counted again.
                    vb.Valore16 = null;
                    vb.Valore16 = FunzioniNumeriche.AggiungiValore(vb.Valore16, vb.Valore01);
                    vb.Valore16 = FunzioniNumeriche.AggiungiValore(vb.Valore16, vb.Valore02);
                    vb.Valore16 = FunzioniNumeriche.AggiungiValore(vb.Valore16, vb.Valore03);
                    vb.Valore16 = FunzioniNumeriche.AggiungiValore(vb.Valore16, vb.Valore04);
                    vb.Valore16 = FunzioniNumeriche.AggiungiValore(vb.Valore16, vb.Valore05);
                    vb.Valore16 = FunzioniNumeriche.AggiungiValore(vb.Valore16, vb.Valore06);
                    vb.Valore16 = FunzioniNumeriche.AggiungiValore(vb.Valore16, vb.Valore07);
                    vb.Valore16 = FunzioniNumeriche.AggiungiValore(vb.Valore16, vb.Valore08);
                    vb.Valore16 = FunzioniNumeriche.AggiungiValore(vb.Valore16, vb.Valore09);
                    vb.Valore16 = FunzioniNumeriche.AggiungiValore(vb.Valore16, vb.Valore10);
                    vb.Valore16 = FunzioniNumeriche.AggiungiValore(vb.Valore16, vb.Valore11);
                    vb.Valore16 = FunzioniNumeriche.AggiungiValore(vb.Valore16, vb.Valore12);
                    vb.Valore16 = FunzioniNumeriche.AggiungiValore(vb.Valore16, vb.Valore13);
                    vb.Valore16 = FunzioniNumeriche.AggiungiValore(vb.Valore16, vb.Valore14);
                    vb.Valore16 = FunzioniNumeriche.AggiungiValore(vb.Valore16, vb.Valore15);
                }

                switch (vb.Ordine)
                {

                    case 1:
                    case 2:
                    case 3:
                    case 5:
                        // The accumulators are never reset, so row 6 includes everything that went
                        // into row 4 plus row 5. Example: Valore01 of 10, 20 and 30 in rows 1–3
                        // gives 60 in row 4; with 5 in row 5, row 6 gets 65.
                        D1 += vb.Valore01.ToInt();
                        D2 += vb.Valore02.ToInt();
                        D3 += vb.Valore03.ToInt();
                        D4 += vb.Valore04.ToInt();
                        D5 += vb.Valore05.ToInt();
                        D6 += vb.Valore06.ToInt();
                        D7 += vb.Valore07.ToInt();
                        D8 += vb.Valore08.ToInt();
                        D9 += vb.Valore09.ToInt();
                        D10 += vb.Valore10.ToInt();
                        D11 += vb.Valore11.ToInt();
                        D12 += vb.Valore12.ToInt();
                        D13 += vb.Valore13.ToInt();
                        D14 += vb.Valore14.ToInt();
                        D15 += vb.Valore15.ToInt();
                        D16 += vb.Valore16.ToInt();
                        break;
                    case 4:
                    case 6:
                        // A total row's Valore16 is the sum of the summed rows' Valore16 values,
                        // not a fold of its own columns, because the row-total step skips rows 4
                        // and 6.
                        vb.Valore01 = D1;
                        vb.Valore02 = D2;
                        vb.Valore03 = D3;
                        vb.Valore04 = D4;
                        vb.Valore05 = D5;
                        vb.Valore06 = D6;
                        vb.Valore07 = D7;
                        vb.Valore08 = D8;
                        vb.Valore09 = D9;
                        vb.Valore10 = D10;
                        vb.Valore11 = D11;
                        vb.Valore12 = D12;
                        vb.Valore13 = D13;
                        vb.Valore14 = D14;
                        vb.Valore15 = D15;
                        vb.Valore16 = D16;
                        break;
                    default:
                        break;
                }
                // The refresh runs once per row, so the grid is redrawn six times per
                // recalculation.
                lstProspetto.Items.Refresh();
            }
            // The flag is cleared only here, so an exception during the pass leaves it true and
            // later focus changes no longer recalculate.
            swTotali = false;
        }
	}
}
