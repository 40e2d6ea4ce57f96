/*
 * In this employee selection dialog, double-clicking the list accepts with DialogResult true and
 * the exit button cancels with false. In both cases the window closes.
 */
using GPCalcoloDati.Model;
using Libreria;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace GPVisualizzaDati
{
    /// <summary>
    /// Interaction logic for WPFGPVisualizzaDatiDipendente.xaml
    /// </summary>
    public partial class WPFGPVisualizzaDatiDipendente : Window
    {
        public WPFGPVisualizzaDatiDipendente()
        {
            this.InitializeComponent();
        }

        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            this.DialogResult = true;
            this.Close();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // The false result lets the caller tell an exit from a selection.
            this.DialogResult = false;
            this.Close();
        }
    }
}
