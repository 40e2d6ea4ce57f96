/*
 * Turns an electronic-invoice object into an XML file and, depending on the mode flags, sends it
 * or just records it. There is one pair of overloads for each schema family: ClasseFE12,
 * ClasseFE121 and ClasseFE122. The overloads that take a Tabellafe record run a fixed pipeline.
 * They prepare the text and write a temporary copy, then run ControlliSDI and choose a file name
 * and progressive. Next they write the final XML under FormazioneDirectory, validate it in test or
 * XML-only mode, and send it through InvioDocumentovendita. Last, they map the document type and
 * persist the record. The overloads that take a plain file name only write and send. All of them
 * share view-model state such as FEAnno, AziendaCorrente, swInvioTest, swRicreaXml,
 * ElencoMovimenti, Resoconto and ListaXML.
 */
namespace FatturazioneElettronica.VVModel
{
    using FatturazioneElettronica.ClasseFE12;
    using FatturazioneElettronica.ClasseFE121;
    using FatturazioneElettronica.ClasseFE122;
    using Libreria;
    using LibreriaMagazzino;
    using LibreriaWS;
    using FatturazioneElettronica.Model;
    using System;
    using System.IO;
    using System.Linq;
    using System.Runtime.CompilerServices;
    using System.Windows;
    using System.Xml.Serialization;

