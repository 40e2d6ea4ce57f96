/*
 * Edit form for one group, bound to the same GruppiMerceologiciVVM, whose ItemCorrente holds the
 * group being edited. On load it draws the group's picture and focuses the description. The image
 * buttons change txtImmagine, and closing and merging are handed to the model.
 */
using System;
using System.IO;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Controlli;
using Microsoft.Data.SqlClient;
using GruppiMerceologici.VVModel;
using Model = GruppiMerceologici.Model;
using Libreria;
using System.Windows.Media.Imaging;

namespace GruppiMerceologici
{
    /// <summary>
    /// Interaction logic for UCGruppiMerceologiciGestione.xaml
    /// </summary>
    public partial class UCGruppiMerceologiciGestione : UserControl
    {
    	GruppiMerceologiciVVM model = null;

        public UCGruppiMerceologiciGestione(VVModel.GruppiMerceologiciVVM model)
        {
            InitializeComponent();
            
            this.model = model;

            this.DataContext = this.model;

        	
        }

        /// <summary>
        /// This constructor skips InitializeComponent and leaves model null, so the handlers below
        /// need the other constructor.
        /// </summary>
        public UCGruppiMerceologiciGestione()
        {
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            VediImmagine();
            txtDescrizione.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void btnAccorpa_Click(object sender, RoutedEventArgs e)
		{
            model.Accorpa();
			
		}

		private void btnAggiungiimmagine_Click(object sender, RoutedEventArgs e)
        {
            string [] SceltaFile = Libreria.Varie.SceltaFile();
            if(SceltaFile == null) return;
            // Builds \\NomeServer\NomeCartellaCondivisa\immagini and creates the folder when it is
            // absent; only the first chosen file goes into txtImmagine.
            string pathServer = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\" + "immagini";
            if(!Directory.Exists(pathServer))
            {
                Directory.CreateDirectory(pathServer);    
            }
            txtImmagine.Text = SceltaFile[0];
            VediImmagine();
        }

        private void btnCancellaimmagine_Click(object sender, RoutedEventArgs e)
        {
            // Clears the picture name only in the text box; the preview is not redrawn here.
            if(txtImmagine.Text != null)
            {
                string path = txtImmagine.Text.ToString();
                if(path == null) return;
                txtImmagine.Text = string.Empty;
            }
        }

        /// <summary>
        /// Resolves the stored picture name: a name that exists as a file is loaded directly,
        /// otherwise it is taken as relative to the shared immagini folder, so foto.jpg becomes
        /// \\NomeServer\NomeCartellaCondivisa\immagini\foto.jpg. An empty name shows an empty
        /// BitmapImage.
        /// </summary>
        private void VediImmagine()
        {
            if(!string.IsNullOrEmpty(model.ItemCorrente.Immagine))
            {
                string imgname = model.ItemCorrente.Immagine;
                string pathServer = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\" + "immagini";
                string immagine = string.Empty;
                 
                if(!string.IsNullOrEmpty(imgname))
                {
                    if(File.Exists(imgname)) immagine = imgname;
                    else immagine = pathServer + @"\" + imgname;
                    ImgImmagine.Source = new BitmapImage(new Uri(immagine));
                }
            }
            else
            {
                ImgImmagine.Source = new BitmapImage(); 
            }
        }

        private void ImgImmagine_MouseWheel(object sender, MouseWheelEventArgs e)
        {
            EffettiImmagini.ZoomImmagine(ImgImmagine, e.Delta);
        }
      
    }
    
}
