/*
 * Shows a booking's history entries. Double-clicking an entry loads that past version of the
 * booking from one of three sources: JSON stored on the entry, a view-model lookup when
 * Progressivo is non-zero, or a zipped XML file in the server's shared folder. It then fetches the
 * current booking, puts the shared view-model into comparison mode and opens the management page.
 * The exit button either leaves the history page or closes the "Prenotazioni" page when the view
 * was opened from outside.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Prenotazioni.VVModel;
using Prenotazioni.Model;
using Controlli;
using Libreria;
using System.IO;
using System.Windows.Xps.Packaging;
using System.Printing.IndexedProperties;
using System.Windows.Controls.Primitives;
using Microsoft.Win32;
using System.Diagnostics.Eventing.Reader;

namespace Prenotazioni
{
    /// <summary>
    /// Interaction logic for UCPrenotazioniStorico.xaml
    /// </summary>
    /// 

    public partial class UCPrenotazioniStorico : UserControl
    {

        #region Properties

        /// <summary>
        /// Shared view-model, set only by the constructor that takes it. Both event handlers
        /// dereference it.
        /// </summary>
        PrenotazioniVVM model;

        #endregion

        
        public UCPrenotazioniStorico(PrenotazioniVVM model)
        {
            InitializeComponent();

            this.model = model;
            // The bindings in the XAML read from the same view-model that the handlers change.
            this.DataContext = model;


             }
        /// <summary>
        /// Builds only the visual tree, so model stays null here.
        /// </summary>
        public UCPrenotazioniStorico()
        {
            InitializeComponent();
        }

       
        private async void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {

            // The cast uses as, so an empty selection or a row of another type ends the handler.
            Storicoprenotazioni storico = lstinterventi.SelectedItem as Storicoprenotazioni;
            if (storico == null) return;

            // An entry that carries this missing-detail-file note and has no JSON has nothing to
            // load, so only the note is shown.
            if (storico.Annotazioni == "Manca file dettaglio intervento" && String.IsNullOrEmpty(storico.FileJson))
            {
                System.Windows.MessageBox.Show(storico.Annotazioni);
                return;
            }
            // Sources are tried in order: embedded JSON first, then Progressivo, then the archived
            // file.
            if (!String.IsNullOrEmpty(storico.FileJson))
                model.ItemStorico = Newtonsoft.Json.JsonConvert.DeserializeObject<Prenotazioni.Model.Prenotazioni>(storico.FileJson);
            else
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(storico.Progressivo))
            {
                model.ItemStorico = await model.GetStoricoPrenotazione(storico.Id);

            }
            else
            {
                System.Xml.Serialization.XmlSerializer serializer = new System.Xml.Serialization.XmlSerializer(typeof(Prenotazioni.Model.Prenotazioni));
                string destinazione;

                // The UNC folder is built as \\server\share\Data\Storico\ from InfoGlobali values
                // and is created if it is absent.
                destinazione = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Data\Storico\";
                if (!Directory.Exists(destinazione))
                    Directory.CreateDirectory(destinazione);
                // Id is padded to ten digits, so Id 42 gives 0000000042.zip and 0000000042.pnt.
                string nomezip = storico.Id.ToString("0000000000") + ".zip";
                string nomefile = storico.Id.ToString("0000000000") + ".pnt";

                // The archive is extracted into the same folder, and then the .pnt file inside it
                // is read as XML.
                Zip.UnZipFiles(destinazione + nomezip, destinazione, null, false);
                using (System.IO.Stream file = new System.IO.FileStream(destinazione + nomefile, FileMode.Open, FileAccess.Read))
                    model.ItemStorico = serializer.Deserialize(file) as Prenotazioni.Model.Prenotazioni;
            }

            // The current booking is loaded next to the snapshot so both are available. The view
            // starts on the snapshot, and the button caption becomes "Attuale".
            model.ItemAttuale = model.GetPrenotazioneById(storico.IdPrentotazione);
            model.ItemCorrente = model.ItemStorico;
            model.DescrizioneBtnConfronto = "Attuale";
            model.swConfronto = true;
            model.VediPageGestione();

        }

        /// <summary>
        /// swRichiamoEsterno decides whether to leave only the history page or to close the whole
        /// page.
        /// </summary>
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            if (!model.swRichiamoEsterno)
                model.EsciPageStorico();
            else
                InfoGlobali.ChiudiPagina("Prenotazioni");

        }
    }
}
