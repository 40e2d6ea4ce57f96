/*
 * Code-behind for the FTP send control, bound to the shared GestioneCopieVVM. A left click runs
 * EseguiInvioftp on a BackgroundWorker. A right click first asks for a customer licence, stores it
 * in the model, then takes the same path. Outside debug mode the main window timer is switched on
 * for the send and off when it ends.
 */
using System.Windows;
using System.Windows.Controls;
using GestioneCopie.Model;
using GestioneCopie.VVModel;
using System.ComponentModel;
using Libreria;
using System.Windows.Input;

namespace GestioneCopie
{
    /// <summary>
    /// Logica di interazione per ucgestionecopieinvioftp.xaml
    /// </summary>
    public partial class UCGestioneCopieInvioftp : UserControl
    {
        GestioneCopieVVM model = null;
        private BackgroundWorker _worker;

        public UCGestioneCopieInvioftp(GestioneCopieVVM model)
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
            Esegui();
        }

        private void Esegui()
        {
            _worker = new BackgroundWorker();
            _worker.DoWork += (s, args) =>
            {
                // The timer is switched on from inside DoWork, so this call runs on the worker
                // thread rather than the UI thread.
                if (!InfoGlobali.ModalitaDebug) Main.MainWindow.AttivaDisattivaTimer(true);
                model.EseguiInvioftp();
            };

            _worker.RunWorkerCompleted += (s, args) =>
            {
                model.Abilitato = true;
                // Turning the timer off here pairs with the call in DoWork, and the same
                // debug-mode check keeps the two calls balanced.
                if (!InfoGlobali.ModalitaDebug) Main.MainWindow.AttivaDisattivaTimer(false);
            };
            _worker.RunWorkerAsync();
            model.Abilitato = false;
            return;
        }

        private void cmbTipiOperazione_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.CambiaUC();
        }

        /// <summary>
        /// An empty or cancelled input stops here without sending. Otherwise the licence stays in
        /// LicenzaUso after the send, because nothing here clears it.
        /// </summary>
        private void btnEsegui_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            Controlli.InputBox input = new("Licenza d'uso cliente");
            input.ShowDialog();
            if (string.IsNullOrEmpty(input.ValoreStringa)) return;
            model.LicenzaUso = input.ValoreStringa;
            Esegui();
        }
    }
}
