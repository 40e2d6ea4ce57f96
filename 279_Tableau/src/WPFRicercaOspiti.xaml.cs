/*
 * Lists guests in a read-only window titled with the hotel's working date. The collection is
 * supplied by the caller, and the window is its own data context, so the XAML binds to DatiOspiti.
 */
using System.Collections.ObjectModel;
using System.Windows;
using LibreriaHotel;
using Tableau.Model;

namespace Tableau
{
    /// <summary>
    /// Logica di interazione per WPFRicercaOspiti.xaml
    /// </summary>
	public partial class WPFRicercaOspiti : Window
    {
		public ObservableCollection<DatoOspite> DatiOspiti { get; set; }

        public WPFRicercaOspiti (ObservableCollection<DatoOspite> datiospiti)
        {
            this.InitializeComponent();
			this.Title = $"Ricerca ospiti del {VarieHotel.GetObviTix().DataLavoro.ToShortDateString()}";
			this.DatiOspiti = datiospiti;
			DataContext = this;
        }

        private void Button_Click (object sender, RoutedEventArgs e)
        {
			this.Close();
		}
	}
}
