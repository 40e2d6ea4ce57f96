/*
 * Code-behind for a WPF user control that shows a six-row prospetto bound to a BilancioCEEVVM and
 * keeps two of its rows as running totals of Valore01. AggiornaTotali runs once on load and again
 * whenever a text box is about to lose keyboard focus. The swTotali guard keeps the method from
 * starting while it is already running. The list's scroll viewer drives both the header viewer and
 * the row viewer.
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
    /// Logica di interazione per UCBilancioCEEProspettoNi041.xaml
    /// </summary>
    public partial class UCBilancioCEEProspettoNi041 : UserControl
    {
        BilancioCEEVVM model = null;
        /// <summary>
        /// Set while AggiornaTotali runs, so that focus changes caused by bridator own refreshes do not
        /// start it again.
        /// </summary>
        public bool swTotali { get; set; }

        public UCBilancioCEEProspettoNi041()
        {
        }

        public UCBilancioCEEProspettoNi041(BilancioCEEVVM model)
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

        /// <summary>
        /// A horizontal change moves scrIntesta. Any other change, including a purely vertical one,
        /// moves scrRighi to the list's vertical offset.
        /// </summary>
        private void scrLista_ScrollChanged(object sender, ScrollChangedEventArgs e)
        {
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
        /// Walks the rows with Ordine 1 to 6 in order, keeping one running total that is never
        /// reset. Rows 4 and 6 receive the total reached so far instead of adding to it. For
        /// example, values 10, 20 and 30 in rows 1 to 3 give row 4 = 60, and a 5 in row 5 then
        /// gives row 6 = 65. First throws if any Ordine from 1 to 6 has no row.
        /// </summary>
        private void AggiornaTotali()
        {
            System.Int32 Tot = 0;

            swTotali = true;

            // Both total rows are blanked before any row is read, so their old figures never feed
            // the new pass.
            foreach (var x in model.ListaProspettoNI.Where(x => x.Ordine == 4 || x.Ordine == 6).OrderBy(o => o.Ordine))
                x.Valore01 = null;

            for (int i = 1; i <= 6; i++)
            {
                var xx = model.ListaProspettoNI.First(x => x.Ordine == i);

                switch (xx.Ordine)
                {
                    case 1:
                    case 2:
                    case 3:
                        Tot += xx.Valore01.ToInt();
                        break;

                    case 4:
                        xx.Valore01 = Tot;
                        break;

                    case 5:
                        Tot += xx.Valore01.ToInt();
                        break;

                    case 6:
                        xx.Valore01 = Tot;
                        break;
                }

                // Re-reads every item's bindings so that the totals just written show up in the
                // list.
                lstProspetto.Items.Refresh();
            }

            swTotali = false;
        }
    }
}
