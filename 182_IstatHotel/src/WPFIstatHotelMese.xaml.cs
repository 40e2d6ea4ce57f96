/*
 * Dialog, presumably for choosing a month, that edits the shared model through data binding and
 * returns true on OK or false on Annulla. The caller decides from the ShowDialog result whether to
 * use the values written into the model.
 */
using IstatHotel.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace IstatHotel
{
	/// <summary>
	/// Interaction logic for WPFIstatHotelMese.xaml
	/// </summary>
	public partial class WPFIstatHotelMese : Window
	{
        private IstatHotelVVM model = null;

        public WPFIstatHotelMese()
		{
			this.InitializeComponent();
        }

        public WPFIstatHotelMese(IstatHotelVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        /// <summary>
        /// Assigning DialogResult ends ShowDialog with this value.
        /// </summary>
        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            this.DialogResult = true;
            this.Close();
        }

        private void btnAnnulla_Click(object sender, RoutedEventArgs e)
        {
            this.DialogResult = false;
            this.Close();
        }
    }
}
