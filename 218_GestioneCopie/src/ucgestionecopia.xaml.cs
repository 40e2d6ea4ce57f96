/*
 * Code-behind for the main copy control, bound to the shared GestioneCopieVVM. Its buttons close
 * the page, choose a directory, or run EseguiCopia on a BackgroundWorker, and the operation combo
 * asks the model to switch control.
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
    /// Logica di interazione per ucgestionecopie.xaml
    /// </summary>
    public partial class UCGestioneCopie : UserControl
    {
        GestioneCopieVVM model = null;
        private BackgroundWorker _worker;

        public UCGestioneCopie(GestioneCopieVVM model)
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
                model.EseguiCopia();
            };

            _worker.RunWorkerCompleted += (s, args) =>
            {
                model.Abilitato = true;
            };
            // Abilitato stays false from here until RunWorkerCompleted sets it back to true, so
            // the bound controls stay disabled for the whole copy, including one that ends in an
            // exception.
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
