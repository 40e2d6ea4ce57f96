/*
 * The OK button of this code selection dialog closes it with DialogResult true, and closing it any
 * other way leaves the result not true.
 */
using GPCalcoloDati.Model;
using GPVisualizzaDati.Model;
using Libreria;
using System.Windows;

namespace GPVisualizzaDati
{
    /// <summary>
    /// Interaction logic for WSelezionaCodice.xaml
    /// </summary>
    public partial class WSelezionaCodice : Window
    {
        public WSelezionaCodice()
        {
            this.InitializeComponent();
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            this.DialogResult = true;
            this.Close();
        }
    }
}
