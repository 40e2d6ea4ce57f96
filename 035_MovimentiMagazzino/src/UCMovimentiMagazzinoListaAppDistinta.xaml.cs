/*
 * Code-behind for a distinta view whose buttons forward to MovimentiMagazzinoVVM: one loads data
 * with CaricaDistinta, one prints with StampaDistinta and one exits. The model is passed in and
 * used as DataContext, and no back reference is stored on it.
 */
using MovimentiMagazzino.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace MovimentiMagazzino
{
    public partial class UCMovimentiMagazzinoListaAppDistinta : UserControl
    {
        
        private MovimentiMagazzinoVVM model = null;

        public UCMovimentiMagazzinoListaAppDistinta()
        {
        }

        public UCMovimentiMagazzinoListaAppDistinta(MovimentiMagazzinoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            
        }

        /// <summary>
        /// Uses the same exit method as the incassi list, EsciPageElencoMovimentiAppIncasso.
        /// </summary>
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageElencoMovimentiAppIncasso();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
        }

        private void btnCarica_Click(object sender, RoutedEventArgs e)
        {
            model.CaricaDistinta();
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.StampaDistinta();
        }
    }
}
