/*
 * A dialog that picks CliforCorrente on the shared view model: cmbClifor gets focus on load, and
 * OK closes with DialogResult true only once a value is chosen.
 */
using CassaHotel.VVModel;
using Libreria;
using System.Windows;

namespace CassaHotel
{
    /// <summary>
    /// Logica di interazione per WPFCassaHotelClifor.xaml
    /// </summary>
    public partial class WPFCassaHotelClifor : Window
    {
        private VVModel.CassaHotelVVM model = null;

        public WPFCassaHotelClifor()
        {
            InitializeComponent();
        }
        public WPFCassaHotelClifor(VVModel.CassaHotelVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            // With nothing chosen, OK is ignored and the window stays open.
            if (model.CliforCorrente == null)
                return;

            DialogResult = true;
            Close();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            cmbClifor.Focus();
        }
    }
}
