/*
 * Filter view of the check. Visualizza loads the notes for the chosen supplier and document type,
 * Controllo opens the check of the selected rows, and Esci closes the page by its name. All the
 * work is done in the shared view model.
 */
using Controlloricezionefatture.DataAccess;
using Controlloricezionefatture.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Controlloricezionefatture
{
    public partial class UCControlloricezionefatture : UserControl
    {
        ControlloricezionefattureVVM model = null;
        /// <summary>
        /// Binds the shared view model so the filter fields, combos and list read and write bridator
        /// properties directly.
        /// </summary>
        public UCControlloricezionefatture(ControlloricezionefattureVVM model)
        {
            InitializeComponent();

            this.model = model;
            DataContext = model;            
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("Controlloricezionefatture");
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {

        }
        private void btnVisualizza_Click(object sender, RoutedEventArgs e)
        {
            // The view model checks that a supplier and a document type are chosen, shows its own
            // message and leaves the list unchanged when either is missing.
            model.LeggiMovimenti();
        }
        private void btnControllo_Click(object sender, RoutedEventArgs e)
        {
            // Does nothing before Visualizza has loaded a list, and otherwise needs at least one
            // selected row.
            model.ControlloDDT();
        }
    }
}
