/*
 * Screen for importing the year's data into the view-model. The constructor sets the labels and
 * the Privavo button from AnnoRedditi and the licence. The acquire handlers first pass
 * ControlloSelezione, then ask for confirmation, and only on Yes call AcquisizioneDati: on a
 * BackgroundWorker for a left click, or directly for a right click. Exit and Privavo go straight
 * to the view-model.
 */
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;
using Libreria;
using Controlli;
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.VVModel;

namespace DichiarazioniAnnuali
{
    /// <summary>
    /// Logica di interazione per UCDichiarazioniAnnualiAcquisizioni.xaml
    /// </summary>
    public partial class UCDichiarazioniAnnualiAcquisizioni : UserControl
    {
        DichiarazioniAnnualiVVM model = null;
        public UCDichiarazioniAnnualiAcquisizioni()
        {
            InitializeComponent();
        }
        public UCDichiarazioniAnnualiAcquisizioni(DichiarazioniAnnualiVVM model)
        {
            InitializeComponent();
            // Labels are set before DataContext is assigned, and from 2014 on they name the CU;
            // for example AnnoRedditi 2013 gives "CUD / Quadro LD".
            if (model.AnnoRedditi >= 2014)
            {
                model.StringaAcquisizioneLD = "CU Lavoro dipendente e assimilati / Quadro LD";
                model.StringaAcquisizioneLA = "CU Lavoro autonomo / Quadro LA";
            }
            else
            {
                model.StringaAcquisizioneLD = "CUD / Quadro LD";
                model.StringaAcquisizioneLA = "Quadro LA";
            }
            this.model = model;
            DataContext = model;
            // The Privavo button is shown only for this licence and income year 2018; otherwise it
            // stays collapsed as declared in the XAML.
            if (InfoGlobali.LicenzaUso == "834")
            {
                if (model.AnnoRedditi == 2018)
                {
                    btnPrivavo.Visibility = Visibility.Visible;
                }
            }
        }
        private void Acquisisci_Click(object sender, RoutedEventArgs e)
        {
            string messaggio=string.Empty;
            if (ControlloSelezione(ref messaggio))
            {
                MessageBoxResult result = MessageBox.Show(
               messaggio, InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                switch (result)
                {
                    case MessageBoxResult.Yes:
                        // The import runs off the UI thread, and completion comes back through
                        // _bw_RunWorkerCompleted.
                        BackgroundWorker workerAcquisisci = new BackgroundWorker();
                        workerAcquisisci.DoWork += new DoWorkEventHandler(bw_DoWork);
                        workerAcquisisci.RunWorkerCompleted += new RunWorkerCompletedEventHandler(_bw_RunWorkerCompleted);
                        workerAcquisisci.RunWorkerAsync();
                        break;
                }
            }
        }
        /// <summary>
        /// Allows only compatible switch sets: CC2012 with none of LD, LA, ST, integrativi or AI
        /// correction; integrativi LD without LD, LA, ST or CC2012; and LD without LA or ST. For
        /// example, swLD with swLA fails, shows the error box and leaves messaggio empty, while
        /// swLD with swCorrezioneAI passes. On success the confirmation text is picked in this
        /// order: integrativi, AI, CC2012, otherwise a warning that earlier data will be deleted.
        /// </summary>
        private bool ControlloSelezione(ref string messaggio)
        {
            bool risposta = true;
            if (model.swCC2012 && (model.swLD || model.swLA || model.swST || model.swIntegrativiLD || model.swCorrezioneAI))
                risposta = false;
            if (model.swIntegrativiLD && (model.swLD || model.swLA || model.swST || model.swCC2012))
                risposta = false;
            if (model.swLD && (model.swLA || model.swST))
                risposta = false;
            if(risposta)
            {
                messaggio = "Confermi l'acquisizione dei dati ";
                if (model.swIntegrativiLD) messaggio += "integrativi CUD/LD?";
                else if (model.swCorrezioneAI) messaggio += " delle annotazioni AI ";
                else if (model.swCC2012) messaggio += "?";
                else messaggio += "e la cancellazione dei precedenti?";
            }
            else
            {
                MessageBox.Show("Acquisizione impossibile, i quadri vanno acquisiti singolarmente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            }
            return risposta;
        }
        private void _bw_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            // Rethrowing the worker's error raises it on the UI thread instead of dropping it;
            // StringaAcquisizione is cleared only when no error occurred.
            if (e.Error != null)
            {
                throw e.Error;
            }
            model.StringaAcquisizione = string.Empty;
        }
        private void bw_DoWork(object sender, DoWorkEventArgs e)
        {
            model.AcquisizioneDati();
        }
        private void Esci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageAcquisizioni();
        }
        /// <summary>
        /// Same checks and prompt as Acquisisci_Click, but the import runs synchronously on the UI
        /// thread and StringaAcquisizione is not cleared afterwards.
        /// </summary>
        private void Acquisisci_MouseRightButtonDown(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            string messaggio = string.Empty;
            if (ControlloSelezione(ref messaggio))
            {
                MessageBoxResult result = MessageBox.Show(
               messaggio, InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                switch (result)
                {
                    case MessageBoxResult.Yes:
                        model.AcquisizioneDati();
                        break;
                }
            }
        }

        /// <summary>
        /// Starts the Privavo import with no selection check or confirmation.
        /// </summary>
        private void AcquisisciPrivavo_Click(object sender, RoutedEventArgs e)
        {
            model.AcquisizionePrivavo();
        }
    }
}
