/*
 * User control that runs the monthly calculation for the current company through the view-model it
 * shares with its host page. The constructor binds the model as DataContext and, when a company is
 * set, loads the committenti payslips. Calcola sets the TFR advance coefficient, detaches every
 * list view, runs Calcolo on a BackgroundWorker, then rebinds the model's lists and selects the
 * first position. After each run the Committenti button is shown only if payslips exist, and when
 * swEseguiControllo is set the Uniemens page is opened for the same company, month and year.
 */
using CalcoliMensili.Model;
using Libreria;
using System;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace CalcoliMensili
{
    /// <summary>
    /// Interaction logic for UCCalcoliMensili.xaml
    /// </summary>
    public partial class UCCalcoliMensili : System.Windows.Controls.UserControl
    {
        /// <summary>
        /// Same instance that the host page created and that backs every XAML binding through
        /// DataContext.
        /// </summary>
        VVModel.CalcoliMensiliVVM model = null;

        /// <summary>
        /// Leaves the control without its XAML content and with a null model; only the constructor
        /// taking the model makes it usable.
        /// </summary>
        public UCCalcoliMensili()
        {
        }

        public UCCalcoliMensili(VVModel.CalcoliMensiliVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;

            // Page1 closes the page before building this control when no company is found, so this
            // guard only matters for other callers.
            if (model.AziendaCorrente != null)
                CaricaCommittenti();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("CalcoliMensili");
        }

        private void btnCalcola_Click(object sender, RoutedEventArgs e)
        {
            // The coefficient is set here on the UI thread, before the worker starts, so Calcolo
            // reads it during the run.
            model.ImpostaCoefficienteTFRAcconto();

            // Detached so the views show nothing from the previous run until the completed handler
            // binds them again.
            cmbPosizioni.ItemsSource = null;
            lsvEnti.ItemsSource = null;
            lsvEnpals.ItemsSource = null;
            lsvTributi.ItemsSource = null;
            lsvEdilizia.ItemsSource = null;

            BackgroundWorker bw = new BackgroundWorker();
            bw.DoWork += new DoWorkEventHandler(bw_DoWork);
            bw.RunWorkerCompleted += new RunWorkerCompletedEventHandler(_bw_RunWorkerCompleted);
            bw.RunWorkerAsync();
        }

        private void _bw_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            // Re-raises the worker's exception on the thread that started it; btnIsEnabled then
            // stays false.
            if (e.Error != null)
            {
                throw e.Error;
            }

            model.btnIsEnabled = true;

            // With no positions the other lists stay detached and the Uniemens step is skipped.
            if (model.ListaPosizioni == null)
                return;

            cmbPosizioni.ItemsSource = model.ListaPosizioni;
            if (model.ListaPosizioni.Count > 0)
                model.PosizioneCorrente = model.ListaPosizioni[0];

            lsvEnti.ItemsSource = model.ListaAltriEnti;
            lsvEnpals.ItemsSource = model.ListaPosizioniEnpals;
            lsvTributi.ItemsSource = model.ListaTributi;
            lsvEdilizia.ItemsSource = model.ListaPosizioniEdili;

            
            // Re-evaluated after every run so the Committenti button tracks the current payslip
            // list.
            ControlloCommittenti();

            //Creo il file Uniemens
            if (model.swEseguiControllo)
            {
                // Arguments are company Id, month and year; the returned window object is not used
                // further.
                object winUniemens = Main.MainWindow.NuovaPagina("Uniemens", "CreaFileUniemensEsterno", new object[] { model.AziendaCorrente.Id, model.MeseCorrente, model.AnnoCorrente }, true, false);
            }
        }

        private void bw_DoWork(object sender, DoWorkEventArgs e)
        {
            model.btnIsEnabled = false;


            model.Calcolo();
        }

        /// <summary>
        /// Runs the same steps synchronously on the UI thread, without clearing or rebinding the
        /// list views.
        /// </summary>
        private void btnCarica_MouseRightButtonDown(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            model.ImpostaCoefficienteTFRAcconto();

            model.btnIsEnabled = false;

            model.Calcolo();
        }

        private void btnCalcolaTutte_Click(object sender, RoutedEventArgs e)
        {
            // The flag is cleared before CalcolaTutte runs.
            model.swControlloUniemens = false; 
            model.CalcolaTutte();
        }

        private void ComboRicerca_LostFocus(object sender, RoutedEventArgs e)
        {
            CaricaCommittenti();
        }

        private void CaricaCommittenti()
        {
            model.CaricaCedoliniCommittenti();
            ControlloCommittenti();
        }

        private void ControlloCommittenti()
        {
            // Visible only when the list exists and has at least one item; null and empty both
            // collapse the button.
            if (model.ListaCedoliniCommittenti != null && model.ListaCedoliniCommittenti.Count() != 0)
                btnCommittenti.Visibility = Visibility.Visible;
            else
                btnCommittenti.Visibility = Visibility.Collapsed;
        }

        private void btnCommittenti_Click(object sender, RoutedEventArgs e)
        {
            model.StampaCommittenti();
        }
    }
}
