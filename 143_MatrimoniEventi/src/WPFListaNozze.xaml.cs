/*
 * Dialog for editing the wedding list data passed in; ShowDialog centres it on its owner and
 * returns esito. Either button closes the dialog only when chkDati finds both a document type and
 * a payment type set. Otherwise a message is shown and the dialog stays open.
 */
using System.Windows;
using System.Windows.Controls;

namespace MatrimoniEventi
{
    /// <summary>
    /// Logica di interazione per WPFListaNozze.xaml
    /// </summary>
    public partial class WPFListaNozze : Window
    {
        /// <summary>
        /// Not reset when the dialog is shown. Closing through the window frame returns the value
        /// set by the last button press, or false if no button was pressed.
        /// </summary>
        private bool esito;
        private MatrimoniEventi.Model.DatiListaNozze dati;

        public WPFListaNozze( MatrimoniEventi.Model.DatiListaNozze dati)
        {
            InitializeComponent();
            this.dati = dati;
            this.DataContext = dati;
        }

        public bool ShowDialog()
        {
            this.WindowStartupLocation = WindowStartupLocation.CenterOwner;
            base.ShowDialog();
            return esito;
        }
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            esito = true;
            if (chkDati())
                this.Close();
        }

        /// <summary>
        /// An empty document type or a null payment type fails the check.
        /// </summary>
        private bool chkDati()
        {
            if (string.IsNullOrEmpty(dati.ListaNozzeTipoDocumento) || !dati.ListaNozzeTipoPagamento.HasValue)
            {
                MessageBox.Show("Impostare tipo documento e pagamento");
                return false;
            }
            return true;
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            esito = false;
            if (chkDati())
                this.Close();

        }

      
    }
}
