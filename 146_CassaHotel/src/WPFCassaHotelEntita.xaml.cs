/*
 * A dialog listing entities in listView1: OK and a double-click both close it with DialogResult
 * true, but only while a row is selected. txtDescrizione gets focus on load.
 */
using CassaHotel.VVModel;
using Libreria;
using System.Windows;

namespace CassaHotel
{
    /// <summary>
    /// Logica di interazione per WPFCassaHotelEntita.xaml
    /// </summary>
    public partial class WPFCassaHotelEntita : Window
    {
        private CassaHotelVVM model = null;

        public WPFCassaHotelEntita()
        {
            InitializeComponent();
        }
        public WPFCassaHotelEntita(CassaHotelVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            // Without a selected row, OK is ignored, the same rule the double-click uses.
            if (listView1.SelectedItem == null)
                return;

            DialogResult = true;
            Close();
        }

        private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            if (listView1.SelectedItem == null)
                return;

            DialogResult = true;
            Close();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            txtDescrizione.Focus();
        }
    }
}
