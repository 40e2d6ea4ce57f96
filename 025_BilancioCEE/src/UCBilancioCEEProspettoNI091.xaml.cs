/*
 * Recomputes the totals of a single-column grid, Valore01 of rows keyed by Ordine 1 to 7, on load
 * and whenever an edit box loses focus. One running total is carried down the rows: rows 1 to 4
 * are added into row 5, and row 6 is added on top of that for row 7. swTotali prevents a nested
 * recompute, and scrolling keeps the header and row panel aligned with the list.
 */
using Controlli;
using Libreria;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using BilancioCEE.VVModel;

namespace BilancioCEE
{

    public partial class UCBilancioCEEProspettoNi091 : UserControl
    {
        /// <summary>
        /// True only while AggiornaTotali runs, so focus losses during it do not start another
        /// recompute.
        /// </summary>
        public bool swTotali { get; set; }

        public UCBilancioCEEProspettoNi091()
        {
        }

        private BilancioCEEVVM model = null;

        public UCBilancioCEEProspettoNi091(BilancioCEEVVM model)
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
            // Computes the totals once on load so the loaded rows show them straight away.
            AggiornaTotali();
        }

        // *********************************************************************************
        private void scrLista_ScrollChanged(object sender, ScrollChangedEventArgs e)
        {
            if (e.HorizontalChange != 0)
                scrIntesta.ScrollToHorizontalOffset(scrLista.HorizontalOffset);
            else
                scrRighi.ScrollToVerticalOffset(scrLista.VerticalOffset);
        }

        // *********************************************************************************
        private void TextBox_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (!swTotali)
                AggiornaTotali();
        }

        // *********************************************************************************
        private void AggiornaTotali()
        {
            swTotali = true;

            // A single running total that is never reset, so row 7 includes everything row 5
            // holds.
            int totale = 0;

            // Svuota le righe di totale
            var rtot = from x in model.ListaProspettoNI where x.Ordine == 5 || x.Ordine == 7 orderby x.Ordine select x;
            foreach (var r in rtot)
            {
                r.Valore01 = null;
            }

            for (int i = 1; i <= 7; i++)
            {
                // First takes the first row for each Ordine and throws if any Ordine from 1 to 7
                // is missing.
                var vb = model.ListaProspettoNI.First(x => x.Ordine == i);

                switch (vb.Ordine)
                {
                    case 1:
                        totale += FunzioniNumeriche.ToInt(vb.Valore01);
                        break;
                    case 2:
                    case 3:
                    case 4:
                        totale += FunzioniNumeriche.ToInt(vb.Valore01);
                        break;
                    case 5:
                        // For example, rows 1 to 4 holding 10, 20, 30 and 40 give 100 here.
                        vb.Valore01 = totale;
                        break;
                    case 6:
                        totale += FunzioniNumeriche.ToInt(vb.Valore01);
                        break;
                    case 7:
                        // Continuing the example, row 6 holding 5 makes row 7 equal to 105.
                        vb.Valore01 = totale;
                        break;
                }

                // Refreshing inside the loop redraws the bound list after each row so it shows the
                // values just written.
                lstProspetto.Items.Refresh();
            }

            swTotali = false;
        }
    }
}
