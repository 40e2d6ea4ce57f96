/*
 * Drives the 730 communications screen for one studio and year: it picks the studio, loads its
 * companies, saves their edits, prints one filled PDF form per selected company and writes a
 * fixed-width file of A, B and Z records. It also imports 730-4 XML files, either chosen by the
 * user or downloaded through ControlliTelematiciVVM, building one Documento730 per Documento_730-4
 * element and handing each to the provider with DataRicezione. The provider given to the
 * constructor does all loading and saving. StudioCorrente and AnnoCorrente decide what
 * Comunicazioni loads, and Stampa and ScriviFile act only on companies in ListaAziende whose
 * Selezione is true, so Comunicazioni runs before them.
 */
using Comunicazioni730.DataAccess;
using Comunicazioni730.Model;
using ControlliTelematici.VVModel;
using Varie = Libreria.Varie;
using Controlli.Command;
using LibreriaPDF;
using Libreria;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.IO;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Xml;
using System.Xml.Linq;


namespace Comunicazioni730.VVModel
{
    public class Comunicazioni730VVM : ZENRELORModel
    {
        /// <summary>
        /// Result of the activation check for module 86, taken once in the constructor; it alone
        /// decides whether ImportInvioFacileWebCommand can run.
        /// </summary>
        private bool swinviofacileweb;
        private ObservableCollection<Documento730> documentiimportati;
        /// <summary>
        /// Stack of pages pushed by InfoPage.VediPage and popped by InfoPage.EsciPage; it is not
        /// assigned in this class, so the owner sets it before any page is opened.
        /// </summary>
        public Stack<UserControl> ListaUC;

        /// <summary>
        /// Category of the amount being parsed. Category elements in the XML set it, and the
        /// ImportoDichiarante, ImportoConiuge and CodiceComune elements that follow are routed by
        /// it. Nessuno is the start value of each file and matches no routing case, so amounts read
        /// before any category element are dropped.
        /// </summary>
        private enum Tipo730
        {
            Irpef = 0,
            AddReg = 1,
            AddCom = 2,
            IrpefPrimaRata = 3,
            IrpefSecondaRata = 4,
            TassSepAcconto = 5,
            AddComAcconto = 6,
            IncrProdut = 7,
            Cedolare = 8,
            CedolarePrimaRata = 9,
            CedolareSecondaRata = 10,
            ContribSolid = 11,
            Nessuno = 14
        }

        /// <summary>
        /// Source of every load and save in this class; set once in the constructor.
        /// </summary>
        private Comunicazioni730Provider provider;

        private ObservableCollection<Studio> listastudi;
        public DelegateCommand ComunicazioniCommand { get; private set; }
        public DelegateCommand AcquisizioneCommand { get; private set; }
        public DelegateCommand EsciCommand { get; private set; }
        public DelegateCommand ImportInvioFacileWebCommand { get; private set; }

