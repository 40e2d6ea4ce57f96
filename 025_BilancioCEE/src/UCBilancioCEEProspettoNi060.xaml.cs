/*
 * Binds the control to a shared BilancioCEEVVM. On load it only hides the four UCBLNI controls,
 * with no totals, scrolling or editing logic.
 */
using Controlli;
using BilancioCEE.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace BilancioCEE
{
    /// <summary>
    /// Logica di interazione per UCProspetto.xaml
    /// </summary>
    // Applicazione BILANCIOCEE ******************************************************************************+
    public partial class UCBilancioCEEProspettoNi060 : System.Windows.Controls.UserControl
    {
        private BilancioCEEVVM model = null;

        /// <summary>
        /// This form loads no XAML content and leaves model null, which the Loaded handler reads,
        /// so the control needs the other constructor.
        /// </summary>
        public UCBilancioCEEProspettoNi060()
        {
        }
        public UCBilancioCEEProspettoNi060(BilancioCEEVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        // Evento del controllo *****************************************************************************
        private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e)
        {
            model.UCBLNI.lblQuadratura.Visibility = Visibility.Hidden;
            model.UCBLNI.lblQuadraProspetto.Visibility = Visibility.Hidden;
            model.UCBLNI.txtBilancio.Visibility = Visibility.Hidden;
            model.UCBLNI.txtValoreNota.Visibility = Visibility.Hidden;
        }
    }
}
