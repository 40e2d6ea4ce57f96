/*
 * Edits the detailed description of the view model's current record in a modal dialog. The text is
 * copied into Testo when the dialog is built, and only Conferma writes it back to TRCorrente.
 * Annulla discards it, and both buttons set DialogResult for the caller.
 */
using System.Windows;
using System.Windows.Controls;

namespace TipologieRisorse
{
    /// <summary>
    /// Logica di interazione per WPFDettaglio.xaml
    /// </summary>
    public partial class WPFDettaglio : Window
    {
        VVModel.TipologieRisorseVVM model;
        string testo;
        public string Testo { get => testo; set => testo = value; }
        public WPFDettaglio(VVModel.TipologieRisorseVVM model)
        {
            InitializeComponent();
            this.model = model;
            // The window binds to itself rather than to the model, so edits stay in Testo until
            // they are confirmed.
            this.DataContext = this;
            Testo = model.TRCorrente.DescrizioneDettagliata;
        }
        private void Annulla_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = false;
            this.Close();
        }
        private void Conferma_Click(object sender, RoutedEventArgs e)
        {
            model.TRCorrente.DescrizioneDettagliata = Testo;
            DialogResult = true;
            this.Close();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
        }


    }
}
