/*
 * User control that shows the NI taxonomy tree from BilancioCEEVVM and registers on the view-model
 * under its own property. It builds the tree on load and again when the year field loses focus
 * without Shift held. The duplicate, delete, import and modify buttons show only for licence
 * "9999" or in debug mode. Each button calls one view-model method.
 */
using BilancioCEE.VVModel;
using Controlli;
using Libreria;
using System.Windows.Controls;
using System.Windows.Input;

namespace BilancioCEE
{
    public partial class UCBilancioCEETassomonieNI : UserControl 
    {
        private BilancioCEEVVM model = null;
        public UCBilancioCEETassomonieNI()
        {
        }

        public UCBilancioCEETassomonieNI(BilancioCEEVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // Registers this control on the view-model under bridator own property, separate from the
            // standard taxonomy screen.
            model.UCBLTSNI = this;
        }

        private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e)
        {
            if (InfoGlobali.LicenzaUso == "9999" || InfoGlobali.ModalitaDebug)
            {
                btnDuplica.Visibility = System.Windows.Visibility.Visible;
                btnCancella.Visibility = System.Windows.Visibility.Visible;
                btnImporta.Visibility = System.Windows.Visibility.Visible;
                btnModifica.Visibility = System.Windows.Visibility.Visible;
            }
            else
            {
                btnDuplica.Visibility = System.Windows.Visibility.Hidden;
                btnCancella.Visibility = System.Windows.Visibility.Hidden;
                btnImporta.Visibility = System.Windows.Visibility.Hidden;
                btnModifica.Visibility = System.Windows.Visibility.Hidden;
            }
            // The standard taxonomy screen waits for a year edit or a selection, but this one
            // draws the tree as soon as it loads.
            model.CaricaTreeViewNI(treeTassonomiani);
        }

        private void btnEsci_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.EsciPage();
        }

        private void txtEsercizio_PreviewLostKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            // Leaving the field with Shift held keeps the current tree and does not rebuild it.
            if(Keyboard.Modifiers == ModifierKeys.Shift) return;
            model.CaricaTreeViewNI(treeTassonomiani);
        }

        private void btnImporta_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.ImportaTassonomiaNI();
        }

        private void btnDuplica_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.DuplicaTassonomiaNi();
        }

        private void btnCancella_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.CancellaTassonomiaNiAnno();
        }

        private void btnModifica_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            // Editing is not done in this control; the view-model's modification-page method is
            // called instead.
            model.VegiPageTassomoniaModifica();
        }
    }
}
