/*
 * Code-behind for a control that shares one GestioneCopieVVM with its sibling controls and
 * forwards every action to it. The buttons close the page, choose a directory, or run
 * EseguiAltreCopie on a BackgroundWorker with either "C" or "R", and changing the operation combo
 * asks the model to switch control. While a worker runs, Abilitato is false, and it goes back to
 * true when the worker completes. On load the copy switches, file name and percentage are reset
 * before the documents option is checked against module rules.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using GestioneCopie.Model;
using GestioneCopie.VVModel;
using System.ComponentModel;
using Libreria;
using LibreriaWS.WSAttivazioni;

namespace GestioneCopie
{
    /// <summary>
    /// Logica di interazione per ucgestionealtrecopie.xaml
    /// </summary>
    public partial class UCGestioneAltreCopie : UserControl
    {
        GestioneCopieVVM model = null;
        private BackgroundWorker _worker;

        public UCGestioneAltreCopie(GestioneCopieVVM model)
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
                model.EseguiAltreCopie("C");
            };

            _worker.RunWorkerCompleted += (s, args) =>
            {
                model.Abilitato = true;
            };
            // The worker is started first and Abilitato is cleared right after on the UI thread;
            // only RunWorkerCompleted sets it back, so a failed run still re-enables the controls.
            _worker.RunWorkerAsync();
            model.Abilitato = false;
            return;

        }

        private void cmbTipiOperazione_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.CambiaUC();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.VisibilitaBarra = Visibility.Hidden;
            model.swCopiaStampe = true;
            model.swCopiaFormulario = true;
            model.swCopiaTelematici = true;
            model.swCopiaDocumenti = true;
            model.NomeFileCopia = string.Empty;
            model.PercentualeCopia = 0;
            // A null activation result counts as false. The documents option is hidden unless
            // module 2 is active today and the user's module is 2, or the user's module is 6. For
            // example, module 6 keeps it shown, module 2 without activation hides it, and module 3
            // hides it.
            if ((!Libreria.Varie.controlloattivazionemodulo(2, DateTime.Today).GetValueOrDefault() || InfoGlobali.ModuloUtente != 2) && !(InfoGlobali.ModuloUtente == 6))
            {
                cbDocumenti.Visibility = Visibility.Hidden;
                // The switch is cleared as well as the checkbox being hidden, so a later copy
                // skips documents even though the switch was set to true a few lines above.
                model.swCopiaDocumenti = false;
            }
        }

        private void btnRipristino_Click(object sender, RoutedEventArgs e)
        {
            // Same flow as the copy button, but it passes "R" to EseguiAltreCopie instead of "C".
            _worker = new BackgroundWorker();
            _worker.DoWork += (s, args) =>
            {
                model.EseguiAltreCopie("R");
            };

            _worker.RunWorkerCompleted += (s, args) =>
            {
                model.Abilitato = true;
            };
            _worker.RunWorkerAsync();
            model.Abilitato = false;
            return;
        }
    }
}
