using System.Collections.ObjectModel;
using System.Windows;
using Presenze.Model;

namespace Presenze
{
    /// <summary>
    /// Scelta, tra i codici presenza del programma, del codice da dare a una voce del file che la
    /// trascodifica non traduce ancora
    /// </summary>
    public partial class WPFAggiungiCodicePresenzaZENRELOR : Window
    {
        public string CodicePresenza { get; private set; }

        public WPFAggiungiCodicePresenzaZENRELOR(ObservableCollection<Presenzecodici> codici)
        {
            InitializeComponent();
            lstCodici.ItemsSource = codici;
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            if (lstCodici.SelectedItem is not Presenzecodici codice)
                return;
            CodicePresenza = codice.Codice;
            DialogResult = true;
        }
    }
}