    public partial class FatturazioneElettronicaVVM : ZENRELORModel
    {
        /// <summary>
        /// Returns false when ControlliSDI rejects the document, when XSD validation fails with an
        /// error that does not mention "signature", when the send returns null, or when the portal
        /// replies with a non-zero CodiceErrore. Returns true straight after writing the file when
        /// swRicreaXml is set. Otherwise it returns true once the record has been saved. The
        /// caller's fe and tabellafe are both modified in place.
        /// </summary>
        private bool InvioFile(ClasseFE12.FatturaElettronicaType fe, Tabellafe tabellafe)
        {
            // Starts true and is set to false only by ControlliSDI or by a portal error reply. The
            // final save block depends on it.
            bool esito = true;
            // The temporary base name is "IT" followed by the trimmed codice fiscale, or by the
            // partita IVA when the codice fiscale is null or empty, then "_XXXXX". For example,
            // codice fiscale "01234567890" gives "IT01234567890_XXXXX".
            string path = Path.GetTempPath() + @"\";
            if (!string.IsNullOrEmpty(this.AziendaCorrente.DatiAnagrafici.CodiceFiscale))
                path = path + "IT" + this.AziendaCorrente.DatiAnagrafici.CodiceFiscale.Trim() + "_XXXXX";
            else
                path = path + "IT" + this.AziendaCorrente.DatiAnagrafici.PartitaIva.Trim() + "_XXXXX";

            // Line breaks are cleaned from every line description before serialisation; this
            // assumes the first body and bridator DettaglioLinee are present.
            foreach (ClasseFE12.DettaglioLineeType dettaglio in fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee)
            {
                dettaglio.Descrizione = this.ctrCRLF(dettaglio.Descrizione);
            }
            // Null summary entries and entries without a RiferimentoNormativo are skipped, so only
            // existing text passes through ctrCRLF.
            foreach (ClasseFE12.DatiRiepilogoType dati in fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo)
            {
                if ((dati != null) && (dati.RiferimentoNormativo != null))
                    dati.RiferimentoNormativo = this.ctrCRLF(dati.RiferimentoNormativo);
            }
            // The temporary copy is written before any checks and before the progressive is known,
            // and each call overwrites it (append is false). The serializer is built from the
            // runtime type of fe, so the same code fits whichever schema class is passed.
            string fileTemp = path + ".xml";
            XmlSerializer serializer = new XmlSerializer(fe.GetType());
            StreamWriter writer = new StreamWriter(fileTemp, false);
            serializer.Serialize(writer, fe);
            writer.Close();
            // A failed check returns before a name or progressive is assigned and before anything
            // is written to the final directory, so a rejected document consumes no progressive.
            esito = this.ControlliSDI(fe);
            if (!esito)
            {
                return false;
            }
            string nomeFile = string.Empty;
            string progressivo = string.Empty;
            // A record with no stored name is a first send, so FormazioneNomeFile returns a new
            // name and its progressive through out parameters. A record that already has a name
            // reuses it.
            if (string.IsNullOrEmpty(tabellafe.NomeFile))
            {
                this.FormazioneNomeFile(out nomeFile, out progressivo);
            }
            else
            {
                // The last five characters of a stored file name are taken as the transmission
                // progressive, so a re-sent document keeps bridator original number; a stored name
                // shorter than five characters throws here.
                progressivo = tabellafe.NomeFile.Substring(tabellafe.NomeFile.Length - 5, 5);
                // For example, a stored name "IT01234567890_00A1B" gives the progressive "00A1B".
                // The name itself is kept unchanged.
                nomeFile = tabellafe.NomeFile;
            }
            // ProgressivoInvio is set before the final serialisation, so the written XML carries
            // the same progressive as its file name.
            fe.FatturaElettronicaHeader.DatiTrasmissione.ProgressivoInvio = progressivo;
            // The final file sits in the directory returned by FormazioneDirectory, named nomeFile
            // plus ".xml". Writing to an existing name overwrites it, as happens when a document
            // is resent under its stored name.
            string fileXml = this.FormazioneDirectory() + @"\" + nomeFile + ".xml";
            XmlSerializer serializerXml = new XmlSerializer(fe.GetType());
            StreamWriter writerXml = new StreamWriter(fileXml);
            serializerXml.Serialize(writerXml, fe);
            writerXml.Close();
            // Recreate mode stops here with true. The file has been rewritten, but the record's
            // name and dates are untouched, nothing is validated or sent, and nothing is saved.
            if (this.swRicreaXml)
            {
                return true;
            }
            // Validation against the configured XSD runs only in test or XML-only mode. A failure
            // whose error text contains "signature", in any letter case, does not stop processing.
            if (this.swInvioTest || this.FEAnno.swSoloXml)
            {
                ValidatoreXML.Valida(fileXml, this.XSD12Setting);
                if (!ValidatoreXML.IsValid && !ValidatoreXML.ErroriXML.ToString().ToLower().Contains("signature"))
                {
                    // VisualizzaValidazione receives the record, and the method returns false
                    // before the record gets a name or creation time.
                    this.VisualizzaValidazione(tabellafe);
                    return false;
                }
            }
            // The name and creation time are set only in memory here. They reach storage only
            // through AggiornaTabellaFE when esito is still true at the end.
            tabellafe.NomeFile = nomeFile;
            tabellafe.DataOraCreazione = DateTime.Now;
            // A real send happens only when XML-only mode, test mode and the company's
            // deferred-send flag (null counts as false) are all off.
            if (!this.FEAnno.swSoloXml && !this.swInvioTest && !this.AziendaCorrente.FEswInvioDifferito.GetValueOrDefault())
            {
                InvioDocumento documento = this.InvioDocumentovendita(this.FEAnno.Portale, fileXml, this.FEAnno.Username, this.FEAnno.PasswordSito, this.FEAnno.CodiceAzienda, this.AziendaCorrente.DatiAnagrafici.PartitaIva, this.swInvioTest);
                // A null reply returns false at once: no Resoconto, no dialog and no save of the
                // record.
                if (documento == null) return false;
                // Error code 0 means the portal accepted the file. The document is appended to
                // ElencoMovimenti, and the record takes the portal's IdInvio as DocumentGuid, is
                // marked as sent and gets the send time.
                if (documento.CodiceErrore == 0)
                {
                    this.ElencoMovimenti = this.ElencoMovimenti + "Documento nr. " + tabellafe.NumeroDocumento.Trim() + " del " + tabellafe.DataDocumento.ToShortDateString() + " - " + this.CliforFE.DatiAnagrafici.RagionprineVane + Environment.NewLine;
                    // With swInvioTest on and Debug off, the uploaded document is removed again
                    // through CancellaDocumento using its IdInvio, and the record is not marked as
                    // sent.
                    if (this.swInvioTest && !this.Debug)
                    {
                        string idInvio = documento.IdInvio;
                        this.CancellaDocumento(this.FEAnno.Portale, this.FEAnno.Username, this.FEAnno.PasswordSito, this.FEAnno.CodiceAzienda, this.AziendaCorrente.DatiAnagrafici.PartitaIva, this.swInvioTest, idInvio, tabellafe.Provenienza);
                    }
                    else
                    {
                        tabellafe.DocumentGuid = documento.IdInvio;
                        tabellafe.swInvio = true;
                        tabellafe.DataOraInvio = new DateTime?(DateTime.Now);
                    }
                }
                else
                {
                    // Resoconto is rebuilt from scratch, since this first assignment discards any
                    // earlier text. It holds the document number, date, customer name, the
                    // portal's MessaggioErrore and a closing "not sent" line. The
                    // WPFInvioRicezione dialog is then shown modally with this view model.
                    this.Resoconto = "Documento nr. " + tabellafe.NumeroDocumento.Trim() + " del " + tabellafe.DataDocumento.ToShortDateString() + " - " + this.CliforFE.DatiAnagrafici.RagionprineVane + Environment.NewLine + Environment.NewLine;
                    this.Resoconto = this.Resoconto + "Errori riscontrati " + Environment.NewLine + Environment.NewLine;
                    this.Resoconto = this.Resoconto + documento.MessaggioErrore + Environment.NewLine + Environment.NewLine;
                    this.Resoconto = this.Resoconto + "Documento non inviato" + Environment.NewLine;
                    tabellafe.swInvio = false;
                    new WPFInvioRicezione(this).ShowDialog();
                    // Setting esito to false blocks the final save, so the swInvio = false above
                    // stays only in memory.
                    esito = false;
                }
            }
            else if ((this.FEAnno.swSoloXml || this.AziendaCorrente.FEswInvioDifferito.GetValueOrDefault()) || this.swInvioTest)
            {
                this.ElencoMovimenti = this.ElencoMovimenti + "Documento nr. " + tabellafe.NumeroDocumento.Trim() + " del " + tabellafe.DataDocumento.ToShortDateString() + " - " + this.CliforFE.DatiAnagrafici.RagionprineVane + Environment.NewLine;
            }
            // "NO" is written only when no delivery state exists yet, so a resent record keeps its
            // current state.
            if (string.IsNullOrEmpty(tabellafe.StatoConsegna))
                tabellafe.StatoConsegna = "NO";
            // TD01, TD02, TD03 and TD06 map to "FT", TD05 to "ND", TD04 to "NC" and TD20 to "AT".
            // Any other type leaves the record's TipoDocumento as it was.
            switch (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.TipoDocumento)
            {
                case ClasseFE12.TipoDocumentoType.TD01:
                case ClasseFE12.TipoDocumentoType.TD02:
                case ClasseFE12.TipoDocumentoType.TD03:
                case ClasseFE12.TipoDocumentoType.TD06:
                    tabellafe.TipoDocumento = "FT";
                    break;
                case ClasseFE12.TipoDocumentoType.TD05:
                    tabellafe.TipoDocumento = "ND";
                    break;
                case ClasseFE12.TipoDocumentoType.TD04:
                    tabellafe.TipoDocumento = "NC";
                    break;
                case ClasseFE12.TipoDocumentoType.TD20:
                    tabellafe.TipoDocumento = "AT";
                    break;
            }
            // In the v1.2 path a successful record is saved, its final XML path is added to
            // ListaXML under the record Id, and fe is kept as Fe12Import. The file is attached as
            // "v1.2". The Contatori counters are not changed here.
            if (esito)
            {
                this.provider.AggiornaTabellaFE(tabellafe);
                this.ListaXML.Add(new FatturazioneElettronica.Model.ListaXML { IdTabellafe = tabellafe.Id, NomeFile = fileXml });
                this.Fe12Import = fe;
                this.CreaAllegato("FE", tabellafe.Id, "v1.2", fileXml);
            }
            return esito;
        }

