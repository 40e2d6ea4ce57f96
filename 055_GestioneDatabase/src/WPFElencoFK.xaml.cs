/*
 * Modal window listing foreign keys, bound to the shared model and centred on the screen. OK sets
 * DialogResult to true, which closes the window when it was opened with ShowDialog.
 */
using GestioneDatabase.VVModel;
using System.Windows;
using System.Windows.Controls;


namespace GestioneDatabase
{
    public partial class WPFElencoFK : Window
    {
        GestioneDatabaseVVM model;

        public WPFElencoFK(GestioneDatabaseVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            this.WindowStartupLocation = WindowStartupLocation.CenterScreen;
        }
        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            this.DialogResult = true;
        }
    }
}
