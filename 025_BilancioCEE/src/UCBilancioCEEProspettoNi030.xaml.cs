using BilancioCEE.Model;
using BilancioCEE.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace BilancioCEE
{
    public partial class UCBilancioCEEProspettoNi030 : UserControl
    {

        /// <summary>
        /// Variable to track if the Calc method is running
        /// </summary>
        public bool swTotali { get; set; }



        #region "Variabili globali"

        /// <summary>
        /// Only set by the constructor that takes the model; the Loaded handler needs it to hide
        /// the shared fields.
        /// </summary>
        private BilancioCEEVVM model = null;

        #endregion


        #region "Inizializzazioni"

        public UCBilancioCEEProspettoNi030()
        {
        }

        /// <summary>
        /// Questo costruttore viene chiamato dalla maschera contenitore
        /// </summary>
        /// <param name="model">Modello della maschera</param>
        public UCBilancioCEEProspettoNi030(BilancioCEEVVM model)
        {
            InitializeComponent();

            this.model = model;

            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // This page has no balancing check, so it hides the fields that page 029 shows on the
            // shared container.
            model.UCBLNI.lblQuadratura.Visibility = Visibility.Hidden;
            model.UCBLNI.lblQuadraProspetto.Visibility = Visibility.Hidden;
            model.UCBLNI.txtBilancio.Visibility = Visibility.Hidden;
            model.UCBLNI.txtValoreNota.Visibility = Visibility.Hidden;
        }

        #endregion

        /// <summary>
        /// Event handler to allow scroll the Grid header synchronized with the body
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void scrLista_ScrollChanged(object sender, ScrollChangedEventArgs e)
        {
            // Not for Horizontal scroll
            if (e.HorizontalChange == 0)
                scrRighi.ScrollToVerticalOffset(scrLista.VerticalOffset);
            else
                scrIntesta.ScrollToHorizontalOffset(scrLista.HorizontalOffset);
        }
    }
}
