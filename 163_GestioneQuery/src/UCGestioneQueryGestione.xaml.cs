/*
 * Runs a loaded query: shows its parameter fields and the result grid, and forwards run, export,
 * edit, delete and rename to GestioneQueryVVM.
 */
using Controlli;
using System.Windows;
using System.Windows.Controls;

namespace GestioneQuery
{
    /// <summary>
    /// Logica di interazione per UCGestioneQueryGestione.xaml
    /// </summary>
    public partial class UCGestioneQueryGestione : UserControl
    {
        private VVModel.GestioneQueryVVM model = null;

        public UCGestioneQueryGestione()
        {
            InitializeComponent();
        }

        public UCGestioneQueryGestione(VVModel.GestioneQueryVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;

            // The view model fills this grid in EseguiQuery and reads UCQuery for the parameter
            // fields and the export headings, so both links are set here.
            model.dataGrid = dataGrid;
            Libreria.InfoPage.ImpostaDimensioniSchermo(this);

            model.UCQuery = this;

            // DocumentoCorrente must already be set, as CaricaQuery does before the page change;
            // when the formula's licence is null, the rename and delete buttons are hidden.
            if (model.DocumentoCorrente.LicenzaUso == null)
            {
                btnRinomina.Visibility = Visibility.Collapsed;
                btnCancella.Visibility = Visibility.Collapsed;
            }

        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("GestioneQuery");
        }

        private void btnEsegui_Click(object sender, RoutedEventArgs e)
        {
            model.EseguiQuery();
        }

        private void btnEsporta_Click(object sender, RoutedEventArgs e)
        {
             model.Esporta();
        }
        private void btnModifica_Click(object sender, RoutedEventArgs e)
        {
            model.Modifica();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Editing the query text is offered only in debug mode.
            if (!Libreria.InfoGlobali.ModalitaDebug) btnModifica.Visibility = Visibility.Collapsed;
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaQuery();
        }

        private void btnRinomina_Click(object sender, RoutedEventArgs e)
        {
            model.RinominaQuery();
        }
    }
}
