/*
 * A window that shows an article's image, taken from Immagine, which is set before it opens. Zoom
 * by mouse wheel or slider and rotation by slider go through Libreria.EffettiImmagini. On load the
 * image is shown first, then the zoom slider is set.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media.Imaging;
using Libreria;
using System.IO;


namespace LibreriaMagazzino
{
    /// <summary>
    /// Interaction logic for WPFArticoliImmagine.xaml
    /// </summary>
    public partial class WPFArticoliImmagine : Window
    {
        /// <summary>
        /// Holds either a full path, used as is when that file exists, or a file name looked up in
        /// the shared articles attachment folder.
        /// </summary>
        public string Immagine
        {
            get;
            set;

        }
        public WPFArticoliImmagine()
        {
            InitializeComponent();
            Libreria.EffettiImmagini.RenderTransformImmagini(ImgImmagine);

        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            VediImmagine();
            // The zoom is reset to 100 after the image loads so that it starts at bridator normal size.
            sldZoom.Value = 100;

        }
        private void VediImmagine()
        {
            if (!string.IsNullOrEmpty(Immagine))
            {
                string nomefile = Immagine;
                // Builds a UNC path of the form \\server\share\articoli\Allegati from InfoGlobali.
                string cartella = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + "\\articoli\\Allegati";
                string percorso = string.Empty;

                if (!string.IsNullOrEmpty(nomefile))
                {
                    if (File.Exists(nomefile))
                        percorso = nomefile;
                    else
                        percorso = cartella + @"\" + nomefile;
                    ImgImmagine.Source = new BitmapImage(new Uri(percorso));
                }

            }
            else
            {
                // An empty or null Immagine clears the shown image with an empty BitmapImage.
                ImgImmagine.Source = new BitmapImage();
            }
        }

        /// <summary>
        /// The wheel passes its raw Delta, while the zoom slider passes its own value.
        /// </summary>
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
    }

}
