/*
 * Code-behind for the sanitation screen. It binds to the shared HACCPVVM and registers itself as
 * model.UCHSAN. Choosing a room loads it through CaricaLocaleSanificare, and the update and print
 * handlers then act on what the model holds.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli;
using Libreria;

namespace HACCP
{
    public partial class UCHACCPSanificazioni : UserControl
    {
        HACCP.VVModel.HACCPVVM model = null;
        public UCHACCPSanificazioni()
        {
        }
        public UCHACCPSanificazioni(HACCP.VVModel.HACCPVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            this.model.UCHSAN = this;
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("HACCP");
        }
        private void SceltaLocale(object sender, RoutedEventArgs e)
        {
            // Takes nothing from the event; the model reads the chosen room from its own bound
            // state.
            this.model.CaricaLocaleSanificare();
        }

        private void AggiornaLocale(object sender, RoutedEventArgs e)
        {
            this.model.AggiornaSanificazione();
        }

        private void StampaLocale(object sender, RoutedEventArgs e)
        {
            this.model.StampaSanificazione();
        }
    }
}
