using AutoliquidazioneInail.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace AutoliquidazioneInail
{
    /// <summary>
    /// Interaction logic for UCAutoliquidazioneINailContributi.xaml
    /// </summary>
    public partial class UCAutoliquidazioneInailContributi : UserControl
    {
        /// <summary>
        /// Crea un'istanza del viewmodel che comanda questa userControl.
        /// </summary>
        AutoliquidazioneInailVVM model = null;

        /// <summary>
        /// Inizializza i controlli presenti nella page
        /// </summary>
        public UCAutoliquidazioneInailContributi()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Inizializza i controlli presenti nella page
        /// </summary>
        public UCAutoliquidazioneInailContributi(AutoliquidazioneInailVVM model)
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
            // Leaving is delegated to the view model, which handles the screen stack shared with
            // the other pages.
            model.EsciPageContributi();
        }

        /// <summary>
        /// Cancella i dati inseriti relativi ai contributi
        /// </summary>
        private void Cancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaContributi();
        }

        /// <summary>
        /// The calculation works on the contributions position held by the shared view model.
        /// </summary>
        void CalcoloPremi(object sender, RoutedEventArgs e)
        {
            model.CalcoloPremiContributi();
        }
    }
}
