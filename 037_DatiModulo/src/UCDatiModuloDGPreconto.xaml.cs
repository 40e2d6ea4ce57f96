/*
 * Translation view that binds to the shared view model and passes each event on to it. Language
 * selection, update, delete and exit all call model methods, so the view keeps no state of its
 * own.
 */
using DatiModulo.DataAccess;
using DatiModulo.VVModel;
using Controlli;
using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace DatiModulo
{
    /// <summary>
    /// Interaction logic for UCDatiModuloDGPreconto.xaml
    /// </summary>
    public partial class UCDatiModuloDGPreconto : UserControl
    {
        private DatiModuloVVM model = null;
        public UCDatiModuloDGPreconto()
        {
            InitializeComponent();
        }
        public UCDatiModuloDGPreconto(DatiModuloVVM model)
        {
            InitializeComponent();
            this.model = model;           
            this.DataContext = model;
        }

        /// <summary>
        /// Reached through the control's ElementoEventArgs event; the chosen language is read by
        /// the model, not from e.
        /// </summary>
        private void SelezionaLingua(object sender, ElementoEventArgs e)
        {
            model.SelezioneLingua();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Unlike the other views, exit does not close the page by name; it hands over the
            // stack of views that Page1 fills.
            Libreria.InfoPage.EsciPage(model.ListaUC);
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaTraduzioni();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaTraduzioni();
        }
    }
}
