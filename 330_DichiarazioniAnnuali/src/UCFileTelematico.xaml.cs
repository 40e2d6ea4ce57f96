/*
 * Builds the telematic file for the 770 or, when swFileCU is set, for the CU. The build runs on a
 * BackgroundWorker whose DoWork handler is chosen by swFileCU and by income year. FineFile then
 * reports any error and, except for 2014, offers a check of the produced file. Further buttons
 * import an existing file, open the rettifiche screen through the ListaUC stack, and go back.
 */
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;
using Libreria;
using Controlli;
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.VVModel;
using ControlliTelematici.VVModel;

namespace DichiarazioniAnnuali
{
    /// <summary>
    /// Logica di interazione per UCFileTelematico.xaml
    /// </summary>
    public partial class UCFileTelematico : UserControl
    {
        DichiarazioniAnnualiVVM model = null;

        public UCFileTelematico()
        {
            InitializeComponent();
        }

        public UCFileTelematico(DichiarazioniAnnualiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            // Rettifiche is only offered for the CU file; Hidden keeps bridator layout space.
            if (model.swFileCU)
            {
                txtIntesta.Text = "Dichiarazioni annuali - File telematico CU";
                btnSost.Visibility= Visibility.Visible;
            }
            else btnSost.Visibility = Visibility.Hidden;


        }
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // A new worker is made on each click, and only one of file or filecu is attached, so
            // the CU flag is read once at start.
            BackgroundWorker _bw = new BackgroundWorker();
            if(!model.swFileCU)
                _bw.DoWork += new DoWorkEventHandler(file);
            else
                _bw.DoWork += new DoWorkEventHandler(filecu);
            _bw.RunWorkerCompleted += new RunWorkerCompletedEventHandler(FineFile);
            _bw.RunWorkerAsync();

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
            // Each income year uses the routine of the following model year; for example, 2019
            // calls CreaFileCU2020. A year outside 2014 to 2024 matches no case and no file is
            // built.
            switch (model.AnnoRedditi)
            {
                case 2014:
                    model.CreaFileCU2015();
                    break;
                case 2015:
                    model.CreaFileCU2016();
                    break;
                case 2016:
                    model.CreaFileCU2017();
                    break;
                case 2017:
                    model.CreaFileCU2018();
                    break;
                case 2018:
                    model.CreaFileCU2019();
                    break;
                case 2019:
                    model.CreaFileCU2020();
                    break;
                case 2020:
                    model.CreaFileCU2021();
                    break;
                case 2021:
                    model.CreaFileCU2022();
                    break;
                case 2022:
                    model.CreaFileCU2023();
                    break;
                case 2023:
                    model.CreaFileCU2024();
                    break;
                case 2024:
                    model.CreaFileCU2025();
                    break;
            }
        }
        private void FineFile(object sender, RunWorkerCompletedEventArgs e)
        {
            // On failure the file is closed and the inner exception's message is shown when there
            // is one, otherwise the error's own message; the check prompt below still follows.
            if (e.Error != null)
            {
                model.chiudifile();
                MessageBox.Show((e.Error.InnerException ?? e.Error).Message);
            }

            // For 2014 no check is offered. Otherwise, on Yes, ControlliTelematiciVVM checks the
            // 770 file from 2016 and the CU file from 2015, and earlier years fall back to the
            // Entratel checks.
            if (model.AnnoRedditi != 2014)
            {
                MessageBoxResult result = MessageBox.Show(
                "Vuoi il controllo del file?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                switch (result)
                {
                    case MessageBoxResult.Yes:
                        if(!model.swFileCU)
                        {
                            if (model.AnnoRedditi>=2016)
                            {
                                ControlliTelematiciVVM controllo = new ControlliTelematiciVVM(model.StudioCorrente.Id);
                                int? azFile = null;
                                if (model.AziendaFile != null)
                                    azFile = model.AziendaFile.Id;
                                // The file type is the prefix plus the last two digits of the
                                // model year: AnnoRedditi 2019 gives 2020, so "77020". azFile
                                // stays null when no company is selected.
                                controllo.ControllaFile("770"+(model.AnnoRedditi+1).ToString().Substring(2), model.GetNomefile(), azFile, model.AnnoModello, true);
                            }
                            else
                                model.CtrEntratel();
                        }
                        else
                        {
                            if (model.AnnoRedditi >= 2015)
                            {
                                ControlliTelematiciVVM controllo = new ControlliTelematiciVVM(model.StudioCorrente.Id);
                                int? azFile = null;
                                if (model.AziendaFile != null)
                                    azFile = model.AziendaFile.Id;
                                // Same scheme for the CU; for example, AnnoRedditi 2015 gives
                                // "CUR16".
                                controllo.ControllaFile("CUR" + (model.AnnoRedditi + 1).ToString().Substring(2), model.GetNomefile(), azFile, model.AnnoModello, true);
                            }
                            else
                                model.CtrEntratelCU();
                        }
                        break;
                }
            }
        }

        /// <summary>
        /// Right-click builds the file synchronously on the UI thread and skips FineFile; the CU
        /// branch always calls CreaFileCU2015, whatever the year.
        /// </summary>
        private void UserControl_MouseRightButtonDown(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            if (!model.swFileCU)
                model.CreaFile();
            else
                model.CreaFileCU2015();
        }

        /// <summary>
        /// A left click imports with true and a right click on the same button with false; the CU
        /// flag picks ImportaFileCU or ImportaFile.
        /// </summary>
        private void Button_Click_2(object sender, RoutedEventArgs e)
        {
            if (!model.swFileCU)
                model.ImportaFile(true);
            else
                model.ImportaFileCU(true);
        }
        private void Button_MouseRightButtonDown(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            if (!model.swFileCU)
                model.ImportaFile(false);
            else
                model.ImportaFileCU(false);
        }

        /// <summary>
        /// Opens the rettifiche screen with the same view-model through the ListaUC navigation
        /// stack.
        /// </summary>
        private void btnSost_Click(object sender, RoutedEventArgs e)
        {
            InfoPage.VediPage<UCREttificheFile>(model.ListaUC, model);
        }
    }
}
