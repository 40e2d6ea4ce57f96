using System.Windows;

namespace Presenze
{
    /// <summary>
    /// Dati del periodo (PresenzeDatiPeriodo, il DataContext) da applicare ai giorni del mese
    /// </summary>
    public partial class WPresenzePeriodo : Window
    {
        public WPresenzePeriodo()
        {
            InitializeComponent();
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = true;
        }
    }
}
