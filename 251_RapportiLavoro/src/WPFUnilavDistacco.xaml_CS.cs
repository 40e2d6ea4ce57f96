/*
 * Creates one Unilav distacco ("DL") transformation per entry in model.ListaUnilav. The
 * distaccatario data, start date and end date come from DatiDistaccoCorrente. Each XML is written
 * to the per-terminal folder on the shared server and validated against the embedded schema, with
 * errors collected in ErroriUnilav. After the loop one confirmation covers every invalid file. The
 * whole folder is then zipped as Unilav.zip and copied to a user-chosen path.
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
using RapportiLavoro.DataAccess;

namespace RapportiLavoro
{
    /// <summary>
    /// Logica di interazione per WPFUnilavDistacco.xaml
    /// </summary>
    public partial class WPFUnilavDistacco : Window
    {
        RapportoLavoro unilav;
        XmlSchema schema;
        /// <summary>
        /// creafile and errorixml are set only in Button_Click and are never reset there, so their
        /// values carry over to later clicks on the same window.
        /// </summary>
        bool creafile = true;
        bool errorixml = false;
        string filexml = null;
        string destinazione = string.Empty;
        RapportiLavoroVVM model;
        RapportoLavoroTrasformazione trasfunilav;
        public WPFUnilavDistacco(RapportiLavoroVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            Close();
        }

        /// <summary>
        /// Several files go into one archive, so a single prompt and a single copy follow the loop,
        /// not one per file.
        /// </summary>
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // Both dates are required because their .Value is read for every file below.
            if(model.DatiDistaccoCorrente.DataInizioDistacco == null || model.DatiDistaccoCorrente.DataFineDistacco == null) { 
                MessageBox.Show("Inserire le date di inizio e fine distacco");
                return;
            }
            ErroriUnilav.Text = string.Empty;
            Assembly assembly = Assembly.GetAssembly(typeof(UnilavVVM));
            Stream stream1 = assembly.GetManifestResourceStream("Unilav.UniLav.xsd");
            XmlSerializer s = new XmlSerializer(typeof(XmlSchema));
            schema = (XmlSchema)s.Deserialize(stream1);
            destinazione = @"\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + @"\Unilav\" + InfoGlobali.NomeTerminale + "\\";
            if (!Directory.Exists(destinazione)) Directory.CreateDirectory(destinazione);
            // The folder is emptied first, so the archive holds only files written in this run.
            foreach (string f in Directory.GetFiles(destinazione)) File.Delete(f);
            foreach(RapportiLavoroUnilav app in model.ListaUnilav)
            {
                // Each file is named "CognomeNome CodiceFiscale.xml". Two entries with the same
                // name and fiscal code write to the same path, and the later one replaces the
                // earlier.
                filexml = destinazione + app.CognomeNome + " " + app.CodiceFiscale + ".xml";
                unilav = new RapportoLavoro();
                UnilavProvider p = new UnilavProvider();
                RapportiLavoroProvider pr = new RapportiLavoroProvider();
                unilav.codiceComunicazione = new string(' ', 16);
                // Header, worker, employer and contract come from UnilavProvider keyed by each
                // entry's Attivita.Id. The delegate is set only when a professional type exists.
                string prof = p.GetTipoProfessionista(app.Attivita.Id);
                if (!string.IsNullOrEmpty(prof))
                {
                    unilav.tipoDelegato = p.GetTipoProfessionista(app.Attivita.Id);
                    unilav.delegato = p.GetCoficeFiscaleDelegato(app.Attivita.Id);
                }
                unilav.dataInvio = DateTime.Now;
                unilav.emailDelegato = p.GetEmailDelegato(app.Attivita.Id);
                unilav.assunzioneForzaMaggiore = SiNo.Si;
                unilav.Lavoratore = p.GetLavoratore(app.Attivita.Id, false);
                unilav.DatoreLavoro = p.GetDatoreLavoro(app.Attivita.Id);
                unilav.TipoComunicazione = "01";
                trasfunilav = new RapportoLavoroTrasformazione();
                trasfunilav.codiceTrasformazione = "DL";
                trasfunilav.Contratto = p.GetContratto(app.Attivita.Id, model.swAdeguamentoMinimoANPAL);
                // The distacco end date overrides the contract's end and is forced into the XML.
                // The start date becomes the transformation date.
                trasfunilav.Contratto.dataFine = model.DatiDistaccoCorrente.DataFineDistacco.Value;
                trasfunilav.Contratto.dataFineSpecified = true;
                trasfunilav.dataTrasformazione = model.DatiDistaccoCorrente.DataInizioDistacco.Value;
                trasfunilav.DatoreDistaccatario = new TrasformazioneDatoreDistaccatario();
                trasfunilav.DatoreDistaccatario.codiceFiscale = model.DatiDistaccoCorrente.CodiceFiscaleDistacco;
                trasfunilav.DatoreDistaccatario.denominazione = model.DatiDistaccoCorrente.DenominazioneDistacco;
                trasfunilav.DatoreDistaccatario.PatINAIL = model.DatiDistaccoCorrente.PatInailDistaccatario;
                trasfunilav.DatoreDistaccatario.Sede = new IndirizzoConRecapitiItalianoCapFacoltativo();
                trasfunilav.DatoreDistaccatario.Sede.cap = model.DatiDistaccoCorrente.CapDistaccatario;
                trasfunilav.DatoreDistaccatario.Sede.Comune = model.DatiDistaccoCorrente.ComuneDistaccatario;
                trasfunilav.DatoreDistaccatario.Sede.Indirizzo = model.DatiDistaccoCorrente.IndirizzoDistaccatario;
                trasfunilav.DatoreDistaccatario.Sede.email = model.DatiDistaccoCorrente.EmailDistaccatario;
                trasfunilav.DatoreDistaccatario.Settore = model.DatiDistaccoCorrente.SettoreDistaccatario;
                // The Specified flags decide whether XmlSerializer writes the optional element. It
                // is written, with SiNo.No, only when the model flag is true; false or null omit
                // it.
                if (model.DatiDistaccoCorrente.DistaccoParziale == true)
                {
                    trasfunilav.DistaccoParziale = SiNo.No;
                    trasfunilav.DistaccoParzialeSpecified = true;
                }
                else trasfunilav.DistaccoParzialeSpecified = false;
                if (model.DatiDistaccoCorrente.DistaccoEstero == true)
                {
                    trasfunilav.DistaccoAziendaEstera = SiNo.No;
                    trasfunilav.DistaccoAziendaEsteraSpecified = true;
                }
                else trasfunilav.DistaccoAziendaEsteraSpecified = false;
                unilav.Item = trasfunilav;
                XmlSerializer s1 = new XmlSerializer(unilav.GetType());
                TextWriter file = new StreamWriter(filexml);
                s1.Serialize(file, unilav);
                file.Close();
                // Validation runs per file. Errors from every invalid file are appended under a
                // single header, since the box was cleared before the loop.
                ValidatoreXML.Valida(filexml, schema);
                if (!ValidatoreXML.IsValid)
                {
                    errorixml = true;
                    if (ErroriUnilav.IsNullOrEmpty())
                        ErroriUnilav.Text = "Errori di validazione:" + Environment.NewLine;
                    ErroriUnilav.Text += ValidatoreXML.ErroriXML.ToString();
                }
            }
            // errorixml is true if any file in the list failed validation; answering No keeps the
            // window open and copies nothing.
            if (errorixml)
            {
                MessageBoxResult mr = MessageBox.Show("Il file presenta errori di validazione. Confermi la creazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                creafile = mr == MessageBoxResult.Yes ? true : false;
            }
            if (creafile)
            {
                // The archive is named Unilav.zip; File.Copy reads it back from destinazione under
                // that name.
                Zip.ZipFiles(destinazione, "Unilav.zip", string.Empty);
                if (string.IsNullOrEmpty(destinazione)) return;
                // The save dialog proposes "Unilav" with the zip extension; an existing file at
                // the chosen path is overwritten.
                string nomefile = Varie.SalvaFile("Unilav", "zip");
                File.Copy(destinazione + "Unilav.zip", nomefile, true);
                // TrasformazioneCorrente is cleared here as well, even though this window builds
                // its transformation without it.
                model.ErroriXMLUnilav = string.Empty;
                model.TrasformazioneCorrente = null;
                Close();
            }
        }
    }
}