        /// <summary>
        /// This overload writes fe to the given path and sends that file, with no SDI checks, no
        /// validation, no progressive and no record update. It returns true whenever
        /// InvioDocumentovendita returns any object, whatever its CodiceErrore.
        /// </summary>
        private bool InvioFile(ClasseFE12.FatturaElettronicaType fe, string nomefile)
        {
            try
            {
                XmlSerializer serializer = new XmlSerializer(fe.GetType());
                StreamWriter writer = new StreamWriter(nomefile, false);
                serializer.Serialize(writer, fe);
                writer.Close();
            }
            catch (Exception exception)
            {
                // Only the inner exception text is shown. When there is none, the message ends
                // right after the colon, because a null string concatenates as empty.
                MessageBox.Show("Errore creazione XML documento :" + exception.InnerException?.ToString(), InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Hand);
                return false;
            }
            // The file is serialised a second time to the same path, without the append flag, so
            // the second write replaces the content of the first.
            XmlSerializer @new = new XmlSerializer(fe.GetType());
            StreamWriter sw = new StreamWriter(nomefile);
            @new.Serialize(sw, fe);
            sw.Flush();
            sw.Close();
            InvioDocumento documento = this.InvioDocumentovendita(this.FEAnno.Portale, nomefile, this.FEAnno.Username, this.FEAnno.PasswordSito, this.FEAnno.CodiceAzienda, this.AziendaCorrente.DatiAnagrafici.PartitaIva, this.swInvioTest);
            if (documento == null)
                return false;
            return true;
        }

