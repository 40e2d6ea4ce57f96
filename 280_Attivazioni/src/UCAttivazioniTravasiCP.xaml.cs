/*
 * Travasi CP panel on the shared AttivazioniVVM: building it marks it active, and Carica loads
 * ListaTravasi. Seleziona ticks the rows that have not been updated yet, and Aggiorna runs
 * AggiornaTravasi and then reloads the list.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli;
using Libreria;
using Attivazioni.VVModel;

namespace Attivazioni
{
	/// <summary>
	/// Interaction logic for UCAttivazioniTravasiCP.xaml
	/// </summary>

	public partial class UCAttivazioniTravasiCP : UserControl
	{
		AttivazioniVVM model = null;

		public UCAttivazioniTravasiCP()
		{
		}

		public UCAttivazioniTravasiCP(AttivazioniVVM model)
		{
			InitializeComponent();
			this.model = model;
			this.DataContext = this.model;
			model.PannelloAttivo = "Travasi CP";
		}

		private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{

		}

		private void btnAggiorna_Click(object sender, System.Windows.RoutedEventArgs e)
		{
			model.AggiornaTravasi();
			model.CaricaDatiTravasi();
		}

		private void btnSeleziona_Click(object sender, System.Windows.RoutedEventArgs e)
		{
			foreach (var travaso in model.ListaTravasi)
			{
				// Only rows whose DataOraAggiornamento is null or zero get ticked. Rows already
				// selected and rows with a timestamp are left as they are, so this never clears an
				// existing selection.
				if (!travaso.Selezione && FunzioniNumeriche.IsNullOrZero(travaso.DataOraAggiornamento))
					travaso.Selezione = true;
			}
		}

		private void btnCarica_Click(object sender, System.Windows.RoutedEventArgs e)
		{
			model.CaricaDatiTravasi();
		}
	}
}
