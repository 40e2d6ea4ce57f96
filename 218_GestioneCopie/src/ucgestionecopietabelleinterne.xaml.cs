/*
 * Hosts the copy-management commands for internal tables on top of a view-model passed in by the
 * caller, which also serves as the binding source. The run button performs the model's table
 * recovery on a background worker and sets the model's Abilitato flag to false while it runs, so
 * the UI thread stays responsive. The close button shuts the GestioneCopie page, and
 * operation-type selection changes go to the model.
 */
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;
using Libreria;
using GestioneCopie.VVModel;

namespace GestioneCopie
{
    /// <summary>
    /// Logica di interazione per UCGestioneCopieTabelleInterne.xaml
    /// </summary>
    public partial class UCGestioneCopieTabelleInterne : UserControl
    {
        private GestioneCopieVVM model = null;

        BackgroundWorker _worker;

        public UCGestioneCopieTabelleInterne(GestioneCopieVVM model)
        {
            InitializeComponent();

            this.model = model;

            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("GestioneCopie");
        }

        private void btnEsegui_Click(object sender, RoutedEventArgs e)
        {
            // A new worker is created on each click, so its handlers belong to that run only.
            _worker = new BackgroundWorker();

            // Define the event handlers.
            _worker.DoWork += (object s, DoWorkEventArgs args) =>
            {
                model.EseguiRecuperoTabelle();
            };
            _worker.RunWorkerCompleted += (object s, RunWorkerCompletedEventArgs args) =>
            {
                // RunWorkerCompleted fires even when the work throws, so Abilitato is set back to
                // true after a failure as well.
                model.Abilitato = true;
            };

            // Start the asynchronous operation.
            _worker.RunWorkerAsync();

            // disabilito i comandi
            model.Abilitato = false;
        }

        private void cmbTipiOperazione_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.CambiaUC();
        }
    }
}
