using System.Windows;

namespace Presenze
{
    /// <summary>
    /// Dati del periodo (PresenzeDatiPeriodo, il DataContext) da applicare ai giorni delle commesse, dalla data alla data
    /// </summary>
    public partial class WPFPresenzePeriodo : Window
    {
        public WPFPresenzePeriodo()
        {
            InitializeComponent();
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = true;
        }
    }
}
