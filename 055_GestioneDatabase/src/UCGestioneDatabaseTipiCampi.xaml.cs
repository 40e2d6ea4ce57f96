/*
 * List page of field types bound to the shared model. The list is loaded by the model first.
 * Selecting a type by button or double-click stores it as the model's current type and then opens
 * its edit page.
 */
using GestioneDatabase.Model;
using GestioneDatabase.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace GestioneDatabase
{
    public partial class UCGestioneDatabaseTipiCampi : UserControl
    {
        GestioneDatabaseVVM model = null;

        public UCGestioneDatabaseTipiCampi()
        {
            InitializeComponent();
        }

        public UCGestioneDatabaseTipiCampi(GestioneDatabaseVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.model.GetTipiCampi();
            this.DataContext = model;
        }
        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            this.model.AggiungiTipiCampi();
        }

        private void btnModifica_Click(object sender, RoutedEventArgs e)
        {
            // If no row is selected, the cast of null gives null and the edit page opens with no
            // current type.
            model.TipoCampoCorrente = (TipiCampi)this.lstVTC.SelectedItem;
            model.VediPageGestioneTipiCampi();
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.model.EsciPageGestioneTipiCampi();
        }

        /// <summary>
        /// Does the same as the edit button.
        /// </summary>
        private void lstVTC_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.TipoCampoCorrente = (TipiCampi)this.lstVTC.SelectedItem;
            model.VediPageGestioneTipiCampi();
        }
    }
}
