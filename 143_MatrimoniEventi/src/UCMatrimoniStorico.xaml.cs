/*
 * Opens a stored version of the event from the history list. The chosen entry's zip is unpacked
 * into the Storico folder under the shared server path, and the .mev file inside is deserialized
 * as MatrimoniEventi. The view model then swaps it in as EventoCorrente, keeps the live event in
 * ItemAttuale, and switches into comparison mode.
 */
using MatrimoniEventi.Model;
using MatrimoniEventi.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Xml.Serialization;

namespace MatrimoniEventi
{
    /// <summary>
    /// Logica di interazione per UCMatrimoniStorico.xaml
    /// </summary>
    public partial class UCMatrimoniStorico : UserControl
    {
        MatrimoniEventiVVM model;

        public UCMatrimoniStorico(MatrimoniEventiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void SelezionaStorico(object sender, MouseButtonEventArgs e)
        {
            StoricoMatrimoni sel = listView1.SelectedItem as StoricoMatrimoni;
            if (sel == null)
                return;
            // Entries whose annotation holds this message have no detail file, so the message is
            // shown instead.
            if (sel.Annotazioni=="Manca file dettaglio intervento")
            {
                MessageBox.Show(sel.Annotazioni);
            }
            else
            {
                System.Xml.Serialization.XmlSerializer serializer = new System.Xml.Serialization.XmlSerializer(typeof(MatrimoniEventi.Model.MatrimoniEventi));
                string cartellazip = @"\\" + Libreria.InfoGlobali.NomeServer + @"\" + Libreria.InfoGlobali.NomeCartellaCondivisa + @"\Data\Storico\";
                if (!System.IO.Directory.Exists(cartellazip))
                    System.IO.Directory.CreateDirectory(cartellazip);
                // File names are the Id padded to ten digits; for example, Id 42 gives
                // 0000000042.zip and 0000000042.mev.
                string file = sel.Id.ToString("0000000000") + ".zip";
                string filetoopen = sel.Id.ToString("0000000000") + ".mev";
                // With no zip there is no stored version, and the handler returns without a
                // message.
                if (!System.IO.File.Exists(cartellazip + file))
                    return;
                Libreria.Zip.UnZipFiles(cartellazip + file, cartellazip, null, false);
                System.IO.Stream reader = new System.IO.FileStream(cartellazip + filetoopen, System.IO.FileMode.Open, System.IO.FileAccess.Read);

                model.ItemStorico = serializer.Deserialize(reader) as MatrimoniEventi.Model.MatrimoniEventi;
                // The live event must be saved in ItemAttuale before EventoCorrente is
                // overwritten, or it would be lost.
                model.ItemAttuale = model.EventoCorrente;
                model.EventoCorrente = model.ItemStorico;
                reader.Close();

                System.IO.FileInfo fi = new System.IO.FileInfo(cartellazip + filetoopen);
                // The unpacked .mev is deleted after reading, so only the zip stays in the folder.
                fi.Delete();

                model.DescrizioneBtnConfronto = "Attuale";
                model.swConfronto = true;
            }
        }

    }
}
