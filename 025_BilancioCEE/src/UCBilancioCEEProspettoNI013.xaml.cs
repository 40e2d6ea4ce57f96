/*
 * Code-behind for the table view that shows the check controls. On load it makes the four controls
 * on model.UCBLNI visible, while the other table views shown here hide them. It also keeps the
 * heading and row-label scroll areas in step with the main list.
 */
using Controlli;
using BilancioCEE.Model;
using System.Windows;
using System.Windows.Controls;
using BilancioCEE.VVModel;

namespace BilancioCEE
{
    /// <summary>
    /// Interaction logic for UCBilancioCEEProspettoNi013.xaml
    /// </summary>
    public partial class UCBilancioCEEProspettoNi013 : UserControl
    {
        private BilancioCEEVVM model = null;

        public UCBilancioCEEProspettoNi013()
        {
        }

        public UCBilancioCEEProspettoNi013(BilancioCEEVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // This is the one table whose total is checked against the statement, so the parent
            // screen shows bridator check fields.
            model.UCBLNI.lblQuadratura.Visibility = Visibility.Visible;
            model.UCBLNI.lblQuadraProspetto.Visibility = Visibility.Visible;
            model.UCBLNI.txtBilancio.Visibility = Visibility.Visible;
            model.UCBLNI.txtValoreNota.Visibility = Visibility.Visible;
        }

        private void scrLista_ScrollChanged(object sender, ScrollChangedEventArgs e)
        {
            // A horizontal change moves the scrIntesta headings. Any other change is taken as
            // vertical and moves scrRighi, so both stay aligned with the list.
            if (e.HorizontalChange != 0) scrIntesta.ScrollToHorizontalOffset(scrLista.HorizontalOffset);
            else scrRighi.ScrollToVerticalOffset(scrLista.VerticalOffset);
        }
    }
}
