/*
 * Asks for confirmation of an attendance import whose options are bound to the shared view model.
 * OK and Cancel set DialogResult.
 */
using System.Windows;
using RapportiLavoro.DataAccess;
using RapportiLavoro.Model;
using RapportiLavoro.VVModel;


namespace RapportiLavoro
{
    /// <summary>
    /// Logica di interazione per WPFPresenzeImport.xaml
    /// </summary>
    public partial class WPFPresenzeImport : Window
    {
        public WPFPresenzeImport(RapportiLavoroVVM model)
        {
            InitializeComponent();
            DataContext = model;
            WindowStartupLocation = WindowStartupLocation.CenterScreen;
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            // DialogResult becomes the value that ShowDialog returns to the caller.
            DialogResult = true;
            this.Close();
        }

        private void btnAnnulla_Click(object sender, RoutedEventArgs e)
        {
            DialogResult= false;
            this.Close();
        }
    }
}
