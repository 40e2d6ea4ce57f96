using MovimentiMagazzino.Model;
using MovimentiMagazzino.VVModel;
using Microsoft.VisualBasic;
using System.Windows;

namespace MovimentiMagazzino
{
    /// <summary>
    /// Interaction logic for wpfmovimentimagazzinogestionedestinazione.xaml
    /// </summary>
    public partial class WPFMovimentiMagazzinoGestioneDestinazione : Window
    {
        private MovimentiMagazzinoVVM model = null;
        public WPFMovimentiMagazzinoGestioneDestinazione()
        {
        }
        /// <summary>
        /// Builds the dialog over the shared model. The address control's combo lists are filled
        /// before bridator DataContext is set, so the current record's values can match the items.
        /// </summary>
        public WPFMovimentiMagazzinoGestioneDestinazione(MovimentiMagazzinoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            this.UCAnagraficaPgr.CmbComuneLegale.ItemsSource = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni;
            UCAnagraficaPgr.CmbTipoindirizzo.ItemsSource = this.model.ListaTipiIndirizzi;
            UCAnagraficaPgr.CmbCittadinanza.ItemsSource = GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetNazioni();
            // The address control edits model.AnagraficaCorrente, not the window's model, so bridator
            // edits land on that record.
            UCAnagraficaPgr.DataContext = model.AnagraficaCorrente;
        }

        /// <summary>
        /// Puts the caret in the company-name field so typing can start at once.
        /// </summary>
        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            this.UCAnagraficaPgr.TxtRagionprinevane.Focus();
        }
        /// <summary>
        /// Only Ok calls AggiornaDestinazione. Closing with Esci or the window frame leaves the
        /// destination as edited but never applied.
        /// </summary>
        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaDestinazione();
            
            this.Close();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }



    }
}
