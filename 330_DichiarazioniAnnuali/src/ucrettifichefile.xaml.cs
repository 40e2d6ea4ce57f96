/*
 * Builds a rectification or CU file for the shared view model. The constructor loads the info
 * data. The generate button checks the selected rectification type, the 17-character send
 * identifier and each selected recipient's 6-character progressive, then starts generation on a
 * BackgroundWorker. The worker calls CreaFile when swFileCU is false; otherwise it calls a
 * CreaFileCU method chosen from AnnoRedditi. FineFile then reports any error, runs a file check
 * and confirms completion.
 */
using Controlli;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaPDF;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace DichiarazioniAnnuali
{
    /// <summary>
    /// Logica di interazione per UCREttificheFile.xaml
    /// </summary>
    public partial class UCREttificheFile : UserControl
    {
        /// <summary>
        /// Set only by the second constructor, and every handler reads it, so the control must be
        /// built with a view model before it is used.
        /// </summary>
        DichiarazioniAnnualiVVM model = null;
        public UCREttificheFile()
        {
            InitializeComponent();
        }
        public UCREttificheFile(DichiarazioniAnnualiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // Runs after DataContext is set, so the bindings see the loaded info data.
            model.CaricaDatiInfo();
        }
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            if (model.TipoRettificaCU == null)
            {
                MessageBox.Show("Selezionare il tipo di rettifica");
                return;
            }
            // Code "R" skips both the identifier check and the progressive check; every other code
            // needs both to pass.
            if (model.TipoRettificaCU.Codice != "R")
            {
                if (model.ProtocolloInvio == null || model.ProtocolloInvio.Length != 17)
                {
                    MessageBox.Show("Identificativo invio di lunghezza errata");
                    return;
                }
                // Only selected recipients are checked, and the first one with a missing or
                // non-6-character progressive stops generation.
                foreach (InfoCud ctrl in model.ListaCud.Where(x => x.Selezionato == true))
                {
                    if (ctrl.ProgressivoEntratel == null || ctrl.ProgressivoEntratel.Length != 6)
                    {
                        MessageBox.Show($"Progressivo del percipiente {ctrl.RagionprineVane} di lunghezza errata");
                        return;
                    }
                }
            }

            // Generation runs off the UI thread; FineFile is raised back on the UI thread because
            // the worker is started from a click handler.
            BackgroundWorker bw = new BackgroundWorker();
            if (!model.swFileCU)
                bw.DoWork += file;
            else
                bw.DoWork += filecu;

            bw.RunWorkerCompleted += FineFile;
            bw.RunWorkerAsync();

        }
       

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            model.EsciPageStampe();
        }
        private void file(object sender, DoWorkEventArgs e)
        {
            model.CreaFile();
        }
        private void filecu(object sender, DoWorkEventArgs e)
        {
            // Only the selected CUD and LA items are copied into new collections before the year
            // dispatch.
            ObservableCollection<InfoCud> listacud = new(model.ListaCud.Where(x => x.Selezionato == true));
            ObservableCollection<InfoCud> listala = new(model.ListaLA.Where(x => x.Selezionato == true));
            // Each income year maps to the method for the following year, for example AnnoRedditi
            // 2020 calls CreaFileCU2021; a year outside 2014–2024 matches no case, so no method
            // runs and no error is raised.
            switch (model.AnnoRedditi)
            {
                case 2014:
                    model.CreaFileCU2015(listacud, listala);
                    break;
                case 2015:
                    model.CreaFileCU2016(listacud, listala);
                    break;
                case 2016:
                    model.CreaFileCU2017(listacud, listala);
                    break;
                case 2017:
                    model.CreaFileCU2018(listacud, listala);
                    break;
                case 2018:
                    model.CreaFileCU2019(listacud, listala);
                    break;
                case 2019:
                    model.CreaFileCU2020(listacud, listala);
                    break;
                case 2020:
                    model.CreaFileCU2021(listacud, listala);
                    break;
                case 2021:
                    model.CreaFileCU2022(listacud, listala);
                    break;
                case 2022:
                    model.CreaFileCU2023(listacud, listala);
                    break;
                case 2023:
                    model.CreaFileCU2024(listacud, listala);
                    break;
                case 2024:
                    model.CreaFileCU2025(listacud, listala);
                    break;
            }
            
        }
        /// <summary>
        /// If the worker threw, the file is closed and the inner exception's message is shown when
        /// there is one, otherwise the outer message.
        /// </summary>
        private void FineFile(object sender, RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null)
            {
                model.chiudifile();
                MessageBox.Show((e.Error.InnerException ?? e.Error).Message);
            }
            // Before 2014 the user is asked whether to run the check. From 2014 on, the telematic
            // check runs without asking.
            if (model.AnnoRedditi < 2014)
            {
                MessageBoxResult res = MessageBox.Show("Vuoi il controllo del file?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                if (res == MessageBoxResult.Yes)
                {
                    if (!model.swFileCU)
                        model.CtrEntratel();
                    else
                        model.CtrEntratelCU();
                }
            }
            else
            {
                ControlliTelematici.VVModel.ControlliTelematiciVVM vm = new(model.StudioCorrente.Id);
                int? Id = null;
                if (model.AziendaFile != null)
                    Id = model.AziendaFile.Id;
                // The check code is "CUR" plus the last two digits of the following year, for
                // example 2023 → "2024" → "CUR24"; Id stays null when no AziendaFile is set.
                vm.ControllaFile("CUR" + (model.AnnoRedditi + 1).ToString().Substring(2), model.GetNomefile(), Id, model.AnnoModello, true);
            }
            MessageBox.Show("Creazione file completata");
        }

        /// <summary>
        /// Right-click generates synchronously on the UI thread; in CU mode it always calls the
        /// 2015 method with null lists.
        /// </summary>
        private void UserControl_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            if (!model.swFileCU)
                model.CreaFile();
            else
                model.CreaFileCU2015(null, null);
        }

        /// <summary>
        /// Reloads the info data, the same call the constructor makes.
        /// </summary>
        private void Button_Click_3(object sender, RoutedEventArgs e)
        {
            model.CaricaDatiInfo();
        }
    }
}
