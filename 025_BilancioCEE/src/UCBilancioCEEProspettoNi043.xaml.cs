/*
 * Code-behind for a WPF user control bound to a BilancioCEEVVM. On load it hides lblQuadratura,
 * lblQuadraProspetto, txtBilancio and txtValoreNota, all reached through model.UCBLNI.
 */
using BilancioCEE.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace BilancioCEE
{
    /// <summary>
    /// Logica di interazione per UCBilancioCEEProspettoNi043.xaml
    /// </summary>
    public partial class UCBilancioCEEProspettoNi043 : UserControl
    {
        /// <summary>
        /// Assigned only by the constructor that takes a model, and UserControl_Loaded dereferences
        /// it.
        /// </summary>
        BilancioCEEVVM model = null;

        public UCBilancioCEEProspettoNi043()
        {
        }

        public UCBilancioCEEProspettoNi043(BilancioCEEVVM model)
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
    }
}
