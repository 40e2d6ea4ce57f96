/*
 * Code-behind for a print-data panel sharing the view-model. On load it stores its Height and sets
 * NumeroRigheDefault from the number of document rows StampaDocumenti gives for the current item's
 * TipoDocumentoStampa; each combo selection change then calls NumeroRighe on the view-model.
 */
using DocumentiMagazzino.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace DocumentiMagazzino
{
    /// <summary>
    /// Interaction logic for UCDocumentiMagazzinoDatiStampa.xaml
    /// </summary>
    public partial class UCDocumentiMagazzinoDatiStampa : UserControl
    {
        DocumentiMagazzinoVVM model = null;

        public UCDocumentiMagazzinoDatiStampa()
        {
        }

        public UCDocumentiMagazzinoDatiStampa(DocumentiMagazzinoVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = this.model;
            
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = this.Height;
            model.NumeroRigheDefault = LibreriaMagazzino.StampaDocumenti.NumeroRighiDocumenti(model.ItemCorrente.TipoDocumentoStampa).Value;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // The recount is left to the view-model; the event arguments are not used.
            model.NumeroRighe();
        }
    }
}