        /// <summary>
        /// Replaced with a fresh collection at the start of each import and filled while files are
        /// parsed.
        /// </summary>
        public ObservableCollection<Documento730> DocumentiImportati
        {
            get { return documentiimportati; }
            set { documentiimportati = value; }
        }
        public ObservableCollection<Studio> ListaStudi { get { return listastudi; } set { listastudi = value; OnPropertyChanged(nameof(ListaStudi)); } }
        private ObservableCollection<Aziende> listaaziende;
        public ObservableCollection<Aziende> ListaAziende { get { return listaaziende; } set { listaaziende = value; OnPropertyChanged(nameof(ListaAziende)); } }
        private Studio studiocorrente;
        public Studio StudioCorrente { get { return studiocorrente; } set { studiocorrente = value; OnPropertyChanged(nameof(StudioCorrente)); } }
        private int annocorrente;
        /// <summary>
        /// Year used to load companies, to name the PDF, to pick the header year code of the CSO
        /// file and to ask for InvioFacileWeb files.
        /// </summary>
        public int AnnoCorrente { get { return annocorrente; } set { annocorrente = value; OnPropertyChanged(nameof(AnnoCorrente)); } }
        private DateTime dataricezione;
        /// <summary>
        /// Receipt date sent with every imported document; while it still holds its default value
        /// the import stops with a warning.
        /// </summary>
        public DateTime DataRicezione { get { return dataricezione; } set { dataricezione = value; OnPropertyChanged(nameof(DataRicezione)); } }
        private string resoconto;
        /// <summary>
        /// Cleared at the start of each import; the provider receives this instance with every
        /// document, so it can reach this property.
        /// </summary>
        public string Resoconto { get { return resoconto; } set { resoconto = value; OnPropertyChanged(nameof(Resoconto)); } }
        /// <summary>
        /// With no studio on record it warns and closes the page. Otherwise the first studio is the
        /// default, replaced by the studio linked to the current company when that company exists
        /// and has a nonzero IdStudio.
        /// </summary>
        public Comunicazioni730VVM(Comunicazioni730Provider provider)
        {
            this.provider = provider;
            ListaStudi = this.provider.GetStudio();
            if (ListaStudi.Count == 0)
            {
                MessageBox.Show("Attenzione non esistono i dati del professionista.", InfoGlobali.TitoloMessaggio);
                Chiudi();
            }
            else
            {
                StudioCorrente = ListaStudi.First();
                AnnoCorrente = InfoGlobali.AnnoCorrente;
                // Imposto lo studio a quello associato all'azienda
                var azienda = this.provider.CaricaAzienda(InfoGlobali.IdAziendaCorrente.Value);
                if (azienda != null)
                    if (!FunzioniNumeriche.IsNullOrZero(azienda.IdStudio))
                        StudioCorrente = ListaStudi.FirstOrDefault(x => x.Id == azienda.IdStudio);
                // A null result from the activation check counts as not active, via
                // GetValueOrDefault.
                swinviofacileweb = Varie.controlloattivazionemodulo(86, DateTime.Now).GetValueOrDefault();
                ComunicazioniCommand = new DelegateCommand(o => Comunicazioni(), o => CanCommand());
                AcquisizioneCommand = new DelegateCommand(o => Acquisizione(), o => CanCommand());
                ImportInvioFacileWebCommand = new DelegateCommand(o => ImportInvioFacileWeb(), o => swinviofacileweb);
                EsciCommand = new DelegateCommand(o => Chiudi(), o => CanCommand());
            }
        }
        /// <summary>
        /// Returns true unconditionally, so the three commands that use it are always enabled.
        /// </summary>
        public bool CanCommand()
        {
            return true;
        }
        /// <summary>
        /// Closes the page registered under the name Comunicazioni730; the constructor also calls
        /// it when no studio exists.
        /// </summary>
        public void Chiudi()
        {
            InfoGlobali.ChiudiPagina(nameof(Comunicazioni730));
        }


        /// <summary>
        /// Loads the companies of the current studio and year into ListaAziende, then opens the
        /// communications page only when at least one is found; with none it returns silently and
        /// the empty list stays in ListaAziende.
        /// </summary>
        private void Comunicazioni()
        {
            ListaAziende = provider.CaricaAziende(StudioCorrente.Id, AnnoCorrente);
            if (ListaAziende.Count() == 0)
                return;
            InfoPage.VediPage<UCComunicazioni730Comunicazioni>(ListaUC, this);
        }

        internal void EsciPageComunicazioni()
        {
            InfoPage.EsciPage(ListaUC);
        }

        /// <summary>
        /// Saves the edits made to ListaAziende for AnnoCorrente; Stampa and ScriviFile call it
        /// first so their output matches what was stored.
        /// </summary>
        internal void Aggiorna()
        {
            provider.Aggiorna(ListaAziende, AnnoCorrente);
        }

