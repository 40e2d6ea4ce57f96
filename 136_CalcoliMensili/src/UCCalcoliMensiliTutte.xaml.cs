/*
 * User control that runs the monthly calculation over several companies, one after another.
 * Loading it fills the selection sets, changing the combo reloads the studio companies, and
 * Button_Click calls SelezioniAnagrafiche. Calcola asks for confirmation, clears both reports,
 * then on a BackgroundWorker builds the company list, either all studio companies or the ones
 * picked by id, and sets AziendaCorrente and calls Calcolo for each. When the run ends, a
 * non-empty error report raises a warning.
 */
using GestioneAnagrafica.Model;
using Libreria;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace CalcoliMensili
{
    /// <summary>
    /// Interaction logic for UCCalcoliMensiliTutte.xaml
    /// </summary>
    public partial class UCCalcoliMensiliTutte : System.Windows.Controls.UserControl
    {
        VVModel.CalcoliMensiliVVM model = null;

        public UCCalcoliMensiliTutte()
        {
        }
        public UCCalcoliMensiliTutte(VVModel.CalcoliMensiliVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("CalcoliMensili");
        }

        private void btnCalcola_Click(object sender, RoutedEventArgs e)
        {
            // Without a selection set the button does nothing, and the worker, which dereferences
            // it, never starts.
            if (model.SelezioniAnagrafica == null)
                return;

            // Yes is the default button; only an explicit No cancels.
            if (MessageBox.Show("Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                return;

            model.ImpostaCoefficienteTFRAcconto();

            // Cleared so the completion check cannot see error text left from an earlier run.
            model.Resoconto = string.Empty;
            model.ResocontoErrori = string.Empty;
            BackgroundWorker bw = new BackgroundWorker();
            bw.DoWork += new DoWorkEventHandler(bw_DoWork);
            bw.RunWorkerCompleted += new RunWorkerCompletedEventHandler(_bw_RunWorkerCompleted);
            bw.RunWorkerAsync();

        }

        private void _bw_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null)
            {
                throw e.Error;
            }

            model.btnIsEnabled = true;
            // Any error text from the run triggers a stop message.
            if (!string.IsNullOrEmpty(model.ResocontoErrori))
                MessageBox.Show("Prendere visione degli errori!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
        }

        private void bw_DoWork(object sender, DoWorkEventArgs e)
        {
            model.btnIsEnabled = false;

            List<CalcoliMensili.Model.Aziende> lstAz = new List<CalcoliMensili.Model.Aziende>();
            // swTutte is nullable; null is treated as false, so the explicit id list is used.
            if (model.SelezioniAnagrafica.swTutte.GetValueOrDefault())
                lstAz = model.ListaAziendeStudio.ToList();
            else
            {
                // Ids not found in ListaAziendeStudio are skipped silently; an id listed twice is
                // added, and calculated, twice.
                foreach (int idazienda in model.SelezioniAnagrafica.SelezioniAnagraficheDettaglio)
                {
                    CalcoliMensili.Model.Aziende az = model.ListaAziendeStudio.FirstOrDefault(z => z.Id == idazienda);
                    if (az != null)
                        lstAz.Add(az);
                }
            }

            foreach (CalcoliMensili.Model.Aziende item in lstAz)
            {
                // The company object comes from ListaAziende, not the studio list; if id 12 is
                // missing there, AziendaCorrente becomes null and Calcolo still runs. After the
                // loop the model is left on the last company.
                model.AziendaCorrente = model.ListaAziende.FirstOrDefault(x => x.Id == item.Id);
                model.Calcolo();                
            }
        }

        /// <summary>
        /// Same selection and loop as the worker, but synchronous on the UI thread, with no
        /// confirmation, no null check on SelezioniAnagrafica and no report reset.
        /// </summary>
        private void btnCarica_MouseRightButtonDown(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            model.ImpostaCoefficienteTFRAcconto();

            model.btnIsEnabled = false;

            List<CalcoliMensili.Model.Aziende> lstAz = new List<CalcoliMensili.Model.Aziende>();
            if (model.SelezioniAnagrafica.swTutte.GetValueOrDefault())
                lstAz = model.ListaAziendeStudio.ToList();
            else
            {
                foreach (int idazienda in model.SelezioniAnagrafica.SelezioniAnagraficheDettaglio)
                {
                    CalcoliMensili.Model.Aziende az = model.ListaAziendeStudio.FirstOrDefault(z => z.Id == idazienda);
                    if (az != null)
                        lstAz.Add(az);
                }
            }


            foreach (CalcoliMensili.Model.Aziende item in lstAz)
            {
                model.AziendaCorrente = model.ListaAziende.FirstOrDefault(x => x.Id == item.Id);
                model.Calcolo();
            }
        }

        /// <summary>
        /// Every selection change reloads the studio companies used by the worker.
        /// </summary>
        private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.CaricaAziendeStudio();
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.SelezioniAnagrafiche();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Selection sets are loaded each time the control is loaded, before any calculation
            // can use them.
            model.CaricaSelezioniAnagrafiche();
        }
    }
}
