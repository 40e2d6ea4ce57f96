/*
 * Handles the import, email export, sending and report steps for electronic invoices, working on
 * the rows of ListaTabellaFE that have Selezione set. For each chosen row, the stored JSON is read
 * through provider.LeggiJson and passed to DeserializeFE, and later code reads the
 * version-specific import object (Fe12Import through Fes102Import) that matches the row's version.
 * CreazioneEmail writes those objects to XML files before calling InvioEmail once. GestioneInvia
 * sends rows not yet sent and stores the returned id, while the two list methods fill document
 * totals from the same objects. TipoFatture separates received documents ("A", labelled passive in
 * reports) from issued ones ("V", labelled active), and every dialog receives this instance so it
 * works on the same properties.
 */
using System;
using System.Collections.Generic;
using Libreria;
using System.Collections.ObjectModel;
using FatturazioneElettronica.Model;
using FatturazioneElettronica.DataAccess;
using System.Linq;
using System.Windows;
using LibreriaWS;
using System.IO;
using System.Xml.Serialization;
using Main;

namespace FatturazioneElettronica.VVModel
{
    public partial class FatturazioneElettronicaVVM : ZENRELORModel
    {
        #region Esocita/Importa/Visualizza

        /// <summary>
        /// Importo documenti letti da file esterni
        /// </summary>
        internal void GestioneImporta()
        {
            // Sending right after import is switched on only for one licence code; every other
            // licence starts with it off.
            swImportInvio = false;
            if (InfoGlobali.LicenzaUso == "1042") swImportInvio = true;

            swConservazione = false;

            swInserimentoClifor = true;

            // The import year defaults to the current year on the local clock.
            AnnoImportazione = DateTime.Now.Year;

            // Whole-folder import is enabled only when the company has an import folder
            // configured; otherwise FileImport keeps its earlier value and swTuttaCartella stays
            // false.
            swTuttaCartella = false;
            if (!string.IsNullOrEmpty(AziendaCorrente.FECartellaImportFile))
            {
                FileImport = AziendaCorrente.FECartellaImportFile;
                // Under that same licence, two user codes, compared in lower case, get a different
                // folder: one appends "_reverse" to the path, the other lower-cases the whole path
                // and replaces "ovest" with "lago_reverse".
                if (InfoGlobali.LicenzaUso == "1042" && InfoGlobali.CodiceUtente.ToLower() == "utentea") fileimport += "_reverse";
                if (InfoGlobali.LicenzaUso == "1042" && InfoGlobali.CodiceUtente.ToLower() == "utenteb") fileimport = fileimport.ToLower().Replace("ovest", "lago_reverse");
                swTuttaCartella = true;
            }

            // ElencoMovimenti is reset and TipoReport set before the modal dialog opens, since the
            // dialog is given this instance and works on its properties.
            ElencoMovimenti = string.Empty;
            TipoReport = "Importati";
            WPFFatturazioneElettronicaImportazione winiva = new WPFFatturazioneElettronicaImportazione(this);

            winiva.ShowDialog();
        }

        /// <summary>
        /// Visulizza per email documenti inviati
        /// </summary>
        internal void GestioneEmail()
        {
            swSoloZip = false;

            if (!string.IsNullOrEmpty(AziendaCorrente.FECartellaImportFile)) DirectoryZip = AziendaCorrente.FECartellaImportFile;
            // ZIP-only mode is chosen when the account filter is null or zero and a ZIP folder is
            // known; DirectoryZip keeps any earlier value when the company has no import folder.
            if (IdAccountFiltro.IsNullOrZero() && !string.IsNullOrEmpty(DirectoryZip)) swSoloZip = true;

            ElencoMovimenti = string.Empty;
            TipoReport = "Inviati per Email";
            WPFFatturazioneElettronicaEmail winiva = new WPFFatturazioneElettronicaEmail(this);
            winiva.ShowDialog();

        }

