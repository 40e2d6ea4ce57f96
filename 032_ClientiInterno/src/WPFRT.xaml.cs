/*
 * A window that shows model data only through bindings and closes when its button is clicked.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli;
using ClientiInterno.VVModel;

namespace ClientiInterno
{
    /// <summary>
    /// Logica di interazione per WPFRT.xaml
    /// </summary>
    public partial class WPFRT : Window
    {
        public WPFRT(ClientiInternoVVM model)
        {
            // The data context is set before InitializeComponent, so the bindings resolve once the
            // XAML elements exist.
            DataContext = model;
            InitializeComponent();
        }
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }
    }
}
