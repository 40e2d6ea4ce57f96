using System.Collections.ObjectModel;
using System.Windows;
using Libreria;
using Libreria.GestioneTabelle;

namespace LibreriaHotel
{
    /// <summary>
    /// Chiede il tipo (tabella 133, i tipi di cancellazione) e il motivo della cancellazione di una
    /// prenotazione; il chiamante li legge dopo ShowDialog, se il risultato è true.
    /// </summary>
    public partial class WPFCancellazionePrenotazione : Window
    {
        public ObservableCollection<Tabelle> ListaTipiCancellazione { get; set; }
        public Tabelle TipoCancellazione { get; set; }
        public string MotivoCancellazione { get; set; }

        public WPFCancellazionePrenotazione()
        {
            this.InitializeComponent();
            ListaTipiCancellazione = GestoreTabelle.GetTabelle(133);
            this.DataContext = this;
        }

        private void Conferma_Click(object sender, RoutedEventArgs e)
        {
            // Il chiamante legge TipoCancellazione.Codice: senza tipo la finestra resta aperta.
            if (TipoCancellazione == null)
            {
                MessageBox.Show("Indicare il tipo di cancellazione.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }
            this.DialogResult = true;
            this.Close();
        }

        private void Annulla_Click(object sender, RoutedEventArgs e)
        {
            this.DialogResult = false;
            this.Close();
        }
    }
}
