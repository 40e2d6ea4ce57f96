using System.Windows;
using System.Windows.Controls;
using Controlli;
using Libreria;
using Attivazioni.VVModel;
using Microsoft.Win32;
using libWs = LibreriaWS;
using System.Diagnostics.CodeAnalysis;
using libDI = LibreriaWeb;
using GestioneAnagrafica;

namespace Attivazioni
{
	/// <summary>
	/// Interaction logic for UCAttivazioniBlocchi.xaml
	/// </summary>

	public partial class UCAttivazioniBlocchi : UserControl
	{
		AttivazioniVVM model = null;

		public UCAttivazioniBlocchi()
		{
		}

		public UCAttivazioniBlocchi(AttivazioniVVM model)
		{
			InitializeComponent();
			this.model = model;
			this.DataContext = this.model;
			// The model is shared by all panels, and each panel records bridator own name in
			// PannelloAttivo when it is built.
			model.PannelloAttivo = "Blocchi";
		}

		private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{

		}

		private void btnBlocca_Click(object sender, System.Windows.RoutedEventArgs e)
		{
			model.BloccaClienti();
			// The list is reloaded right after blocking so it shows the state just written.
			model.CaricaDatiBlocchi();
		}

		private void btnDeseleziona_Click(object sender, System.Windows.RoutedEventArgs e)
		{
			model.DeselezionaRinnovi();
		}

		private void btnCarica_Click(object sender, System.Windows.RoutedEventArgs e)
		{
			model.CaricaDatiBlocchi();
		}
	}
}
