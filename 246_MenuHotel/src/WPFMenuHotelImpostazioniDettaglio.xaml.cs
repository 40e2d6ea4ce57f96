/*
 * Dialog that edits the model's current menu layout detail, bound through DataContext. Choosing an
 * object enables only the controls that apply to its bookmark type and fills in default font
 * values. OK requires nonzero X and Y positions, closes the window and then asks the model to
 * apply the detail. Cancel clears the current detail and closes.
 */
using Controlli;
using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace MenuHotel
{
    /// <summary>
    /// Logica di interazione per WPFMenuHotelImpostazioniDettaglio.xaml
    /// </summary>
    public partial class WPFMenuHotelImpostazioniDettaglio : Window
    {
        /// <summary>
        /// Shared view model, set only by the second constructor; it is also the DataContext, so
        /// bindings and handlers work on the same instance.
        /// </summary>
        private VVModel.MenuHotelVVM model = null;

        public WPFMenuHotelImpostazioniDettaglio()
        {
            InitializeComponent();
        }
        public WPFMenuHotelImpostazioniDettaglio(VVModel.MenuHotelVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            // IsNullOrZero treats both null and 0 as missing; the checks stop at the first gap, so
            // X is reported before Y.
            if (FunzioniNumeriche.IsNullOrZero(model.MenuImpostazioniDettaglioCorrente.PosizioneX) == true)
            {
                MessageBox.Show("Manca la posizione X!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            if (FunzioniNumeriche.IsNullOrZero(model.MenuImpostazioniDettaglioCorrente.PosizioneY) == true)
            {
                MessageBox.Show("Manca la posizione Y!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            // The window closes first, and the model update runs after it is gone.
            Close();
            model.AggiornaMenuImpostazioniDettaglio();
        }
        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            cmbOggetti.Focus();
        }

        private void btnAnnulla_Click(object sender, RoutedEventArgs e)
        {
            // Clearing the current detail drops the edit from the model, while the OK path leaves
            // it set.
            model.MenuImpostazioniDettaglioCorrente = null;
            Close();
        }

        private void cmbOggetti_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            if (model.MenuImpostazioniDettaglioCorrente == null) return;

            // Every control is re-enabled first so each case below only disables what does not
            // apply; a bookmark type not listed keeps all controls enabled.
            txtTestoFisso.IsEnabled = true;
            cmbFonts.IsEnabled = true;
            txtDimensioneFont.IsEnabled = true;
            cmbAllineamento.IsEnabled = true;
            cmbLingua.IsEnabled = true;
            cbGrassetto.IsEnabled = true;
            cbCorsivo.IsEnabled = true;
            cbSottolineato.IsEnabled = true;
            switch (model.MenuImpostazioniDettaglioCorrente.IdSegnalibro)
            {
                // An image takes no text at all, so every text and style control is disabled.
                case (int)BLIMenu.SegnalibroMenu.Immagine:
                    txtTestoFisso.IsEnabled = false;
                    cmbFonts.IsEnabled = false;
                    txtDimensioneFont.IsEnabled = false;
                    cmbAllineamento.IsEnabled = false;
                    cmbLingua.IsEnabled = false;
                    cbGrassetto.IsEnabled = false;
                    cbCorsivo.IsEnabled = false;
                    cbSottolineato.IsEnabled = false;
                    break;
                // A date keeps bridator font settings but takes neither fixed text nor a language.
                case (int)BLIMenu.SegnalibroMenu.Data:
                    txtTestoFisso.IsEnabled = false;
                    cmbLingua.IsEnabled = false;
                    break;
                // Courses, dishes, dishes with allergens and separators keep font, style and
                // language but take no fixed text.
                case (int)BLIMenu.SegnalibroMenu.Portata:
                case (int)BLIMenu.SegnalibroMenu.Piatto:
                case (int)BLIMenu.SegnalibroMenu.PiattoAllergeni:
                case (int)BLIMenu.SegnalibroMenu.Separatore:
                    txtTestoFisso.IsEnabled = false;
                    break;
                // Fixed text supplies its own wording, so only the language is disabled.
                case (int)BLIMenu.SegnalibroMenu.TestoFisso:
                    cmbLingua.IsEnabled = false;
                    break;
            }

            // Example: a date item with a blank Font gets Arial, size 12, alignment "L"; an image,
            // or an item that already has a font, keeps its size and alignment.
            if (model.MenuImpostazioniDettaglioCorrente.IdSegnalibro != (int)BLIMenu.SegnalibroMenu.Immagine && string.IsNullOrWhiteSpace(model.MenuImpostazioniDettaglioCorrente.Font) == true)
            {
                model.MenuImpostazioniDettaglioCorrente.Font = "Arial";
                model.MenuImpostazioniDettaglioCorrente.DimensioneFont = 12;
                model.MenuImpostazioniDettaglioCorrente.Allineamento = "L";
            }
        }
    }
}