        /// <summary>
        /// Crea i file sulla cartella per visualizzarli in qualsiasi momento
        /// </summary>
        internal void CreazioneEmail()
        {
            // The checks run in order and only the first failing one is reported; no file is
            // written unless all of them pass.
            if (AziendaCorrente == null)
            {
                MessageBox.Show("Impostare un' azienda", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            }
            else if (string.IsNullOrEmpty(AziendaCorrente.FEIndirizzoEmailInvioXML) && !swSoloZip)
            {
                // An email address is needed unless GestioneEmail chose ZIP-only mode.
                MessageBox.Show("Impostare 'indirizzo E-mail/solo ZIP a cui inviare nell'archivio dello aziende", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            }
            else if (TipoFatture == "A" && AziendaCorrente.FETipoInvioXML == "V")
            {
                // FETipoInvioXML limits what the company sends: "V" allows only issued documents,
                // so a request for received ones is refused, and the next branch is the mirror
                // case.
                MessageBox.Show("E' stato impostato l'invio solo delle fatture attive", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            }
            else if (TipoFatture == "V" && AziendaCorrente.FETipoInvioXML == "A")
            {
                MessageBox.Show("E' stato impostato l'invio solo delle fatture passive", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            }
            else
            {
                // ListaXML is rebuilt on each run, with one entry per selected row pairing its Id
                // with the XML path.
                ListaXML = new ObservableCollection<Model.ListaXML>();
                foreach (Tabellafe tbe in ListaTabellaFE.Where(x => x.Selezione))
                {
                    // The path is the FormazioneDirectory folder, a backslash, NomeFile and
                    // ".xml", e.g. NomeFile "A1" gives folder\A1.xml.
                    string nf = FormazioneDirectory() + "\\" + tbe.NomeFile + ".xml";
                    // An existing file is reused as it is, so JSON is read and serialized only for
                    // documents whose file is not there yet.
                    if (!File.Exists(nf))
                    {
                        string testoJson = provider.LeggiJson(tbe.Id);
                        // DeserializeFE fills the import object for tbe.Versione, and the switch
                        // below serializes that same object; a version with no case writes no
                        // file.
                        DeserializeFE(nf, testoJson, tbe.Versione,tbe.TipoDocumento);
                        switch (tbe.Versione)
                        {
                            case "v1.2":
                                XmlSerializer serializeFE12 = new XmlSerializer(Fe12Import.GetType());
                                // The writer is opened with append false, so it creates or
                                // replaces the file at nf.
                                StreamWriter writeFE12 = new StreamWriter(nf, false);
                                serializeFE12.Serialize(writeFE12, Fe12Import);
                                writeFE12.Close();
                                break;

                            case "v1.2.1":
                                XmlSerializer serializeFE121 = new XmlSerializer(Fe121Import.GetType());
                                StreamWriter writeFE121 = new StreamWriter(nf, false);
                                serializeFE121.Serialize(writeFE121, Fe121Import);
                                writeFE121.Close();
                                break;
                            case "v1.2.2":
                                XmlSerializer serializeFE122 = new XmlSerializer(Fe122Import.GetType());
                                StreamWriter writeFE122 = new StreamWriter(nf, false);
                                serializeFE122.Serialize(writeFE122, Fe122Import);
                                writeFE122.Close();
                                break;
                            case "v1.2.3":
                                XmlSerializer serializeFE123 = new XmlSerializer(Fe123Import.GetType());
                                StreamWriter writeFE123 = new StreamWriter(nf, false);
                                serializeFE123.Serialize(writeFE123, Fe123Import);
                                writeFE123.Close();
                                break;
                            case "v1.0":
                                XmlSerializer serializeFES10 = new XmlSerializer(Fes10Import.GetType());
                                StreamWriter writeFES10 = new StreamWriter(nf, false);
                                serializeFES10.Serialize(writeFES10, Fes10Import);
                                writeFES10.Close();
                                break;
                            case "v1.0.1":
                                XmlSerializer serializeFES101 = new XmlSerializer(Fes101Import.GetType());
                                StreamWriter writeFES101 = new StreamWriter(nf, false);
                                serializeFES101.Serialize(writeFES101, Fes101Import);
                                writeFES101.Close();
                                break;
                            case "v1.0.2":
                                XmlSerializer serializeFES102 = new XmlSerializer(Fes102Import.GetType());
                                StreamWriter writeFES102 = new StreamWriter(nf, false);
                                serializeFES102.Serialize(writeFES102, Fes102Import);
                                writeFES102.Close();
                                break;
                            default:
                                break;
                        }
                    }
                    // Every selected row is flagged swIntermediario, saved and added to ListaXML,
                    // whether its file was written now or already existed.
                    tbe.swIntermediario = true;
                    provider.AggiornaTabellaFE(tbe);
                    ListaXML.Add(new Model.ListaXML() { IdTabellafe = tbe.Id, NomeFile = nf });
                }

                // Sending happens once, after all files are in place, for the current kind of
                // document.
                InvioEmail(TipoFatture);
            }
        }

        /// <summary>
        /// Esporta documento al format XML e lo invia all' SDI
        /// </summary>
        internal void GestioneInvia()
        {
            // invio fatture attive
            if (TipoFatture == "A")
            {
                // Sending is only for issued documents, so the received kind is rejected before
                // any other check.
                MessageBox.Show("Selezionare Fatture attive", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            // Year settings come from the earliest selected unsent document, or from the year of
            // DallaData when there is none; e.g. unsent rows from two years select the older year.
            Tabellafe t = ListaTabellaFE.Where(x => x.Selezione && !x.swInvio).OrderBy(x => x.DataDocumento).FirstOrDefault();
            if (t != null) FEAnno = ListaFEAnno.FirstOrDefault(x => x.IdFE == FE.Id && x.Esercizio == t.DataDocumento.Year);
            else FEAnno = ListaFEAnno.FirstOrDefault(x => x.IdFE == FE.Id && x.Esercizio == DallaData.Year);

            // When the chosen year's settings have swSoloXml true, nothing is sent.
            if (FEAnno.swSoloXml == true)
            {
                MessageBox.Show("Modulo non attivo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            else
            {
                // At least one selected row with swInvio false is needed.
                if (ListaTabellaFE == null || ListaTabellaFE.Count() == 0 || ListaTabellaFE.Count(x => x.Selezione && !x.swInvio) == 0)
                {
                    MessageBox.Show("Selezionare almeno un documento", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return;
                }

                // LeggiUtilizzo is called once before the loop; each document handled below then
                // lowers Contatori.Disponibili and Contatori.DisponibiliZENRELOR by one.
                LeggiUtilizzo();
                foreach (Tabellafe tabellafe in ListaTabellaFE.Where(x => x.Selezione && !x.swInvio))
                {
                    // The value returned by CreaPercorsoXML is passed to InvioDocumentovendita as
                    // the company name argument.
                    string NomeAzienda = CreaPercorsoXML(tabellafe);

                    // The count check runs before each send; when it fails the loop stops, later
                    // rows stay unsent, and the final check and refresh below still run.
                    if (!ControlloNumeroDocumenti())
                    {
                        break;
                    }

                    // Portal and credentials come from the settings of each row's own Esercizio,
                    // so rows of different years can use different accounts.
                    LibreriaWS.WSAttivazioni.FEAnno feanno = ListaFEAnno.FirstOrDefault(x => x.IdFE == FE.Id && x.Esercizio == tabellafe.Esercizio);
                    InvioDocumento idoc = InvioDocumentovendita(feanno.Portale, NomeAzienda, feanno.Username, feanno.PasswordSito, feanno.CodiceAzienda, AziendaCorrente.DatiAnagrafici.PartitaIva, swInvioTest);
                    // A null reply stops the loop; rows already sent stay saved.
                    if (idoc == null) break;

                    if (idoc.CodiceErrore == 0)
                    {
                        // When swInvioTest is set and Debug is not, the document just sent is
                        // deleted again by its IdInvio and the row is not marked as sent; in every
                        // other case the returned id, swInvio and the local send time are stored.
                        if (this.swInvioTest && !Debug)
                        {
                            string fe = idoc.IdInvio;

                            CancellaDocumento(feanno.Portale, feanno.Username, feanno.PasswordSito, feanno.CodiceAzienda, AziendaCorrente.DatiAnagrafici.PartitaIva, swInvioTest, fe, tabellafe.Provenienza);
                        }
                        else
                        {
                            tabellafe.DocumentGuid = idoc.IdInvio;
                            tabellafe.swInvio = true;
                            tabellafe.DataOraInvio = DateTime.Now;
                        }
                    }
                    else
                    {
                        // On the first rejected document, a report with its number, date,
                        // counterparty name and the returned error message is shown in a modal
                        // window. The method then returns without saving this row, lowering the
                        // counters or running the final check and refresh.
                        CliforFE = ListaClifor.First(x => x.IdAnagrafica == tabellafe.IdAnagrafica);
                        Resoconto = "Documento nr. " + tabellafe.NumeroDocumento.Trim() + " del " + tabellafe.DataDocumento.ToShortDateString() + " - " + CliforFE.DatiAnagrafici.RagionprineVane + Environment.NewLine + Environment.NewLine;
                        Resoconto = Resoconto + "Errori riscontrati " + Environment.NewLine + Environment.NewLine;
                        Resoconto = Resoconto + idoc.MessaggioErrore + Environment.NewLine + Environment.NewLine;
                        Resoconto = Resoconto + "Documento non inviato" + Environment.NewLine;
                        tabellafe.swInvio = false;

                        WPFInvioRicezione wivr = new WPFInvioRicezione(this);
                        wivr.ShowDialog();

                        return;
                    }
                    // Reached only on success, including the test case where the row stays unsent;
                    // each counter drops by one per document.
                    provider.AggiornaTabellaFE(tabellafe);
                    Contatori.Disponibili -= 1;
                    Contatori.DisponibiliZENRELOR -= 1;
                }

                // Runs whether the loop ended normally or by break, then refreshes the view.
                ControlloNumeroDocumenti5();
                VisualizzaGestione();
            }
        }

        /// <summary>
        /// Builds a report of the selected rows, filling each row's TotaleDocumento from its stored
        /// JSON before sorting. LtabFE is a new collection holding the same row objects, so the
        /// totals written here also change the rows in ListaTabellaFE.
        /// </summary>
        internal void ListaDocumenti()
        {
            ObservableCollection<Tabellafe> LtabFE = new ObservableCollection<Tabellafe>(ListaTabellaFE.Where(x => x.Selezione));
            // Returns with no report when nothing is selected.
            if (LtabFE == null || LtabFE.Count() == 0) return;

            ParametriReport pare;
            List<ParametriReport> regole = new List<ParametriReport>();

            string namefile = string.Empty;

            // The company name goes to the report as the parameter Azienda.
            pare = new ParametriReport();
            pare.Nome = "Azienda";
            pare.Valore = AziendaCorrente.DatiAnagrafici.RagionprineVane;
            regole.Add(pare);

            string nf = FormazioneDirectory();
            // The folder is created if missing, since DeserializeFE is given a path inside it.
            if (!Directory.Exists(nf)) Directory.CreateDirectory(nf);

            foreach (Tabellafe tb in LtabFE)
            {
                string nomefile = nf + "\\" + tb.NomeFile.Trim() + ".xml";
                string testojson = provider.LeggiJson(tb.Id);
                DeserializeFE(nomefile, testojson, tb.Versione,tb.TipoDocumento);

                // ORD versions take ImportoTotaleDocumento from the first body; SEM versions add
                // up Importo over the first body's DatiBeniServizi lines, e.g. lines of 100 and
                // 22.50 give 122.50. An unknown format or version, or a null import object, leaves
                // TotaleDocumento unchanged.
                switch (FormatoXml)
                {
                    case "ORD":
                        switch (VersioneXml)
                        {
                            case "v1.2":
                                if (Fe12Import != null) tb.TotaleDocumento = Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumento;
                                break;
                            case "v1.2.1":
                                if (Fe121Import != null) tb.TotaleDocumento = Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumento;
                                break;
                            case "v1.2.2":
                                if (Fe122Import != null) tb.TotaleDocumento = Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumento;
                                break;
                            case "v1.2.3":
                                if (Fe123Import != null) tb.TotaleDocumento = Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumento;
                                break;
                            default:

                                break;

                        }
                        break;
                    case "SEM":
                        switch (VersioneXml)
                        {
                            case "v1.0":
                                if (Fes10Import != null) tb.TotaleDocumento = Fes10Import.FatturaElettronicaBody[0].DatiBeniServizi.Sum(x => x.Importo);
                                break;
                            case "v1.0.1":
                                if (Fes101Import != null) tb.TotaleDocumento = Fes101Import.FatturaElettronicaBody[0].DatiBeniServizi.Sum(x => x.Importo);
                                break;
                            case "v1.0.2":
                                if (Fes102Import != null) tb.TotaleDocumento = Fes102Import.FatturaElettronicaBody[0].DatiBeniServizi.Sum(x => x.Importo);
                                break;
                            default:

                                break;
                        }
                        break;
                    default:

                        break;
                }
            }


            // TipoFatture picks report file, title and order: received documents sort by Azienda
            // then reception time, issued ones by Azienda, date and number. Any other value leaves
            // namefile empty and sets only the Azienda parameter.
            switch (TipoFatture)
            {
                case "A":
                    pare = new ParametriReport();
                    pare.Nome = "TipoReport";
                    pare.Valore = "Elenco fatture passive";
                    regole.Add(pare);
                    namefile = "FatturazioneElettronicaListaDocumentiPassivi.rdlc";
                    LtabFE = new ObservableCollection<Tabellafe>(LtabFE.OrderBy(a => a.Azienda).ThenBy(d => d.DataOraRicezione));
                    break;

                case "V":
                    pare = new ParametriReport();
                    pare.Nome = "TipoReport";
                    pare.Valore = "Elenco fatture attive";
                    regole.Add(pare);
                    namefile = "FatturazioneElettronicaListaDocumentiAttivi.rdlc";
                    LtabFE = new ObservableCollection<Tabellafe>(LtabFE.OrderBy(a => a.Azienda).ThenBy(d => d.DataDocumento).ThenBy(n => n.NumeroDocumento));
                    break;
            }

            // The report gets the sorted list and the parameters collected above.
            ElsatixRepo dr = new ElsatixRepo("FatturazioneElettronica", LtabFE, namefile, regole);
            dr.Show();
        }

        /// <summary>
        /// Builds one MancataConsegna entry per selected row from the counterparty's name, address
        /// and town plus the row's date, number and total.
        /// </summary>
        internal void ListaMancataConsegna()
        {
            ObservableCollection<Tabellafe> LtabFE = new ObservableCollection<Tabellafe>(ListaTabellaFE.Where(x => x.Selezione));
            if (LtabFE == null || LtabFE.Count() == 0) return;

            ObservableCollection<MancataConsegna> ListaMC = new ObservableCollection<MancataConsegna>();

            ParametriReport pare = new ParametriReport();
            List<ParametriReport> regole = new List<ParametriReport>();

            string nf = FormazioneDirectory();
            if (!Directory.Exists(nf)) Directory.CreateDirectory(nf);

            foreach (Tabellafe tb in LtabFE)
            {
                string nomefile = nf + "\\" + tb.NomeFile.Trim() + ".xml";
                // The JSON is read only when the row's XML file already exists; otherwise
                // TotaleDocumento keeps the row's earlier value.
                if (File.Exists(nomefile))
                {
                    string testojson = provider.LeggiJson(tb.Id);
                    DeserializeFE(nomefile, testojson, tb.Versione,tb.TipoDocumento);

                    switch (FormatoXml)
                    {
                        case "ORD":
                            switch (VersioneXml)
                            {
                                case "v1.2":
                                    tb.TotaleDocumento = Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumento;
                                    break;
                                case "v1.2.1":
                                    tb.TotaleDocumento = Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumento;
                                    break;
                                case "v1.2.2":
                                    tb.TotaleDocumento = Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumento;
                                    break;
                                case "v1.2.3":
                                    tb.TotaleDocumento = Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumento;
                                    break;
                                default:

                                    break;

                            }
                            break;
                        case "SEM":
                            switch (VersioneXml)
                            {
                                case "v1.0":
                                    tb.TotaleDocumento = Fes10Import.FatturaElettronicaBody[0].DatiBeniServizi.Sum(x => x.Importo);
                                    break;
                                case "v1.0.1":
                                    tb.TotaleDocumento = Fes101Import.FatturaElettronicaBody[0].DatiBeniServizi.Sum(x => x.Importo);
                                    break;
                                case "v1.0.2":
                                    tb.TotaleDocumento = Fes102Import.FatturaElettronicaBody[0].DatiBeniServizi.Sum(x => x.Importo);
                                    break;
                                default:

                                    break;
                            }
                            break;
                        default:

                            break;
                    }
                }

                MancataConsegna MCnew = new MancataConsegna();

                // IdAnagrafica.Value throws when the row has no counterparty id; the record is
                // fetched once per row.
                DatiAnagrafici da = provider.GetAnagrafica(tb.IdAnagrafica.Value);

                MCnew.RagionprineVane = da.RagionprineVane;
                MCnew.Indirizzo = da.Indirizzo;
                MCnew.Localita = da.Localita;
                MCnew.DataDocumento = tb.DataDocumento;
                MCnew.NumeroDocumento = tb.NumeroDocumento;
                MCnew.Importo = tb.TotaleDocumento;
                ListaMC.Add(MCnew);
            }
        }
        #endregion
    }
}
