/*
 * A window that shows the model's data through its XAML bindings, and its one button just closes
 * it.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli;
using ClientiInterno.VVModel;

namespace ClientiInterno
{
    /// <summary>
    /// Logica di interazione per WPFChannelManager.xaml
    /// </summary>
    public partial class WPFChannelManager : Window
    {
        public WPFChannelManager(ClientiInternoVVM model)
        {
            // The data context is set before the XAML loads, so the bindings find the model when
            // the elements are created.
            DataContext = model;
            InitializeComponent(); 
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }
    }
}
