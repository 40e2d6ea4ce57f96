/*
 * Checks a year's warehouse movements and builds a plain-text anomaly report, and also handles the
 * export/import page. CtrNumerazioni fills the shared ctrNumerazioni string: per-numbering gap,
 * duplicate, unposted and date-order checks come first, then several lists read from the provider.
 * StampaCtrNumerazioni must run after it, because it splits that same string into rows for the
 * printed report. The export/import methods set the page's starting path, account filter and email
 * fields, open or close the page, and let the user pick another folder.
 */
using Libreria;
using Libreria.Esporta;
using Libreria.GestioneTabelle;
using LibreriaMagazzino.Catalogo;
using MovimentiMagazzino.DataAccess;
using System.Collections.ObjectModel;
using System.Windows.Controls;

namespace MovimentiMagazzino.VVModel
{
    public partial class MovimentiMagazzinoVVM : ZENRELORModel
    {
        /// <summary>
        /// Rebuilds the report for year EsercizioControllo and the current company, one line at a
        /// time. All data comes from provider reads plus the in-memory ListaDocumentiMagazzino.
        /// </summary>
        internal void CtrNumerazioni()
        {
            // Clears the previous report so repeated runs do not pile up text.
            ctrNumerazioni = string.Empty;
            ObservableCollection<Model.Numerazioni> listanum = new();
            listanum = provider.GetNumerazioni(EsercizioControllo, AziendaCorrente.Codice);
            ObservableCollection<Model.DocumentiNumerazioni> listamovmag = new();
            ObservableCollection<Model.DocumentiNumerazioni> vis = new();
            // Reads all movements of the year once. Every numbering below filters this same list,
            // and duplicate lookups also search it.
            listamovmag = provider.MovimentiNumerazione(EsercizioControllo);
            foreach (Model.DocumentiNumerazioni movmag in listamovmag)
            {
                // Only movements with a number text get Numero, taken from its numeric part and
                // cast to int. Movements that end up with Numero 0 are later reported as having no
                // number.
                if (!string.IsNullOrEmpty(movmag.NumeroDocumento))
                    movmag.Numero = (int)LibreriaMagazzino.VarieMagazzino.EstraiNumero(movmag.NumeroDocumento);
            }
            // data and idmovmag remember the date and Id of the previous numbered movement in the
            // current sequence, for the date-order check.
            DateTime? data = null;
            int idmovmag = 0;
            foreach (Model.Numerazioni item in listanum)
            {
                // The document code is read from position 20 of Chiave onward. A key shorter than
                // 20 characters throws ArgumentOutOfRangeException.
                string codice = item.Chiave[20..].Trim();
                // First throws InvalidOperationException if no document type has this code.
                LibreriaMagazzino.Model.Documentimagazzino documento = ListaDocumentiMagazzino.First(x => x.Codice == codice);
                // Only numberings of type A or V, with request type C or F, are checked. Print
                // types IC and OF and document type AF are excluded.
                if ((documento.TipoNumerazione == "A" || documento.TipoNumerazione == "V")
                    && (documento.TipoRichiesta == "C" || documento.TipoRichiesta == "F")
                    && (documento.TipoDocumentoStampa != "IC"
                    && documento.TipoDocumentoStampa != "OF"
                    && documento.TipoDocumento != "AF"))
                {
                    // The heading is written for every checked numbering, even one with no
                    // movements.
                    ctrNumerazioni += documento.Codice + " " + documento.Descrizione + Environment.NewLine;
                    // Sorting by Numero puts repeats next to each other and makes gaps visible
                    // between neighbours. Movements numbered 0 sort first.
                    vis = new(listamovmag.Where(x => x.IdNumeratoreDocumenti == documento.Id).OrderBy(z => z.Numero));
                    if (vis.Count != 0)
                    {
                        // Resetting here keeps the date check from comparing movements of
                        // different numberings.
                        data = null;
                        idmovmag = 0;
                        int ultimo = vis.Last().Numero;
                        int successivo = 0;
                        // successivo starts one below the first non-zero number. Example: first
                        // number 5 gives successivo 4, so "Dal numero 1 al numero 4 inesistenti"
                        // is written. When the first number is 1, successivo is 0 and nothing is
                        // written.
                        successivo = vis.First(x => x.Numero != 0).Numero - 1;
                        if (successivo != 0) ctrNumerazioni += "Dal numero 1 al numero " + successivo.ToString("########") + " inesistenti" + Environment.NewLine;
                        // succ is the first number of the next possible gap.
                        int succ = successivo + 1;
                        string numeroafter = string.Empty;
                        foreach (Model.DocumentiNumerazioni movmag in vis)
                        {
                            if (movmag.Numero == 0)
                                ctrNumerazioni += "Documento senza numero " + movmag.DataDocumento.ToShortDateString() + Environment.NewLine;
                            else
                            {
                                // The not-posted warning needs three things: the document type has
                                // a posting cause, the movement has no IdPrimaNota, and module 2
                                // is active today.
                                if (!documento.CausaleRegistrazioneDocumento.IsNullOrZero() && movmag.IdPrimaNota.IsNullOrZero())
                                {
                                    if (Varie.controlloattivazionemodulo(2, DateTime.Today) == true)
                                    {
                                        LibreriaMagazzino.Model.Documentimagazzino Doc = ListaDocumentiMagazzino.First(x => x.Id == movmag.IdDocumentoMagazzino);
                                        ctrNumerazioni += "Documento non contabilizzato " + Doc.Codice.Trim() + " " + movmag.DataDocumento.ToShortDateString() + " " + movmag.NumeroDocumento + Environment.NewLine;
                                    }
                                }
                                // successivo holds the number last processed, so equality means
                                // this number repeats the previous one.
                                if (movmag.Numero == successivo)
                                {
                                    LibreriaMagazzino.Model.Documentimagazzino Doc = ListaDocumentiMagazzino.First(x => x.Id == movmag.IdDocumentoMagazzino);

                                    // Searches the same numbering for another movement with the
                                    // identical number text.
                                    Model.DocumentiNumerazioni duplica = listamovmag.FirstOrDefault(x => x.IdNumeratoreDocumenti == documento.Id
                                    && x.NumeroDocumento == movmag.NumeroDocumento && x.Id != movmag.Id);
                                    // When no movement has the identical text, the numeric parts
                                    // match but the texts differ, so the report shows a numbering
                                    // error rather than a duplicate.
                                    if (duplica == null)
                                    {

                                        ctrNumerazioni += "Errore su numero documento " + Doc.Codice.Trim() + " " + movmag.DataDocumento.ToShortDateString() + " " + movmag.NumeroDocumento + Environment.NewLine;
                                    }

                                    else
                                    {
                                        LibreriaMagazzino.Model.Documentimagazzino docndup = ListaDocumentiMagazzino.First(x => x.Id == duplica.IdDocumentoMagazzino);
                                        ctrNumerazioni += "Numero duplicato " + Doc.Codice.Trim() + " " + movmag.DataDocumento.ToShortDateString() + " " + movmag.NumeroDocumento + "--" + docndup.Codice.Trim() + " " + duplica.DataDocumento.ToShortDateString() + " " + duplica.NumeroDocumento + Environment.NewLine;
                                    }
                                }
                                else
                                {
                                    // Example: previous number 7, current 10. successivo becomes
                                    // 8, which is not 10, so "Dal numero 8 al numero 9
                                    // inesistenti" is written, with the suffix if any, and
                                    // successivo jumps to 10.
                                    successivo++;
                                    if (movmag.Numero != successivo)
                                    {
                                        numeroafter = succ.ToString();
                                        if (!string.IsNullOrEmpty(documento.Suffisso))
                                            numeroafter += "/" + documento.Suffisso;
                                        ctrNumerazioni += "Dal numero " + numeroafter + " al numero ";
                                        numeroafter = (movmag.Numero - 1).ToString();
                                        if (!string.IsNullOrEmpty(documento.Suffisso))
                                            numeroafter += "/" + documento.Suffisso;
                                        ctrNumerazioni += numeroafter + " inesistenti" + Environment.NewLine;
                                        successivo = movmag.Numero;
                                    }
                                    // Sets the start of the next gap to just after this number.
                                    succ = movmag.Numero + 1;
                                    // data is null for the first numbered movement of a sequence.
                                    // Repeats never update data, so the comparison is always with
                                    // the last non-repeated number.
                                    if (data != null && data > movmag.DataDocumento)
                                    {
                                        // Looks up the previous movement by its saved Id to report
                                        // its document code and number. Nothing is written when
                                        // its number text is empty.
                                        Model.DocumentiNumerazioni datacausale = listamovmag.First(x => x.Id == idmovmag);
                                        string causaleprec = ListaDocumentiMagazzino.First(x => x.Id == datacausale.IdDocumentoMagazzino).Codice.Trim();
                                        if (!string.IsNullOrEmpty(datacausale.NumeroDocumento))
                                        {
                                            ctrNumerazioni += "Incongruenza data documento " + causaleprec + " " + data.Value.ToShortDateString() + " nr. " + datacausale.NumeroDocumento.Trim()
                                        + " - " + ListaDocumentiMagazzino.First(x => x.Id == movmag.IdDocumentoMagazzino).Codice.Trim() + " " + movmag.DataDocumento.ToShortDateString() + " nr. " + movmag.NumeroDocumento + Environment.NewLine;
                                        }
                                    }
                                    // Saves this movement as the reference for the next date
                                    // comparison.
                                    data = movmag.DataDocumento;
                                    idmovmag = movmag.Id;
                                }
                            }
                        }
                    }
                }
            }
            ObservableCollection<Model.DocumentiNumerazioni> listamovmagfe;
            // Reads the electronic-invoice movements of the year and lists them under the "not
            // sent for more than 10 days" heading.
            listamovmagfe = provider.Leggimovimentife(EsercizioControllo);
            if (listamovmagfe.Count > 0)
            {
                // Each extra section starts with two lines holding one space, then its heading,
                // and is written only when its list is not empty.
                ctrNumerazioni += " " + Environment.NewLine;
                ctrNumerazioni += " " + Environment.NewLine;
                ctrNumerazioni += "Documenti non inviati da più di 10 giorni (Fattura elettronica)" + Environment.NewLine;
                foreach (Model.DocumentiNumerazioni item in listamovmagfe)
                {
                    ctrNumerazioni += FunzioniStringhe.PadRight(item.CodiceDocumento.Trim(), 10) + " " + item.DataDocumento.ToShortDateString() + " " + FunzioniStringhe.PadRight(item.NumeroDocumento, 20) + " " + item.RagionprineVane + Environment.NewLine;
                }
            }
            // The range is the calendar year of EsercizioControllo, 1 January to 31 December,
            // filtered by MovimentoSezionale and ListaTipoDocumenti.
            ElencoMovimentiMagazzino = provider.ElencoMovimentiControllo(new DateTime(EsercizioControllo, 1, 1), new DateTime(EsercizioControllo, 12, 31), MovimentoSezionale, ListaTipoDocumenti);
            if (ElencoMovimentiMagazzino.Count != 0)
            {
                ctrNumerazioni += " " + Environment.NewLine;
                ctrNumerazioni += " " + Environment.NewLine;
                ctrNumerazioni += "DDT non fatturati con articoli senza prezzo" + Environment.NewLine;
                foreach (Model.ListaMovimentimagazzino item in ElencoMovimentiMagazzino)
                {
                    ctrNumerazioni += ListaDocumentiMagazzino.First(x => x.Id == item.IdDocumentoMagazzino).Codice + " " + item.DataDocumento.ToShortDateString() + " " + FunzioniStringhe.PadRight(item.NumeroDocumento, 20) + Environment.NewLine;
                }
            }
            // This overwrites ElencoMovimentiMagazzino, so after the check the property holds the
            // non-invoiced DDT list.
            ElencoMovimentiMagazzino = provider.ElencoDDTNonFatturati(
                new DateTime(EsercizioControllo, 1, 1), new DateTime(EsercizioControllo, 12, 31), MovimentoSezionale, ListaTipoDocumenti);
            if (ElencoMovimentiMagazzino.Count != 0)
            {
                ctrNumerazioni += " " + Environment.NewLine;
                ctrNumerazioni += " " + Environment.NewLine;
                ctrNumerazioni += "DDT non fatturati " + Environment.NewLine;
                foreach (Model.ListaMovimentimagazzino item in ElencoMovimentiMagazzino)
                {
                    ctrNumerazioni += ListaDocumentiMagazzino.First(x => x.Id == item.IdDocumentoMagazzino).Codice + " " + item.DataDocumento.ToShortDateString() + " " + FunzioniStringhe.PadRight(item.NumeroDocumento, 20) + Environment.NewLine;
                }
            }
            ObservableCollection<Model.DocumentiNumerazioni> listamovmagFatt;
            // Lists DDTs whose deferred-invoice reference points to an invoice that does not
            // exist.
            listamovmagFatt = provider.LeggimovimentiIdFatturaDifferita(EsercizioControllo);
            if (listamovmagFatt.Count > 0)
            {
                ctrNumerazioni += " " + Environment.NewLine;
                ctrNumerazioni += " " + Environment.NewLine;
                ctrNumerazioni += "DDT fatturati ma con fattura non esistente" + Environment.NewLine;
                foreach (Model.DocumentiNumerazioni item in listamovmagFatt)
                {
                    ctrNumerazioni += FunzioniStringhe.PadRight(item.CodiceDocumento.Trim(), 10) + " " + item.DataDocumento.ToShortDateString() + " " + FunzioniStringhe.PadRight(item.NumeroDocumento, 20) + " " + item.RagionprineVane + Environment.NewLine;
                }

            }

            ObservableCollection<Model.DocumentiNumerazioni> listamovmagdatacons;
            // Lists documents whose delivery date and year differ from the document date.
            listamovmagdatacons = provider.LeggimovimentiDataConsegna(EsercizioControllo);
            if (listamovmagdatacons.Count > 0)
            {
                ctrNumerazioni += " " + Environment.NewLine;
                ctrNumerazioni += " " + Environment.NewLine;
                ctrNumerazioni += "Documenti con data cosegna e esercizio diverse da data documento" + Environment.NewLine;
                foreach (Model.DocumentiNumerazioni item in listamovmagdatacons)
                {
                    ctrNumerazioni += FunzioniStringhe.PadRight(item.CodiceDocumento.Trim(), 10) + " - " + item.DataDocumento.ToShortDateString() + " - " + FunzioniStringhe.PadRight(item.NumeroDocumento.Trim(), 20) + " - " + item.DataConsegnaMerce.ToShortDateString() + " - " + item.RagionprineVane + Environment.NewLine;
                }
            }
            // The closing marker is always added, so after a run the report is never empty.
            ctrNumerazioni += "Fine controllo";

        }
        /// <summary>
        /// Does nothing until CtrNumerazioni has produced text. Otherwise it prints one report row
        /// per line.
        /// </summary>
        public void StampaCtrNumerazioni()
        {
            if (string.IsNullOrEmpty(ctrNumerazioni)) return;
            // Both CRLF and LF breaks are accepted. StringSplitOptions.None keeps empty lines, so
            // row order and spacing match the text.
            string[] linee = ctrNumerazioni.Split(new[] { "\r\n", "\n" }, StringSplitOptions.None);
            ObservableCollection<Model.ListaErroriNumerazione> righe = new();
            foreach (string item in linee)
            {
                righe.Add(new Model.ListaErroriNumerazione() { Rigo = item });
            }
            // The rows are bound to the CtrNumerazioni.rdlc report and shown in a viewer.
            Main.ElsatixRepo dr = new("MovimentiMagazzino", righe, "CtrNumerazioni.rdlc");
            dr.Show();
        }
        internal void MovimentazioneExportImport()
        {
            // The default folder is the StampeExport subfolder of the shared folder on the
            // configured server, written as a UNC path.
            PercorsoFile = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\StampeExport";
            // The account filter starts from the provider's choice among ListaAccount, and the
            // email address starts empty.
            IdAccountFiltro = provider.AccountIniziale(ListaAccount);
            IndirizzoEmail = string.Empty;
            InfoPage.VediPage<MovimentiMagazzino.UCMovimentiMagazzinoExportImport>(ListaUC, this);
        }
        internal void EsciPageExportImport()
        {
            // Closes the page, then reloads the movements so the list reflects any import.
            InfoPage.EsciPage(ListaUC);
            LeggiMovimenti();
        }
        internal void ScegliPercorso()
        {
            // The current path is the starting point of the directory chooser, and its result
            // replaces PercorsoFile.
            PercorsoFile = Varie.SceltaDirectory(PercorsoFile);
        }
    }
}
