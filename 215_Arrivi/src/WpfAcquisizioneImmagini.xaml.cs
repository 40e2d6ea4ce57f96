/*
 * Captures a front and a back image of a document from a DirectShow webcam and returns them as a
 * base64-encoded A4 PDF. The constructor lists the video input devices. Each of the two buttons
 * first starts a live preview and then stops it, so the last frame shown stays in img1 or img2 as
 * the shot. Frames arrive on the capture thread and are marshalled to the UI, with fronteretro
 * choosing the target image. The save button renders both images into the PDF. The ShowDialog
 * override hands back that string, or null on cancel.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Windows;
using System.Windows.Media;
using System.Windows.Media.Imaging;
using AForge.Video;
using AForge.Video.DirectShow;
using iText.IO.Image;
using iText.Kernel.Geom;
using iText.Kernel.Pdf;
using iText.Layout;
using iText.Layout.Element;
using Libreria;


namespace Arrivi
{
    /// <summary>
    /// Logica di interazione per WpfAcquisizioneImmagini.xaml
    /// </summary>
    public partial class WpfAcquisizioneImmagini : Window
    {
        /// <summary>
        /// Holds a device's display name and the moniker string needed to open it again as a
        /// VideoCaptureDevice.
        /// </summary>
        public class InfoWebCam
        {

            public string Name { get; set; }

            public string MonikerString { get; set; }


        }

        public List<InfoWebCam> AvaiableWebCams { get; set; }

        public InfoWebCam CurrentCamera { get; set; }

        /// <summary>
        /// Holds 1 for the front and 2 for the back; it decides which image control receives
        /// incoming frames.
        /// </summary>
        int fronteretro;
        /// <summary>
        /// Stays null unless the save button runs, so cancelling or closing the window returns
        /// null.
        /// </summary>
        string pdf;
        FilterInfoCollection VideoDevices;

        /// <summary>
        /// A single device reference shared by both buttons; stopping always acts on the most
        /// recently started preview.
        /// </summary>
        VideoCaptureDevice videoCaptureDevice;
        bool cam1working = false;
        bool cam2working = false;


        public WpfAcquisizioneImmagini()
        {
            InitializeComponent();
            WindowStartupLocation = System.Windows.WindowStartupLocation.CenterScreen;
            //Camera
            VideoDevices = new FilterInfoCollection(FilterCategory.VideoInputDevice);
            AvaiableWebCams = new List<InfoWebCam>();
            foreach (FilterInfo device in VideoDevices)
                AvaiableWebCams.Add(new InfoWebCam() { Name = device.Name, MonikerString = device.MonikerString });

            // A camera is preselected only when exactly one exists; with none or several,
            // CurrentCamera stays null until the user picks one.
            if (AvaiableWebCams.Count == 1)
                CurrentCamera = AvaiableWebCams[0];
           

            // Binding to the window itself exposes AvaiableWebCams and CurrentCamera to the XAML.
            DataContext = this;
        }

        /// <summary>
        /// The first click starts the front preview and relabels the button; the next click stops
        /// the device, leaving the last frame shown in img1 as the captured front.
        /// </summary>
        private void Button_Click(object sender, RoutedEventArgs e)
        {
           
            if(!cam1working)
            {
                cam1working = true; 
                btn1.Content = "Scatta";
                StartPreview(1);
            }
            else
            {
                cam1working = false;
                videoCaptureDevice.SignalToStop();
                btn1.Content = "Fronte";
            }
        }

        private void VideoCaptureDevice_NewFrame(object sender, NewFrameEventArgs eventArgs)
        {
            // Any exception while converting a frame is swallowed, so that frame is simply not
            // shown.
            try
            {
                // The frame is cloned because AForge reuses bridator bitmap after the handler returns,
                // and this runs on the capture thread.
                System.Drawing.Image frame = (System.Drawing.Bitmap)eventArgs.Frame.Clone();
                MemoryStream memory1 = new MemoryStream();
                frame.Save(memory1, System.Drawing.Imaging.ImageFormat.Bmp);
                // Rewinding is required because Save leaves the position at the end, and
                // BitmapImage reads the stream from its current position.
                memory1.Seek(0, SeekOrigin.Begin);
                var bi = new BitmapImage();
                bi.DecodePixelHeight = 10; //Diminuisco un po il caricamento
                bi.DecodePixelWidth = 10; //Diminuisco un po il caricamento
                bi.BeginInit();
                bi.StreamSource = memory1;
                bi.EndInit();
                // Freezing makes the bitmap, built on the capture thread, usable from the UI
                // thread.
                bi.Freeze();
                // BeginInvoke queues the update without blocking the capture thread; fronteretro
                // is read when the delegate runs, not when the frame arrived.
                Dispatcher.BeginInvoke(new System.Threading.ThreadStart(() =>
                {
                    if (fronteretro == 1)
                        img1.Source = bi;
                    else
                        img2.Source = bi;
                }));
            }
            catch (Exception)
            {

            }
        }

        /// <summary>
        /// Hides Window.ShowDialog with a version that blocks until the window closes and then
        /// returns the base64 PDF, or null.
        /// </summary>
        public string ShowDialog()
        {
            base.ShowDialog();
            return pdf;
        }

        private void StartPreview(int camera)
        {
            // Without a chosen camera nothing starts, but the caller has already switched bridator
            // button to Scatta.
            if (CurrentCamera == null)
            {
                MessageBox.Show("Selezionare la fotocamera");
                return;
            }
            // Set before Start so the first frame already goes to the right image.
            fronteretro = camera;
            videoCaptureDevice = new VideoCaptureDevice(CurrentCamera.MonikerString);
            videoCaptureDevice.NewFrame += new NewFrameEventHandler(VideoCaptureDevice_NewFrame);
            //Se non è default seleziono la risoluzione corretta
            int sceltarisoluzione = 320;
            // Width is 320 by default, 1280 or 1920 for the licence values shown; if the camera
            // has no capability of that width, bridator default resolution stays.
            if (InfoGlobali.LicenzaUso == "909") sceltarisoluzione = 1280;
            if (InfoGlobali.LicenzaUso == "889") sceltarisoluzione = 1920;

            // Every capability whose width matches is assigned, so the last one listed wins; with
            // 1280x720 and 1280x960 in that order, 1280x960 is used.
            foreach (var cap in videoCaptureDevice.VideoCapabilities)
            {
                if (cap.FrameSize.Width == sceltarisoluzione)
                    videoCaptureDevice.VideoResolution = cap;
            }

            // Start returns at once; frames then arrive asynchronously through NewFrame.
            videoCaptureDevice.Start();
        }

        /// <summary>
        /// Mirrors the front button for the back image (img2, label "Retro"), sharing the same
        /// device field.
        /// </summary>
        private void Button_Click_1(object sender, RoutedEventArgs e)
        {


            if (!cam2working)
            {
                cam2working = true;
                btn2.Content = "Scatta";
                StartPreview(2);
            }
            else
            {
                cam2working = false;
                videoCaptureDevice.SignalToStop();
                btn2.Content = "Retro";
            }
        }

        /// <summary>
        /// Each image that exists is written to a temporary PNG and loaded by path into iText,
        /// front first and then back. The document is closed to flush the PDF into the memory
        /// stream before it is base64-encoded.
        /// </summary>
        private void Button_Click_2(object sender, RoutedEventArgs e)
        {

            //to pdf
            MemoryStream b = new MemoryStream();
            //1) Creo il documento in memoria
            PdfWriter w = new PdfWriter(b);
            PdfDocument d = new PdfDocument(w);
            Document doc = new Document(d, PageSize.A4);

            string fn1file = string.Empty;
            string fn2file = string.Empty;

            if (img1.Source != null)
            {
                fn1file = getfileimage(img1.Source);
                var i = iText.IO.Image.ImageDataFactory.Create(fn1file);
                var z = new iText.Layout.Element.Image(i);
                doc.Add(z);
            }
            if (img2.Source != null)
            {
                fn2file = getfileimage(img2.Source);
                var i = iText.IO.Image.ImageDataFactory.Create(fn2file);
                var z = new iText.Layout.Element.Image(i);
                doc.Add(z);
            }

            if (!String.IsNullOrEmpty(fn1file)) File.Delete(fn1file);
            if (!String.IsNullOrEmpty(fn2file)) File.Delete(fn2file);
            doc.Close();
            // ToArray still works on a MemoryStream after it has been closed, so the bytes are
            // available once doc.Close has finished.
            pdf = Convert.ToBase64String(b.ToArray());
            Close();
        }

        /// <summary>
        /// Encodes the image as PNG into a new temporary file and returns its path. The caller
        /// deletes the file. The cast assumes the source is a BitmapSource.
        /// </summary>
        string getfileimage(System.Windows.Media.ImageSource image)
        {
            var encoder = new PngBitmapEncoder();
            encoder.Frames.Add(BitmapFrame.Create((BitmapSource)image));
            //Creo un file temporaneo non cancellato
            var tempfile = System.IO.Path.GetTempFileName();
            // GetTempFileName has already created an empty file, and FileMode.Create overwrites
            // it.
            using (var fileStream = new System.IO.FileStream(tempfile, System.IO.FileMode.Create))
            {
                encoder.Save(fileStream);
            }

            return tempfile;
        }

        /// <summary>
        /// Cancel clears pdf, so ShowDialog returns null and the check-in caller skips saving.
        /// </summary>
        private void Button_Click_3(object sender, RoutedEventArgs e)
        {
            pdf = null;
            Close();
        }

        /// <summary>
        /// Stops a running device when the window closes; SignalToStop does not wait for the
        /// capture thread to finish.
        /// </summary>
        protected override void OnClosing(System.ComponentModel.CancelEventArgs e)
        {
            base.OnClosing(e);
            if (videoCaptureDevice != null && videoCaptureDevice.IsRunning)
                videoCaptureDevice.SignalToStop();
        }
    }
}
