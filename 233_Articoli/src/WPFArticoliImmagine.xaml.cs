/*
 * Shows the picture of the article currently selected in the ArticoliVVM passed to the constructor
 * and lets the user zoom it with the mouse wheel or a slider and rotate it with a second slider.
 * All transforms go through the EffettiImmagini helpers. The window is built by the constructor
 * that takes a model; the parameterless one never calls InitializeComponent.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Controlli;
using Libreria;
using System.Windows.Media.Imaging;
using System.IO;
using Articoli.VVModel;
using GestioneAnagrafica.VVModel;
using LibreriaMagazzino.VVModel;

namespace Articoli
{
    //
    // WPFArticoliImmagine.xaml: INTERACTION LOGIC
    //
    public partial class WPFArticoliImmagine : Window
    {

        // OGGETTO DEL TIPO MODELVIEW
        private ArticoliVVM model = null;

        //
        // CONTRUTTORE DELLA FORM
        //
        public WPFArticoliImmagine()
        {
        }


        //
        // COSTRUTTORI
        //
        public WPFArticoliImmagine(ArticoliVVM model)
        {
            // INIZIALIZZAZIONE DELLA FORM
            this.InitializeComponent();
            // INIZIALIZZAZIONE DEL MODELVIEW
            this.model = model;
            // ASSOCIAZIONE DEL MODELVIEW ALLA FORM
            this.DataContext = model;

            // Runs after InitializeComponent, since ImgImmagine exists only once the XAML has been
            // loaded.
            EffettiImmagini.RenderTransformImmagini(ImgImmagine);
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // The picture is loaded before the zoom slider is reset.
            VediImmagine();
            // If the slider value changes, ValueChanged fires and sldZoom_ValueChanged applies a
            // 100 percent zoom.
            sldZoom.Value = 100;
        }

        private void VediImmagine()
        {
            // With no picture set, the else branch shows an empty BitmapImage, which also clears
            // any previous picture.
            if (!string.IsNullOrEmpty(model.ItemCorrente.Immagine))
            {
                var path = model.ItemCorrente.Immagine;
                var filePath = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\articoli\Allegati";
                var image = string.Empty;
                if (!string.IsNullOrEmpty(path))
                {
                    // A path that exists as given is used as it is; otherwise it is taken as a
                    // name inside the shared attachments folder. For example, "foto.jpg" becomes
                    // \\NomeServer\NomeCartellaCondivisa\articoli\Allegati\foto.jpg.
                    if (File.Exists(path))
                        image = path;
                    else
                        image = filePath + @"\" + path;
                    ImgImmagine.Source = new BitmapImage(new Uri(image));
                }
            }
            else
            {
                ImgImmagine.Source = new BitmapImage();
            }
        }

        private void ImgImmagine_MouseWheel(object sender, MouseWheelEventArgs e)
        {
            // The wheel passes bridator raw delta, while the slider passes a percentage value between
            // 10 and 500.
            EffettiImmagini.ZoomImmagine(ImgImmagine, e.Delta);
        }

        private void sldRotazione_ValueChanged(object sender, RoutedPropertyChangedEventArgs<double> e)
        {
            // The helper receives the slider itself, not its value.
            EffettiImmagini.RotazioneImmagine(ImgImmagine, sldRotazione);
        }

        private void sldZoom_ValueChanged(object sender, RoutedPropertyChangedEventArgs<double> e)
        {
            EffettiImmagini.ZoomImmagine(ImgImmagine, sldZoom.Value);
        }
    }

}
