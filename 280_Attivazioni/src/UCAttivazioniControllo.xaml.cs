/*
 * Control panel on the shared AttivazioniVVM: it marks itself as the active panel and clears the
 * model data when built, loads the control data on Loaded, and refreshes it from the Aggiorna
 * button.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli;
using Libreria;
using Attivazioni.VVModel;

namespace Attivazioni
{
	/// <summary>
	/// Interaction logic for UCAttivazioniControllo.xaml
	/// </summary>

	public partial class UCAttivazioniControllo : UserControl
	{
		AttivazioniVVM model = null;
		public UCAttivazioniControllo()
		{

		}

		public UCAttivazioniControllo(AttivazioniVVM model)
		{
			InitializeComponent();
			this.model = model;
			this.DataContext = this.model;
			model.PannelloAttivo = "Controllo";
			// This runs in the constructor, before Loaded, so CaricaDatiControllo starts from
			// cleared data.
			model.Azzeradati();
		}

		private void btnAggiorna_Click(object sender, System.Windows.RoutedEventArgs e)
		{
			model.AggiornaDatiControllo();
		}

		private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{
			model.CaricaDatiControllo();
		}
	}
}
