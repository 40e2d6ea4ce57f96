/*
 * Builds the occupancy view model over a new provider, binds the page to it, and passes type
 * changes, print and export on to it.
 */
using System.Windows;
using System.Windows.Controls;
using StatisticheOccupazione.DataAccess;

namespace StatisticheOccupazione.VVModel
{
	/// <summary>The part's start: nothing else names its view model, so this page hosts it.</summary>
	public partial class Page1 : Page
	{
		StatisticheOccupazioneVVM model;

		public Page1()
		{
			InitializeComponent();
			model = new StatisticheOccupazioneVVM(new StatisticheOccupazioneProvider());
			DataContext = model;
		}

		void cbTipoOccupazione_SelectionChanged(object sender, SelectionChangedEventArgs e)
		{
			// While no type is chosen, the list of print types is left as it is.
			if (model.TipoOccupazione != null) model.CambiaListaTipiStampa();
		}

		void Stampa_Click(object sender, RoutedEventArgs e) { model.Stampa(); }

		void Esporta_Click(object sender, RoutedEventArgs e) { model.Esporta(); }
	}
}
