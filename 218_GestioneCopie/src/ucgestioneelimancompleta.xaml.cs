/*
 * Code-behind for the deletion control, bound to the shared GestioneCopieVVM. The buttons close
 * the page, choose a directory, or run EseguiEliminazione on a BackgroundWorker, and the operation
 * combo asks the model to switch control.
 */
using System.Windows;
using System.Windows.Controls;
using GestioneCopie.Model;
using GestioneCopie.VVModel;
using System.ComponentModel;
using Libreria;

namespace GestioneCopie
{
    /// <summary>
    /// Logica di interazione per ucgestionecopieeliminazione.xaml
    /// </summary>
    public partial class UCGestioneCopieEliminazione : UserControl
    {
        GestioneCopieVVM model = null;
        private BackgroundWorker _worker;

        public UCGestioneCopieEliminazione(GestioneCopieVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("GestioneCopie");
        }

        private void btnDirectory_Click(object sender, RoutedEventArgs e)
        {
            model.SceltaDirectory();
        }

        private void btnEsegui_Click(object sender, RoutedEventArgs e)
        {
            _worker = new BackgroundWorker();
            _worker.DoWork += (s, args) =>
            {
                model.EseguiEliminazione();
            };

            _worker.RunWorkerCompleted += (s, args) =>
            {
                model.Abilitato = true;
            };
            // Abilitato is cleared just after the worker starts and is restored only in
            // RunWorkerCompleted, so the bound controls stay disabled for the whole deletion, even
            // one that throws.
            _worker.RunWorkerAsync();
            model.Abilitato = false;
            return;
        }

        private void cmbTipiOperazione_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.CambiaUC();
        }
    }
}
