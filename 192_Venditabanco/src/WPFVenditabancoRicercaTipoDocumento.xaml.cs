/*
 * Modal picker over model.ListaDocumentiMagazzino. Ok and double click both go through
 * SelezionaDocumenti, while Esci closes the window without touching the model.
 */
using LibreriaMagazzino.Model;
using System.Windows;
using Venditabanco.VVModel;

namespace Venditabanco
{
    public partial class WPFVenditabancoRicercaTipoDocumento : Window
    {
        VenditabancoVVM model = null;
        public WPFVenditabancoRicercaTipoDocumento()
        {
        }
        public WPFVenditabancoRicercaTipoDocumento(VenditabancoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this;
        }
        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            lstDocumenti.ItemsSource = model.ListaDocumentiMagazzino;
        }
        public void ShowDialog()
        {
            base.ShowDialog();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            SelezionaDocumenti();
        }

        private void lstDocumenti_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            SelezionaDocumenti();
        }
        /// <summary>
        /// Without a selection nothing happens and the window stays open.
        /// DocumentoMagazzinoCorrente is assigned before ImpostaDocumento runs, so that call works
        /// on the chosen document. Setting DialogResult to true then closes the modal window.
        /// </summary>
        private void SelezionaDocumenti()
        {
            if (lstDocumenti.SelectedItem == null) return;
            model.DocumentoMagazzinoCorrente = lstDocumenti.SelectedItem as Documentimagazzino;
            model.ImpostaDocumento();
            DialogResult = true;
            this.Close();
        }
    }
}
