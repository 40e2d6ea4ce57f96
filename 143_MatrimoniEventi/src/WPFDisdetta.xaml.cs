/*
 * Confirmation dialog for cancelling an event, bound to the event passed in. Its ShowDialog hides
 * the Window method and returns true only when Button_Click closed it; Button_Click_1 or closing
 * the window returns false.
 */
using MatrimoniEventi.Model;
using System.Windows;
using System.Windows.Controls;

namespace MatrimoniEventi
{
    /// <summary>
    /// Logica di interazione per WPFDisdetta.xaml
    /// </summary>
    public partial class WPFDisdetta : Window
    {
        MatrimoniEventi.Model.MatrimoniEventi evento;
        /// <summary>
        /// Starts false, so closing the window through its frame counts as a refusal.
        /// </summary>
        bool esito = false;

        public WPFDisdetta(MatrimoniEventi.Model.MatrimoniEventi evento)
        {
            InitializeComponent();
            this.evento = evento;
            this.DataContext = this.evento;
            this.WindowStartupLocation = WindowStartupLocation.CenterOwner;

        }

        public bool ShowDialog()
        {
            base.ShowDialog();
            return esito;
        }
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            esito = true;
            this.Close();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            esito = false;
            this.Close();

        }
    }
}
