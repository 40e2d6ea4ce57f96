/*
 * A section that shows a company picture. VediImmagine reads only AziendaCorrente.LogoVendite on
 * the shared AziendeVVM and puts the resolved file, or an empty bitmap, into ImgImmagine. Picking
 * or clearing a file changes the text of txtImmagine and then calls VediImmagine. The picture is
 * looked up either at the path given or under the shared Immagini folder on the server named in
 * InfoGlobali.
 */
using System;
using System.Windows;
using System.Windows.Input;
using System.Windows.Media.Imaging;
using System.Windows.Controls;
using System.IO;
using Aziende.VVModel;
using Controlli;
using Libreria;

namespace Aziende
{
    public partial class UCAziendeDatiGeneraliDM : UserControl
    {
        AziendeVVM model = null;

        #region Costruttori e load

        public UCAziendeDatiGeneraliDM()
        {
            InitializeComponent();
        }

        public UCAziendeDatiGeneraliDM(AziendeVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = Height;
            VediImmagine();
        }

        #endregion

        #region Metodi

        private void btnAggiungiimmagine_Click(object sender, RoutedEventArgs e)
        {
            // A null result ends the handler; otherwise only the first selected entry is used.
            string[] filename = Varie.SceltaFile();
            if (filename == null) return;

            // Builds \\NomeServer\NomeCartellaCondivisa\Immagini from InfoGlobali and creates the
            // folder if it is absent; this handler does not copy the chosen file into it.
            string imgPath = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\Immagini";
            if (!Directory.Exists(imgPath))
            {
                Directory.CreateDirectory(imgPath);
            }

            txtImmagine.Text = filename[0];
            VediImmagine();
        }

        private void btnCancellaimmagine_Click(object sender, RoutedEventArgs e)
        {
            if (txtImmagine.Text != null)
            {
                var filename = txtImmagine.Text.ToString();
                if (filename == null) return;

                txtImmagine.Text = string.Empty;
                VediImmagine();
            }
        }

        private void VediImmagine()
        {
            // A null or empty LogoVendite shows an empty BitmapImage in place of a picture.
            if (!string.IsNullOrEmpty(model.AziendaCorrente.LogoVendite))
            {
                string nomefile = model.AziendaCorrente.LogoVendite;
                string imgPath = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\Immagini";
                string path = string.Empty;
                if (!string.IsNullOrEmpty(nomefile))
                {
                    // A name that exists as given, such as a full local path, is used unchanged;
                    // otherwise it is joined to the shared folder, so logo.png becomes
                    // \\NomeServer\NomeCartellaCondivisa\Immagini\logo.png.
                    if (File.Exists(nomefile))
                        path = nomefile;
                    else
                        path = imgPath + "\\" + nomefile;
                    // Checking that the file exists first means a missing file shows an empty
                    // bitmap instead of a failed load from the Uri.
                    if (File.Exists(path))
                        ImgImmagine.Source = new BitmapImage(new Uri(path));
                    else
                        ImgImmagine.Source = new BitmapImage();
                }
            }
            else
            {
                ImgImmagine.Source = new BitmapImage();
            }
        }

        #endregion

        #region Eventi

        private void ImgImmagine_MouseWheel(object sender, MouseWheelEventArgs e)
        {
        }

        private void sldRotazione_ValueChanged(object sender, RoutedPropertyChangedEventArgs<double> e)
        {
        }

        private void sldZoom_ValueChanged(object sender, RoutedPropertyChangedEventArgs<double> e)
        {
        }

        #endregion
    }
}
