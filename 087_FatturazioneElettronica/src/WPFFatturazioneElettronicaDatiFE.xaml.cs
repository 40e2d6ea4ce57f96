/*
 * Editor for FE data and its per-document entries, bound to the supplied view model. Each button
 * forwards to one model method. Creating an entry, or editing one by double-click, moves focus to
 * the section combo, and the section choice switches three fields on or off.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Libreria;
using System.Windows.Threading;
using FatturazioneElettronica.VVModel;

namespace FatturazioneElettronica
{
    /// <summary>
    /// Interaction logic for WPFFatturazioneElettronicaDatiFE.xaml
    /// </summary>
    public partial class WPFFatturazioneElettronicaDatiFE : Window
    {
        private FatturazioneElettronicaVVM model;

        public WPFFatturazioneElettronicaDatiFE()
        {

        }

        public WPFFatturazioneElettronicaDatiFE(FatturazioneElettronicaVVM model)
        {
            InitializeComponent();

            this.model = model;

            DataContext = model;

            WindowStartupLocation = WindowStartupLocation.CenterOwner;
        }


        private void OK_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }

        private void btnAggiornaDatiFe_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaDatiFe();
        }

        private void btnAllegatiDatiFe_Click(object sender, RoutedEventArgs e)
        {
            model.AllegatiFE();
        }

        private void btnNuovoDatiFeDoc_Click(object sender, RoutedEventArgs e)
        {
            // Focus goes to the section combo after the model prepares the new entry, so input
            // starts there.
            model.NuovoFeDoc();
            cmbSezione.Focus();
        }

        private void btnAggiornaDatiFeDoc_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaFeDoc();
        }

        private void lstFeDoc_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // The selected list item is passed as is; SelectedItem is null when nothing is
            // selected.
            model.ModificaFeDoc(lstFeDoc.SelectedItem);
            cmbSezione.Focus();
        }

        private void btnCancellaDatiFeDoc_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaFeDoc();
        }

        private void cmbSezione_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // The section is read from the model's DatiFeDoc, not from the event arguments; with
            // no current entry nothing changes.
            if (model.DatiFeDoc is not null)
            {
                // Example: section "BO" disables the convention, CUP and CIG boxes; any other
                // value enables them again.
                if (model.DatiFeDoc.Sezione == "BO")
                {
                    txtCommessaConvenzione.IsEnabled = false;
                    txtCUP.IsEnabled = false;
                    txtCIG.IsEnabled = false;
                }
                else
                {
                    txtCommessaConvenzione.IsEnabled = true;
                    txtCUP.IsEnabled = true;
                    txtCIG.IsEnabled = true;
                }
            }
        }
    }
}
