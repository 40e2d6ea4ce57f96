/*
 * Backs an excise panel that shares the page's view-model as its DataContext. Loading hands the
 * panel's Height to the view-model, the exit button passes control back through EsciPageGestione,
 * and a selection change refills cmbMovimento from one of two view-model lists.
 */
using DocumentiMagazzino.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace DocumentiMagazzino
{
    /// <summary>
    /// Interaction logic for UCDocumentiMagazzinoAccise.xaml
    /// </summary>
    public partial class UCDocumentiMagazzinoAccise : UserControl
    {
        DocumentiMagazzinoVVM model = null;

        public UCDocumentiMagazzinoAccise()
        {
        }

        public UCDocumentiMagazzinoAccise(DocumentiMagazzinoVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = this.model;
            
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Every panel reports bridator own Height so the shared view-model can size the host.
            model.AltezzaPannello = this.Height;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Reads the current item's movement type: "C" binds the load causals, "S" binds the
            // unload causals, and any other value leaves cmbMovimento's previous list in place.
            if((model.ItemCorrente.AcciseTipoMovimento == "C"))
                cmbMovimento.ItemsSource = model.ListaUtfCausaliCarico;

            if((model.ItemCorrente.AcciseTipoMovimento == "S"))
                cmbMovimento.ItemsSource = model.ListaUtfCausaliScarico;
        }
    }
}
