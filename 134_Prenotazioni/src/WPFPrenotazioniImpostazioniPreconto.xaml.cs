using Controlli;
using System.Windows;

namespace Prenotazioni
{
    using Prenotazioni.VVModel;
    /// <summary>
    /// Interaction logic for WPFPrenotazioniImpostazioniPreconto.xaml
    /// </summary>
    public partial class WPFPrenotazioniImpostazioniPreconto : Window
    {
        private PrenotazioniVVM model;

        /// <summary>
        /// Costruttore
        /// </summary>
        /// <param name="model"></param>
        public WPFPrenotazioniImpostazioniPreconto(PrenotazioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            // The model is the DataContext. Nothing here copies or restores bridator values, so Annulla
            // only reports false through DialogResult.
            DataContext = this.model;
        }

        /// <summary>
        /// Conferma le impostazioni selezionate
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = true;
            Close();
        }

        /// <summary>
        /// Annulla le modifiche e chiude la finestra
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void btnAnnulla_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = false;
            Close();
        }

        /// <summary>
        /// Evento generato in caricamento in finestra
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            // Focus starts on the only option so the space bar toggles it at once.
            cbTaxsog.Focus();
        }
    }
}
