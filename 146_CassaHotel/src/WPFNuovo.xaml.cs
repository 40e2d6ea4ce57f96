/*
 * Asks which document type a new document should use, stores the choice in the shared model's
 * TipoDocumentoCorrente, and sets DialogResult to true once a type is confirmed with OK or a
 * double-click.
 */
using CassaHotel.VVModel;
using System.Linq;
using System.Windows;

namespace CassaHotel
{
    /// <summary>
    /// Logica di interazione per WPFCassaHotelNuovo.xaml
    /// </summary>
    public partial class WPFCassaHotelNuovo : Window
    {
        private CassaHotelVVM model = null;
        public WPFCassaHotelNuovo()
        {
            InitializeComponent();
        }

        public WPFCassaHotelNuovo(CassaHotelVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;

            // Preselects the type with code "RF"; if the list has none it stays null, and OK is
            // ignored while it remains null.
            this.model.TipoDocumentoCorrente = this.model.ListaTipiDocumentoNuovi.FirstOrDefault(x => x.Codice == "RF");

        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            if (this.model.TipoDocumentoCorrente == null) return;
            this.DialogResult = true;
            // The list control is disposed on the OK, double-click and Esci paths before the
            // window is left.
            this.lvrTipoDocumento.Dispose();
            this.Close();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            // Clears the list filter and scrolls the preselected type into view so it is visible
            // when the window opens.
            this.lvrTipoDocumento.SettaFiltro("", "Codice");
            if (this.model.TipoDocumentoCorrente != null) this.lvrTipoDocumento.ScrollIntoView(this.model.TipoDocumentoCorrente);
            this.lvrTipoDocumento.Focus();
        }

        private void lvrTipoDocumento_MouseDoubleClick(object sender, Controlli.ElementoEventArgs e)
        {
            if (this.lvrTipoDocumento.SelectedItem == null) return;
            this.model.TipoDocumentoCorrente = this.lvrTipoDocumento.SelectedItem as Libreria.GestioneTabelle.Tabelle;
            this.DialogResult = true;
            this.lvrTipoDocumento.Dispose();
            this.Close();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.lvrTipoDocumento.Dispose();
        }
    }
}
