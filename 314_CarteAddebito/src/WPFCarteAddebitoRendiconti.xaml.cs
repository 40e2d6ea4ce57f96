/*
 * Dialog for choosing a report type and its filters, working on the CarteAddebitoVVM the caller
 * passes in, which is also the binding source. When the report-type combo loses focus, the
 * selected TipoStampa code decides which filter controls are enabled: the code text box, the debit
 * combo and the state combo. OK closes with DialogResult true, and Annulla closes without setting
 * it.
 */
using System;
using System.Windows;
using CarteAddebito.VVModel;
using System.Windows.Controls;
using Libreria;

namespace CarteAddebito
{
    /// <summary>
    /// Logica di interazione per WPFCarteAddebitoRendiconti.xaml
    /// </summary>
    public partial class WPFCarteAddebitoRendiconti : Window
    {

        CarteAddebitoVVM model = null;

        public WPFCarteAddebitoRendiconti()
        {
            InitializeComponent();
        }

        /// <summary>
        /// The model also becomes the DataContext, so the window's bindings edit the same object
        /// the caller keeps and reads after the dialog closes.
        /// </summary>
        public WPFCarteAddebitoRendiconti(CarteAddebitoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            cmbTipoStampa.Focus();
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            this.DialogResult = true;
            this.Close();
        }

        private void btnAnnulla_Click(object sender, RoutedEventArgs e)
        {
            // Closing without setting DialogResult makes ShowDialog return false.
            this.Close();
        }

        private void cmbTipoStampa_LostFocus(object sender, RoutedEventArgs e)
        {
            // With no report type selected yet, the controls keep whatever enabled state they
            // already have.
            if (model.TipoStampa == null)
                return;

            // A code not listed here falls to default and leaves the three controls unchanged.
            switch(model.TipoStampa.Codice)
            {
                //Movimenti carta del giorno corrente
                case "C":
                    // A report on the current day's movements takes none of these filters, so all
                    // three are disabled.
                    txtCodice.IsEnabled = false;
                    cmbAddebito.IsEnabled = false;
                    cmbStato.IsEnabled = false;
                    break;
                //Stato carte
                case "S":
                    txtCodice.IsEnabled = true;
                    cmbAddebito.IsEnabled = true;
                    cmbStato.IsEnabled = true;
                    break;
                //Carta di credito
                case "D":
                    txtCodice.IsEnabled = true;
                    cmbAddebito.IsEnabled = true;
                    cmbStato.IsEnabled = true;

                    if (InfoGlobali.ModalitaDebug)
                        if (DateTime.Today.Year == 2018 && DateTime.Today.Month == 2)
                        {
                            model.DataInizio = new DateTime(2018, 2, 21);
                            model.DataFine = DateTime.Today;
                        }
                    break;
                //Postepay
                case "P":
                // 'P' and 'A' share one branch, in which only the card code stays editable.
                case "A":
                    txtCodice.IsEnabled = true;
                    cmbAddebito.IsEnabled = false;
                    cmbStato.IsEnabled = false;
                    break;
                default:
                    break;


            }
        }
    }
}
