using AutoliquidazioneInail.Model;
using AutoliquidazioneInail.VVModel;
using Controlli;
using Libreria;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace AutoliquidazioneInail
{
    /// <summary>
    /// Interaction logic for ucautoliquidazioneinaildipendenti1.xaml
    /// </summary>
    public partial class UCAutoliquidazioneInailDipendenti1 : UserControl
    {
        /// <summary>
        /// Crea un'istanza del viewmodel che comanda questa userControl.
        /// </summary>
        AutoliquidazioneInailVVM model = null;

        /// <summary>
        /// Inizializza i controlli presenti nella page
        /// </summary>
        public UCAutoliquidazioneInailDipendenti1()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Inizializza i controlli presenti nella page
        /// </summary>
        public UCAutoliquidazioneInailDipendenti1(AutoliquidazioneInailVVM model)
        {
            InitializeComponent();
            this.model = model; ;
            DataContext = model;

        }

        /// <summary>
        /// Chiude questa pagina
        /// </summary>
        private void Esci_Click(object sender, RoutedEventArgs e)
        {
            // Esci goes through the view model, not straight to the screen stack as Avanti does.
            model.EsciPageDipendenti();

        }
        /// <summary>
        /// Apre la page 2
        /// </summary>
        private void Avanti_Click(object sender, RoutedEventArgs e)
        {
            InfoPage.CambiaPage<UCAutoliquidazioneInailDipendenti2>(model.ListaUC, model);
        }

        /// <summary>
        /// Cancella i dati inseriti relativi ai dipendenti
        /// </summary>
        private void Cancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaDipendenti();
        }

        private void Stampa_Click(object sender, RoutedEventArgs e)
        {
            model.StampaRetribuzioni();
        }

        /// <summary>
        /// A double-click opens a decimal input of up to 8 characters, prefilled with the current
        /// amount.
        /// </summary>
        void ModificaEsenti(object sender, MouseButtonEventArgs e)
        {
            if (listView1.SelectedItem != null)
            {
                var riga = listView1.SelectedItem as Inail10smretribuzioniesenti;
                InputBox finestra = new InputBox("Imposta le retribuzioni", TipoTexbox.Decimale, 8);
                // The row is assumed to be an exempt-wages row; any other selected type throws
                // here.
                finestra.ValoreIntero = riga!.Importo;
                finestra.ShowDialog();
                // A dialog just created is never null, so the amount is written back even when the
                // dialog is closed without confirming.
                if (finestra == null)
                    return;
                riga.Importo = finestra.ValoreIntero;
            }
        }
    }
}
