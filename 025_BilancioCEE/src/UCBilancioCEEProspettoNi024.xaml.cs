using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Main;
using BilancioCEE.Model;
using BilancioCEE.VVModel;
namespace BilancioCEE {
	/// <summary>
	/// Logica di interazione per UCBilancioCEEProspettoNi024.xaml
	/// </summary>
	public partial class UCBilancioCEEProspettoNi024:UserControl {
		/// <summary>
		/// Set only by the constructor that takes the model. The parameterless constructor leaves
		/// it null and skips InitializeComponent.
		/// </summary>
		BilancioCEEVVM model=null;

        /// <summary>
        /// Costruttore della classe
        /// </summary>
        public UCBilancioCEEProspettoNi024() {
		}

        /// <summary>
        /// Costruttore della classe
        /// </summary>
        public UCBilancioCEEProspettoNi024(BilancioCEEVVM model) {
			InitializeComponent();
			this.model = model;
			DataContext = model; //settaggio del model
		}

        /// <summary>
        /// Evento loaded dello usercontrol
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e) {
            // This table has no balance check, so the balancing fields shared with the host are
            // hidden.
            this.model.UCBLNI.lblQuadratura.Visibility = Visibility.Hidden;
            this.model.UCBLNI.lblQuadraProspetto.Visibility = Visibility.Hidden;
            this.model.UCBLNI.txtBilancio.Visibility = Visibility.Hidden;
            this.model.UCBLNI.txtValoreNota.Visibility = Visibility.Hidden;
        }

        /// <summary>
        /// Scroll della list al cambiamento dello scroll del righello
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void scrLista_ScrollChanged(object sender, ScrollChangedEventArgs e) {
            // There is no row-number column here, so vertical scrolling needs no syncing.
            if (e.HorizontalChange != 0)
                scrIntesta.ScrollToHorizontalOffset(this.scrLista.HorizontalOffset);
        }

		/// <summary>
		/// Apre la form di modifica con il nuovo prospetto
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="e"></param>
		private void btnNuovo_Click(object sender, RoutedEventArgs e) {
			model.NuovoProspetto();
		}

		/// <summary>
		/// AGGIORNA IL PROSPETTO
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="e"></param>
		private void btnAggiorna_Click(object sender, RoutedEventArgs e) {
			model.AggiornaProspetto();
		}

        /// <summary>
        /// Cancella il prospetto
        /// </summary>
        private void btnCancella_Click(object sender, RoutedEventArgs e) {
            model.CancellaProspetto();
        }

		/// <summary>
		/// DOPPIO CLICK SULLA RIGA
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="e"></param>
		private void lstProspetto_MouseDoubleClick(object sender, MouseButtonEventArgs e) {
			// SelectedItem can be null when the double click does not land on a row. The cast
			// passes that null on to ModificaProspetto.
			model.ModificaProspetto((Ceebilancionivalori)lstProspetto.SelectedItem);
		}
	}
}
