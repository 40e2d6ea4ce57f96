/*
 * Code-behind for a WPF panel bound to a shared GestioneCopieVVM. Esegui runs EseguiPatch on a
 * BackgroundWorker while model.Abilitato is false. Two handlers check or uncheck every database in
 * model.ListaDatabase.
 */
using GestioneAnagrafica;
using Controlli;
using Libreria;
using System.Windows;
using System.Windows.Controls;
using GestioneCopie.VVModel;

namespace GestioneCopie
{
    /// <summary>
    /// Interaction logic for UCGestioneCopiePatches.xaml
    /// </summary>
    public partial class UCGestioneCopiePatches : UserControl
    {
        GestioneCopieVVM model = null;

        public UCGestioneCopiePatches(GestioneCopieVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("GestioneCopie");
        }

        System.ComponentModel.BackgroundWorker _worker;
        private void btnEsegui_Click(object sender, RoutedEventArgs e)
        {
            // Same pattern as the other panels. The work runs off the UI thread, and Abilitato is
            // cleared right after the start. RunWorkerCompleted sets it back on the UI thread
            // after this handler returns, even if EseguiPatch throws.
            _worker = new System.ComponentModel.BackgroundWorker();

            _worker.DoWork += delegate (object s, System.ComponentModel.DoWorkEventArgs args)
            {
                model.EseguiPatch();
            };
            _worker.RunWorkerCompleted += delegate (object s, System.ComponentModel.RunWorkerCompletedEventArgs args)
            {
                model.Abilitato = true;
            };
            _worker.RunWorkerAsync();
            model.Abilitato = false;
        }

        private void cmbTipiOperazione_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.CambiaUC();
        }

        private void DeselezionaTutto(object sender, RoutedEventArgs e)
        {
            // With no list loaded the handler does nothing. Otherwise it walks the source
            // collection, so items a view filter hides are changed too.
            if (model.ListaDatabase != null)
                foreach (Model.Database item in model.ListaDatabase)
                    item.Selezionato = false;
        }

        private void SelezionaTutto(object sender, RoutedEventArgs e)
        {
            if (model.ListaDatabase != null)
                foreach (Model.Database item in model.ListaDatabase)
                    item.Selezionato = true;
        }
    }
}
