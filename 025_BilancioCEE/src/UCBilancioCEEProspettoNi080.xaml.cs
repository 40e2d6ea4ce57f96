/*
 * Code-behind for a prospetto bound to the shared BilancioCEEVVM. On load it hides the four UCBLNI
 * controls and sets swTotali to false.
 */
using BilancioCEE.VVModel;
using System.Windows;
using System.Windows.Input;

namespace BilancioCEE
{
    public partial class UCBilancioCEEProspettoNi080
    {

        /// <summary>
        /// A flag with the same name as the re-entry flag in the totals-computing view. Here it is
        /// only set, to false, during Loaded.
        /// </summary>
        public bool swTotali { get; set; }

        private BilancioCEEVVM model = null;

        public UCBilancioCEEProspettoNi080()
        {
        }

        public UCBilancioCEEProspettoNi080(BilancioCEEVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.UCBLNI.lblQuadratura.Visibility = System.Windows.Visibility.Hidden;
            model.UCBLNI.lblQuadraProspetto.Visibility = System.Windows.Visibility.Hidden;
            model.UCBLNI.txtBilancio.Visibility = System.Windows.Visibility.Hidden;
            model.UCBLNI.txtValoreNota.Visibility = System.Windows.Visibility.Hidden;
            swTotali = false;
        }

        private void TextBox_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
        }
    }
}
