/*
 * Binds to the view model passed in by its caller and forwards the print, Accurate and
 * ForecastMeltetor buttons to that shared instance. The tipologia filter starts cleared and
 * hidden, and appears only while the selected print type has code "S". Two extra buttons are shown
 * only for specific licence values, and exit closes the page by its name.
 */
using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace AnticipoPrenotazioni
{
    /// <summary>
    /// Interaction logic for UCAnticipoPrenotazioni.xaml
    /// </summary>
    public partial class UCAnticipoPrenotazioni : UserControl
    {
        private VVModel.AnticipoPrenotazioniVVM model = null;
        public UCAnticipoPrenotazioni()
        {
            InitializeComponent();
        }
        public UCAnticipoPrenotazioni(VVModel.AnticipoPrenotazioniVVM model)
        {
            this.InitializeComponent();

            // The filter value is cleared to match the hidden combo box; only the selection
            // handler shows it again.
            model.TipologiaFiltro = null;
            lblTipologia.Visibility = Visibility.Collapsed;
            cbrTipologia.Visibility = Visibility.Collapsed;

            this.model = model;
            this.DataContext = model;
            // Each button is made visible for exactly one licence value; otherwise its visibility
            // is left as the markup sets it.
            if (InfoGlobali.LicenzaUso == "723") btnAccurate.Visibility = Visibility.Visible;
            if (InfoGlobali.LicenzaUso == "949") btnForecastMeltetor.Visibility = Visibility.Visible;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("AnticipoPrenotazioni");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.Stampa();
        }

        private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // With no print type selected, the filter's current visibility is kept unchanged.
            if (model.TipoStampa == null) return;

            if (model.TipoStampa.Codice == "S")
            {
                lblTipologia.Visibility = Visibility.Visible;
                cbrTipologia.Visibility = Visibility.Visible;
            }
            else
            {
                lblTipologia.Visibility = Visibility.Collapsed;
                cbrTipologia.Visibility = Visibility.Collapsed;
            }
        }

        private void btnAccurate_Click(object sender, RoutedEventArgs e)
        {
            model.Accurate();
        }

        private void btnForecastMeltetor_Click(object sender, RoutedEventArgs e)
        {
            model.ForecastMeltetor();
        }
    }
}
