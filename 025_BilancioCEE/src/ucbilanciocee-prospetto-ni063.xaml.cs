/*
 * Code-behind for a prospectus view whose list scroller leads two others: scrIntesta follows it
 * sideways and scrRighi follows it up and down. It binds to the shared BilancioCEEVVM and on load
 * hides four controls reached through model.UCBLNI.
 */
using BilancioCEE.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace BilancioCEE
{
    /// <summary>
    /// Logica di interazione per UCBilancioCEEProspettoNi063.xaml
    /// </summary>
    public partial class UCBilancioCEEProspettoNi063 : UserControl
    {
        BilancioCEEVVM model = null;
        public UCBilancioCEEProspettoNi063()
        {
        }

        public UCBilancioCEEProspettoNi063(BilancioCEEVVM model)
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
        }

        private void scrLista_ScrollChanged(object sender, ScrollChangedEventArgs e)
        {
            // A horizontal change syncs only the header, and every other scroll event syncs only
            // the row scroller; scrolling right by 30 from 0 sets the header to 30.
            if (e.HorizontalChange != 0)
                scrIntesta.ScrollToHorizontalOffset(scrLista.HorizontalOffset);
            else
                scrRighi.ScrollToVerticalOffset(scrLista.VerticalOffset);
        }
    }
}
