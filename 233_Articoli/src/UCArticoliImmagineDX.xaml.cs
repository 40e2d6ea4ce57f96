/*
 * Shows and manipulates the image attached to the current article in ArticoliVVM. On load the
 * panel reports its height to the model, draws the image and resets zoom to 100. The image path is
 * resolved either as a path that exists as given or as a name inside the articoli\Allegati folder
 * of the configured server share. The add and clear buttons only change the path text box, and the
 * wheel and slider handlers pass the image to the shared effects helper for zoom and rotation.
 */
using Articoli.VVModel;
using Controlli;
using Microsoft.Win32;
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media.Imaging;


namespace Articoli
{
    /// <summary>
    /// Logica di interazione per UCArticoliImmagineDX.xaml
    /// </summary>
    public partial class UCArticoliImmagineDX : UserControl
    {
        ArticoliVVM model = null;
        /// <summary>
        /// Does not call InitializeComponent, so only the constructor taking a model loads the
        /// XAML.
        /// </summary>
        public UCArticoliImmagineDX()
        {
        }
        public UCArticoliImmagineDX(ArticoliVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;

            // The image is passed to the same effects helper that the zoom and rotation handlers
            // below call.
            Libreria.EffettiImmagini.RenderTransformImmagini(ImgImmagine);
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = this.Height;
            VediImmagine();
            // Setting the slider raises sldZoom_ValueChanged, which applies a zoom of 100 through
            // the helper.
            sldZoom.Value = 100;
        }
        private void btnAggiungiimmagine_Click(object sender, RoutedEventArgs e)
        {
            string[] percorso = Libreria.Varie.SceltaFile();

            if (percorso == null)
                return;

            // Only the first chosen path is used.
            string fileSorgente = percorso[0];
            string cartellaRemota = @"\\" + Libreria.InfoGlobali.NomeServer + @"\" + Libreria.InfoGlobali.NomeCartellaCondivisa + @"\articoli\Allegati";

            if (!System.IO.Directory.Exists(cartellaRemota))
                System.IO.Directory.CreateDirectory(cartellaRemota);

            txtImmagine.Text = fileSorgente;
            VediImmagine();
        }

        private void btnCancellaimmagine_Click(object sender, RoutedEventArgs e)
        {
            if (txtImmagine.Text == null)
                return;
            string nomeimmagine = txtImmagine.Text.ToString();
            if (nomeimmagine == null)
                return;
            txtImmagine.Text = string.Empty;
        }
#pragma warning disable IDE0060 // Rimuovere il parametro inutilizzato
        private void VediImmagine()
        {
            if(!string.IsNullOrEmpty(model.ItemCorrente.Immagine))
            {
                string stringa = model.ItemCorrente.Immagine;

                string cartella = @"\\" + Libreria.InfoGlobali.NomeServer + @"\" + Libreria.InfoGlobali.NomeCartellaCondivisa + @"\articoli\Allegati";
                string d = string.Empty;
                if (!string.IsNullOrEmpty(stringa))
                {
                    // Example: a value that is a full existing path is used as is, while a bare
                    // name such as foto.jpg becomes \\server\share\articoli\Allegati\foto.jpg.
                    if (System.IO.File.Exists(stringa))
                        d = stringa;
                    else
                        d = cartella + @"\" + stringa;
                    // If neither location holds the file, the previous image stays on screen.
                    if (System.IO.File.Exists(d))
                        ImgImmagine.Source = new BitmapImage(new Uri(d));
                }
            }
            else
            {
                // An empty source clears the image when the article has none.
                ImgImmagine.Source = new BitmapImage();
            }
        }

        private void ImgImmagine_MouseWheel(object sender, MouseWheelEventArgs e)
        {
            Libreria.EffettiImmagini.ZoomImmagine(ImgImmagine, e.Delta);
        }

        private void sldRotazione_ValueChanged(object sender, RoutedPropertyChangedEventArgs<double> e)
        {
            Libreria.EffettiImmagini.RotazioneImmagine(ImgImmagine, sldRotazione);
        }

        private void sldZoom_ValueChanged(object sender, RoutedPropertyChangedEventArgs<double> e)
        {
            Libreria.EffettiImmagini.ZoomImmagine(ImgImmagine, sldZoom.Value);
        }
#pragma warning restore IDE0060 // Rimuovere il parametro inutilizzato
    }

}
