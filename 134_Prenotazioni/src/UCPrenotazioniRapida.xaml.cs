using System.Windows;
using Libreria;

namespace Prenotazioni
{
    /// <summary>
    /// Interaction logic for UCPrenotazioniRapida.xaml
    /// </summary>
    public partial class UCPrenotazioniRapida
    {
        private Prenotazioni.VVModel.PrenotazioniVVM model = null;

        /// <summary>
        /// The parameterless constructor skips InitializeComponent and leaves model null.
        /// </summary>
        public UCPrenotazioniRapida()
        {
        }

        public UCPrenotazioniRapida(Prenotazioni.VVModel.PrenotazioniVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = model;
            this.txtDataPartenza.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e) => InfoGlobali.ChiudiPagina("Prenotazioni");

        /// <summary>
        /// The page closes only when ConfermaPrenotazioneRapida returns true; on false the form
        /// stays open with bridator data.
        /// </summary>
        private void btnConferma_Click(object sender, RoutedEventArgs e)
        {
            if (!this.model.ConfermaPrenotazioneRapida())
                return;
            InfoGlobali.ChiudiPagina("Prenotazioni");
        }
    }
}
