/*
 * Edits FAQ entries whose content is a PDF stored as a Base64 string on the view model's current
 * FAQ. The list is loaded on Loaded, a double-click picks an entry for editing, and the buttons
 * create, save or delete through the view model. Import reads one chosen PDF into the Base64
 * field, and view decodes it to a temporary .pdf file and opens it.
 */
using FTPAggiornamenti.Model;
using FTPAggiornamenti.VVModel;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Shapes;
using System.IO;
using Microsoft.Win32;
using Libreria;
using static System.Net.Mime.MediaTypeNames;

namespace FTPAggiornamenti
{
    /// <summary>
    /// Logica di interazione per UCFTPNewsletters.xaml
    /// </summary>
    public partial class UCFTPNewsletters: UserControl
    {
        #region Fields

        private FTPAggiornamentiVVM model = null;

        #endregion Fields

        #region Constructors

        public UCFTPNewsletters()
        {
            InitializeComponent();
        }

        public UCFTPNewsletters(FTPAggiornamentiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            // This also replaces NotificaCorrente on the shared model with a new empty Notifiche,
            // discarding whatever another control had set.
            model.NotificaCorrente = new LibreriaWS.WSAttivazioni.Notifiche();

        }

        #endregion Constructors

        #region Methods

        private void Invia_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaFaq();
        }

        private void Nuovo_Click(object sender, RoutedEventArgs e)
        {
            model.NuovaFaq();
        }

        private void Cancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaFaq();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // A double-click with nothing selected does nothing. The "as" cast passes null if the
            // item is not an Ftpfaq.
            if (listView1.SelectedItem == null)
                return;

            model.ModificaFaq(listView1.SelectedItem as Ftpfaq);
        }

        private void Importa_Click(object sender, RoutedEventArgs e)
        {
            var elenco = Varie.SceltaFile("pdf");

            // Exactly one chosen file is accepted; a null result or a multiple selection is
            // ignored.
            if (elenco == null || elenco.Count() != 1)
                return;

            var nome = elenco[0];
            if (File.Exists(nome))
            {
                var bytes = File.ReadAllBytes(nome);
                // The whole file is read into memory and encoded, so the stored string is about a
                // third larger than the PDF.
                model.FaqCorrente.Contenuto = Convert.ToBase64String(bytes);
            }
        }

        private void Vedi_Click(object sender, RoutedEventArgs e)
        {
            if (string.IsNullOrEmpty(model.FaqCorrente.Contenuto))
                return;

            var bytes = Convert.FromBase64String(model.FaqCorrente.Contenuto);
            using (var stream = new MemoryStream(bytes))
            {
                // GetTempFileName creates a unique empty .tmp file; swapping the extension gives a
                // sibling path, which File.Create makes or overwrites so the shell opens it as a
                // PDF.
                var pdf = System.IO.Path.GetTempFileName().Replace(".tmp", ".pdf");
                using (var fstr = File.Create(pdf))
                {
                    stream.Seek(0, SeekOrigin.Begin);
                    stream.CopyTo(fstr);
                }

                // The file is fully written and closed before it is opened.
                Varie.ProcessStart(pdf);
            }
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.CaricaFaq();
        }



        #endregion Methods

    }
}
