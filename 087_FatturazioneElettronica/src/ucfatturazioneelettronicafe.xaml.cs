using FatturazioneElettronica.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace FatturazioneElettronica
{
    /// <summary>
    /// Logica di interazione per UCFatturazioneElettronicaFE.xaml
    /// </summary>
    public partial class UCFatturazioneElettronicaFE : UserControl
    {
        FatturazioneElettronicaVVM model = null;

        public UCFatturazioneElettronicaFE()
        {
            InitializeComponent();
        }

        public UCFatturazioneElettronicaFE(FatturazioneElettronicaVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;

        }

        private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
           // This fires on every selection change, including changes made by code or binding.
           model.SelezioneUtenteFE();
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // The folder dialog opens at c:\ and bridator result goes straight into the current
            // company, so AziendaCorrente must not be null here.
            model.AziendaCorrente.FECartellaImportFile = Varie.SceltaDirectory(@"c:\");
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("FatturazioneElettronica");
        }

        private void btnAggiorna(object sender, RoutedEventArgs e)
        {
            // This saves the current company, including the import folder chosen above.
            model.AggiornaAzienda();
        }

        private void btnSito_Click(object sender, RoutedEventArgs e)
        {
            // "P" is passed unchanged to the model's website call.
            model.SitoTeltaLix("P");
        }
    }
}
