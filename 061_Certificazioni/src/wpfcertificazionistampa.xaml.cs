/*
 * Print dialog bound to the shared CertificazioniVVM model. Both OK and Cancel just close the
 * window.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli;

namespace Certificazioni
{
    public partial class WPFCertificazioniStampa : Window
    {
        // Modello della vista a cui delegare la gestione degli eventi e dei comandi dalla UI
        private Certificazioni.VVModel.CertificazioniVVM model = null;
        // ----------------------------------
        // Costruttore
        // ----------------------------------
        public WPFCertificazioniStampa(Certificazioni.VVModel.CertificazioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        // ----------------------------------
        // Gestione eventi
        // ----------------------------------
        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        /// <summary>
        /// Same as OK: it closes without setting DialogResult, so that value cannot tell the two
        /// buttons apart.
        /// </summary>
        private void btnAnnulla_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }
    }
}