        /// <summary>
        /// This is the v1.2.1 pipeline. Unlike v1.2, it embeds attachments from DatiFe, skips text
        /// cleaning and ControlliSDI when Provenienza is "CON", maps more document types, and
        /// consumes send counters on success.
        /// </summary>
        private bool InvioFile(ClasseFE121.FatturaElettronicaType fe, Tabellafe tabellafe)
        {
            bool esito = true;
            // Allegati is a '|'-separated list of file paths. Each file is read whole and
            // embedded, bridator extension taken as the format, and the document is flagged as having
            // attachments.
            if ((this.DatiFe != null) && !string.IsNullOrEmpty(this.DatiFe.Allegati))
            {
                string[] allegati = this.DatiFe.Allegati.Split(new char[] { '|' });
                // For example, "C:\a\doc.pdf|C:\a\note.txt" gives two entries, "doc.pdf" with
                // format ".pdf" and "note.txt" with format ".txt". The extension keeps its leading
                // dot. A missing file makes File.ReadAllBytes throw, and nothing here catches it.
                fe.FatturaElettronicaBody[0].Allegati = new ClasseFE121.AllegatiType[allegati.Count<string>()];
                for (int i = 0; i < allegati.Count<string>(); i++)
                {
                    fe.FatturaElettronicaBody[0].Allegati[i] = new ClasseFE121.AllegatiType();
                    fe.FatturaElettronicaBody[0].Allegati[i].NomeAttachment = Path.GetFileName(allegati[i]);
                    fe.FatturaElettronicaBody[0].Allegati[i].FormatoAttachment = Path.GetExtension(allegati[i]);
                    fe.FatturaElettronicaBody[0].Allegati[i].DescrizioneAttachment = Path.GetFileName(allegati[i]);
                    fe.FatturaElettronicaBody[0].Allegati[i].Attachment = File.ReadAllBytes(allegati[i]);
                    // The flag is set only inside the loop, so it becomes true once an attachment
                    // is built. When Allegati is null or empty, the record's flag is left
                    // unchanged.
                    tabellafe.swAllegato = true;
                }
            }

            string path = System.IO.Path.GetTempPath() + @"\";
            if (!string.IsNullOrEmpty(this.AziendaCorrente.DatiAnagrafici.CodiceFiscale))
                path = path + "IT" + this.AziendaCorrente.DatiAnagrafici.CodiceFiscale.Trim() + "_XXXXX";
            else
                path = path + "IT" + this.AziendaCorrente.DatiAnagrafici.PartitaIva.Trim() + "_XXXXX";
            // For the "CON" provenance, line descriptions are serialised exactly as they arrive.
            // RiferimentoNormativo below is still cleaned for every provenance.
            if (this.Provenienza != "CON")
            {
                foreach (ClasseFE121.DettaglioLineeType dettaglio in fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee)
                {
                    dettaglio.Descrizione = this.ctrCRLF(dettaglio.Descrizione);
                }
            }
            foreach (ClasseFE121.DatiRiepilogoType dati in fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo)
            {
                if ((dati != null) && (dati.RiferimentoNormativo != null))
                    dati.RiferimentoNormativo = this.ctrCRLF(dati.RiferimentoNormativo);
            }
            string fileTemp = path + ".xml";
            XmlSerializer serializer = new XmlSerializer(fe.GetType());
            StreamWriter writer = new StreamWriter(fileTemp, false);
            serializer.Serialize(writer, fe);
            writer.Close();
            // The same "CON" provenance also bypasses ControlliSDI, so for it the only checks left
            // are the optional XSD validation below.
            if (this.Provenienza != "CON")
            {
                esito = this.ControlliSDI(fe);
                if (!esito)
                    return false;
            }
            string nomeFile = string.Empty;
            string progressivo = string.Empty;
            if (string.IsNullOrEmpty(tabellafe.NomeFile))
                this.FormazioneNomeFile(out nomeFile, out progressivo);
            else
            {
                // As in v1.2, a stored name makes the last five characters the progressive, so a
                // resend reuses both the name and the progressive.
                progressivo = tabellafe.NomeFile.Substring(tabellafe.NomeFile.Length - 5, 5);
                nomeFile = tabellafe.NomeFile;
            }
            fe.FatturaElettronicaHeader.DatiTrasmissione.ProgressivoInvio = progressivo;
            string fileXml = this.FormazioneDirectory() + @"\" + nomeFile + ".xml";
            XmlSerializer serializerXml = new XmlSerializer(fe.GetType());
            StreamWriter writerXml = new StreamWriter(fileXml);
            serializerXml.Serialize(writerXml, fe);
            writerXml.Close();
            // Recreate mode returns true before the counters are decremented, so regenerating a
            // file uses up no sends.
            if (this.swRicreaXml)
                return true;
            if (this.swInvioTest || this.FEAnno.swSoloXml)
            {
                // The v1.2.1 file is validated against XSD121Setting. Errors mentioning
                // "signature" are tolerated, as in the other overloads.
                ValidatoreXML.Valida(fileXml, this.XSD121Setting);
                if (!ValidatoreXML.IsValid && !ValidatoreXML.ErroriXML.ToString().ToLower().Contains("signature"))
                {
                    this.VisualizzaValidazione(tabellafe);
                    return false;
                }
            }
            tabellafe.NomeFile = nomeFile;
            tabellafe.DataOraCreazione = DateTime.Now;
            if (!this.FEAnno.swSoloXml && !this.swInvioTest && !this.AziendaCorrente.FEswInvioDifferito.GetValueOrDefault())
            {
                // The send call is the same as in v1.2. A null reply returns false before the
                // counters or the record are touched.
                InvioDocumento documento = this.InvioDocumentovendita(this.FEAnno.Portale, fileXml, this.FEAnno.Username, this.FEAnno.PasswordSito, this.FEAnno.CodiceAzienda, this.AziendaCorrente.DatiAnagrafici.PartitaIva, this.swInvioTest);
                if (documento == null) return false;
                if (documento.CodiceErrore == 0)
                {
                    this.ElencoMovimenti = this.ElencoMovimenti + "Documento nr. " + tabellafe.NumeroDocumento.Trim() + " del " + tabellafe.DataDocumento.ToShortDateString() + " - " + this.CliforFE.DatiAnagrafici.RagionprineVane + Environment.NewLine;
                    if (this.swInvioTest && !this.Debug)
                    {
                        string idInvio = documento.IdInvio;
                        this.CancellaDocumento(this.FEAnno.Portale, this.FEAnno.Username, this.FEAnno.PasswordSito, this.FEAnno.CodiceAzienda, this.AziendaCorrente.DatiAnagrafici.PartitaIva, this.swInvioTest, idInvio, tabellafe.Provenienza);
                    }
                    else
                    {
                        tabellafe.DocumentGuid = documento.IdInvio;
                        tabellafe.swInvio = true;
                        tabellafe.DataOraInvio = new DateTime?(DateTime.Now);
                    }
                }
                else
                {
                    this.Resoconto = "Documento nr. " + tabellafe.NumeroDocumento.Trim() + " del " + tabellafe.DataDocumento.ToShortDateString() + " - " + this.CliforFE.DatiAnagrafici.RagionprineVane + Environment.NewLine + Environment.NewLine;
                    this.Resoconto = this.Resoconto + "Errori riscontrati " + Environment.NewLine + Environment.NewLine;
                    this.Resoconto = this.Resoconto + documento.MessaggioErrore + Environment.NewLine + Environment.NewLine;
                    this.Resoconto = this.Resoconto + "Documento non inviato" + Environment.NewLine;
                    // The failure text is assembled in the same order as in v1.2, and esito =
                    // false below blocks the save and the counter decrements.
                    tabellafe.swInvio = false;
                    new WPFInvioRicezione(this).ShowDialog();
                    esito = false;
                }
            }
            else if ((this.FEAnno.swSoloXml || this.AziendaCorrente.FEswInvioDifferito.GetValueOrDefault()) || this.swInvioTest)
            {
                this.ElencoMovimenti = this.ElencoMovimenti + "Documento nr. " + tabellafe.NumeroDocumento.Trim() + " del " + tabellafe.DataDocumento.ToShortDateString() + " - " + this.CliforFE.DatiAnagrafici.RagionprineVane + Environment.NewLine;
            }
            if (string.IsNullOrEmpty(tabellafe.StatoConsegna))
                tabellafe.StatoConsegna = "NO";
            // On top of the v1.2 mapping, TD16 to TD19 also map to "FT", and TD21, TD22, TD23 and
            // TD27 join TD20 as "AT". Unlisted types leave TipoDocumento unchanged.
            switch (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.TipoDocumento)
            {
                case ClasseFE121.TipoDocumentoType.TD01:
                case ClasseFE121.TipoDocumentoType.TD02:
                case ClasseFE121.TipoDocumentoType.TD03:
                case ClasseFE121.TipoDocumentoType.TD06:
                    tabellafe.TipoDocumento = "FT";
                    break;
                case ClasseFE121.TipoDocumentoType.TD05:
                    tabellafe.TipoDocumento = "ND";
                    break;
                case ClasseFE121.TipoDocumentoType.TD04:
                    tabellafe.TipoDocumento = "NC";
                    break;
                case ClasseFE121.TipoDocumentoType.TD16:
                case ClasseFE121.TipoDocumentoType.TD17:
                case ClasseFE121.TipoDocumentoType.TD18:
                case ClasseFE121.TipoDocumentoType.TD19:
                    tabellafe.TipoDocumento = "FT";
                    break;
                case ClasseFE121.TipoDocumentoType.TD20:
                case ClasseFE121.TipoDocumentoType.TD21:
                case ClasseFE121.TipoDocumentoType.TD22:
                case ClasseFE121.TipoDocumentoType.TD23:
                case ClasseFE121.TipoDocumentoType.TD27:
                    tabellafe.TipoDocumento = "AT";
                    break;
            }
            // Only on success: save the record, keep the XML path and stored import, attach the
            // file as "v1.2.1", and use up one send from both the general and the ZENRELOR
            // counters.
            if (esito)
            {
                this.provider.AggiornaTabellaFE(tabellafe);
                this.ListaXML.Add(new FatturazioneElettronica.Model.ListaXML { IdTabellafe = tabellafe.Id, NomeFile = fileXml });
                this.Fe121Import = fe;
                this.CreaAllegato("FE", tabellafe.Id, "v1.2.1", fileXml);
                this.Contatori.Disponibili--;
                this.Contatori.DisponibiliZENRELOR--;
            }
            return esito;
        }

