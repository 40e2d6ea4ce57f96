/*
 * Runs batch actions on the electronic-invoice records in ListaTabellaFE, and most of them act
 * only on rows whose Selezione flag is set. VisualizzaRegimiSpeciali deserializes each row's
 * stored JSON and cuts the list down to rows whose seller fiscal regime matches a chosen code.
 * CambiStati clears ten state flags and opens a dialog; CambioStato then writes the chosen flag
 * changes back through provider. Sposta copies each selected XML into sector folders under the
 * company import folder. ControlloJson runs InizioCtrJson on a BackgroundWorker, which compares
 * stored fields with the deserialized invoice and logs problems to a text file.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows.Controls;
using System.Windows;
using System.Web;
using System.IO;
using System.Xml.Serialization;
using System.Dynamic;
using FatturazioneElettronica.Model;
using System.Xml.Schema;
using System.Diagnostics;
using Libreria;
using System.Windows.Controls.Primitives;
using LibreriaWS;
using System.Net.Http;
using System.Net.Http.Headers;
using GestioneAnagrafica;
using System.ComponentModel;
using Newtonsoft.Json;
using System.Security.Cryptography;
using System.Security.Cryptography.X509Certificates;
using Org.BouncyCastle.Crypto.Parameters;
using Org.BouncyCastle.Crypto.Engines;
using Org.BouncyCastle.Security;
using LibreriaMagazzino;
using FatturazioneElettronica.ClasseFE12;
using FatturazioneElettronica.ClasseFE121;
using FatturazioneElettronica.ClasseFE122;
using FatturazioneElettronica.ClasseFE123;
using System.Xml.XPath;
using WSAttivazioni = LibreriaWS.WSAttivazioni;
using System.Net.Mail;
using System.Net.NetworkInformation;
using System.Reflection.Emit;
using System.Data;

namespace FatturazioneElettronica.VVModel
{
    public partial class FatturazioneElettronicaVVM : ZENRELORModel
    {
        internal void VisualizzaRegimiSpeciali()
        {
            // A null or empty list ends the method before the dialog opens, so no folder is
            // created and nothing is filtered.
            if (ListaTabellaFE == null || ListaTabellaFE.Count() == 0) return;
            // Preset before the dialog so it opens with a value. After OK, whatever RegimeSpeciale
            // then holds is compared with each row, and an empty value ends the method at the
            // check below.
            RegimeSpeciale = "RF19";

            WPFRegimeFiscale f = new(this);
            f.ShowDialog();
            if (f.DialogResult == null || f.DialogResult == false)
                return;

            if (string.IsNullOrEmpty(RegimeSpeciale)) return;
            // The folder is created before the loop because each row's XML path passed to
            // DeserializeFE lies inside it.
            string esercizio = FormazioneDirectory();
            if (!Directory.Exists(esercizio))
                Directory.CreateDirectory(esercizio);
            foreach (Tabellafe tbe in ListaTabellaFE)
            {
                string fileFE = esercizio + "\\" + tbe.NomeFile.Trim() + ".xml";
                string json = provider.LeggiJson(tbe.Id);
                DeserializeFE(fileFE, json, tbe.Versione, tbe.TipoDocumento);
                switch (FormatoXml)
                {
                    // In the ORD models, RegimeFiscale sits under
                    // CedentePrestatore.DatiAnagrafici. A null import object leaves RegimeFiscale
                    // unchanged.
                    case "ORD":
                        switch (VersioneXml)
                        {
                            case "v1.2":
                                if (Fe12Import != null)
                                    RegimeFiscale = Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.RegimeFiscale.ToString();
                                break;
                            case "v1.2.1":
                                if (Fe121Import != null)
                                    RegimeFiscale = Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.RegimeFiscale.ToString();
                                break;
                            case "v1.2.2":
                                if (Fe122Import != null)
                                    RegimeFiscale = Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.RegimeFiscale.ToString();
                                break;
                            case "v1.2.3":
                                if (Fe123Import != null)
                                    RegimeFiscale = Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.RegimeFiscale.ToString();
                                break;
                        }
                        break;
                    // In the SEM models, RegimeFiscale is read directly from CedentePrestatore,
                    // with no DatiAnagrafici level between them.
                    case "SEM":
                        switch (VersioneXml)
                        {
                            case "v1.0":
                                if (Fes10Import != null)
                                    RegimeFiscale = Fes10Import.FatturaElettronicaHeader.CedentePrestatore.RegimeFiscale.ToString();
                                break;
                            case "v1.0.1":
                                if (Fes101Import != null)
                                    RegimeFiscale = Fes101Import.FatturaElettronicaHeader.CedentePrestatore.RegimeFiscale.ToString();
                                break;
                            case "v1.0.2":
                                if (Fes102Import != null)
                                    RegimeFiscale = Fes102Import.FatturaElettronicaHeader.CedentePrestatore.RegimeFiscale.ToString();
                                break;
                        }
                        break;
                }

                // A row is selected only when bridator sector exists and is not itself flagged as
                // special regime. Rows already selected stay selected even if they do not match.
                if (RegimeFiscale == RegimeSpeciale)
                {
                    ClientiFornitori clifor = ListaClifor.FirstOrDefault(x => x.IdAnagrafica == tbe.IdAnagrafica);
                    Settoriattivita settore = ListaSettoriAttivita.FirstOrDefault(x => x.Id == clifor.IdSettoreAttivita);
                    if (settore != null && (settore.swRegimeSpeciale == null || settore.swRegimeSpeciale == false))
                        tbe.Selezione = true;
                }
            }
            // The list is replaced with a new collection holding only rows with Selezione set.
            // Rows that neither matched nor were already selected drop out, and if none qualify
            // the list ends up empty.
            ListaTabellaFE = new ObservableCollection<Tabellafe>(ListaTabellaFE.Where(x => x.Selezione));
        }

        /// <summary>
        /// swdnr picks the ZENRELOR window, and that path needs the password dialog unless Debug is
        /// set.
        /// </summary>
        internal void CambiStati(bool swdnr)
        {
            // The password check runs only for the swdnr path. With swdnr false, or when Debug is
            // set, the method goes straight to the selection check.
            if (swdnr && !Debug)
            {
                WPFInputPassword w = new WPFInputPassword("", "RD");
                w.ShowDialog();
                if (w.DialogResult == null || w.DialogResult == false)
                {
                    MessageBox.Show("Utente non abilitato", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                    return;
                }
            }
            // At least one row must have Selezione set. Otherwise an error message is shown and no
            // dialog opens.
            if (ListaTabellaFE == null || ListaTabellaFE.Count() == 0 || ListaTabellaFE.Count(x => x.Selezione) == 0)
            {
                MessageBox.Show("Selezionare almeno un documento", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // All ten Abilita/Disabilita flags are cleared here, so the dialog always opens with
            // no change requested and no choice from an earlier run carries over into CambioStato.
            swStampaAbilita = false;
            swStampaDisabilita = false;
            swContabilitaAbilita = false;
            swContabilitaDisabilita = false;
            swIntermediarioAbilita = false;
            swIntermediarioDisabilita = false;
            swInvioAbilita = false;
            swInvioDisabilita = false;
            swConsegnaAbilita = false;
            swConsegnaDisabilita = false;
            // Exactly one of the two windows opens, chosen by swdnr. Both receive this model,
            // which holds the flags.
            if (!swdnr)
            {
                WPFFatturazioneElettronicaCambioStato f = new(this);
                f.ShowDialog();
            }
            if (swdnr)
            {
                WPFFatturazioneElettronicaCambioStatoZENRELOR f = new(this);
                f.ShowDialog();
            }
        }

        internal void CambioStato()
        {
            // The default button is No, so pressing Enter on the prompt cancels the whole batch.
            if (MessageBox.Show("Conferma il cambio di stati?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            // For each pair, the Disabilita branch runs before the Abilita branch. If both flags
            // are set, the later Abilita assignment wins. For example, swInvioDisabilita and
            // swInvioAbilita together leave swInvio true with DataOraInvio set to now.
            foreach (Tabellafe tf in ListaTabellaFE.Where(x => x.Selezione))
            {
                bool swUpdate = false;
                if (swStampaDisabilita)
                {
                    tf.swStampato = false;
                    swUpdate = true;
                }
                if (swStampaAbilita)
                {
                    tf.swStampato = true;
                    swUpdate = true;
                }
                if (swIntermediarioDisabilita)
                {
                    tf.swIntermediario = false;
                    // Turning a flag off also clears its timestamp, and turning it on stamps
                    // DateTime.Now. The date always follows the flag.
                    tf.DataOraIntermediario = null;
                    swUpdate = true;
                }
                if (swIntermediarioAbilita)
                {
                    tf.swIntermediario = true;
                    tf.DataOraIntermediario = DateTime.Now;
                    swUpdate = true;
                }
                if (swContabilitaDisabilita)
                {
                    // IdProvenienza moves only between 0 and 99999999, and any other value is left
                    // alone. With both contabilità flags set, a 0 becomes 99999999 and then goes
                    // straight back to 0; the value ends where it started, yet swUpdate is true
                    // and the row is still saved.
                    if (tf.IdProvenienza == 0)
                    {
                        tf.IdProvenienza = 99999999;
                        swUpdate = true;
                    }
                }
                if (swContabilitaAbilita)
                {
                    if (tf.IdProvenienza == 99999999)
                    {
                        tf.IdProvenienza = 0;
                        swUpdate = true;
                    }
                }
                if (swInvioDisabilita)
                {
                    tf.swInvio = false;
                    tf.DataOraInvio = null;
                    swUpdate = true;
                }
                if (swInvioAbilita)
                {
                    tf.swInvio = true;
                    tf.DataOraInvio = DateTime.Now;
                    swUpdate = true;
                }
                // Besides the flag, delivery state is also written as the text "NO" or "SI" in
                // StatoConsegna.
                if (swConsegnaDisabilita)
                {
                    tf.swConsegna = false;
                    tf.StatoConsegna = "NO";
                    swUpdate = true;
                }
                if (swConsegnaAbilita)
                {
                    tf.swConsegna = true;
                    tf.StatoConsegna = "SI";
                    swUpdate = true;
                }
                // The provider is called only for rows where at least one requested change
                // applied, so selected rows that no flag touched are not written.
                if (swUpdate)
                    provider.AggiornaTabellaFE(tf);
            }
            MessageBox.Show("Fine cambio", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            // The view is refreshed once, after every selected row has been processed.
            VisualizzaGestione();
        }

        internal void Sposta()
        {
            if (ListaTabellaFE == null || ListaTabellaFE.Count() == 0) return;
            foreach (Tabellafe tf in ListaTabellaFE.Where(x => x.Selezione))
            {
                // The record is read fresh from provider by Id instead of using the list row, and
                // that fresh copy is the one updated and saved below.
                Tabellafe docfe = provider.GetTabellaFe(tf.Id);
                // First throws when the counterpart or bridator sector is not in the cached lists, and
                // that stops the loop partway. Records already handled in earlier passes keep
                // their flags.
                ClientiFornitori clifor = ListaClifor.First(x => x.IdAnagrafica == docfe.IdAnagrafica);
                Settoriattivita settore = ListaSettoriAttivita.First(x => x.Id == clifor.IdSettoreAttivita);
                string filextm = FormazioneDirectory() + "\\" + docfe.NomeFile + ".xml";

                // When the XML is not in the year folder, CreaPercorsoXML supplies the source path
                // instead.
                if (!File.Exists(filextm))
                {
                    filextm = CreaPercorsoXML(docfe);
                }

                // The import folder is lowercased first, so the literal "ovest" and "lago"
                // replacements match whatever case the setting uses. For example, "D:\Fe\Ovest"
                // becomes "d:\fe\FT_ACQUISTI\OVEST".
                string percorso = AziendaCorrente.FECartellaImportFile.ToLower().Replace("ovest", "FT_ACQUISTI\\OVEST").Replace("lago", "FT_ACQUISTI\\lago");
                // percorso1 is taken from the path before the gruppi/individuali branch, so this
                // second target always sits under "individuali" whatever the sector flag says.
                string percorso1 = percorso + $"\\individuali\\X_IMPORT_CYBER\\FILE_XML\\"; ;
                // Only a value of exactly true selects "gruppi"; false or null selects
                // "individuali". With sector code "A1 " the target becomes
                // <base>\gruppi\A1\<NomeFile>.xml, because the code is trimmed.
                if (settore.swSettoreGruppi == true)
                    percorso += $"\\gruppi\\";
                else
                    percorso += $"\\individuali\\";

                percorso += $"{settore.Codice.Trim()}\\";
                // Only the sector folder is created here, not the percorso1 folder.
                if (!Directory.Exists(percorso))
                    Directory.CreateDirectory(percorso);
                percorso += $"{docfe.NomeFile}.xml";
                // Both copies overwrite an existing file of the same name.
                File.Copy(filextm, percorso, true);
                // The intermediary flag and time are saved after the first copy and before the
                // second. A failure on the second copy leaves this record already saved as handed
                // over.
                docfe.swIntermediario = true;
                docfe.DataOraIntermediario = DateTime.Now;
                provider.AggiornaTabellaFE(docfe);

                percorso1 += $"{docfe.NomeFile}.xml";
                File.Copy(filextm, percorso1, true);
            }
            MessageBox.Show("Fine spostamento", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }

        internal void CtrJson()
        {
            // Show, not ShowDialog, so the control window stays open without blocking the caller.
            WPFFatturazioneElettronicaControlloJson f = new(this);
            f.Show();
        }

        internal void ControlloJson()
        {
            BackgroundWorker worker = new BackgroundWorker();
            worker.DoWork += new DoWorkEventHandler(InizioCtrJson);
            worker.RunWorkerCompleted += new RunWorkerCompletedEventHandler(FineCtrJson);
            // RunWorkerAsync returns at once. The exit button is enabled right away, while the
            // check is still running in the background.
            worker.RunWorkerAsync();
            Wfj.btnEsci.IsEnabled = true;
        }

        private void InizioCtrJson(object sender, DoWorkEventArgs e)
        {
            Stopwatch orologio = new Stopwatch();
            orologio.Start();
            // The log is opened by relative name, so it lands in the current working directory,
            // and each run overwrites the previous one.
            StreamWriter rw = new StreamWriter("ctrjson.txt");
            int tot;
            int num;
            RiscaricaXmlTesto = string.Empty;
            RagioneAzienda = AziendaCorrente.DatiAnagrafici.RagionprineVane;
            FE = ListaFE.FirstOrDefault(x => x.Id == AziendaCorrente.FEIdFE);

            RiscaricaXmlTesto = "Fatture passive : lettura";
            // Loads the passive-invoice records for the current company using the filter arguments
            // as passed.
            var fatpas = provider.LeggiTabellaFE(AziendaCorrente.Id, "A", "A", null, null, 0, 999999999, "T", "T", null, null, null, "T", "T", "T", null);

            tot = fatpas.Count();
            num = 0;
            string temporimanente;
            // Ordering by Esercizio means FEAnno is looked up again only when the year changes.
            // Rows from years X, X, Y cause two lookups.
            foreach (Tabellafe tabellafe in fatpas.OrderBy(a => a.Esercizio))
            {
                if (FEAnno == null || FEAnno.Esercizio != tabellafe.Esercizio)
                    FEAnno = ListaFEAnno.FirstOrDefault(x => x.IdFE == FE.Id && x.Esercizio == tabellafe.Esercizio);

                // First throws when the counterpart is missing. That ends DoWork, and the
                // exception reaches FineCtrJson through e.Error.
                ClientiFornitori clifor = ListaClifor.First(x => x.IdAnagrafica == tabellafe.IdAnagrafica);
                num++;
                // The total is printed before the counter. With 1234 records on the fifth pass the
                // text reads "Fatture passive : 001234/000005".
                RiscaricaXmlTesto = "Fatture passive : " + tot.ToString("000000") + "/" + num.ToString("000000");

                bool swok = true;
                string json = provider.LeggiJson(tabellafe.Id);
                if (!string.IsNullOrEmpty(json))
                {
                    CreaPercorsoXML(tabellafe);
                    // The switch reads FormatoXml and VersioneXml as they stand after
                    // CreaPercorsoXML. A format or version with no matching case leaves swok true,
                    // and nothing is logged for that row.
                    switch (FormatoXml)
                    {
                        case "ORD":
                            switch (VersioneXml)
                            {
                                case "v1.2":
                                    // A row counts as wrong when any one of three values differs:
                                    // the first body's document date, its number, or the seller's
                                    // VAT code compared with the counterpart's PartitaIva.
                                    if (Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data != tabellafe.DataDocumento ||
                                        Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero != tabellafe.NumeroDocumento ||
                                        Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice != clifor.DatiAnagrafici.PartitaIva)
                                    {
                                        rw.WriteLine("Dati errati " + tabellafe.DataDocumento.ToShortDateString() + " - " + tabellafe.NumeroDocumento + " - " + clifor.DatiAnagrafici.RagionprineVane);
                                        swok = false;
                                    }
                                    break;
                                case "v1.2.1":
                                    if (Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data != tabellafe.DataDocumento ||
                                        Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero != tabellafe.NumeroDocumento ||
                                        Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice != clifor.DatiAnagrafici.PartitaIva)
                                    {
                                        rw.WriteLine("Dati errati " + tabellafe.DataDocumento.ToShortDateString() + " - " + tabellafe.NumeroDocumento + " - " + clifor.DatiAnagrafici.RagionprineVane);
                                        swok = false;
                                    }
                                    break;
                                case "v1.2.2":
                                    if (Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data != tabellafe.DataDocumento ||
                                        Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero != tabellafe.NumeroDocumento ||
                                        Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice != clifor.DatiAnagrafici.PartitaIva)
                                    {
                                        rw.WriteLine("Dati errati " + tabellafe.DataDocumento.ToShortDateString() + " - " + tabellafe.NumeroDocumento + " - " + clifor.DatiAnagrafici.RagionprineVane);
                                        swok = false;
                                    }
                                    break;
                                case "v1.2.3":
                                    if (Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data != tabellafe.DataDocumento ||
                                        Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero != tabellafe.NumeroDocumento ||
                                        Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici.IdFiscaleIVA.IdCodice != clifor.DatiAnagrafici.PartitaIva)
                                    {
                                        rw.WriteLine("Dati errati " + tabellafe.DataDocumento.ToShortDateString() + " - " + tabellafe.NumeroDocumento + " - " + clifor.DatiAnagrafici.RagionprineVane);
                                        swok = false;
                                    }
                                    break;
                            }
                            break;
                        case "SEM":
                            switch (VersioneXml)
                            {
                                case "v1.0":
                                    if (Fes10Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data != tabellafe.DataDocumento ||
                                        Fes10Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero != tabellafe.NumeroDocumento ||
                                        Fes10Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice != clifor.DatiAnagrafici.PartitaIva)
                                    {
                                        rw.WriteLine("Dati errati " + tabellafe.DataDocumento.ToShortDateString() + " - " + tabellafe.NumeroDocumento + " - " + clifor.DatiAnagrafici.RagionprineVane);
                                        swok = false;
                                    }
                                    break;
                                case "v1.0.1":
                                    if (Fes101Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data != tabellafe.DataDocumento ||
                                        Fes101Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero != tabellafe.NumeroDocumento ||
                                        Fes101Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice != clifor.DatiAnagrafici.PartitaIva)
                                    {
                                        rw.WriteLine("Dati errati " + tabellafe.DataDocumento.ToShortDateString() + " - " + tabellafe.NumeroDocumento + " - " + clifor.DatiAnagrafici.RagionprineVane);
                                        swok = false;
                                    }
                                    break;
                                case "v1.0.2":
                                    if (Fes102Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data != tabellafe.DataDocumento ||
                                        Fes102Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero != tabellafe.NumeroDocumento ||
                                        Fes102Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA.IdCodice != clifor.DatiAnagrafici.PartitaIva)
                                    {
                                        rw.WriteLine("Dati errati " + tabellafe.DataDocumento.ToShortDateString() + " - " + tabellafe.NumeroDocumento + " - " + clifor.DatiAnagrafici.RagionprineVane);
                                        swok = false;
                                    }
                                    break;
                            }
                            break;
                    }
                }
                else
                {
                    rw.WriteLine("Json non presente " + tabellafe.DataDocumento.ToShortDateString() + " - " + tabellafe.NumeroDocumento + " - " + clifor.DatiAnagrafici.RagionprineVane);
                    swok = false;
                }

                // Rows with a mismatch or no JSON are rebuilt. The document is downloaded into the
                // year folder only when it has a DocumentGuid and the portal connection check
                // passes. CreaAllegato then runs with that file path in every case.
                if (swok == false)
                {
                    string filename = FormazioneDirectory() + "\\" + tabellafe.NomeFile.Trim() + ".xml";

                    if (!string.IsNullOrEmpty(tabellafe.DocumentGuid) && CtrCollegaPortale(FE, FEAnno, false))
                        DownloadDocument(FEAnno.Portale, FEAnno.Username, FEAnno.PasswordSito, FEAnno.CodiceAzienda, AziendaCorrente.DatiAnagrafici.PartitaIva, "A", false, tabellafe.DocumentGuid, filename);

                    CreaAllegato(tabellafe.Id, "FE", filename);
                    // The document type is derived from the file only when the record has none,
                    // and only that case causes a save.
                    if (string.IsNullOrEmpty(tabellafe.TipoDocumentoFE))
                    {
                        tabellafe.TipoDocumentoFE = CreaTipodocumentoFE(filename);
                        provider.AggiornaTabellaFE(tabellafe);
                    }

                    rw.WriteLine("Json creato " + tabellafe.DataDocumento.ToShortDateString() + " - " + tabellafe.NumeroDocumento + " - " + clifor.DatiAnagrafici.RagionprineVane);
                }
            }

            // Elapsed time is formatted as two-digit fields, so 1 h 5 min 9 s gives "01:05:09".
            temporimanente = string.Format("{0:D2}:{1:D2}:{2:D2}", orologio.Elapsed.Hours, orologio.Elapsed.Minutes, orologio.Elapsed.Seconds);
            orologio.Stop();
            rw.Flush();
            rw.Close();
            MessageBox.Show("Fine controllo json", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }

        private void FineCtrJson(object sender, RunWorkerCompletedEventArgs e)
        {
            // Rethrowing here raises the worker's exception from the completion handler instead of
            // leaving it silent.
            if (e.Error != null)
                throw e.Error;
        }

        internal void RicevuteRiscarica()
        {
            // Runs only for TipoFatture "V", and not while swInvioTest is true.
            if (TipoFatture != "V" || swInvioTest==true) return;
            foreach (Tabellafe riga in ListaTabellaFE)
            {
                // The current row and its receipts are assigned before each
                // RiscaricaRicevute(false) call. That call takes no document argument, so these
                // two properties are the only per-row inputs it gets here.
                DocumentoTabFe = ListaTabellaFE.First(x => x.Id == riga.Id);

                ElencoRicevute = provider.GetRicevute(riga.Id);
                RiscaricaRicevute(false);
            }
            // The view is refreshed once, after all rows have been processed.
            VisualizzaGestione();
        }

        internal void RiscaricaXML()
        {
            // Unlike CambiStati, the password is required on every call unless Debug is set.
            if (!Debug)
            {
                WPFInputPassword wi = new WPFInputPassword("", "RD");
                wi.ShowDialog();
                if (wi.DialogResult == null || wi.DialogResult == false)
                {
                    MessageBox.Show("Utente non abilitato", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                    return;
                }
            }
            if (MessageBox.Show("Conferma lo scarico ?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            WPFFatturazioneElettronicaAggiornaAllegati f = new(this);
            // Show is non-modal, so the method returns as soon as the window opens.
            f.Show();
        }
    }
}
