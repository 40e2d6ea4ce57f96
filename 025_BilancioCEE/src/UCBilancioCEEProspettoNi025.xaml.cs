using System.Windows;
using System.Windows.Controls;
using Main;
using BilancioCEE.VVModel;
namespace BilancioCEE {
	/// <summary>
	/// Logica di interazione per UCBilancioCEEProspettoNi025.xaml
	/// </summary>
	public partial class UCBilancioCEEProspettoNi025:UserControl {
		/// <summary>
		/// Set only by the constructor that takes the model. The parameterless constructor leaves
		/// it null and skips InitializeComponent.
		/// </summary>
		BilancioCEEVVM model=null;

        /// <summary>
        /// Costruttore della classe
        /// </summary>
        public UCBilancioCEEProspettoNi025() {
		}

        /// <summary>
        /// Costruttore della classe
        /// </summary>
        public UCBilancioCEEProspettoNi025(BilancioCEEVVM model) {
			InitializeComponent();
			this.model = model;
			DataContext = model; //settaggio del model
		}

        /// <summary>
        /// Evento loaded dello usercontrol
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e) {
            // This read-only table has no balance check, so the shared balancing fields are
            // hidden.
            this.model.UCBLNI.lblQuadratura.Visibility = Visibility.Hidden;
            this.model.UCBLNI.lblQuadraProspetto.Visibility = Visibility.Hidden;
            this.model.UCBLNI.txtBilancio.Visibility = Visibility.Hidden;
            this.model.UCBLNI.txtValoreNota.Visibility = Visibility.Hidden;
        }
    }
}
