using System.Windows;
using Main.DataAccess;

namespace Main
{
    /// <summary>
    /// Cambio dell'alias del programma "clu" (vuoto: torna al nome "clu").
    /// </summary>
    public partial class WPFCambiaCLU : Window
    {
        public WPFCambiaCLU()
        {
            InitializeComponent();
            txtAlias.Text = MainProvider.NomeAlias();
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            MainProvider.AggiornaAlias(txtAlias.Text.Trim());
            DialogResult = true;
        }
    }
}
