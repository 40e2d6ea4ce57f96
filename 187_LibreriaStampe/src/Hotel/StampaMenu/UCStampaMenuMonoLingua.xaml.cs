/*
 * Single-language menu layout control. Its constructor loads the XAML, then shows logomenu.bmp
 * from the Immagini folder of the shared folder on the configured server in ImgLogo, and only when
 * that file exists.
 */
using System.IO;
using System.Windows;
using System.Windows.Controls;
using Libreria;

namespace LibreriaStampe.Hotel.StampaMenu
{
    /// <summary>
    /// Logica di interazione per UCStampaMenuMonoLingua.xaml
    /// </summary>
    public partial class UCStampaMenuMonoLingua : UserControl
    {
        public UCStampaMenuMonoLingua()
        {
            InitializeComponent();
            var DirLogo = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Immagini\";
            var pathlogo = DirLogo + "logomenu.bmp";
            if(File.Exists(pathlogo))
                ImgLogo.Source = new System.Windows.Media.Imaging.BitmapImage(new System.Uri(pathlogo));
        }
    }
}
