using System.Collections.ObjectModel;
using System.Windows;
using Presenze.VVModel;

namespace Presenze
{
    /// <summary>
    /// Scelta, tra le voci della trascodifica, del codice (VOCEOUT) da dare a un codice del file
    /// che la trascodifica non conosce
    /// </summary>
    public partial class WPFAggiungiCodicePresenza : Window
    {
        public string CodicePresenza { get; private set; }

        public WPFAggiungiCodicePresenza(ObservableCollection<trascodifica> dati)
        {
            InitializeComponent();
            lstCodici.ItemsSource = dati;
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            if (lstCodici.SelectedItem is not trascodifica voce)
                return;
            CodicePresenza = voce.VOCEOUT;
            DialogResult = true;
        }
    }
}
