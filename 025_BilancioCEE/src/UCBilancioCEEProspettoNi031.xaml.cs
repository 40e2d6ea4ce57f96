/*
 * Shows a table bound to the shared view-model and does no calculation of its own. On load it
 * hides the four balancing fields on the host UCBLNI control, which page 029 shows.
 */
using BilancioCEE.Model;
using BilancioCEE.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace BilancioCEE
{
    public partial class UCBilancioCEEProspettoNi031 : UserControl
    {

        #region "Variabili globali"

        /// <summary>
        /// Also set as the DataContext for the bindings.
        /// </summary>
        private BilancioCEEVVM model = null;

        #endregion


        #region "Inizializzazioni"

        /// <summary>
        /// Leaves model null and loads no XAML; the Loaded handler uses model.
        /// </summary>
        public UCBilancioCEEProspettoNi031()
        {
        }

        /// <summary>
        /// Questo costruttore viene chiamato dalla maschera contenitore
        /// </summary>
        /// <param name="model">Modello della maschera</param>
        public UCBilancioCEEProspettoNi031(BilancioCEEVVM model)
        {
            InitializeComponent();

            this.model = model;

            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // UCBLNI is shared, so these fields stay hidden until a page such as 029 shows them
            // again.
            model.UCBLNI.lblQuadratura.Visibility = Visibility.Hidden;
            model.UCBLNI.lblQuadraProspetto.Visibility = Visibility.Hidden;
            model.UCBLNI.txtBilancio.Visibility = Visibility.Hidden;
            model.UCBLNI.txtValoreNota.Visibility = Visibility.Hidden;
        }

        #endregion

    }
}
