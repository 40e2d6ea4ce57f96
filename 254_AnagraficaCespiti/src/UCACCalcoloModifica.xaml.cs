/*
 * Shows the calculated quotas for editing: the list, the update, delete and print buttons and the
 * exit button all forward to the shared AnagraficaCespitiVVM bound as DataContext.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

using AnagraficaCespiti.VVModel;
using AnagraficaCespiti.Model;
using AnagraficaCespiti;
using AnagraficaCespiti.DataAccess;
using AnagraficaCespiti;

namespace AnagraficaCespiti
{
	/// <summary>
	/// Interaction logic for UCAnagraficaCespitiCalcoloModifica.xaml
	/// </summary>

	public partial class UCAnagraficaCespitiCalcoloModifica : UserControl
	{
        AnagraficaCespitiVVM model = null;

        public UCAnagraficaCespitiCalcoloModifica()
        { }
		public UCAnagraficaCespitiCalcoloModifica(AnagraficaCespitiVVM model)
		{
			this.InitializeComponent();
			this.model = model;
			DataContext = this.model;
		}

		/// <summary>
		/// The panel is disabled here, and this control's Height is stored in AltezzaPannello on
		/// the shared model.
		/// </summary>
		private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{
            this.model.Pannello.IsEnabled = false;
            this.model.AltezzaPannello = this.Height;
		}

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestioneCalcoloModifica();
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.StampaQuote();
        }


        /// <summary>
        /// The cast throws InvalidCastException if the selected row is not a QuoteModifica; with no
        /// selection, null is passed to ModificaQuota unchanged, since there is no null check here.
        /// </summary>
        private void lstCespitiQuote_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            QuoteModifica qm = new QuoteModifica();
            qm = (QuoteModifica)this.lstCespitiQuote.SelectedItem;
            model.ModificaQuota(qm);
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaQuota();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaQuota();
        }

	}
}
