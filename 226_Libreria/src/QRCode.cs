/*
 * Turns text into QR code images with QRCoder: as a Bitmap, as a Base64 PNG string, or saved to a
 * PNG file, all built on the single-argument GeneraImmagine; BitmapToImageSource converts a Bitmap
 * into a WPF BitmapImage.
 */
using System;

namespace Libreria
{
    public static class QRCode
    {
        public static System.Drawing.Bitmap GeneraImmagine(string testo)
        {
            // Null or empty text yields null instead of an image.
            if (String.IsNullOrEmpty(testo)) return null;

            QRCoder.QRCodeGenerator qrGenerator = new QRCoder.QRCodeGenerator();

            // Level H is the highest QR error correction, so the code still reads with roughly 30%
            // of it damaged.
            QRCoder.QRCodeData qrCodeData = qrGenerator.CreateQrCode(testo, QRCoder.QRCodeGenerator.ECCLevel.H);
            QRCoder.QRCode qrCode = new QRCoder.QRCode(qrCodeData);

            // Each QR module is drawn as 10x10 pixels.
            System.Drawing.Bitmap qrCodeImage = qrCode.GetGraphic(10);
            return qrCodeImage;
        }

        public static string GeneraImmagine64(string testo)
        {
            System.Drawing.Bitmap qrCodeImage = GeneraImmagine(testo);
            System.IO.MemoryStream MS = new System.IO.MemoryStream();
            qrCodeImage.Save(MS, System.Drawing.Imaging.ImageFormat.Png);
            byte[] imageBytes = MS.ToArray();
            string imagebase64 = Convert.ToBase64String(imageBytes);
            return imagebase64;
        }

        public static System.Drawing.Bitmap GeneraImmagine(string testo, string nomefile)
        {
            System.Drawing.Bitmap qrCodeImage = GeneraImmagine(testo);
            // Null or empty text returns null before anything is written to nomefile.
            if (qrCodeImage == null) return null;
            qrCodeImage.Save(nomefile, System.Drawing.Imaging.ImageFormat.Png);
            return qrCodeImage;
        }

        public static System.Windows.Media.Imaging.BitmapImage BitmapToImageSource(System.Drawing.Bitmap bitmap)
        {
            using (System.IO.MemoryStream memory = new System.IO.MemoryStream())
            {
                bitmap.Save(memory, System.Drawing.Imaging.ImageFormat.Bmp);
                // The stream must be rewound after Save, or the decoder reads from bridator end.
                memory.Position = 0;
                System.Windows.Media.Imaging.BitmapImage bitmapimage = new System.Windows.Media.Imaging.BitmapImage();
                bitmapimage.BeginInit();
                bitmapimage.StreamSource = memory;
                // OnLoad decodes the whole image during EndInit, so it stays usable after the
                // using block disposes the stream.
                bitmapimage.CacheOption = System.Windows.Media.Imaging.BitmapCacheOption.OnLoad;
                bitmapimage.EndInit();
                return bitmapimage;
            }

        }
    }
}
