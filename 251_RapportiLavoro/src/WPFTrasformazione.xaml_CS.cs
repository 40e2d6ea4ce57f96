/*
 * Builds a Unilav transformation communication for one activity and serializes it to XML in a
 * per-terminal folder on the shared server. The XML is validated against the schema embedded in
 * the Unilav assembly. Validation errors are shown and need confirmation before the file is zipped
 * and copied to a path the user picks. creaTrasf must run before anything else in Button_Click,
 * because it sets schema, destinazione, filexml, unilav and trasfunilav. The swDistacco flag only
 * switches which canvas is visible and adds the distaccatario check.
 */
using Libreria.Attributi;
using Microsoft.Win32;
using RapportiLavoro.Controlli;
using RapportiLavoro.Model;
using RapportiLavoro.VVModel;
using System;
using System.Windows;
using System.Windows.Controls;
using System.Xml.Serialization;
using System.Xml.Schema;
using Unilav;
using Libreria;
using System.Reflection;
using System.IO;
using Unilav.Model;
using Unilav.DataAccess;
using Unilav.VVModel;
using System.Collections.ObjectModel;
using RapportiLavoro.DataAccess;

namespace RapportiLavoro
{
    /// <summary>
    /// Logica di interazione per WPFTrasformazione.xaml
    /// </summary>
    public partial class WPFTrasformazione : Window
    {
        RapportiLavoroVVM model;
        Rapportilavorovarianti attivita;
        RapportoLavoro unilav;
        RapportoLavoroTrasformazione trasfunilav;
        /// <summary>
        /// schema, filexml and destinazione are set by creaTrasf on each click and read later in
        /// Button_Click.
        /// </summary>
        XmlSchema schema;
        bool swDistacco = false;
        string filexml = null;
        string destinazione = string.Empty;
        public WPFTrasformazione(RapportiLavoroVVM model, Rapportilavorovarianti Attivita, bool swDistacco)
        {
            InitializeComponent();
            this.model = model;
            this.swDistacco = swDistacco;
            DataContext = model;
            attivita = Attivita;
            WindowStartupLocation = WindowStartupLocation.CenterOwner;
            if (swDistacco)
            {
                cnvDistacco.Visibility = Visibility.Visible;
                cnvtrasformazione.Visibility = Visibility.Hidden;
            }
            else
            {
                cnvDistacco.Visibility = Visibility.Hidden;
                cnvtrasformazione.Visibility = Visibility.Visible;
            }
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            if (swDistacco)
            {
                // In distacco mode an AziendaDistacco is required before anything is built or
                // written.
                if(model.AziendaDistacco == null) { 
                    MessageBox.Show("Impostare il distaccatario");
                    return;
                }
            }
            creaTrasf();
            // For every type except "DL", the end date from GetContratto is left out of the XML.
            // In that case the transformation date is the activity's Decorrenza; for "DL" neither
            // value is touched here.
            if (model.TrasformazioneCorrente.TipoTrasformazione != "DL")
            {
                trasfunilav.Contratto.dataFineSpecified = false;
                trasfunilav.dataTrasformazione = attivita.Decorrenza;
            }
            if (swDistacco)
            {
                string Unilav = string.Empty;
                int? Idattivita = model.getIdAttivitaDistaccatario(out Unilav);
            }
            // A "TL" transformation also carries the previous work site, taken from the model for
            // this activity.
            if (trasfunilav.codiceTrasformazione == "TL")
                trasfunilav.SedeLavoroPrec = model.getSedeLavoroPrec(attivita);
            // The transformation becomes the payload of the RapportoLavoro root, so it is
            // serialized inside it.
            unilav.Item = trasfunilav;
            XmlSerializer s1 = new XmlSerializer(unilav.GetType());
            TextWriter file = new StreamWriter(filexml);
            s1.Serialize(file, unilav);
            // The writer must be closed before validation so the whole document is on disk when
            // ValidatoreXML reads filexml.
            file.Close();
            ValidatoreXML.Valida(filexml, schema);
            bool scrivi = true;
            bool errorixml = false;
            if (!ValidatoreXML.IsValid)
            {
                errorixml = true;
                // The header line is added only when the box is empty; creaTrasf clears it, so
                // each click shows only the current errors.
                if (ErroriUnilav.IsNullOrEmpty())
                    ErroriUnilav.Text = "Errori di validazione:" + Environment.NewLine;
                ErroriUnilav.Text += ValidatoreXML.ErroriXML.ToString();
            }
            if (errorixml)
            {
                // Answering No leaves the window open with the errors listed and no archive
                // produced; Yes continues as if the file were valid.
                MessageBoxResult mr = MessageBox.Show("Il file presenta errori di validazione. Confermi la creazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                scrivi = mr == MessageBoxResult.Yes ? true : false;
            }
            if (scrivi)
            {
                // The archive is named after RagionprineVane, the same name File.Copy reads back
                // from destinazione.
                Zip.ZipFiles(destinazione, model.DipendenteCorrente.DatiAnagrafici.RagionprineVane + ".zip", string.Empty);
                if (string.IsNullOrEmpty(destinazione)) return;
                // SalvaFile receives the suggested name and the "zip" extension; the copy
                // overwrites an existing file at the returned path.
                string nomefile = Varie.SalvaFile(model.DipendenteCorrente.DatiAnagrafici.RagionprineVane, "zip");
                File.Copy(destinazione + model.DipendenteCorrente.DatiAnagrafici.RagionprineVane + ".zip", nomefile, true);
                // Clearing the model's errors and current transformation leaves the next opening
                // without state from this one.
                model.ErroriXMLUnilav = string.Empty;
                model.TrasformazioneCorrente = null;
                Close();
            }
        }

        /// <summary>
        /// Prepares everything Button_Click serializes. It reloads the schema and recreates or
        /// empties the working folder so the zip holds only this file. It fills the header, worker,
        /// employer and contract from UnilavProvider using attivita.Id, and takes the
        /// transformation code from TrasformazioneCorrente.
        /// </summary>
        private void creaTrasf()
        {
            ObservableCollection<Valoripaga> valori = new ObservableCollection<Valoripaga>(model.ValoriPagaAttivita);
            ErroriUnilav.Text = string.Empty;
            Assembly assembly = Assembly.GetAssembly(typeof(UnilavVVM));
            Stream stream1 = assembly.GetManifestResourceStream("Unilav.UniLav.xsd");
            XmlSerializer s = new XmlSerializer(typeof(XmlSchema));
            schema = (XmlSchema)s.Deserialize(stream1);
            destinazione = @"\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + @"\Unilav\" + InfoGlobali.NomeTerminale + "\\";
            if (!Directory.Exists(destinazione)) Directory.CreateDirectory(destinazione);
            // Every file already in the terminal's folder is deleted, so results of a previous run
            // are lost.
            foreach (string f in Directory.GetFiles(destinazione)) File.Delete(f);
            filexml = destinazione + model.DipendenteCorrente.DatiAnagrafici.RagionprineVane + ".xml";
            unilav = new RapportoLavoro();
            UnilavProvider p = new UnilavProvider();
            RapportiLavoroProvider pr = new RapportiLavoroProvider();
            unilav.codiceComunicazione = new string(' ', 16);
            string prof = p.GetTipoProfessionista(attivita.Id);
            // Delegate type and fiscal code are set only when the activity has a professional
            // type; otherwise they stay unset.
            if (!string.IsNullOrEmpty(prof))
            {
                unilav.tipoDelegato = p.GetTipoProfessionista(attivita.Id);
                unilav.delegato = p.GetCoficeFiscaleDelegato(attivita.Id);
            }
            unilav.dataInvio = DateTime.Now;
            unilav.emailDelegato = p.GetEmailDelegato(attivita.Id);
            unilav.assunzioneForzaMaggiore = SiNo.Si;
            unilav.Lavoratore = p.GetLavoratore(attivita.Id, false);
            unilav.DatoreLavoro = p.GetDatoreLavoro(attivita.Id);
            unilav.TipoComunicazione = "01";
            trasfunilav = new RapportoLavoroTrasformazione();
            // This code drives the "DL" and "TL" branches in Button_Click.
            trasfunilav.codiceTrasformazione = model.TrasformazioneCorrente.TipoTrasformazione;
            trasfunilav.Contratto = p.GetContratto(attivita.Id, model.swAdeguamentoMinimoANPAL);
        }

        /// <summary>
        /// Cancel clears the same model state as a successful creation, so a transformation in
        /// progress is discarded.
        /// </summary>
        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            model.ErroriXMLUnilav = string.Empty;
            model.TrasformazioneCorrente = null;
            Close();
        }
    }
}
