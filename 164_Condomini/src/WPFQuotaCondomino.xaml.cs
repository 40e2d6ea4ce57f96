/*
 * Dialog that edits the model's QuotaCondominoCorrente entry, binding straight to the shared
 * CondominiVVM. Saving checks that quota id, month and amount are all nonzero before calling the
 * model. Deleting asks for confirmation first. Both actions close the window only after the model
 * call. Leaving the quota box refreshes the quota description once a quota is chosen.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.ComponentModel;
using Libreria;
using Condomini.VVModel;
using Condomini.Model;

namespace Condomini
{
    /// <summary>
    /// Logica di interazione per WPFQuotaCondomino.xaml
    /// </summary>
    public partial class WPFQuotaCondomino : Window
    {
        private CondominiVVM model;
        public event PropertyChangedEventHandler PropertyChanged;

        public WPFQuotaCondomino()
        {
            InitializeComponent();
        }
        public WPFQuotaCondomino(CondominiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            // An entry whose Id is 0 opens with delete disabled, so only entries with a nonzero Id
            // can be deleted from here.
            if (model.QuotaCondominoCorrente.Id == 0)
                btnCancella.IsEnabled = false;
        }

        protected void OnPropertyChanged(String propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            cbrQuota.Focus();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            // If any of the three fields is still 0, the click is ignored and the window stays
            // open for correction.
            if (model.QuotaCondominoCorrente.IdQuota == 0
                || model.QuotaCondominoCorrente.Mese == 0
                || model.QuotaCondominoCorrente.Importo == 0)
                return;
            model.AggiornaQuotaCondomino();
            Close();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            // No is the default result, so only an explicit Yes goes on to delete.
            if (MessageBox.Show("Confermi la cancellazione?",
                                InfoGlobali.TitoloMessaggio,
                                MessageBoxButton.YesNo,
                                MessageBoxImage.Question,
                                MessageBoxResult.No) == MessageBoxResult.No)
                return;
            model.CancellaQuotaCondomino();
            Close();
        }

        private void cbrQuota_LostFocus(object sender, RoutedEventArgs e)
        {
            // With IdQuota 0 no quota is chosen, so there is no description to fetch.
            if (model.QuotaCondominoCorrente.IdQuota != 0)
            {
                model.AggiornaDescrizioneQuota();
            }
        }
    }
}
