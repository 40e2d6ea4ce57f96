/*
 * Arrival card layout control. After loading the XAML, it builds the UNC path
 * \\server\share\Immagini\logoscheda.bmp from InfoGlobali and shows that bitmap in ImgLogo only if
 * the file exists, so a missing file leaves the logo empty.
 */
using System.IO;
using System.Windows;
using System.Windows.Controls;
using Libreria;

namespace LibreriaStampe.Hotel.SchedaPS
{
    public partial class UCArriviScheda : UserControl
    {
        public UCArriviScheda()
        {
            InitializeComponent();
            var DirLogo = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Immagini\";
            var pathlogo = DirLogo + "logoscheda.bmp";
            if (File.Exists(pathlogo))
                ImgLogo.Source = new System.Windows.Media.Imaging.BitmapImage(new System.Uri(pathlogo));
        }
    }
}
