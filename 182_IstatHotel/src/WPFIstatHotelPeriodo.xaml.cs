/*
 * Period dialog that runs the chosen action itself on OK instead of returning a DialogResult. The
 * opener must set Tag to choose the action. Any Tag other than "Stampa" or "FilePeriodo" runs
 * StampaDatiPeriodo.
 */
using IstatHotel.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace IstatHotel
{
	/// <summary>
	/// Interaction logic for WPFIstatHotelPeriodo.xaml
	/// </summary>
	public partial class WPFIstatHotelPeriodo : Window
	{
        private IstatHotelVVM model = null;

        public WPFIstatHotelPeriodo()
		{
			this.InitializeComponent();
		}

        public WPFIstatHotelPeriodo(IstatHotelVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            // The window closes before the model call, so it is already gone while printing or
            // export runs. Tag must not be null, because ToString is called on it.
            this.Close();
            if (this.Tag.ToString() == "Stampa")
                model.StampaModelli();
            else if (this.Tag.ToString() == "FilePeriodo")
                model.FileTelematicoPeriodo();
            else
                model.StampaDatiPeriodo();
        }

        private void btnAnnulla_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }
    }
}
