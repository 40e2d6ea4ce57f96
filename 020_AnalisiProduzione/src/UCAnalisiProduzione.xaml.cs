/*
 * Shows the production analysis bound to the view model passed in, and lets the user print through
 * that model or close the page.
 */
using System.Windows;
using System.Windows.Controls;

using Libreria;
using Controlli;
using AnalisiProduzione.Model;

namespace AnalisiProduzione
{
    public partial class UCAnalisiProduzione : System.Windows.Controls.UserControl
    {
        private VVModel.AnalisiProduzioneVVM model = null;

        public UCAnalisiProduzione()
        {
            InitializeComponent();
        }

        public UCAnalisiProduzione(VVModel.AnalisiProduzioneVVM model) 
        {
            InitializeComponent(); 
            this.model = model;
            // Bindings in the control resolve against the same view model instance the page
            // shares.
            this.DataContext = model;

            // The cbNascondiRicavo checkbox is made visible only when the license value matches
            // this code.
            if (InfoGlobali.LicenzaUso == "756")
                cbNascondiRicavo.Visibility = Visibility.Visible;
        }

        #region gestione pulsanti

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        { InfoGlobali.ChiudiPagina("AnalisiProduzione"); }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.Stampa();
        }

        #endregion
    }
}
