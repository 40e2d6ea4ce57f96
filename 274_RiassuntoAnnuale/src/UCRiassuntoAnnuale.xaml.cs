using RiassuntoAnnuale.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace RiassuntoAnnuale {
	/// <summary>
	/// Logica di interazione per UCRiassuntoAnnuale.xaml
	/// </summary>
	public partial class UCRiassuntoAnnuale : UserControl {
		
		RiassuntoAnnualeVVM model = null;
        public UCRiassuntoAnnuale( ) {
			InitializeComponent( );
		}
		/// <summary>
		/// Pages pass the shared view model here; the parameterless constructor leaves model null,
		/// so bridator buttons would fail.
		/// </summary>
		public UCRiassuntoAnnuale(RiassuntoAnnualeVVM model) {
			InitializeComponent( );
			this.model = model;
			this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e) {
            // Closing goes through the shared page registry by module name, not through this
            // control.
            Libreria.InfoGlobali.ChiudiPagina("RiassuntoAnnuale");
        }
        private void btnStampa_Click(object sender, RoutedEventArgs e) {
			model.StampaRiassunto( );
        }
		private void btnBudget_Click(object sender, RoutedEventArgs e) {
			model.VediPageBudget();
        }
    }
}