        /// <summary>
        /// This overload behaves like the ClasseFE12 file-name overload: it writes the file twice
        /// to the given path, sends it, and reports success for any non-null reply without looking
        /// at CodiceErrore.
        /// </summary>
        private bool InvioFile(ClasseFE121.FatturaElettronicaType fe, string nomefile)
        {
            try
            {
                XmlSerializer serializer = new XmlSerializer(fe.GetType());
                StreamWriter writer = new StreamWriter(nomefile, false);
                serializer.Serialize(writer, fe);
                writer.Close();
            }
            catch (Exception exception)
            {
                MessageBox.Show("Errore creazione XML documento :" + exception.InnerException?.ToString(), InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Hand);
                return false;
            }
            XmlSerializer @new = new XmlSerializer(fe.GetType());
            StreamWriter sw = new StreamWriter(nomefile);
            @new.Serialize(sw, fe);
            sw.Flush();
            sw.Close();
            InvioDocumento documento = this.InvioDocumentovendita(this.FEAnno.Portale, nomefile, this.FEAnno.Username, this.FEAnno.PasswordSito, this.FEAnno.CodiceAzienda, this.AziendaCorrente.DatiAnagrafici.PartitaIva, this.swInvioTest);
            if (documento == null)
                return false;
            return true;
        }

