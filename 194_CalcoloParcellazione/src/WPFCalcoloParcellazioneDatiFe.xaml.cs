/*
 * Dialog for the current fee's electronic-invoice data, bound to the shared view model. OK closes
 * it with a true result, and the section choice switches three reference fields on or off.
 */
using CalcoloParcellazione.DataAccess;
using CalcoloParcellazione.VVModel;
using CodiceNumerazione = Libreria.Varie;
using System.Windows;
using System.Windows.Controls;

namespace CalcoloParcellazione
{
    public partial class WPFCalcoloParcellazioneDatiFe : Window
    {
        CalcoloParcellazioneVVM model = null;

        public WPFCalcoloParcellazioneDatiFe()
        {
            this.InitializeComponent();
        }

        public WPFCalcoloParcellazioneDatiFe(CalcoloParcellazioneVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            this.DialogResult = true;
            this.Close();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            // Focus goes to the reference field once the window is loaded, so typing can start
            // there.
            this.txtRiferimento.Focus();
        }

        private void cmbSezione_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // With no DatiFeDoc nothing changes, and the fields keep their current enabled state.
            if (model.ParcellaCorrente.DatiFeDoc != null)
            {
                // The check reads Sezione from the model, not from the combo box. Only "BO"
                // disables the commessa, CUP and CIG fields, and any other section enables them
                // again.
                if (model.ParcellaCorrente.DatiFeDoc.Sezione == "BO")
                {
                    this.txtCommessaConvenzione.IsEnabled = false;
                    this.txtCUP.IsEnabled = false;
                    this.txtCIG.IsEnabled = false;
                }
                else
                {
                    this.txtCommessaConvenzione.IsEnabled = true;
                    this.txtCUP.IsEnabled = true;
                    this.txtCIG.IsEnabled = true;
                }
            }
        }
    }
}
