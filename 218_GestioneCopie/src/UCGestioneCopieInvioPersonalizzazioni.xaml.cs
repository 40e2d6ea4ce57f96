/*
 * Code-behind for a WPF panel whose events are forwarded to a GestioneCopieVVM that is also its
 * DataContext, so the XAML bindings and these handlers share the same state. Esegui runs
 * EseguiInvioPersonalizzazioni on a BackgroundWorker and keeps model.Abilitato false until the
 * work ends. Every other handler makes one synchronous model call.
 */
using GestioneAnagrafica;
using Controlli;
using Libreria;
using System.Windows;
using System.Windows.Input;
using System.Windows.Controls;
using GestioneCopie.VVModel;

namespace GestioneCopie
{
    /// <summary>
    /// Interaction logic for UCGestioneCopieInvioPersonalizzazioni.xaml
    /// </summary>
    public partial class UCGestioneCopieInvioPersonalizzazioni : UserControl
    {
        GestioneCopieVVM model = null;

        public UCGestioneCopieInvioPersonalizzazioni(GestioneCopieVVM model)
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
            // A new worker is created on each click and stored in _worker, replacing any earlier
            // reference.
            _worker = new System.ComponentModel.BackgroundWorker();

            _worker.DoWork += delegate (object s, System.ComponentModel.DoWorkEventArgs args)
            {
                model.EseguiInvioPersonalizzazioni();
            };
            _worker.RunWorkerCompleted += delegate (object s, System.ComponentModel.RunWorkerCompletedEventArgs args)
            {
                // RunWorkerCompleted fires even when the work throws, so Abilitato is restored
                // whatever the outcome.
                model.Abilitato = true; 
            };
            _worker.RunWorkerAsync();
            // Clearing Abilitato after RunWorkerAsync is safe in this order: the completion
            // handler is posted to the UI thread and cannot run before this handler returns.
            model.Abilitato = false;
        }

        private void cmbTipiOperazione_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.CambiaUC();
        }

        private void txtpercorso_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.ScegliPatch(); 
        }

        private void btnTutte_Click(object sender, RoutedEventArgs e)
        {
            model.SelezioneProgrammi(true);
        }

        private void btnSvuota_Click(object sender, RoutedEventArgs e)
        {
            model.SelezioneProgrammi(false);
        }

        private void CheckBox_Click(object sender, RoutedEventArgs e)
        {
            model.GetPersonalizzazioni();
        }
    }
}
