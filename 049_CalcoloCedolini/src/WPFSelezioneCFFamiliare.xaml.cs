using System.Windows;
using CalcoloCedolini.VVModel;

namespace CalcoloCedolini
{
    /// <summary>
    /// The choice of a relative's tax code; ShowDialog gives the chosen code, or null when left.
    /// </summary>
    public partial class WPFSelezioneCFFamiliare : Window
    {
        private string scelta;

        public WPFSelezioneCFFamiliare(System.Collections.Generic.List<string> codici)
        {
            InitializeComponent();
            lstCodici.ItemsSource = codici;
        }

        public new string ShowDialog()
        {
            base.ShowDialog();
            return scelta;
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            if (lstCodici.SelectedItem == null) return;
            scelta = (string)lstCodici.SelectedItem;
            Close();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e) => Close();
    }
}
