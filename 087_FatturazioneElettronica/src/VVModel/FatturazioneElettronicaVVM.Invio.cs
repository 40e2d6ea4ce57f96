/*
 * Builds the XML for an electronic invoice, checks it and, depending on the year and company
 * settings, uploads it through InvioDocumentovendita. The main InvioFile overload adds attachments
 * listed in DatiFe.Allegati and cleans line-break text. It then writes a temporary XML, runs
 * ControlliSDI unless Provenienza is "CON", and writes the final file under the name from
 * FormazioneNomeFile in the folder from FormazioneDirectory. Validation errors go to
 * VisualizzaValidazione, which fills Resoconto and opens WPFInvioRicezione. A document that passes
 * is saved through provider, queued in ListaXML, attached, and counted off both Contatori fields.
 * The two shorter overloads only serialize to a given path and upload.
 */
using FatturazioneElettronica.ClasseFE123;
using FatturazioneElettronica.Model;
using LibreriaWS.WSAttivazioni;
using System;
using System.IO;
using System.Linq;
using System.Xml.Serialization;

namespace FatturazioneElettronica.VVModel
{
    public partial class FatturazioneElettronicaVVM : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Returns true when the final XML was written and, if an upload ran, the portal answered
        /// with CodiceErrore 0. fAnsw carries that outcome, so the record save at the end runs only
        /// on success. The early returns (temporary serialization error, failed ControlliSDI,
        /// invalid schema, null upload result) leave the record unsaved. With swRicreaXml set, the
        /// method stops right after writing the final file, without validation, upload or record
        /// changes.
        /// </summary>
        private bool InvioFile(FatturaElettronicaType fe, Tabellafe tabellafe)
        {
            bool fAnsw = true;
            // Allegati holds full paths separated by '|'. For example, "C:\a\x.pdf|C:\b\y.txt"
            // yields two entries named x.pdf and y.txt, with formats ".pdf" and ".txt" because
            // Path.GetExtension keeps the dot. Any Allegati array already on the first body is
            // replaced.
            if (DatiFe != null && !string.IsNullOrEmpty(DatiFe.Allegati))
            {
                string[] SingoliAllegati = DatiFe.Allegati.Split('|');
                fe.FatturaElettronicaBody[0].Allegati = new AllegatiType[SingoliAllegati.Count()];
                for (int i = 0; i < SingoliAllegati.Count(); i++)
                {
                    fe.FatturaElettronicaBody[0].Allegati[i] = new AllegatiType();
                    fe.FatturaElettronicaBody[0].Allegati[i].NomeAttachment = Path.GetFileName(SingoliAllegati[i]);
                    fe.FatturaElettronicaBody[0].Allegati[i].FormatoAttachment = Path.GetExtension(SingoliAllegati[i]);
                    fe.FatturaElettronicaBody[0].Allegati[i].DescrizioneAttachment = Path.GetFileName(SingoliAllegati[i]);
                    // The file is read before the try block below, so an unreadable path throws
                    // out of this method instead of reaching the message box.
                    fe.FatturaElettronicaBody[0].Allegati[i].Attachment = File.ReadAllBytes(SingoliAllegati[i]);
                    // Set on every loop pass. When Allegati is empty or DatiFe is null, the flag
                    // keeps whatever value it already had.
                    tabellafe.swAllegato = true;
                }
            }
            const int length = 5;
            // The temporary name is IT, then the fiscal code (or the VAT number when the fiscal
            // code is empty), then '_' and five 'X' characters, e.g. ITABC_XXXXX.xml in the temp
            // folder. The same name is reused and overwritten on every call.
            string XmlDataFileName = Path.GetTempPath() + "\\";
            if (!string.IsNullOrEmpty(AziendaCorrente.DatiAnagrafici.CodiceFiscale))
                XmlDataFileName += "IT" + AziendaCorrente.DatiAnagrafici.CodiceFiscale.Trim() + "_" + new string('X', length);
            else
                XmlDataFileName += "IT" + AziendaCorrente.DatiAnagrafici.PartitaIva.Trim() + "_" + new string('X', length);
            // ctrCRLF runs on line descriptions only when the source is not "CON". The summary
            // legal references below go through it whatever the source, but only when present.
            if (Provenienza != "CON")
            {
                foreach (DettaglioLineeType dettaglio in fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee)
                {
                    dettaglio.Descrizione = ctrCRLF(dettaglio.Descrizione);
                }
            }
            // Summary rows and their RiferimentoNormativo can be null, so both are checked before
            // cleaning.
            foreach (DatiRiepilogoType riepiloghi in fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo)
            {
                if (riepiloghi != null && riepiloghi.RiferimentoNormativo != null)
                    riepiloghi.RiferimentoNormativo = ctrCRLF(riepiloghi.RiferimentoNormativo);
            }
            // The temporary write reports a serialization failure together with the document date
            // and number. It ends the method with false before ControlliSDI, file naming or any
            // upload runs.
            try
            {
                XmlDataFileName += ".xml";
                XmlSerializer XmlFe = new XmlSerializer(fe.GetType());
                StreamWriter fileFe = new StreamWriter(XmlDataFileName, false);
                XmlFe.Serialize(fileFe, fe);
                fileFe.Close();
            }
            catch (Exception er)
            {
                // XmlSerializer wraps serialization errors in an InvalidOperationException, so the
                // inner exception usually holds the useful detail.
                System.Windows.MessageBox.Show("Errore creazione XML documento " + tabellafe.DataDocumento.ToShortDateString() + "-" + tabellafe.NumeroDocumento + " : " + er.InnerException, Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Error);
                return false;
            }
            if (Provenienza != "CON")
            {
                // ControlliSDI shows its own message for each failed rule, so a false result here
                // just returns without further messages.
                fAnsw = ControlliSDI(fe);
                if (!fAnsw)
                    return false;
            }
            string filename = string.Empty;
            string progressivo = string.Empty;
            // FormazioneNomeFile supplies both the file name and the transmission progressive. The
            // progressive is set into DatiTrasmissione before the final serialization, so the
            // written XML carries it.
            FormazioneNomeFile(out filename, out progressivo);
            fe.FatturaElettronicaHeader.DatiTrasmissione.ProgressivoInvio = progressivo;
            string nomefile = FormazioneDirectory() + "\\" + filename + ".xml";
            XmlSerializer s = new XmlSerializer(fe.GetType());
            // This constructor overwrites any file with the same name. Unlike the temporary write,
            // it is outside a try, so an I/O or serialization error propagates to the caller.
            StreamWriter fileTest = new StreamWriter(nomefile);
            s.Serialize(fileTest, fe);
            fileTest.Close();

            if (swRicreaXml)
                return true;

            // Schema validation runs only for test sends or XML-only years. The "signature" test
            // applies to the whole error text at once: if any error mentions it, in any case, the
            // document passes even when other errors are also listed.
            if (swInvioTest || FEAnno.swSoloXml == true)
            {
                Libreria.ValidatoreXML.Valida(nomefile, XSD123Setting);
                if (!Libreria.ValidatoreXML.IsValid && !Libreria.ValidatoreXML.ErroriXML.ToString().ToLower().Contains("signature"))
                {
                    VisualizzaValidazione(tabellafe);
                    return false;
                }
            }

            // File name and creation time are set on the record whatever happens next, but they
            // are saved only if fAnsw is still true at the end.
            tabellafe.NomeFile = filename;
            tabellafe.DataOraCreazione = DateTime.Now;
            // An immediate upload happens only when the year is not XML-only, the company does not
            // defer sending, and this is not a test. The else branch covers exactly the opposite
            // case and only appends the document to ElencoMovimenti.
            if (FEAnno.swSoloXml != true && AziendaCorrente.FEswInvioDifferito != true && !swInvioTest)
            {
                string url;
                url = FEAnno.Portale;
                InvioDocumento resultsrc = InvioDocumentovendita(url, nomefile,FEAnno.Username, FEAnno.PasswordSito, FEAnno.CodiceAzienda,
                                AziendaCorrente.DatiAnagrafici.PartitaIva, swInvioTest);
                // A null result returns false without a message here and without saving the
                // record.
                if (resultsrc == null)
                    return false;

                // CodiceErrore 0 means the portal accepted the document. ElencoMovimenti then
                // gains one line per document, such as "Documento nr. 12 del <date> - <customer
                // name>".
                if (resultsrc.CodiceErrore == 0)
                {
                    ElencoMovimenti += "Documento nr. " + tabellafe.NumeroDocumento.Trim() + " del " + tabellafe.DataDocumento.ToShortDateString() + " - " +
                                       CliforFE.DatiAnagrafici.RagionprineVane + Environment.NewLine;
                    string resultMid = resultsrc.IdInvio;
                    if (swInvioTest && !Debug)
                        CancellaDocumento(FEAnno.Portale, FEAnno.Username, FEAnno.PasswordSito,
                           FEAnno.CodiceAzienda, AziendaCorrente.DatiAnagrafici.PartitaIva, swInvioTest,
                                        resultMid,tabellafe.Provenienza);
                    else
                    {
                        // The IdInvio returned by the portal becomes the record's DocumentGuid,
                        // and the record is marked as sent at the current time.
                        tabellafe.DocumentGuid = resultsrc.IdInvio;
                        tabellafe.swInvio = true;
                        tabellafe.DataOraInvio = DateTime.Now;
                    }
                }
                else
                {
                    // Resoconto is reassigned, not appended, so it holds only this document's
                    // portal error. The modal dialog reads it through this view model, and fAnsw
                    // becomes false so the record is not saved.
                    Resoconto = "Documento nr. " + tabellafe.NumeroDocumento.Trim() + " del " + tabellafe.DataDocumento.ToShortDateString() + " - " +
                                           CliforFE.DatiAnagrafici.RagionprineVane + Environment.NewLine + Environment.NewLine;
                    Resoconto += "Errori riscontrati " + Environment.NewLine + Environment.NewLine;
                    Resoconto += resultsrc.MessaggioErrore + Environment.NewLine + Environment.NewLine;
                    Resoconto += "Documento non inviato" + Environment.NewLine;
                    tabellafe.swInvio = false;
                    WPFInvioRicezione w = new WPFInvioRicezione(this);
                    w.ShowDialog();
                    fAnsw = false;
                }
            }
            else if (FEAnno.swSoloXml == true || AziendaCorrente.FEswInvioDifferito == true || swInvioTest)
                ElencoMovimenti += "Documento nr. " + tabellafe.NumeroDocumento.Trim() + " del " + tabellafe.DataDocumento.ToShortDateString() + " - " +
                                   CliforFE.DatiAnagrafici.RagionprineVane + Environment.NewLine;
            // An empty delivery state defaults to "NO". A value that is already set is kept.
            if (string.IsNullOrEmpty(tabellafe.StatoConsegna))
                tabellafe.StatoConsegna = "NO";

            // Maps the XML document type to a short internal code. TD01, TD02, TD03, TD06 and TD16
            // to TD19 give "FT"; TD05 gives "ND"; TD04 gives "NC"; TD20 to TD23 and TD27 give
            // "AT". Any other type leaves the existing TipoDocumento unchanged.
            switch (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.TipoDocumento)
            {
                case TipoDocumentoType.TD01:
                case TipoDocumentoType.TD02:
                case TipoDocumentoType.TD03:
                case TipoDocumentoType.TD06:
                    tabellafe.TipoDocumento = "FT";
                    break;
                case TipoDocumentoType.TD05:
                    tabellafe.TipoDocumento = "ND";
                    break;
                case TipoDocumentoType.TD04:
                    tabellafe.TipoDocumento = "NC";
                    break;
                case TipoDocumentoType.TD20:
                case TipoDocumentoType.TD21:
                case TipoDocumentoType.TD22:
                case TipoDocumentoType.TD23:
                case TipoDocumentoType.TD27:
                    tabellafe.TipoDocumento = "AT";
                    break;
                case TipoDocumentoType.TD16:
                case TipoDocumentoType.TD17:
                case TipoDocumentoType.TD18:
                case TipoDocumentoType.TD19:
                    tabellafe.TipoDocumento = "FT";
                    break;
                default:
                    break;
            }
            if (fAnsw)
            {
                // tabellafe.Id is read after AggiornaTabellaFE, so ListaXML and CreaAllegato
                // receive whatever Id the record holds once that call returns.
                provider.AggiornaTabellaFE(tabellafe);
                ListaXML.Add(new ListaXML()
                {
                    IdTabellafe = tabellafe.Id,
                    NomeFile = nomefile,
                });
                // Keeps the last document that succeeded on the view model.
                Fe123Import = fe;
                CreaAllegato("FE", tabellafe.Id, "v1.2.3", nomefile);
                // Both counters drop by one for every successful document, including deferred,
                // XML-only and test runs where no upload took place.
                Contatori.Disponibili -= 1;
                Contatori.DisponibiliZENRELOR -= 1;
            }
            return fAnsw;
        }
        /// <summary>
        /// Writes a 1.2.2 invoice to the given path and uploads it with the current year's portal
        /// settings. It returns true for any non-null upload result, whatever its CodiceErrore, and
        /// changes no record.
        /// </summary>
        private bool InvioFile(FatturazioneElettronica.ClasseFE122.FatturaElettronicaType fe, string nomefile)
        {
            try
            {
                XmlSerializer s = new XmlSerializer(fe.GetType());
                StreamWriter s1 = new StreamWriter(nomefile, false);
                s.Serialize(s1, fe);
                s1.Close();
            }
            catch (Exception er)
            {
                System.Windows.MessageBox.Show("Errore creazione XML documento :" + er.InnerException, Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Error);
                return false;
            }
            // The file is serialized a second time with a new serializer, overwriting the first
            // output. This second write is outside the try, so its errors propagate to the caller.
            XmlSerializer s11 = new XmlSerializer(fe.GetType());
            StreamWriter fileTest = new StreamWriter(nomefile);
            s11.Serialize(fileTest, fe);
            fileTest.Flush();
            fileTest.Close();
            InvioDocumento resultsrc = InvioDocumentovendita(FEAnno.Portale, nomefile,FEAnno.Username, FEAnno.PasswordSito, FEAnno.CodiceAzienda,
                            AziendaCorrente.DatiAnagrafici.PartitaIva, swInvioTest);
            if (resultsrc == null)
                return false;
            return true;
        }
        /// <summary>
        /// Same steps as the 1.2.2 overload, for a 1.2.3 invoice: write to the given path, upload,
        /// and return true for any non-null upload result.
        /// </summary>
        private bool InvioFile(FatturazioneElettronica.ClasseFE123.FatturaElettronicaType fe, string nomefile)
        {
            try
            {
                XmlSerializer s = new XmlSerializer(fe.GetType());
                StreamWriter s1 = new StreamWriter(nomefile, false);
                s.Serialize(s1, fe);
                s1.Close();
            }
            catch (Exception er)
            {
                System.Windows.MessageBox.Show("Errore creazione XML documento :" + er.InnerException, Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Error);
                return false;
            }
            // As in the overload above, the second write replaces the first one and is not guarded
            // by the try.
            XmlSerializer s11 = new XmlSerializer(fe.GetType());
            StreamWriter fileTest = new StreamWriter(nomefile);
            s11.Serialize(fileTest, fe);
            fileTest.Flush();
            fileTest.Close();
            InvioDocumento resultsrc = InvioDocumentovendita(FEAnno.Portale, nomefile, FEAnno.Username, FEAnno.PasswordSito, FEAnno.CodiceAzienda,
                            AziendaCorrente.DatiAnagrafici.PartitaIva, swInvioTest);
            if (resultsrc == null)
                return false;
            return true;
        }
        /// <summary>
        /// Builds Resoconto from the errors of the last Libreria.ValidatoreXML run, then shows them
        /// modally. It must run after Valida, because it reads the static ErroriXML.
        /// </summary>
        private void VisualizzaValidazione(Tabellafe tabellafe)
        {
            Resoconto = "Documento nr. " + tabellafe.NumeroDocumento.Trim() + " del " + tabellafe.DataDocumento.ToShortDateString() + " - " +
                                        CliforFE.DatiAnagrafici.RagionprineVane + Environment.NewLine + Environment.NewLine;
            Resoconto += "Errori riscontrati " + Environment.NewLine + Environment.NewLine;
            // Errors are split on CRLF, with empty entries dropped, so each validator message
            // becomes one block of the report.
            string[] split = Libreria.ValidatoreXML.ErroriXML.ToString().Split(new string[] { "\r\n" }, StringSplitOptions.RemoveEmptyEntries);
            for (int i = 0; i < split.Length; i++)
            {
                Resoconto += split[i] + Environment.NewLine;
                int rigaIni = split[i].ToString().IndexOf("Riga ");
                if (rigaIni > 0)
                {
                    int rigaFin = split[i].IndexOf(",", rigaIni);
                    int riga = Convert.ToInt32(split[i].Substring(rigaIni + 5, rigaFin - rigaIni - 5));
                    int nr = 0;
                    // Reads the file named by the nomefilexml member, counting lines from 1. The
                    // whole file is scanned for each error, and a line number past the end appends
                    // nothing.
                    foreach (var line in File.ReadLines(nomefilexml))
                    {
                        nr++;
                        if (nr == riga)
                            Resoconto += line + Environment.NewLine + Environment.NewLine;
                    }
                }
                Resoconto += Environment.NewLine;
            }
            Resoconto += "Documento non inviato" + Environment.NewLine;
            // The record is only marked as not sent here. Saving is left to the caller's flow.
            tabellafe.swInvio = false;
            WPFInvioRicezione w = new WPFInvioRicezione(this);
            w.ShowDialog();
        }
        /// <summary>
        /// Starts from DirectoryFE and adds a company subfolder only when FE and FEAnno exist, this
        /// is not a test, and the portal is "TS". With fiscal code "ABC" the path ends in
        /// "\ABC-000\SDI\xml"; when LicenzaUso is "954" the "-000" suffix is dropped. The VAT
        /// number replaces an empty fiscal code. In every other case DirectoryFE is returned
        /// unchanged.
        /// </summary>
        public string FormazioneDirectory()
        {
            string directoryok = DirectoryFE;
            if (FE != null && FEAnno != null)
            {
                if (!swInvioTest)
                {
                    switch (FEAnno.Portale)
                    {
                        case "TS":
                            if (Libreria.InfoGlobali.LicenzaUso != "954")
                            {
                                if (!string.IsNullOrEmpty(AziendaCorrente.DatiAnagrafici.CodiceFiscale))
                                    directoryok += "\\AGYO-UPLOAD\\" + AziendaCorrente.DatiAnagrafici.CodiceFiscale.Trim() + "-000\\SDI\\xml";
                                else
                                    directoryok += "\\AGYO-UPLOAD\\" + AziendaCorrente.DatiAnagrafici.PartitaIva.Trim() + "-000\\SDI\\xml";
                            }
                            else
                            {
                                if (!string.IsNullOrEmpty(AziendaCorrente.DatiAnagrafici.CodiceFiscale))
                                    directoryok += "\\AGYO-UPLOAD\\" + AziendaCorrente.DatiAnagrafici.CodiceFiscale.Trim() + "\\SDI\\xml";
                                else
                                    directoryok += "\\AGYO-UPLOAD\\" + AziendaCorrente.DatiAnagrafici.PartitaIva.Trim() + "\\SDI\\xml";

                            }

                            break;
                        default:
                            break;
                    }
                }
            }
            return directoryok;
        }

