/*
 * Code-behind for the control that lets the user set up and launch the model's Stampa. Its
 * bindings come from the shared view model, and the article search binds to the model's Cra. The
 * buttons close the page or call the model's Stampa. Changing the print type enables or disables
 * the quantity, value, unit and no-price options to match.
 */
using SituazioneMagazzino.VVModel;
using System.Windows;
using System.Windows.Controls;
using Controlli;
using Libreria;
using LibreriaMagazzino;

namespace SituazioneMagazzino
{
    public partial class UCSituazioneMagazzino : UserControl
    {
        private SituazioneMagazzinoVVM model = null;
        public UCSituazioneMagazzino(SituazioneMagazzinoVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            DataContext = model;
            // The article search binds to the model's Cra, not to the model itself, so it gets bridator
            // own context.
            RicercaArticolo.DataContext = this.model.Cra;
            RicercaArticolo.AggiornaDataContext();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Focus is set in Loaded rather than in the constructor, because the element must be
            // in the visual tree to take focus.
            txtEsercizio.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // The page is closed by its key through InfoGlobali, not by this control.
            InfoGlobali.ChiudiPagina("SituazioneMagazzino");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.Stampa();
        }

        private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            cmbUM.IsEnabled = true;
            switch (model.StampaTipoStampa)
            {
                case "Q":
                    cmbTipoQuantita.IsEnabled = true;
                    cmbTipoValore.IsEnabled = false;
                    ckbSenzaPrezzo.IsEnabled = false;
                    break;
                case "V":
                    cmbTipoQuantita.IsEnabled = false;
                    cmbTipoValore.IsEnabled = true;
                    ckbSenzaPrezzo.IsEnabled = true;
                    break;
                case "I":
                case "P":
                    model.StampaswUM = false;
                    cmbUM.IsEnabled = false;
                    ckbSenzaPrezzo.IsEnabled = false;
                    break;
            }
        }
    }
}
