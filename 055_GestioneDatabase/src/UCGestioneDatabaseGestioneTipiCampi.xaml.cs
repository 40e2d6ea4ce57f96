/*
 * Edit page for field types, bound to the shared model after the model has loaded the list of
 * types. Save, delete and exit are all handed to the model, which holds the selected type.
 */
using GestioneDatabase.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace GestioneDatabase
{
    public partial class UCGestioneDatabaseGestioneTipiCampi : UserControl
    {
        GestioneDatabaseVVM model = null;
        public UCGestioneDatabaseGestioneTipiCampi()
        {
            InitializeComponent();
        }
        public UCGestioneDatabaseGestioneTipiCampi(GestioneDatabaseVVM model)
        {
            InitializeComponent();
            this.model= model;
            this.model.GetTipiCampi();
            this.DataContext = model;
        }
        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            this.model.AggiornaTipiCampi();
        }
        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            this.model.CancellaTipiCampi();
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.model.EsciPageGestioneTipiCampi();
        }
    }
}
