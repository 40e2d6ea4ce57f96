/*
 * Edits the start-date periods and seniority entries of an apprenticeship through the shared
 * view-model. On load it loads the apprenticeship data, sets up the periods and hides the button
 * panel. Picking a period in a combo box makes a clone of it the current period, so edits go to a
 * copy and not to the listed item.
 */
using System.Windows;
using System.Windows.Controls;

using Contratti.VVModel;
using Contratti.Model;

namespace Contratti
{
	/// <summary>
	/// Logica di interazione per UCContrattiApprendistatoGestione.xaml
	/// </summary>
	public partial class UCContrattiApprendistatoGestione : UserControl
	{
		ContrattiVVM model = null;

		public UCContrattiApprendistatoGestione()
		{
		}

		public UCContrattiApprendistatoGestione(ContrattiVVM model)
		{
			InitializeComponent();

			this.model = model;
			this.DataContext = this.model;
		}

		private void btnEsci_Click(object sender, RoutedEventArgs e)
		{
			model.EsciPageApprendistatoGestione();
		}

		private void btnNuovo_Click(object sender, RoutedEventArgs e)
		{
			model.AggiungiApprendistatoDecorrenze();
			txtDecorrenza.Focus();
		}

		private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
		{
			ComboBox wrkCombo = (ComboBox)sender;
			// Clearing the selection leaves the current period as it was.
			if (wrkCombo.SelectedItem == null) return;

			model.ApprendistatoDecorrenzeCorrente = (ApprendistatoDecorrenze)(wrkCombo.SelectedItem as Contratti.Model.ApprendistatoDecorrenze).Clone();
		}

		private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{
			model.CaricaDatiApprendistato();
			model.ImpostaApprendistatoDecorrenze();
			model.Pannello.Visibility = Visibility.Hidden;
		}

		private void AggiornaAnzianita_Click(object sender, RoutedEventArgs e)
		{
			model.AggiornaApprendistatoAnzianita();
		}

		private void button1_Click(object sender, RoutedEventArgs e)
		{
			model.AggiungiApprendistatoAnzianita();
		}
	}
}
