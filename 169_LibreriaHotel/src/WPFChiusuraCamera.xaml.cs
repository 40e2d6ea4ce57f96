/*
 * Dialog window that edits a DataContextChiusura supplied by the caller. It reports through
 * DialogResult whether the user cancelled or confirmed.
 */
using LibreriaHotel.Model;
using System.Windows;
using System.Windows.Controls;
using Libreria;
using Microsoft.EntityFrameworkCore.ValueGeneration.Internal;

namespace LibreriaHotel
{
    /// <summary>
    /// Logica di interazione per WPFChiusuraCamera.xaml
    /// </summary>
    public partial class WPFChiusuraCamera : Window
    {
        private DataContextChiusura dcchiusura;
        public WPFChiusuraCamera(DataContextChiusura dcchiusura)
        {
            this.InitializeComponent();
            this.dcchiusura = dcchiusura;
            // Binding the caller's own instance means edits go into that object, which the caller
            // reads after the dialog closes.
            this.DataContext = this.dcchiusura;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            this.DialogResult = false;
            this.Close();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            // Equal dates pass. A start later than the end, time of day included, shows the
            // message and keeps the dialog open.
            if (dcchiusura.DallaDataChiusura > dcchiusura.AllaDataChiusura)
            {
                MessageBox.Show("Verificare le date.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            } 
            else
            {
                this.DialogResult = true;
                this.Close();
            }
        }
    }
}
