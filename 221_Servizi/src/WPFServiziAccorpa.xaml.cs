/*
 * Window for choosing services to merge, bound to the shared ServiziVVM, so the Selezionato flags
 * of its items change on the model itself.
 */
using Controlli;
using System.Windows;
using System.Windows.Controls;

namespace Servizi
{
    /// <summary>
    /// Logica di interazione per WPFServiziAccorpa.xaml
    /// </summary>
    public partial class WPFServiziAccorpa : Window
    {
        private VVModel.ServiziVVM model;
        public WPFServiziAccorpa(VVModel.ServiziVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            WindowStartupLocation = WindowStartupLocation.CenterScreen;
        }
        private void OK_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }
        private void Annulla_Click(object sender, RoutedEventArgs e)
        {
            // Cancel clears Selezionato on every item of ListaArticoliAccorpabili, so the caller
            // sees nothing picked. OK keeps the selection as made.
            foreach (Model.Servizi srv in model.ListaArticoliAccorpabili)
                srv.Selezionato = false;
            this.Close();
        }
    }
}
