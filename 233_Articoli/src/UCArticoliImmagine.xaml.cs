/*
 * Shows and edits the picture of the current article and binds to the shared ArticoliVVM. Loading
 * displays the image named in ItemCorrente.Immagine and sets zoom to 100. A name is used as is
 * when it is an existing file; otherwise it is looked up under articoli\Allegati in the shared
 * folder of the configured server. The add and delete buttons only change the path held in
 * txtImmagine. The mouse wheel and the two sliders drive zoom and rotation through the
 * EffettiImmagini helpers.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media.Imaging;

namespace Articoli
{
    /// <summary>
    /// Logica di interazione per UCArticoliImmagine.xaml
    /// </summary>
    public partial class UCArticoliImmagine : UserControl
    {
        #region Variabili_e_Proprietà

        private VVModel.ArticoliVVM model = null;

        #endregion

        #region Costruttori

        public UCArticoliImmagine()
        {
        }

        public UCArticoliImmagine(VVModel.ArticoliVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
            Libreria.EffettiImmagini.RenderTransformImmagini(ImgImmagine);
        }

        #endregion

        #region Init

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = this.Height;
            VediImmagine();
            // If the slider value actually changes, sldZoom_ValueChanged fires and passes 100 to
            // ZoomImmagine.
            sldZoom.Value = 100;

        }

        #endregion

        #region Click

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void btnAggiungiimmagine_Click(object sender, RoutedEventArgs e)
        {
            var sceltafile = Libreria.Varie.SceltaFile();
            // A null result from SceltaFile ends the handler with nothing changed. Otherwise only
            // the first chosen entry is used.
            if (sceltafile == null) return;
            var pathlocale = $@"\\{Libreria.InfoGlobali.NomeServer}\{Libreria.InfoGlobali.NomeCartellaCondivisa}\articoli\Allegati";
            // Creates the attachments folder when it is missing. The chosen path is then written
            // unchanged into txtImmagine.
            if (!System.IO.Directory.Exists(pathlocale)) System.IO.Directory.CreateDirectory(pathlocale);
            txtImmagine.Text = sceltafile[0];
            VediImmagine();
        }

        private void btnCancellaimmagine_Click(object sender, RoutedEventArgs e)
        {
            // Only the path text is cleared; no file on disk is removed here.
            if (txtImmagine.Text != null)
            {
                var FileCancella = (txtImmagine.Text).ToString();
                if (FileCancella == null) return;
                txtImmagine.Text = string.Empty;
            }

        }
        #endregion
        private void VediImmagine()
        {
            if (!string.IsNullOrEmpty(model.ItemCorrente.Immagine))
            {
                var immag = model.ItemCorrente.Immagine;

                var PathLocale = $@"\\{Libreria.InfoGlobali.NomeServer}\{Libreria.InfoGlobali.NomeCartellaCondivisa}\articoli\Allegati";
                var PathImmagine = string.Empty;
                if (!string.IsNullOrEmpty(immag))
                {
                    // An existing full path is used as is. For example, the plain name foto.jpg
                    // that is not found becomes \\server\share\articoli\Allegati\foto.jpg.
                    if (System.IO.File.Exists(immag)) PathImmagine = immag;
                    else PathImmagine = PathLocale + @"\" + immag;
                    // If that path does not exist either, Source keeps whatever image it already
                    // had.
                    if (System.IO.File.Exists(PathImmagine)) ImgImmagine.Source = new BitmapImage(new Uri(PathImmagine));
                }
            }
            else
            {
                // An empty or null name shows a blank BitmapImage instead.
                ImgImmagine.Source = new BitmapImage();
            }
        }

        #region MouseWheel

        private void ImgImmagine_MouseWheel(object sender, MouseWheelEventArgs e)
        {
            // Wheel delta drives zoom, while the slider passes bridator own value.
            Libreria.EffettiImmagini.ZoomImmagine(ImgImmagine, e.Delta);
        }

        #region Slider

        private void sldRotazione_ValueChanged(object sender, RoutedPropertyChangedEventArgs<double> e)
        {
            // The rotation helper receives the slider control itself rather than its numeric
            // value.
            Libreria.EffettiImmagini.RotazioneImmagine(ImgImmagine, sldRotazione);
        }

        private void sldZoom_ValueChanged(object sender, RoutedPropertyChangedEventArgs<double> e)
        {
            Libreria.EffettiImmagini.ZoomImmagine(ImgImmagine, sldZoom.Value);
        }

        #endregion
        #endregion
    }
}
