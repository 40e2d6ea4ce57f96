/*
 * Code-behind for the detail control of one authorization. It enables the cbCodifica combo only
 * for the flag combination tested in AbilitaCodificaCovid, checking again on load, on click and on
 * focus loss. The SR41 button may offer a save before handing over to the view model.
 */
using System.Windows;
using System.Windows.Controls;
using Libreria;

namespace AutorizzazioniCIG
{
    public partial class UCAutorizzazioniCIGDettaglio : UserControl
    {
        // VIEWMODEL
        AutorizzazioniCIG.VVModel.AutorizzazioniCIGVVM model = null;

        #region COSTRUTTORI

        public UCAutorizzazioniCIGDettaglio()
        {
            InitializeComponent();
        }
        public UCAutorizzazioniCIGDettaglio(AutorizzazioniCIG.VVModel.AutorizzazioniCIGVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        #endregion

        #region EVENTI

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            AbilitaCodificaCovid();

            txtNumeroAutorizzazione.Focus();
        }

        #endregion

        private void CheckBox_LostFocus(object sender, RoutedEventArgs e)
        {
            AbilitaCodificaCovid();
        }
        /// <summary>
        /// Enables the combo when swCovid19 is true and swPagamentoDiretto is null or false, so
        /// swCovid19 true with swPagamentoDiretto true disables it. With no current authorization
        /// it returns and leaves the enabled state as it was.
        /// </summary>
        private void AbilitaCodificaCovid()
        {
            if (model.AutorizzazioneCIGCorrente is null)
                return;

            if (model.AutorizzazioneCIGCorrente.swCovid19 == true && (model.AutorizzazioneCIGCorrente.swPagamentoDiretto == null || model.AutorizzazioneCIGCorrente.swPagamentoDiretto == false))
                cbCodifica.IsEnabled = true;
            else
                cbCodifica.IsEnabled = false;
        }

        private void checkBox1_Click(object sender, RoutedEventArgs e)
        {
            AbilitaCodificaCovid();
        }

        private void SR41_Click(object sender, RoutedEventArgs e)
        {
            // The prompt appears only for request code T with an authorization number of exactly
            // 16 characters. Cancel stops everything, Yes saves through Aggiorna first, and No
            // skips the save; after Yes or No the handler continues to GestioneSR41.
            if (model.TipoRichiestaCorrente.Codice == "T" && !string.IsNullOrEmpty(model.AutorizzazioneCIGCorrente.NumeroAutorizzazione) && model.AutorizzazioneCIGCorrente.NumeroAutorizzazione.Length == 16)
            {
                MessageBoxResult dr = MessageBox.Show("Salvo i dati del ticket?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNoCancel, MessageBoxImage.Question, MessageBoxResult.Yes);
                if (dr == MessageBoxResult.Cancel)
                    return;
                if (dr == MessageBoxResult.Yes)
                    model.Aggiorna();
            }

            model.GestioneSR41();
        }
    }
}
