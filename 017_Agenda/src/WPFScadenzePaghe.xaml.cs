using Agenda.Model;
using System.Windows;
using System.Windows.Controls;

namespace Agenda
{
    public partial class WPFScadenzePaghe : Window
    {
        bool esito = false;   // Importante per stabilire se ho premuto S (Si) oppure N (No)

        public WPFScadenzePaghe(Agenda.VVModel.AgendaVVM model)
        {
            this.DataContext = model;
            InitializeComponent();
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            esito = true;  // Premuto S (Si)
            this.Close();
        }

        /// <summary>
        /// Hides Window.ShowDialog and returns true only when the first button was pressed. Closing
        /// the window any other way returns false.
        /// </summary>
        public bool ShowDialog()
        {
            this.WindowStartupLocation = WindowStartupLocation.CenterScreen;
            base.ShowDialog();

            return esito;
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            esito = false;  // Premuto N (No)
            this.Close();
        }

    }
}