        /// <summary>
        /// Builds one filled CSO730 form per selected company, merges them into a single PDF in the
        /// StampeExport folder of the shared server path and opens the result.
        /// </summary>
        internal void Stampa()
        {
            Aggiorna();
            // imposta il nome del file
            string cartella = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\StampeExport";
            // The suggested name is Comunicazioni730- plus a four-digit year, for example
            // Comunicazioni730-2023; a null result means no file was chosen, and nothing is
            // printed.
            string nomecompleto = Varie.SalvaFile(cartella, ("Comunicazioni730-" + AnnoCorrente.ToString("0000")), "PDF");
            if (nomecompleto == null)
                return;
            MergePdf merge = new MergePdf(nomecompleto);
            foreach (Aziende aziende in ListaAziende.Where(x => x.Selezione))
            {
                // Each company gets its own fresh copy of the CSO730 template, filled with the
                // company's data and the current studio's data before the copy is handed to the
                // merge.
                ClonePdf clone = new ClonePdf("CSO730");
                clone.AggiuntiTesto(15, 14, FunzioniStringhe.StringaAlternata(aziende.CodiceFiscale));
                clone.AggiuntiTesto(15, 17, aziende.Protocollo770);
                clone.AggiuntiTesto(35, 22, aziende.Email);
                // ProtocolloPrecedente is written only when present, so the form stays blank there
                // otherwise.
                if (!string.IsNullOrEmpty(aziende.ProtocolloPrecedente))
                    clone.AggiuntiTesto(15, 25, aziende.ProtocolloPrecedente);
                clone.AggiuntiTesto(69, 35, "X");
                clone.AggiuntiTesto(15, 38, StudioCorrente.CodiceFiscale);
                clone.AggiuntiTesto(44, 38, "000");
                clone.AggiuntiTesto(15, 41, StudioCorrente.Email);
                clone.AggiuntiTesto(46, 46, aziende.RagionprineVane);
                clone.AggiuntiTesto(30, 48, StudioCorrente.CodiceFiscale, 4, -2);
                // DataImpegno is printed only when set, with spaces between the parts; for example
                // 5 March 2024 becomes 05 03 2024.
                if (!FunzioniNumeriche.IsNullOrZero(aziende.DataImpegno))
                    clone.AggiuntiTesto(24, 51, ((DateTime)aziende.DataImpegno).ToString("dd MM yyyy"));
                clone.AggiuntiTesto(46, 51, StudioCorrente.RagionprineVane);
                clone.AggiuntiTesto(34, 56, aziende.CodiceFiscale);
                clone.AggiuntiTesto(21, 58, StudioCorrente.CodiceFiscale, 4, 3);
                clone.AggiuntiTesto(46, 64, aziende.RagionprineVane, 4, -4);
                merge.AggiungiPdf(clone.StreamPdf());
            }
            // The merge runs once every selected company has been added, then the finished file is
            // opened.
            merge.MergeDocs();
            Varie.ProcessStart(nomecompleto);
        }

        /// <summary>
        /// Writes the CSO file: one A header, one B record per selected company and a Z trailer
        /// with the B count, each line passed through ScriviRiga.
        /// </summary>
        internal void ScriviFile()
        {
            Aggiorna();
            // The local folder is used when it exists; otherwise the Telematici folder on the
            // shared server path is offered.
            string path = @"c:\entratel\documenti";
            if (!Directory.Exists(path))
                path = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Telematici";
            string nomecompleto = Varie.SalvaFile(path, "COMUNICAZIONI730", "CSO");
            if (nomecompleto == null)
                return;
            // Only the shared path can be missing here, because the local one is chosen only when
            // it already exists; the folder is created before the file is opened for writing.
            if (!Directory.Exists(path))
                Directory.CreateDirectory(path);
            StreamWriter sw = new StreamWriter(nomecompleto);
            string riga = string.Empty;
            // Header year code: 2019 or later gives 2019, 2014 to 2018 give 2013, and earlier
            // years stay unchanged. For example 2017 becomes 2013, so the header carries 13, while
            // 2022 carries 19.
            int annoriga = AnnoCorrente;
            if (annoriga >= 2019)
                annoriga = 2019;
            else if (annoriga >= 2014)
                annoriga = 2013;
            // Header fields in order: A, a 14-wide filler, CSO, the two last digits of the year
            // code, 10 and the studio fiscal code padded to 16; then a 483-wide filler and eight
            // zeros. String.PadRight never shortens, so a longer fiscal code pushes every later
            // field right.
            riga = "A" + FunzioniStringhe.PadRight(14) + "CSO" + annoriga.ToString("0000").Substring(2, 2) + "10" + StudioCorrente.CodiceFiscale.PadRight(16);
            riga = riga + FunzioniStringhe.PadRight(483) + "00000000";
            ScriviRiga(sw, riga);
            int totale = 0;
            foreach (Aziende aziende in ListaAziende.Where(x => x.Selezione))
            {
                // Each B record opens with B, the company fiscal code padded to 16 and two fixed
                // literals, then the Protocollo770 right-padded with zeros to 23 characters, or a
                // zero filler of the same width when it is empty.
                riga = "B" + aziende.CodiceFiscale.PadRight(16) + "000000010000" + "01234567890".PadRight(16);
                if (!string.IsNullOrEmpty(aziende.Protocollo770))
                    riga += aziende.Protocollo770.PadRight(23, '0');
                else
                    riga += FunzioniStringhe.PadRight(23, '0');
                // 1 marks a missing Protocollo770 and 0 a present one, so this flag always agrees
                // with the field just written.
                riga += string.IsNullOrEmpty(aziende.Protocollo770) ? "1" : "0";
                riga = riga + FunzioniStringhe.PadRight(12) + FunzioniStringhe.PadRight(aziende.Email, 50);
                // ProtocolloPrecedente is zero-padded to 23 characters in the same way as
                // Protocollo770, with a zero filler when it is empty.
                if (!string.IsNullOrEmpty(aziende.ProtocolloPrecedente))
                    riga += aziende.ProtocolloPrecedente.PadRight(23, '0');
                else
                    riga += FunzioniStringhe.PadRight(23, '0');
                // Studio block: 000001, the studio fiscal code padded to 16, 000, a 12-wide filler
                // and the studio email in 50, followed by a fixed 13-digit literal and the studio
                // fiscal code once more.
                riga = riga + "000001" + StudioCorrente.CodiceFiscale.PadRight(16) + "000" + FunzioniStringhe.PadRight(12) + FunzioniStringhe.PadRight(StudioCorrente.Email, 50);
                riga += "0000000000001";
                riga += StudioCorrente.CodiceFiscale.PadRight(16);
                // This block holds the date as ddMMyyyy, then 1, the company code, the studio code
                // and 1 10, which is 45 characters when both codes are 16 or shorter. It is added
                // only when DataImpegno is set; without it the closing filler and 0 follow at
                // once, starting 45 characters earlier in the line.
                if (!FunzioniNumeriche.IsNullOrZero(aziende.DataImpegno))
                    riga = riga + ((DateTime)aziende.DataImpegno).ToString("ddMMyyyy") + "1" + aziende.CodiceFiscale.PadRight(16) + StudioCorrente.CodiceFiscale.PadRight(16) + "1 10";
                riga = riga + FunzioniStringhe.PadRight(32) + "0";
                ScriviRiga(sw, riga);
                // Counts only the B records actually written, so the trailer matches the number of
                // selected companies.
                totale++;
            }
            // Trailer: Z, a 14-wide filler and the B count in nine digits; for example three
            // companies give 000000003.
            riga = "Z" + FunzioniStringhe.PadRight(14) + totale.ToString("000000000");
            ScriviRiga(sw, riga);
            sw.Close();
        }
        /// <summary>
        /// Every record is padded to 1897 characters and ends with "A", giving 1898 characters per
        /// line. A longer input string is not cut, so bridator line comes out longer.
        /// </summary>
        private void ScriviRiga(StreamWriter sw, string stringa)
        {
            sw.WriteLine(stringa.PadRight(1897) + "A");
            stringa = string.Empty;
        }