        /// <summary>
        /// This is the v1.2.2 pipeline. It matches v1.2.1, except that a failure while writing the
        /// temporary copy is caught and reported with the document date and number, and the XSD
        /// used is XSD122Setting.
        /// </summary>
        private bool InvioFile(ClasseFE122.FatturaElettronicaType fe, Tabellafe tabellafe)
        {
            bool esito = true;
            if ((this.DatiFe != null) && !string.IsNullOrEmpty(this.DatiFe.Allegati))
            {
                string[] allegati = this.DatiFe.Allegati.Split(new char[] { '|' });
                fe.FatturaElettronicaBody[0].Allegati = new ClasseFE122.AllegatiType[allegati.Count<string>()];
                for (int i = 0; i < allegati.Count<string>(); i++)
                {
                    fe.FatturaElettronicaBody[0].Allegati[i] = new ClasseFE122.AllegatiType();
                    fe.FatturaElettronicaBody[0].Allegati[i].NomeAttachment = Path.GetFileName(allegati[i]);
                    fe.FatturaElettronicaBody[0].Allegati[i].FormatoAttachment = Path.GetExtension(allegati[i]);
                    fe.FatturaElettronicaBody[0].Allegati[i].DescrizioneAttachment = Path.GetFileName(allegati[i]);
                    fe.FatturaElettronicaBody[0].Allegati[i].Attachment = File.ReadAllBytes(allegati[i]);
                    tabellafe.swAllegato = true;
                }
            }
            string path = System.IO.Path.GetTempPath() + @"\";
            if (!string.IsNullOrEmpty(this.AziendaCorrente.DatiAnagrafici.CodiceFiscale))
                path = path + "IT" + this.AziendaCorrente.DatiAnagrafici.CodiceFiscale.Trim() + "_XXXXX";
            else
                path = path + "IT" + this.AziendaCorrente.DatiAnagrafici.PartitaIva.Trim() + "_XXXXX";
            if (this.Provenienza != "CON")
            {
                foreach (ClasseFE122.DettaglioLineeType dettaglio in fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee)
                {
                    dettaglio.Descrizione = this.ctrCRLF(dettaglio.Descrizione);
                }
            }
            foreach (ClasseFE122.DatiRiepilogoType dati in fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo)
            {
                if ((dati != null) && (dati.RiferimentoNormativo != null))
                    dati.RiferimentoNormativo = this.ctrCRLF(dati.RiferimentoNormativo);
            }
            // Only the temporary write is guarded. A failure here returns false before
            // ControlliSDI and naming, while errors in the final write further down are not
            // caught.
            try
            {
                string fileTemp = path + ".xml";
                XmlSerializer serializer = new XmlSerializer(fe.GetType());
                StreamWriter writer = new StreamWriter(fileTemp, false);
                serializer.Serialize(writer, fe);
                writer.Close();
            }
            catch (Exception exception)
            {
                // The message names the document as date-number, for example "31/01/2024-15",
                // followed by the inner exception text, which may be empty.
                MessageBox.Show("Errore creazione XML documento " + tabellafe.DataDocumento.ToShortDateString() + "-" + tabellafe.NumeroDocumento + " : " + exception.InnerException?.ToString(), InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Hand);
                return false;
            }
            if (this.Provenienza != "CON")
            {
                esito = this.ControlliSDI(fe);
                if (!esito)
                    return false;
            }
            string nomeFile = string.Empty;
            string progressivo = string.Empty;
            // With no stored name, FormazioneNomeFile supplies a new name and progressive.
            // Otherwise the last five characters of the stored name become the progressive.
            if (string.IsNullOrEmpty(tabellafe.NomeFile))
                this.FormazioneNomeFile(out nomeFile, out progressivo);
            else
            {
                progressivo = tabellafe.NomeFile.Substring(tabellafe.NomeFile.Length - 5, 5);
                nomeFile = tabellafe.NomeFile;
            }
            fe.FatturaElettronicaHeader.DatiTrasmissione.ProgressivoInvio = progressivo;
            string fileXml = this.FormazioneDirectory() + @"\" + nomeFile + ".xml";
            XmlSerializer serializerXml = new XmlSerializer(fe.GetType());
            StreamWriter writerXml = new StreamWriter(fileXml);
            serializerXml.Serialize(writerXml, fe);
            writerXml.Close();
            if (this.swRicreaXml)
                return true;
            if (this.swInvioTest || this.FEAnno.swSoloXml)
            {
                // Validation runs only in test or XML-only mode, and a "signature" error lets
                // processing continue to the send decision.
                ValidatoreXML.Valida(fileXml, this.XSD122Setting);
                if (!ValidatoreXML.IsValid && !ValidatoreXML.ErroriXML.ToString().ToLower().Contains("signature"))
                {
                    this.VisualizzaValidazione(tabellafe);
                    return false;
                }
            }
            tabellafe.NomeFile = nomeFile;
            tabellafe.DataOraCreazione = DateTime.Now;
            // The send is skipped in XML-only, test or deferred mode. Those documents are only
            // listed in ElencoMovimenti and, on success, saved and counted like sent ones.
            if (!this.FEAnno.swSoloXml && !this.swInvioTest && !this.AziendaCorrente.FEswInvioDifferito.GetValueOrDefault())
            {
                InvioDocumento documento = this.InvioDocumentovendita(this.FEAnno.Portale, fileXml, this.FEAnno.Username, this.FEAnno.PasswordSito, this.FEAnno.CodiceAzienda, this.AziendaCorrente.DatiAnagrafici.PartitaIva, this.swInvioTest);
                if (documento == null) return false;
                if (documento.CodiceErrore == 0)
                {
                    this.ElencoMovimenti = this.ElencoMovimenti + "Documento nr. " + tabellafe.NumeroDocumento.Trim() + " del " + tabellafe.DataDocumento.ToShortDateString() + " - " + this.CliforFE.DatiAnagrafici.RagionprineVane + Environment.NewLine;
                    if (this.swInvioTest && !this.Debug)
                    {
                        string idInvio = documento.IdInvio;
                        this.CancellaDocumento(this.FEAnno.Portale, this.FEAnno.Username, this.FEAnno.PasswordSito, this.FEAnno.CodiceAzienda, this.AziendaCorrente.DatiAnagrafici.PartitaIva, this.swInvioTest, idInvio, tabellafe.Provenienza);
                    }
                    else
                    {
                        tabellafe.DocumentGuid = documento.IdInvio;
                        tabellafe.swInvio = true;
                        tabellafe.DataOraInvio = new DateTime?(DateTime.Now);
                    }
                }
                else
                {
                    this.Resoconto = "Documento nr. " + tabellafe.NumeroDocumento.Trim() + " del " + tabellafe.DataDocumento.ToShortDateString() + " - " + this.CliforFE.DatiAnagrafici.RagionprineVane + Environment.NewLine + Environment.NewLine;
                    this.Resoconto = this.Resoconto + "Errori riscontrati " + Environment.NewLine + Environment.NewLine;
                    this.Resoconto = this.Resoconto + documento.MessaggioErrore + Environment.NewLine + Environment.NewLine;
                    this.Resoconto = this.Resoconto + "Documento non inviato" + Environment.NewLine;
                    tabellafe.swInvio = false;
                    new WPFInvioRicezione(this).ShowDialog();
                    esito = false;
                }
            }
            else if ((this.FEAnno.swSoloXml || this.AziendaCorrente.FEswInvioDifferito.GetValueOrDefault()) || this.swInvioTest)
            {
                this.ElencoMovimenti = this.ElencoMovimenti + "Documento nr. " + tabellafe.NumeroDocumento.Trim() + " del " + tabellafe.DataDocumento.ToShortDateString() + " - " + this.CliforFE.DatiAnagrafici.RagionprineVane + Environment.NewLine;
            }
            if (string.IsNullOrEmpty(tabellafe.StatoConsegna))
                tabellafe.StatoConsegna = "NO";
            // The mapping is identical to v1.2.1: TD01, TD02, TD03, TD06 and TD16 to TD19 give
            // "FT", TD05 gives "ND", TD04 gives "NC", and TD20 to TD23 and TD27 give "AT".
            switch (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.TipoDocumento)
            {
                case ClasseFE122.TipoDocumentoType.TD01:
                case ClasseFE122.TipoDocumentoType.TD02:
                case ClasseFE122.TipoDocumentoType.TD03:
                case ClasseFE122.TipoDocumentoType.TD06:
                    tabellafe.TipoDocumento = "FT";
                    break;
                case ClasseFE122.TipoDocumentoType.TD05:
                    tabellafe.TipoDocumento = "ND";
                    break;
                case ClasseFE122.TipoDocumentoType.TD04:
                    tabellafe.TipoDocumento = "NC";
                    break;
                case ClasseFE122.TipoDocumentoType.TD16:
                case ClasseFE122.TipoDocumentoType.TD17:
                case ClasseFE122.TipoDocumentoType.TD18:
                case ClasseFE122.TipoDocumentoType.TD19:
                    tabellafe.TipoDocumento = "FT";
                    break;
                case ClasseFE122.TipoDocumentoType.TD20:
                case ClasseFE122.TipoDocumentoType.TD21:
                case ClasseFE122.TipoDocumentoType.TD22:
                case ClasseFE122.TipoDocumentoType.TD23:
                case ClasseFE122.TipoDocumentoType.TD27:
                    tabellafe.TipoDocumento = "AT";
                    break;
            }
            // Only on success: save the record, keep the XML path and stored import, attach the
            // file as "v1.2.2", and use up one send from both the general and the ZENRELOR
            // counters.
            if (esito)
            {
                this.provider.AggiornaTabellaFE(tabellafe);
                this.ListaXML.Add(new FatturazioneElettronica.Model.ListaXML { IdTabellafe = tabellafe.Id, NomeFile = fileXml });
                this.Fe122Import = fe;
                this.CreaAllegato("FE", tabellafe.Id, "v1.2.2", fileXml);
                this.Contatori.Disponibili--;
                this.Contatori.DisponibiliZENRELOR--;
            }
            return esito;
        }
    }
}