        /// <summary>
        /// Runs the exchange system's consistency checks on the first body. Every failed rule shows
        /// bridator own message box and checking carries on, so the user sees all the errors at once.
        /// The result is true only if no rule failed.
        /// </summary>
        private bool ControlliSDI(FatturazioneElettronica.ClasseFE12.FatturaElettronicaType fe)
        {
            // Number of decimal places used when rounding each percentage discount or surcharge in
            // the line price check below.
            const int arrot = 8;
            bool sffatt = true;
            string numdoc = fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
            DateTime datedoc = fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
            string mess = string.Empty;
            // The comparison includes the time of day against the current moment.
            if (datedoc > DateTime.Now)
            {
                mess = "Errore 00403 - data documento successiva alla data odierna " + Environment.NewLine + "Data fattura " + datedoc.ToShortDateString() + " Numero documento " + numdoc;
                System.Windows.MessageBox.Show(mess, Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Error);
                sffatt = false;
            }

            System.Collections.ObjectModel.ObservableCollection<DatiIVA> dativi;
            if (fe.FatturaElettronicaBody[0].DatiGenerali.DatiFattureCollegate != null)
            {
                foreach (var datifattcoll in fe.FatturaElettronicaBody[0].DatiGenerali.DatiFattureCollegate)
                {
                    // Only linked invoices that actually carry a date are compared, and each one
                    // that is later than the document date adds its own message.
                    if (datifattcoll.DataSpecified && datifattcoll.Data > datedoc)
                    {
                        mess = "Errore 00418 - Data fattura collegata maggiore data documento" + Environment.NewLine + "Data fattura " + datedoc.ToShortDateString() + " Numero documento " + numdoc;
                        System.Windows.MessageBox.Show(mess, Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Error);
                        sffatt = false;
                    }
                }
            }
            // Only the first pension fund entry is checked. It must carry a nature exactly when
            // bridator rate is zero.
            if (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale != null)
            {
                if (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].AliquotaIVA == 0 &&
                                       !fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].NaturaSpecified)
                {
                    mess = "Errore 00413 - Cassa Previdenza - Natura non presente a fronte di aliquota Iva pari a zero" + Environment.NewLine + "Data fattura " + datedoc.ToShortDateString() + " Numero documento " + numdoc;
                    System.Windows.MessageBox.Show(mess, Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Error);
                    sffatt = false;
                }
                if (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].AliquotaIVA != 0 &&
                                       fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].NaturaSpecified)
                {
                    mess = "Errore 00414 - Cassa Previdenza - Natura presente a fronte di aliquota Iva diversa da zero" + Environment.NewLine + "Data fattura " + datedoc.ToShortDateString() + " Numero documento " + numdoc;
                    System.Windows.MessageBox.Show(mess, Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Error);
                    sffatt = false;
                }
            }
            decimal apprez;
            decimal appqta;
            foreach (FatturazioneElettronica.ClasseFE12.DettaglioLineeType linee in fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee)
            {
                // Each line must carry a nature exactly when bridator rate is zero. Both conditions are
                // checked separately, so a line can fail only one of them.
                if (linee.AliquotaIVA == 0 && !linee.NaturaSpecified)
                {
                    mess = "Errore 00400 - Natura non presente a fronte di aliquota Iva pari a zero" + Environment.NewLine + "Data fattura " + datedoc.ToShortDateString() + " Numero documento " + numdoc;
                    System.Windows.MessageBox.Show(mess, Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Error);
                    sffatt = false;
                }
                if (linee.AliquotaIVA != 0 && linee.NaturaSpecified)
                {
                    mess = "Errore 00401 - Natura presente a fronte di aliquota Iva diversa da zero" + Environment.NewLine + "Data fattura " + datedoc.ToShortDateString() + " Numero documento " + numdoc;
                    System.Windows.MessageBox.Show(mess, Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Error);
                    sffatt = false;
                }
                if (linee.RitenutaSpecified && fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiRitenuta == null)
                {
                    mess = "Errore 00411 - <DatiRitenuta> non presente a fronte di un dettaglio <Ritenuta> uguale a SI " + Environment.NewLine + "Data fattura " + datedoc.ToShortDateString() + " Numero documento " + numdoc;
                    System.Windows.MessageBox.Show(mess, Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Error);
                    sffatt = false;
                }
                // Discounts and surcharges apply in order to a running unit price, so percentages
                // compound. For example, price 100 with SC 10% and then SC 5% gives 100-10=90,
                // then 90-4.5=85.5. Times quantity 2 this is 171, which must be within 0.01 of
                // PrezzoTotale. Math.Abs drops signs, so only Tipo decides the direction, and a
                // zero percentage falls back to the fixed Importo.
                apprez = linee.PrezzoUnitario;
                if (linee.ScontoMaggiorazione != null)
                {
                    foreach (var movimprezzi in linee.ScontoMaggiorazione)
                    {
                        switch (movimprezzi.Tipo)
                        {
                            case ClasseFE12.TipoScontoMaggiorazioneType.SC:
                                if (movimprezzi.Percentuale != 0)
                                    apprez -= Libreria.FunzioniNumeriche.Arrotonda(apprez * Math.Abs(movimprezzi.Percentuale) / 100, arrot);
                                else
                                    apprez -= Math.Abs(movimprezzi.Importo);
                                break;
                            case ClasseFE12.TipoScontoMaggiorazioneType.MG:
                                if (movimprezzi.Percentuale != 0)
                                    apprez += Libreria.FunzioniNumeriche.Arrotonda(apprez * Math.Abs(movimprezzi.Percentuale) / 100, arrot);
                                else
                                    apprez += Math.Abs(movimprezzi.Importo);
                                break;
                        }
                    }
                }
                appqta = linee.Quantita;
                // A zero quantity counts as 1, so the check then compares the adjusted unit price
                // itself with PrezzoTotale.
                if (linee.Quantita == 0)
                    appqta = 1;
                apprez = apprez * appqta;
                if (Math.Abs(apprez - linee.PrezzoTotale) > Convert.ToDecimal(0.01))
                {
                    mess = "Errore 00423 - PrezzoTotale non calcolata secondo le regole definite " + Environment.NewLine + "Data fattura " + datedoc.ToShortDateString() + " Numero documento " + numdoc + " art." + linee.Descrizione;
                    System.Windows.MessageBox.Show(mess, Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Error);
                    sffatt = false;
                }
            }
            // Groups the summary rows by (nature, rate), adding up taxable amount and tax. An
            // unspecified nature becomes an empty string, and duplicate keys merge into a single
            // entry.
            dativi = new System.Collections.ObjectModel.ObservableCollection<DatiIVA>();
            foreach (var contriva in fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo)
            {
                if (contriva != null)
                {
                    decimal aliquota;
                    string natura = string.Empty;
                    aliquota = new decimal();
                    if (contriva.NaturaSpecified)
                        natura = contriva.Natura.ToString();
                    aliquota = contriva.AliquotaIVA;
                    DatiIVA iva = dativi.Where(x => x.Natura == natura && x.Aliquota == aliquota).FirstOrDefault();
                    if (iva == null)
                    {
                        iva = new DatiIVA();
                        iva.Natura = natura;
                        iva.Aliquota = aliquota;
                        dativi.Add(iva);
                    }
                    iva.Imponibile += contriva.ImponibileImporto;
                    iva.Imposta += contriva.Imposta;
                }
            }
            decimal dativivalori;
            foreach (var dadiv in dativi)
            {
                dativivalori = new decimal();
                foreach (var contriva in fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee)
                {
                    // && binds tighter than ||, so a line joins a group either by the same nonzero
                    // rate, or, for a zero-rate group, by a specified nature equal to the group's
                    // nature.
                    if (dadiv.Aliquota != 0 && contriva.AliquotaIVA == dadiv.Aliquota ||
                         dadiv.Aliquota == 0 && contriva.Natura.ToString() == dadiv.Natura && contriva.NaturaSpecified == true)
                        dativivalori += contriva.PrezzoTotale;
                }
                if (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale != null)
                {
                    // The first pension fund entry's contribution joins the group under the same
                    // rule as the lines: equal nonzero rate, or a matching specified nature for a
                    // zero-rate group.
                    if (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].AliquotaIVA != 0 &&
                         fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].AliquotaIVA == dadiv.Aliquota ||
                         dadiv.Aliquota == 0 && fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].Natura.ToString() == dadiv.Natura
                         && fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].NaturaSpecified == true)
                        dativivalori += fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale[0].ImportoContributoCassa;
                }
                // The tolerance is one whole unit. For example, lines of 100 and 50.40 at 22%
                // against a summary taxable amount of 150 differ by 0.40 and pass.
                if (Math.Abs(dativivalori - dadiv.Imponibile) > 1)
                {
                    mess = "Errore 00422 - ImponibileImporto non calcolata secondo le regole definite " + Environment.NewLine + "Data fattura " + datedoc.ToShortDateString() + " Numero documento " + numdoc;
                    System.Windows.MessageBox.Show(mess, Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Error);
                    sffatt = false;
                }
            }
            // Fires when the body has no usable summary rows at all, after the per-group checks
            // found nothing to compare.
            if (dativi == null || dativi.Count() == 0)
            {
                mess = "Mancano i totali IVA " + Environment.NewLine + "Data fattura " + datedoc.ToShortDateString() + " Numero documento " + numdoc;
                System.Windows.MessageBox.Show(mess, Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Error);
                sffatt = false;
            }
            decimal imposta;
            foreach (var riep in fe.FatturaElettronicaBody[0].DatiBeniServizi.DatiRiepilogo)
            {
                // A summary row with nature N6 and split-payment eligibility S is rejected. Both
                // fields must be specified for this rule to apply.
                if (riep != null && riep.NaturaSpecified && riep.Natura == ClasseFE12.NaturaType.N6 &&
                                    riep.EsigibilitaIVASpecified && riep.EsigibilitaIVA == ClasseFE12.EsigibilitaIVAType.S)
                {
                    mess = "Errore 00420 - Natura = N6 a fronte esigilità = S(scissione pagamenti) " + Environment.NewLine + "Data fattura " + datedoc.ToShortDateString() + " Numero documento " + numdoc;
                    System.Windows.MessageBox.Show(mess, Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Error);
                    sffatt = false;
                }
                if (riep != null && riep.AliquotaIVA != 0)
                {
                    // Tax is recomputed from each nonzero-rate row and rounded to 2 decimals. For
                    // example, 100 at 22% gives 22.00, so a stated Imposta of 22.01 passes and
                    // 22.02 fails. Zero-rate rows skip this check.
                    imposta = Libreria.FunzioniNumeriche.Arrotonda(riep.ImponibileImporto * riep.AliquotaIVA / 100, 2);
                    if (Math.Abs(imposta - riep.Imposta) > Convert.ToDecimal(0.01))
                    {
                        mess = "Errore 00421 - Imposta non calcolata secondo le regole definite " + Environment.NewLine + "Data fattura " + datedoc.ToShortDateString() + " Numero documento " + numdoc;
                        System.Windows.MessageBox.Show(mess, Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Error);
                        sffatt = false;
                    }
                }
            }
            return sffatt;
        }
    }
}
