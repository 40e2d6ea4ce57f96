/*
 * Ricalcolo panel on the shared AttivazioniVVM: building it marks it as the active panel, and the
 * Calcolo button runs RicalcolaAnni. Unlike the Controllo, FE, Rinnovi and Software panels, it
 * does not call Azzeradati, so data already in the model is kept.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli;
using Libreria;
using Attivazioni.VVModel;
using Microsoft.Win32;
using libWs = LibreriaWS;
using System.Diagnostics.CodeAnalysis;

namespace Attivazioni
{
	/// <summary>
	/// Interaction logic for UCAttivazioniRicalcolo.xaml
	/// </summary>

	public partial class UCAttivazioniRicalcolo : UserControl
	{
		AttivazioniVVM model = null;
		public UCAttivazioniRicalcolo()
		{

		}

		public UCAttivazioniRicalcolo(AttivazioniVVM model)
		{
			InitializeComponent();
			this.model = model;
			this.DataContext = this.model;
			model.PannelloAttivo = "Ricalcolo";
		}

		private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{

		}

		private void btnCalcolo_Click(object sender, RoutedEventArgs e)
		{
			model.RicalcolaAnni();
		}
	}
}
