/*
 * Plain waiting window whose only button closes it; it holds no state of its own.
 */
using Controlli;
using System.Windows;
using System.Windows.Controls;

namespace SchedeNotifica
{
    /// <summary>
    /// Logica di interazione per WPFWaitScan.xaml
    /// </summary>
    public partial class WPFWaitScan : Window
    {
        public WPFWaitScan()
        {
            InitializeComponent();
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }
    }
}
