/*
 * Displays the image stored on the model's current app movement. When the window loads,
 * model.MovimentoApp.Immagine is read as Base64 and decoded with System.Drawing. The image is then
 * re-encoded as BMP into a second stream and handed to a WPF BitmapImage shown in PhotoImage.
 * MovimentoApp must be set on the model before the window opens.
 */
using MovimentiMagazzino.Model;
using MovimentiMagazzino.VVModel;
using Microsoft.VisualBasic;
using System;
using System.Windows;
using System.Windows.Media.Imaging;
using System.Drawing.Imaging;
using System.IO;
using System.Net.Http;

namespace MovimentiMagazzino
{
    /// <summary>
    /// Interaction logic for wpfmovimentimagazzinoimmagineapp.xaml
    /// </summary>
    public partial class WPFMovimentiMagazzinoImmagineAPP : Window
    {

        private MovimentiMagazzinoVVM model = null;

        public WPFMovimentiMagazzinoImmagineAPP()
        {
        }

        public WPFMovimentiMagazzinoImmagineAPP(MovimentiMagazzinoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        /// <summary>
        /// Hides Window.ShowDialog with a void version, so callers using this type get no dialog
        /// result back.
        /// </summary>
        public void ShowDialog()
        {
            base.ShowDialog();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            string cimmagine = model.MovimentoApp.Immagine;
            Byte[] byteBuffer = null;
            // Convert.FromBase64String throws FormatException on malformed text and
            // ArgumentNullException when Immagine is null; nothing here catches either.
            byteBuffer = Convert.FromBase64String(cimmagine);

            MemoryStream memoryStream = new MemoryStream();
            memoryStream.Write(byteBuffer, 0, byteBuffer.Length);
            // Write leaves the position at the end of the data, so it is rewound for the decoder
            // to read from the first byte.
            memoryStream.Position = 0;

            System.Drawing.Image bmpFromStream = System.Drawing.Image.FromStream(memoryStream);

            BitmapImage myBitmapImage = new BitmapImage();
            myBitmapImage.BeginInit();

            MemoryStream stream = new MemoryStream();
            // Re-encoding as BMP gives BitmapImage a format it can decode; the seek back to 0 lets
            // it read the whole stream.
            bmpFromStream.Save(stream, ImageFormat.Bmp);
            stream.Seek(0, SeekOrigin.Begin);

            // StreamSource must be assigned between BeginInit and EndInit, because BitmapImage
            // properties cannot be changed once initialization ends.
            myBitmapImage.StreamSource = stream;

            myBitmapImage.EndInit();
            this.PhotoImage.Source = myBitmapImage;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }
    }
}
