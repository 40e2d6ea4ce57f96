/*
 * FE activations panel on the shared AttivazioniVVM: building it marks it active and clears the
 * model data, and both Loaded and the Carica button reload through CaricaDatiFE. The remaining
 * buttons and the two mouse handlers forward to model methods: InviaXls, AttivaDocEasy, NonInviati
 * and NonAttivati.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Controlli;
using Libreria;
using Attivazioni.VVModel;

namespace Attivazioni
{
	/// <summary>
	/// Interaction logic for UCAttivazioniFE.xaml
	/// </summary>

	public partial class UCAttivazioniFE : UserControl
	{
		AttivazioniVVM model = null;
		public UCAttivazioniFE()
		{

		}

		public UCAttivazioniFE(AttivazioniVVM model)
		{
			InitializeComponent();
			this.model = model;
			this.DataContext = this.model;
			model.PannelloAttivo = "FE attivazioni";
			// The clear runs before Loaded triggers CaricaDatiFE.
			model.Azzeradati();
		}

		private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{
			model.CaricaDatiFE();
		}

		private void btnCarica_Click(object sender, RoutedEventArgs e)
		{
			model.CaricaDatiFE();
		}

		private void btnInvia_Click(object sender, RoutedEventArgs e)
		{
			model.InviaXls();
		}

		private void btnAttiva_Click(object sender, RoutedEventArgs e)
		{
			model.AttivaDocEasy();
		}

		private void NonIviati(object sender, MouseButtonEventArgs e)
		{
			model.NonInviati();
		}

		private void NontAttivati(object sender, MouseButtonEventArgs e)
		{
			model.NonAttivati();
		}
	}
}
