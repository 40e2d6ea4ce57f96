/*
 * List of licences, sharing the view model and its control stack with the other controls. A double
 * click stores the chosen licence as the model's current licence and opens the detail control over
 * the same model.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Ink;
using System.Windows.Input;
using AbilitazioneSoftware.VVModel;
using AbilitazioneSoftware.Model;
using Controlli;
using Libreria;

namespace AbilitazioneSoftware
{
    /// <summary>
    /// Lista delle Licenze, si apre alla doppia click
    /// </summary>
    public partial class UCGestioneLicenze : UserControl
    {
        /******* Inizio Metodi Pubblici *******/

        public UCGestioneLicenze()
        {
            
        }

        AbilitazioneSoftwareVVM model = null;
        public UCGestioneLicenze(AbilitazioneSoftwareVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        /******* Fine Metodi Pubblici *******/

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoPage.EsciPage(model.ListaUC);
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.NuovaLicenza();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView1.SelectedItem == null) return;
            // LicenzaCorrente must be set before the detail control is opened, because that
            // control works on the current licence.
            model.LicenzaCorrente = listView1.SelectedItem as Licenze;
            Libreria.InfoPage.VediPage<UCGestioneLicenza>(model.ListaUC, model);
        }
    }
}
