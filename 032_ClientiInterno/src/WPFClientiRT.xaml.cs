/*
 * A centred dialog bound to the model. OK closes it with DialogResult true, and Annulla closes it
 * without setting DialogResult, so a ShowDialog caller gets false.
 */
using System.Windows;
using System.Windows.Controls;
using ClientiInterno.VVModel;
using Controlli;

namespace ClientiInterno
{
    /// <summary>
    /// Logica di interazione per WPFClientiRT.xaml
    /// </summary>
    public partial class WPFClientiRT : Window
    {
        private ClientiInternoVVM model = null;
        public WPFClientiRT(ClientiInternoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            this.WindowStartupLocation = WindowStartupLocation.CenterScreen;

        }

        private void OK_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = true;
            Close();
        }

        /// <summary>
        /// Leaving DialogResult unset is what marks the dialog as cancelled.
        /// </summary>
        private void Annulla_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }
    }
}
