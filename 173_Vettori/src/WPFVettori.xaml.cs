/*
 * Modal dialog over the view model where the user ticks carriers to merge. OK closes and keeps the
 * ticks, while Annulla clears every tick first, so Accorpa finds none selected and stops.
 */
using System.Windows;
using System.Windows.Controls;


namespace Vettori
{
	/// <summary>
	/// Logica di interazione per WPFVettori.xaml
	/// </summary>
	public partial class WPFVettori : Window
	{
		private VVModel.VettoriVVM model;

		public WPFVettori(VVModel.VettoriVVM model)
		{

			InitializeComponent();
		
			this.model = model;
			this.DataContext = model;
			this.WindowStartupLocation = WindowStartupLocation.CenterOwner;
		}

		private void OK_Click(object sender, RoutedEventArgs e)
		{
			this.Close();
		}

		private void Annulla_Click(object sender, RoutedEventArgs e)
		{
			foreach (Model.VettoriAccorpabili item in model.ListaVettoriAccorpabili)
			{
				item.Selezionato = false;
			}
			this.Close();
		}
	}
}