        /// <summary>
        /// Opens the acquisition page; the import itself starts from EseguiAcquisizione.
        /// </summary>
        internal void Acquisizione()
        {
            InfoPage.VediPage<UCComunicazioni730Acquisizione>(ListaUC, this);
        }

        /// <summary>
        /// Entry point used by the page: passing null makes the import ask the user to choose the
        /// files.
        /// </summary>
        internal void EseguiAcquisizione()
        {
            EseguiAcquisizione(null);
        }
        /// <summary>
        /// Parses every given or chosen 730-4 XML file into Documento730 objects, then passes each
        /// to provider.AggiornaDati730 together with DataRicezione. Nothing is read until a receipt
        /// date has been set.
        /// </summary>
        private void EseguiAcquisizione(string[] nomefiles)
        {
            string[] path = null;
            ObservableCollection<Caaf> listacaaf = provider.GetCaaf();
            if (FunzioniNumeriche.IsNullOrZero(DataRicezione))
            {
                MessageBox.Show("Impostare la data di ricezione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                return;
            }
            // Resoconto is cleared before files are chosen, so cancelling the choice still leaves
            // it empty.
            Resoconto = string.Empty;
            if (nomefiles == null)
                path = Varie.SceltaFile();
            else
                path = nomefiles;
            if (path == null)
                return;
            // Only the first path is checked for existence; the others are opened as given.
            if (!File.Exists(path[0]))
                return;
            // Results of an earlier import are dropped here, even when the new files hold no
            // document.
            DocumentiImportati = new ObservableCollection<Model.Documento730>();
            foreach (string nomefile in path)
            {
                XmlTextReader reader = new XmlTextReader(nomefile);
                // DTD declarations are skipped rather than processed.
                reader.DtdProcessing = DtdProcessing.Ignore;
                // Parser state kept per file: the document being filled, whether amounts go to the
                // Trattenere or the Rimborsare fields, and the current category. It carries over
                // between documents in the same file until an element changes it.
                Documento730 doc730 = null;
                bool swtrattenere = false;
                Tipo730 tipo730 = Tipo730.Nessuno;
                int importo = 0;
                string codicecomune = string.Empty;
                while (reader.Read())
                {
                    if (reader.NodeType == XmlNodeType.Element)
                        switch (reader.Name)
                        {
                            case "m730:Documento_730-4":
                                {
                                    // Each Documento_730-4 element starts a new document and adds
                                    // it at once, so every later element fills the latest one.
                                    doc730 = new Documento730();
                                    DocumentiImportati.Add(doc730);
                                    break;
                                }
                            case "m730:CFCaf":
                                doc730.CFCaf = GetValore(reader);
                                break;
                            case "m730:DenominazioneCaf":
                                doc730.DenominazioneCaf = GetValore(reader);
                                break;
                            // Professional data reuse the CAF fields: the fiscal code goes into
                            // CFCaf and the surname into DenominazioneCaf.
                            case "m730:CFProfessionista":
                                doc730.CFCaf = GetValore(reader);
                                break;
                            case "m730:CognomeProfessionista":
                                doc730.DenominazioneCaf = GetValore(reader);
                                break;
                            case "m730:NomeProfessionista":
                                // The first name is appended with no separator; for example AAA
                                // followed by BBB gives AAABBB.
                                doc730.DenominazioneCaf += GetValore(reader);
                                break;

                            case "m730:CFDichiarante":
                                doc730.CFDichiarante = GetValore(reader);
                                // Resets swIntegrativo; only an Integrativo element read after
                                // this one can set it again, so element order decides the final
                                // flag.
                                doc730.swIntegrativo = false;
                                break;
                            case "m730:NumeroAlbo":
                                // Convert.ToInt16 throws on non-numeric text and on values outside
                                // -32768 to 32767.
                                doc730.NumeroAlbo = Convert.ToInt16(GetValore(reader));
                                break;
                            case "m730:CodiceFiscale":
                                doc730.Sostituto = GetValore(reader);
                                break;
                            case "m730:Integrativo":
                                doc730.TipoIntegrativo = Convert.ToInt32(GetValore(reader));
                                // Any value other than 2 sets swIntegrativo; a value of 2 leaves
                                // it as CFDichiarante set it.
                                if (doc730.TipoIntegrativo != 2)
                                    doc730.swIntegrativo = true;
                                break;
                            case "m730:Rettificativo":
                                doc730.TipoRettificativo = Convert.ToInt32(GetValore(reader));
                                break;

                            // These container elements choose the side: everything after
                            // ImportiTrattenere fills Trattenere fields until ImportiRimborsare
                            // switches to Rimborsare fields. The flag starts false, so amounts
                            // before either element go to the Rimborsare side.
                            case "m730:ImportiTrattenere":
                                swtrattenere = true;
                                break;
                            case "m730:ImportiRimborsare":
                                swtrattenere = false;
                                break;

                            // Each category element, in its Trattenere or Rimborsare form, only
                            // sets tipo730; the side always comes from swtrattenere.
                            case "m730:IrpefTrattenere":
                            case "m730:IrpefRimborsare":
                                tipo730 = Tipo730.Irpef;
                                break;
                            case "m730:AddRegTrattenere":
                            case "m730:AddRegRimborsare":
                                tipo730 = Tipo730.AddReg;
                                break;
                            case "m730:AddComTrattenere":
                            case "m730:AddComRimborsare":
                                tipo730 = Tipo730.AddCom;
                                break;
                            case "m730:IrpefPrimaRataTrattenere":
                            case "m730:IrpefPrimaRataRimborsare":
                                tipo730 = Tipo730.IrpefPrimaRata;
                                break;
                            case "m730:IrpefSecondaRataTrattenere":
                            case "m730:IrpefSecondaRataRimborsare":
                                tipo730 = Tipo730.IrpefSecondaRata;
                                break;
                            case "m730:TassSepAccontoTrattenere":
                            case "m730:TassSepAccontoRimborsare":
                                tipo730 = Tipo730.TassSepAcconto;
                                break;
                            case "m730:AddComAccontoTrattenere":
                            case "m730:AddComAccontoRimborsare":
                                tipo730 = Tipo730.AddComAcconto;
                                break;
                            // PremiRisultato elements map to IncrProdut.
                            case "m730:PremiRisultatoTrattenere":
                            case "m730:PremiRisultatoRimborsare":
                                tipo730 = Tipo730.IncrProdut;
                                break;
                            case "m730:CedolareTrattenere":
                            case "m730:CedolareRimborsare":
                                tipo730 = Tipo730.Cedolare;
                                break;
                            case "m730:CedolarePrimaRataTrattenere":
                            case "m730:CedolarePrimaRataRimborsare":
                                tipo730 = Tipo730.CedolarePrimaRata;
                                break;
                            case "m730:CedolareSecondaRataTrattenere":
                            case "m730:CedolareSecondaRataRimborsare":
                                tipo730 = Tipo730.CedolareSecondaRata;
                                break;
                            case "m730:ContribSolidTrattenere":
                            case "m730:ContribSolidRimborsare":
                                tipo730 = Tipo730.ContribSolid;
                                break;

                            // The text must be a whole number for Convert.ToInt32. The amount goes
                            // to the Dichiarante field picked by tipo730 and swtrattenere; for
                            // example, after ImportiTrattenere and IrpefTrattenere, a value of 150
                            // sets IrpefTrattenereDichiarante to 150.
                            case "m730:ImportoDichiarante":
                                importo = Convert.ToInt32(GetValore(reader));
                                switch (tipo730)
                                {
                                    case Tipo730.Irpef:
                                        if (swtrattenere)
                                            doc730.IrpefTrattenereDichiarante = importo;
                                        else
                                            doc730.IrpefRimborsareDichiarante = importo;
                                        break;
                                    case Tipo730.AddReg:
                                        if (swtrattenere)
                                            doc730.AddRegTrattenereDichiarante = importo;
                                        else
                                            doc730.AddRegRimborsareDichiarante = importo;
                                        break;
                                    case Tipo730.AddCom:
                                        if (swtrattenere)
                                            doc730.AddComTrattenereDichiarante = importo;
                                        else
                                            doc730.AddComRimborsareDichiarante = importo;
                                        break;
                                    case Tipo730.IrpefPrimaRata:
                                        if (swtrattenere)
                                            doc730.IrpefPrimaRataTrattenereDichiarante = importo;
                                        else
                                            doc730.IrpefPrimaRataRimborsareDichiarante = importo;
                                        break;
                                    case Tipo730.IrpefSecondaRata:
                                        if (swtrattenere)
                                            doc730.IrpefSecondaRataTrattenereDichiarante = importo;
                                        else
                                            doc730.IrpefSecondaRataRimborsareDichiarante = importo;
                                        break;
                                    case Tipo730.TassSepAcconto:
                                        if (swtrattenere)
                                            doc730.TassSepAccontoTrattenereDichiarante = importo;
                                        else
                                            doc730.TassSepAccontoRimborsareDichiarante = importo;
                                        break;
                                    case Tipo730.AddComAcconto:
                                        if (swtrattenere)
                                            doc730.AddComAccontoTrattenereDichiarante = importo;
                                        else
                                            doc730.AddComAccontoRimborsareDichiarante = importo;
                                        break;
                                    case Tipo730.IncrProdut:
                                        if (swtrattenere)
                                            doc730.IncrProdutTrattenereDichiarante = importo;
                                        else
                                            doc730.IncrProdutRimborsareDichiarante = importo;
                                        break;
                                    case Tipo730.Cedolare:
                                        if (swtrattenere)
                                            doc730.CedolareTrattenereDichiarante = importo;
                                        else
                                            doc730.CedolareRimborsareDichiarante = importo;
                                        break;
                                    case Tipo730.CedolarePrimaRata:
                                        if (swtrattenere)
                                            doc730.CedolarePrimaRataTrattenereDichiarante = importo;
                                        else
                                            doc730.CedolarePrimaRataRimborsareDichiarante = importo;
                                        break;
                                    case Tipo730.CedolareSecondaRata:
                                        if (swtrattenere)
                                            doc730.CedolareSecondaRataTrattenereDichiarante = importo;
                                        else
                                            doc730.CedolareSecondaRataRimborsareDichiarante = importo;
                                        break;
                                    case Tipo730.ContribSolid:
                                        if (swtrattenere)
                                            doc730.ContribSolidTrattenereDichiarante = importo;
                                        else
                                            doc730.ContribSolidRimborsareDichiarante = importo;
                                        break;
                                }
                                break;
                            // Same routing as ImportoDichiarante, into the matching Coniuge
                            // fields.
                            case "m730:ImportoConiuge":
                                importo = Convert.ToInt32(GetValore(reader));
                                switch (tipo730)
                                {
                                    case Tipo730.Irpef:
                                        if (swtrattenere)
                                            doc730.IrpefTrattenereConiuge = importo;
                                        else
                                            doc730.IrpefRimborsareConiuge = importo;
                                        break;
                                    case Tipo730.AddReg:
                                        if (swtrattenere)
                                            doc730.AddRegTrattenereConiuge = importo;
                                        else
                                            doc730.AddRegRimborsareConiuge = importo;
                                        break;
                                    case Tipo730.AddCom:
                                        if (swtrattenere)
                                            doc730.AddComTrattenereConiuge = importo;
                                        else
                                            doc730.AddComRimborsareConiuge = importo;
                                        break;
                                    case Tipo730.IrpefPrimaRata:
                                        if (swtrattenere)
                                            doc730.IrpefPrimaRataTrattenereConiuge = importo;
                                        else
                                            doc730.IrpefPrimaRataRimborsareConiuge = importo;
                                        break;
                                    case Tipo730.IrpefSecondaRata:
                                        if (swtrattenere)
                                            doc730.IrpefSecondaRataTrattenereConiuge = importo;
                                        else
                                            doc730.IrpefSecondaRataRimborsareConiuge = importo;
                                        break;
                                    case Tipo730.TassSepAcconto:
                                        if (swtrattenere)
                                            doc730.TassSepAccontoTrattenereConiuge = importo;
                                        else
                                            doc730.TassSepAccontoRimborsareConiuge = importo;
                                        break;
                                    case Tipo730.AddComAcconto:
                                        if (swtrattenere)
                                            doc730.AddComAccontoTrattenereConiuge = importo;
                                        else
                                            doc730.AddComAccontoRimborsareConiuge = importo;
                                        break;
                                    case Tipo730.IncrProdut:
                                        if (swtrattenere)
                                            doc730.IncrProdutTrattenereConiuge = importo;
                                        else
                                            doc730.IncrProdutRimborsareConiuge = importo;
                                        break;
                                    case Tipo730.Cedolare:
                                        if (swtrattenere)
                                            doc730.CedolareTrattenereConiuge = importo;
                                        else
                                            doc730.CedolareRimborsareConiuge = importo;
                                        break;
                                    case Tipo730.CedolarePrimaRata:
                                        if (swtrattenere)
                                            doc730.CedolarePrimaRataTrattenereConiuge = importo;
                                        else
                                            doc730.CedolarePrimaRataRimborsareConiuge = importo;
                                        break;
                                    case Tipo730.CedolareSecondaRata:
                                        if (swtrattenere)
                                            doc730.CedolareSecondaRataTrattenereConiuge = importo;
                                        else
                                            doc730.CedolareSecondaRataRimborsareConiuge = importo;
                                        break;
                                    case Tipo730.ContribSolid:
                                        if (swtrattenere)
                                            doc730.ContribSolidTrattenereConiuge = importo;
                                        else
                                            doc730.ContribSolidRimborsareConiuge = importo;
                                        break;
                                }
                                break;
                            // Municipality codes are kept only for the municipal surcharge and bridator
                            // advance; under any other category the value is read and dropped.
                            case "m730:CodiceComuneDichiarante":
                                codicecomune = GetValore(reader);
                                switch (tipo730)
                                {
                                    case Tipo730.AddCom:
                                        if (swtrattenere)
                                            doc730.CodiceComuneTrattenereDichiarante = codicecomune;
                                        else
                                            doc730.CodiceComuneRimborsareDichiarante = codicecomune;
                                        break;
                                    case Tipo730.AddComAcconto:
                                        if (swtrattenere)
                                            doc730.CodiceComuneAccontoTrattenereDichiarante = codicecomune;
                                        else
                                            doc730.CodiceComuneAccontoRimborsareDichiarante = codicecomune;
                                        break;
                                }
                                break;
                            // Same routing as CodiceComuneDichiarante, into the Coniuge fields.
                            case "m730:CodiceComuneConiuge":
                                codicecomune = GetValore(reader);
                                switch (tipo730)
                                {
                                    case Tipo730.AddCom:
                                        if (swtrattenere)
                                            doc730.CodiceComuneTrattenereConiuge = codicecomune;
                                        else
                                            doc730.CodiceComuneRimborsareConiuge = codicecomune;
                                        break;
                                    case Tipo730.AddComAcconto:
                                        if (swtrattenere)
                                            doc730.CodiceComuneAccontoTrattenereConiuge = codicecomune;
                                        else
                                            doc730.CodiceComuneAccontoRimborsareConiuge = codicecomune;
                                        break;
                                }
                                break;
                            // Region codes ignore tipo730 and follow only swtrattenere.
                            case "m730:CodiceRegioneDichiarante":
                                importo = Convert.ToInt32(GetValore(reader));
                                if (swtrattenere)
                                    doc730.CodiceRegioneTrattenereDichiarante = importo;
                                else
                                    doc730.CodiceRegioneRimborsareDichiarante = importo;
                                break;
                            case "m730:CodiceRegioneConiuge":
                                importo = Convert.ToInt32(GetValore(reader));
                                if (swtrattenere)
                                    doc730.CodiceRegioneTrattenereConiuge = importo;
                                else
                                    doc730.CodiceRegioneRimborsareConiuge = importo;
                                break;
                            case "m730:NumeroRate":
                                importo = Convert.ToInt32(GetValore(reader));
                                doc730.NumeroRate = importo;
                                break;
                        }
                }
            }
            // The provider can set this through its ref parameter; if it is true after the last
            // document, a single warning is shown.
            bool swerrore = false;
            // Documents are saved in the order they were parsed.
            foreach (Documento730 doc730 in DocumentiImportati.Where(x => x != null))
            {
                provider.AggiornaDati730(doc730, DataRicezione, this, ref swerrore);
            }
            if (swerrore)
            {
                MessageBox.Show("ATTENZIONE! Presenza di errori!");
            }
        }

        /// <summary>
        /// Reads the whole current element, children included, and returns bridator text; the reader
        /// moves past the element. Returns empty text when the node is not an element.
        /// </summary>
        string GetValore(XmlReader reader)
        {
            var e = XNode.ReadFrom(reader) as XElement;
            if (e != null)
                return e.Value;
            return string.Empty;
        }

        /// <summary>
        /// Parses a fixed-width numeric field of riga. Zero, non-numeric text or a range past the
        /// end of riga all give null; for example 00012 gives 12 and 00000 gives null.
        /// </summary>
        private int? PrendiValore(string riga, int posizione, int lunghezza)
        {
            int? t = null;
            try
            {
                t = Convert.ToInt32(riga.Substring(posizione, lunghezza));
                if (t == (int?)0)
                    t = null;
                return t;
            }
            catch (Exception)
            {
                return null;
            }
        }

        // esegue l'import dai files ricevuti sulla piattaforma INVIOFACILEWEB
        async private void ImportInvioFacileWeb()
        {
            // Downloads the 730 files listed for the current studio and year, writes each to a
            // temporary file and imports them through EseguiAcquisizione, which still needs
            // DataRicezione to be set.
            List<string> nomefiles = new List<string>();
            ControlliTelematiciVVM controlliTelematiciVVM = new ControlliTelematiciVVM(StudioCorrente.Id);
            List<string> idfiles = await controlliTelematiciVVM.Get730InvioFacile(annocorrente);
            if (idfiles.Count == 0)
            {
                MessageBox.Show("Nessun file da scaricare è presente sulla piattaforna");
                return;
            }
            // The service reports a failure as a single item starting with "ERR - "; bridator text,
            // without the prefix, is shown to the user.
            if (idfiles.First().StartsWith("ERR - "))
            {
                MessageBox.Show(idfiles.First().Replace("ERR - ", ""));
                return;
            }
            int conta = 0;
            foreach (string idfile in idfiles)
            {
                // Only ids for which CheckRicezione730 returns true are downloaded and counted.
                if (provider.CheckRicezione730(StudioCorrente.Id, idfile))
                {
                    conta++;
                    string filexml = await controlliTelematiciVVM.GetAllegatoInvioFacile(idfile);
                    // A download error stops the whole import, so files already written in this
                    // run are not imported.
                    if (filexml.StartsWith("ERR - "))
                    {
                        MessageBox.Show(filexml.Replace("ERR - ", ""));
                        return;
                    }
                    // GetTempFileName creates an empty file with a unique name, which the
                    // downloaded XML then fills.
                    string filename = Path.GetTempFileName();
                    using (StreamWriter writer = new StreamWriter(filename))
                    {
                        writer.Write(filexml);
                        writer.Flush();
                        writer.Close();
                        nomefiles.Add(filename);
                    }
                }
            }
            // conta rises only just before a download that either succeeds or ends the method, so
            // here it equals the number of files written.
            if (conta > 0)
                EseguiAcquisizione(nomefiles.ToArray());
            else
                MessageBox.Show("Nessun nuovo file da importare è presente sulla piattaforma");
        }

    }
}
