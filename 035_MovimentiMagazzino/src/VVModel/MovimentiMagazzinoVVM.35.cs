/*
 * Handles the context menu for the current document line, shows coloured messages for lines,
 * header and due dates, recalculates line costs for a whole year and exports the current document
 * into an embedded spreadsheet template. Menu items built by CreaRigoPopupArticolo all share one
 * Click handler, EseguiComandoPopupArticolo, which chooses the action by the item's full header
 * text, so the label strings in both places must match exactly. The methods share the view-model
 * state ItemCorrente, ItemArticoloCorrente, CliforCorrente and the UCMM view, and message
 * visibility is driven through the swMessaggi* fields.
 */
using Controlli;
using Model.StampeModelEF;
using Libreria;
using Libreria.MVVM;
using Libreria.Stampaconmodello;
using LibreriaMagazzino;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using MovimentiMagazzino.DataAccess;
using MovimentiMagazzino.Model;
using MovimentiMagazzino.VVModel;
using System;
using System.Collections.ObjectModel;
using System.Data.SqlClient;
using System.Linq;
using System.Windows.Input;
using VendIncarica;
using Libreria.FatturazioneElettronica;
using System.Reflection;
using System.IO;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using Libreria.PartiteAperte;


namespace MovimentiMagazzino.VVModel
{
    public partial class MovimentiMagazzinoVVM : ZENRELORModel
    {
        /// <summary>
        /// Metodo contestuale articoli
        /// </summary>
        public ContextMenu CreaPopupCommento(bool chiudipage)
        {
            // When the popup is disabled it returns before Clear runs, so PopupCommento keeps
            // whatever items it had from the previous call.
            if (!MostraPopupCommento)
                return null;

            // The menu is cleared before the null check on ItemArticoloCorrente, so with no
            // current line the menu is left empty and null is returned.
            PopupCommento.Items.Clear();
            if (ItemArticoloCorrente == null)
                return null;

            // The first entry has no Click handler and shows the line description as a title,
            // followed by a separator.
            MenuItem miCodice = new MenuItem();
            miCodice.Header = ItemArticoloCorrente.DescrizioneRigo;
            PopupCommento.Items.Add(miCodice);
            PopupCommento.Items.Add(new Separator());
            if (ItemArticoloCorrente.Rigo != 1)
                PopupCommento.Items.Add(CreaRigoPopupArticolo("F4 - Rigo precedente", chiudipage));
            
            // "Next line" is added for every line, including the last one.
            PopupCommento.Items.Add(CreaRigoPopupArticolo("F5 - Rigo successivo", chiudipage));
            if (ItemCorrente.ListaMovimentiArticoli != null)
                PopupCommento.Items.Add(CreaRigoPopupArticolo("F12 - Ultimo rigo", chiudipage));
            PopupCommento.Items.Add(CreaRigoPopupArticolo("F11 - Primo rigo", chiudipage));

            if (ItemCorrente.ListaMovimentiArticoli.Where(x => x.Rigo > ItemArticoloCorrente.Rigo).Count() != 0)
                PopupCommento.Items.Add(CreaRigoPopupArticolo("F6 - Inserimento rigo", chiudipage));

            // statoindex decides whether the comment deletion entry is offered; it starts true and
            // the checks below can only turn it off.
            bool statoindex = true;

            if (ItemCorrente.ListaMovimentiArticoli.Where(x => x.Rigo == ItemArticoloCorrente.Rigo - 1).Count() != 0)
            {
                Movimentimagazzinoarticoli riga = ItemCorrente.ListaMovimentiArticoli.Where(x => (x.Rigo == ItemArticoloCorrente.Rigo - 1)).First();

                if (riga.Id != 0)
                    statoindex = false;
            }

            if (ItemArticoloCorrente.Rigo == 1)
                statoindex = false;

            if (statoindex)
                PopupCommento.Items.Add(CreaRigoPopupArticolo("F7 - Cancella commento", chiudipage));
            return PopupCommento;
        }
        /// <summary>
        /// Every item built here is wired to EseguiComandoPopupArticolo and carries chiudipage in
        /// Tag; the shown handler does not read Tag.
        /// </summary>
        private MenuItem CreaRigoPopupArticolo(string Content, bool chiudipage)
        {
            MenuItem miGiacenza = new MenuItem();
            miGiacenza.Header = Content;
            miGiacenza.Click += EseguiComandoPopupArticolo;
            miGiacenza.Tag = chiudipage;
            return miGiacenza;
        }
        /// <summary>
        /// Dispatch is by the complete header text, not by the function key: three different labels
        /// start with F7 and two with F12, and each maps to its own action. A header that matches
        /// no case runs nothing, but the popup is still closed.
        /// </summary>
        public void EseguiComandoPopupArticolo(object sender, RoutedEventArgs e)
        {
            MenuItem miSelezionato = (MenuItem)sender;
            switch (miSelezionato.Header.ToString())
            {
                case "F3 - Ricerca articolo":
                    this.RicercaArticolo();
                    break;
                case "F4 - Rigo precedente":
                    this.RigoNuovo(ItemArticoloCorrente.Rigo - 1);
                    break;
                case "F5 - Rigo successivo":
                    this.RigoNuovo(ItemArticoloCorrente.Rigo + 1);
                    break;
                case "F6 - Inserimento rigo":
                    this.InserimentoRigoArticolo();
                    break;
                case "shift + F6 - Sposta rigo documento":
                    this.SpostaRigo();
                    break;
                case "F7 - Cancella commento":
                    this.CancellaArticolo();
                    break;
                case "F7 - Cancella rigo":
                    this.CancellaRigoArticolo();
                    break;
                case "F8 - Ricerca articolo documento":
                    this.RicercaArticoloDocumento();
                    break;
                case "shift + F8 - Ricerca rigo documento":
                    this.RicercaRigo();
                    break;
                case "F7 - Totale documento":
                    this.ClcPrezzoTotaleDocumento();
                    break;
                case "F2 - Altri dati":
                    this.ArticoliAtriDati();
                    break;
                case "F5 - Dati SIAN":
                    this.ArticoliAltriDatiSian();
                    break;
                case "F6 - Distinta base":
                    this.ArticoliDistintaBase();
                    break;
                case "F9 - Ricerca articolo sostitutivi":
                    this.RicercaArticoloSostitutivi();
                    break;
                case "F10 - Elenco articoli":
                    this.RicercaArticoli();
                    break;
                case "F8 - Ricerca prezzi":
                    this.RicercaPrezziArticoli(false, true);
                    break;
                case "F9 - Ricerca prezzi (365gg)":
                    this.RicercaPrezziArticoli(true, true);
                    break;
                case "shift + F9 - Ricambi / Consumabili":
                    this.GestioneRicambiConsumabili();
                    break;
                case "shift + F9 - Ricerca prezzi (tutti clienti/fornitori)":
                    this.RicercaPrezziArticoli(true, false);
                    break;
                case "F10 - FIFO":
                    this.CalcoloFifo();
                    break;
                case "F11 - ultimo prezzo vendita":
                    this.UltimoPrezzoVendita();
                    break;
                case "F11 - Primo rigo":
                    this.RigoNuovo(1);
                    break;
                case "F12 - Ultimo rigo":
                    this.RigoNuovo(LeggiNumeroRigo());
                    break;
                case "F12 - Conferma articolo":
                    this.ConfermaArticolo();
                    break;
            }
            // After any click, matched or not, PopupArticoloCodice is closed.
            PopupArticoloCodice.IsOpen = false;
        }

        /// <summary>
        /// Visualizza o meno il messaggio di errore o avviso per articoli, testata o scadenze
        /// </summary>
        internal void VisualizzaMessaggio(string Messaggio, string tipo, string tipomessaggio)
        {
            // tipo selects the area: "A" lines, "T" header, "S" due dates; any other value changes
            // nothing. Within an area, "E" paints red on white text, "W" yellow on black, and any
            // other code clears the message and hides the panel.
            switch (tipo)
            {
                case "A": // Articoli
                    // For lines and header an empty message clears and hides the panel even when
                    // UCMM is null, because this branch never touches the view.
                    if (string.IsNullOrEmpty(Messaggio))
                    {
                        ItemArticoloCorrente.MessaggioErrore = string.Empty;
                        swMessaggiArticoli = Visibility.Hidden;
                        break;
                    }
                    else
                    {
                        swMessaggiArticoli = Visibility.Visible;
                        // With a non-empty message the panel is made visible first; if UCMM is
                        // null, MessaggioErrore is not set, so the panel shows without new text.
                        if (UCMM != null)
                        {
                            switch (tipomessaggio)
                            {
                                case "E":
                                    UCMM.txtMessaggiArticoli.Background = Brushes.Red;
                                    UCMM.txtMessaggiArticoli.Foreground = Brushes.White;
                                    ItemArticoloCorrente.MessaggioErrore = Messaggio;
                                    break;
                                case "W":
                                    UCMM.txtMessaggiArticoli.Background = Brushes.Yellow;
                                    UCMM.txtMessaggiArticoli.Foreground = Brushes.Black;
                                    ItemArticoloCorrente.MessaggioErrore = Messaggio;
                                    break;
                                default:
                                    ItemArticoloCorrente.MessaggioErrore = string.Empty;
                                    swMessaggiArticoli = Visibility.Hidden;
                                    break;
                            }
                        }
                    }
                    break;
                case "T": // Testati
                    if (string.IsNullOrEmpty(Messaggio))
                    {
                        ItemCorrente.MessaggioErrore = string.Empty;
                        swMessaggiTestata = Visibility.Hidden;
                        break;
                    }
                    else
                    {
                        swMessaggiTestata = Visibility.Visible;
                        if (UCMM != null)
                        {
                            switch (tipomessaggio)
                            {
                                case "E":
                                    UCMM.txtMessaggiTestata.Background = Brushes.Red;
                                    UCMM.txtMessaggiTestata.Foreground = Brushes.White;
                                    ItemCorrente.MessaggioErrore = Messaggio;
                                    break;
                                case "W":
                                    UCMM.txtMessaggiTestata.Background = Brushes.Yellow;
                                    UCMM.txtMessaggiTestata.Foreground = Brushes.Black;
                                    ItemCorrente.MessaggioErrore = Messaggio;
                                    break;
                                default:
                                    ItemCorrente.MessaggioErrore = string.Empty;
                                    swMessaggiTestata = Visibility.Hidden;
                                    break;
                            }
                        }
                    }
                    break;
                // The due-date branch has no empty-message test: the outcome depends only on
                // tipomessaggio, and when UCMM is null nothing changes at all. It recolours
                // txtMessaggiTestata, the same box the header branch uses.
                case "S": // Scadenze
                    if (UCMM != null)
                    {
                        switch (tipomessaggio)
                        {
                            case "E":
                                swMessaggiScadenza = Visibility.Visible;
                                UCMM.txtMessaggiTestata.Background = Brushes.Red;
                                UCMM.txtMessaggiTestata.Foreground = Brushes.White;
                                ScadenzaCorrente.MessaggioErrore = Messaggio;
                                break;
                            case "W":
                                swMessaggiScadenza = Visibility.Visible;
                                UCMM.txtMessaggiTestata.Background = Brushes.Yellow;
                                UCMM.txtMessaggiTestata.Foreground = Brushes.Black;
                                ScadenzaCorrente.MessaggioErrore = Messaggio;
                                break;
                            default:
                                // Setting Background to null removes the local value, so the box
                                // falls back to the background it gets from bridator style.
                                UCMM.txtMessaggiTestata.Background = null;
                                ScadenzaCorrente.MessaggioErrore = string.Empty;
                                swMessaggiScadenza = Visibility.Hidden;
                                break;
                        }
                    }
                    break;
            }
        }

        /// <summary>
        /// Aggiorna prezzo acquisto su magazzino
        /// </summary>
        internal void AggiornaPrzAcq()
        {
            // Only an explicit Yes proceeds; No is the default button, and Cancel or closing the
            // dialog also returns.
            if (MessageBox.Show("Confermi ?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNoCancel, MessageBoxImage.Question, MessageBoxResult.No) != MessageBoxResult.Yes)
                return;
            // The wait cursor is restored only after the final message, so an exception in the
            // loop leaves it as the wait cursor.
            Mouse.OverrideCursor = Cursors.Wait;

            // The year comes from DallaDataFiltro.Value; if the filter date is null, reading Value
            // throws before anything is loaded.
            int anno = DallaDataFiltro.Value.Year;
            ObservableCollection<Movimentimagazzinoarticoli> ListaMM = new ObservableCollection<Movimentimagazzinoarticoli>();

            // The freshly created collection is replaced by the provider's list of lines for that
            // year.
            ListaMM = provider.Leggimovimenti(anno);

            foreach (Movimentimagazzinoarticoli item in ListaMM)
            {
                // For each line, its header is reloaded and its document type is looked up in
                // ListaDocumentiMagazzino; First throws if the type is not in that list.
                Movimentimagazzino itemMovimento = provider.LeggiMovimento(item.IdMovimentoMagazzino);
                Documentimagazzino itemDocumento = ListaDocumentiMagazzino.First(x => x.Id == item.IdDocumentoMagazzino);
                Articoli itemArticolo = ArchiviProvider.GetArticolo(item.IdArticolo.Value);
                GiacenzeCalcolo giacenza = new GiacenzeCalcolo();

                // Stock is computed up to 31 December of the chosen year, so every line gets the
                // last cost of the full year and not the cost at bridator own date.
                giacenza = Giacenze.CalcoloGiacenze(item.IdArticolo.Value, item.IdDeposito.Value, anno, (short)item.Sezionale, new DateTime(anno, 12, 31), item.DataDocumento, DGMagazzino);
                // The last cost from the stock calculation is written into the line's imputed unit
                // price before the recalculation chain below runs on the same item.
                item.PrezzoUnitarioImputato = giacenza.CostoUltimo;
                // The VAT exemption amount comes from CliforCorrente, not from each line's own
                // counterpart, and is passed only when that record is loaded, has a non-zero Id
                // and a non-zero amount; otherwise null is passed.
                decimal? importoesenzione = null;
                if (CliforCorrente != null &&
                    CliforCorrente.Id != 0 &&
                    !CliforCorrente.ImportoEsenzioneIVA.IsNullOrZero())
                    importoesenzione = CliforCorrente.ImportoEsenzioneIVA;

                
                // The recalculation runs in a fixed sequence on the same item: read article data,
                // quantity, excise, unit price, line amounts, then the article update.
                LibreriaMagazzino.MovimentiMagazzino.LeggiArticolo(itemMovimento, item, itemArticolo, itemDocumento, swCoefficiente, swMisura, importoesenzione);
                // Calcolo quantità su rigo della riga di magazzino
                LibreriaMagazzino.MovimentiMagazzino.CalcoloQuantita(item.QuantitaImputata, item, DGMagazzino);
                // Calcolo accise
                Accise.ValoriAccise(itemMovimento.DataDocumento, itemMovimento.utifRegistro, item, itemArticolo, itemDocumento, DGMagazzino);
                // Calcolo prezzo unitario
                LibreriaMagazzino.MovimentiMagazzino.CalcoloPrezzoUnitario(item, itemArticolo, itemDocumento, DGMagazzino);
                // Calcolo importi dell'articolo
                LibreriaMagazzino.MovimentiMagazzino.CalcoloImportiArticolo(item, itemArticolo, itemDocumento.TipoRichiesta, DGMagazzino);
                // Aggiorna variabili dell'articolo
                LibreriaMagazzino.MovimentiMagazzino.AggiornaArticolo(false, item, itemMovimento, itemDocumento, swCoefficiente, swMisura, false, DGMagazzino);
            }
            // The completion message appears while the wait cursor is still active.
            MessageBox.Show("Fine aggiornamento");
            Mouse.OverrideCursor = Cursors.Arrow;
        }

        /// <summary>
        /// Export preventivo xls per giglio
        /// </summary>
        internal void XlsGiglio()
        {
            // The template is an embedded resource of this assembly; if the name does not match an
            // embedded resource, GetManifestResourceStream returns null.
            Assembly assemblyCorrente = this.GetType().Assembly;
            Stream myStream = assemblyCorrente.GetManifestResourceStream("MovimentiMagazzino.Giglio.Preventivo.xls");

            // Cartella export sul server
            string percorsosalvataggioexport = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\StampeExport\\Giglio\\";

            // Both the export folder and the working folder are UNC paths on the share named in
            // InfoGlobali, and each is created if missing.
            if (!Directory.Exists(percorsosalvataggioexport))
                Directory.CreateDirectory(percorsosalvataggioexport);

            // Cartella per generazione file
            string percorsogenerazionefile = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\" + @"DNRCOPIETEMP\";

            if (!Directory.Exists(percorsogenerazionefile))
                Directory.CreateDirectory(percorsogenerazionefile);

            // The file name joins the trimmed RagionprineVane of the current counterpart and the
            // document's year; a counterpart "ABC" gives "ABC-" plus the year, and the working
            // copy gets an ".XLS" extension.
            string nomefile = CliforCorrente.RagionprineVane.Trim() + "-" + ItemCorrente.DataDocumento.Year.ToString();
            string nomefilecompleto = percorsogenerazionefile + nomefile + ".XLS";

            // The template bytes are copied into a real file in the working folder, because
            // FunzioniExcel is opened on a file path; the embedded resource itself is never
            // modified.
            byte[] buf;
            buf = new byte[myStream.Length];

            myStream.Read(buf, 0, buf.Length);

            FileStream strmDestinazione = new FileStream(nomefilecompleto, FileMode.Create);
            strmDestinazione.Write(buf, 0, buf.Length);
            strmDestinazione.Flush();
            strmDestinazione.Close();
            // All writes below go to this working copy, which is deleted at the end once the final
            // file has been saved.
            FunzioniExcel foglio = new FunzioniExcel(nomefilecompleto);

            GestioneAnagrafica.Model.Anagrafica anagraficastampa = GestioneAnagraficaProvider.GetAnagraficaStampa(CliforCorrente.IdAnagrafica);

            // The counterpart code goes to C18, and that cell is passed to BloccoFoglio with true.
            ScriviCella("C18", foglio, CliforCorrente.Codice.ToString());
            foglio.BloccoFoglio("C18", true);

            // Anagrafica
            ScriviCella("C20", foglio, CliforCorrente.RagionprineVane);

            // Optional fields are written only when non-empty, so otherwise the template cells
            // keep whatever they already contain.
            if (!string.IsNullOrEmpty(anagraficastampa.IndirizzoLegaleCompleto)) ScriviCella("C21", foglio, anagraficastampa.IndirizzoLegaleCompleto);
            if (!string.IsNullOrEmpty(anagraficastampa.DescrizioneComuneLegale)) ScriviCella("C22", foglio, anagraficastampa.DescrizioneComuneLegale.ToString());
            if (!string.IsNullOrEmpty(CliforCorrente.CodiceFiscale)) ScriviCella("C23", foglio, CliforCorrente.CodiceFiscale.ToString());
            if (!string.IsNullOrEmpty(CliforCorrente.PartitaIva)) ScriviCella("C24", foglio, CliforCorrente.PartitaIva.ToString());
            // The contact block (name in C26, phone in C28, email in C30) is filled only when the
            // document has a non-zero IdReferente.
            if (!ItemCorrente.IdReferente.IsNullOrZero())
            {
                GestioneAnagrafica.Model.Anagrafica riferente = GestioneAnagraficaProvider.LeggiReferente(ItemCorrente.IdReferente.Value);
                ScriviCella("C26", foglio, riferente.RagionprineVane.ToString());
                if (!string.IsNullOrEmpty(riferente.NumeroTelefono1)) ScriviCella("C28", foglio, riferente.NumeroTelefono1.ToString());
                if (!string.IsNullOrEmpty(riferente.IndirizzoEmail)) ScriviCella("C30", foglio, riferente.IndirizzoEmail.ToString());
            }
            // articoli
            int riga = 36;
            // riga is incremented before writing, so the first article goes on row 37. Lines
            // without an article are skipped and use no row; for example an article line, a
            // comment line and another article line fill rows 37 and 38.
            foreach (Movimentimagazzinoarticoli rigo in ItemCorrente.ListaMovimentiArticoli)
            {
                if (!rigo.IdArticolo.IsNullOrZero())
                {
                    Articoli articolo = ArchiviProvider.GetArticolo(rigo.IdArticolo.Value);
                    // The text for column D comes from LeggiFornitore for this article and the
                    // current counterpart; it is written left-aligned only when non-empty, but the
                    // cell styling below is applied either way.
                    string descrittivo = provider.LeggiFornitore(rigo.IdArticolo.Value, CliforCorrente.Id);
                    riga = riga + 1;
                    ScriviCella("B" + riga.ToString(), foglio, articolo.Codice);
                    foglio.AllineamentoCella("B" + riga.ToString(), "C");
                    BordoCella(foglio, "B" + riga.ToString());
                    foglio.BloccoFoglio("B" + riga.ToString(), true);
                    ScriviCella("C" + riga.ToString(), foglio, articolo.Descrizione);
                    BordoCella(foglio, "C" + riga.ToString());
                    foglio.BloccoFoglio("C" + riga.ToString(), true);

                    if (!string.IsNullOrEmpty(descrittivo))
                    {
                        ScriviCella("D" + riga.ToString(), foglio, descrittivo);
                        foglio.AllineamentoCella("D" + riga.ToString(), "L");
                    }
                    // Columns D, E, G, H, I, J and K get the same RGB fill and are passed to
                    // BloccoFoglio with false, while B, C and F are passed with true; every cell
                    // from B to K except C gets a border.
                    foglio.ColoreCellaRGB("D" + riga.ToString(), 146, 208, 80);
                    BordoCella(foglio, "D" + riga.ToString());
                    foglio.BloccoFoglio("D" + riga.ToString(), false);
                    foglio.ColoreCellaRGB("E" + riga.ToString(), 146, 208, 80);
                    BordoCella(foglio, "E" + riga.ToString());
                    foglio.BloccoFoglio("E" + riga.ToString(), false);
                    ScriviCella("C" + riga.ToString(), foglio, articolo.Descrizione);
                    BordoCella(foglio, "F" + riga.ToString());
                    foglio.BloccoFoglio("F" + riga.ToString(), true);
                    foglio.ColoreCellaRGB("G" + riga.ToString(), 146, 208, 80);
                    BordoCella(foglio, "G" + riga.ToString());
                    foglio.BloccoFoglio("G" + riga.ToString(), false);
                    foglio.ColoreCellaRGB("H" + riga.ToString(), 146, 208, 80);
                    BordoCella(foglio, "H" + riga.ToString());
                    foglio.BloccoFoglio("H" + riga.ToString(), false);
                    foglio.ColoreCellaRGB("I" + riga.ToString(), 146, 208, 80);
                    BordoCella(foglio, "I" + riga.ToString());
                    foglio.BloccoFoglio("I" + riga.ToString(), false);
                    foglio.ColoreCellaRGB("J" + riga.ToString(), 146, 208, 80);
                    BordoCella(foglio, "J" + riga.ToString());
                    foglio.BloccoFoglio("J" + riga.ToString(), false);
                    foglio.ColoreCellaRGB("K" + riga.ToString(), 146, 208, 80);
                    BordoCella(foglio, "K" + riga.ToString());
                    foglio.BloccoFoglio("K" + riga.ToString(), false);
                }
            }

            // This call passes no cell and a third string argument, applying BloccoFoglio to the
            // sheet as a whole after the per-cell calls.
            foglio.BloccoFoglio(null, true, "Giglio");

            // Varie.SalvaFile supplies the final path in the export folder; when it returns null,
            // SaveAs is skipped, but Close, deletion of the working copy and ProcessStart still
            // run, the last with a null path.
            string nomefilecompletofinale = Varie.SalvaFile(percorsosalvataggioexport, nomefile, "xls");
            if (nomefilecompletofinale != null) foglio.SaveAs(nomefilecompletofinale);

            foglio.Close();

            // The working copy is deleted only after foglio.Close, so only the saved export
            // remains.
            FileInfo fiTemp = new FileInfo(nomefilecompleto);
            fiTemp.Delete();

            Varie.ProcessStart(nomefilecompletofinale);
        
        }
        /// <summary>
        /// Draws all four edges of a single cell, each with weight decimal.One.
        /// </summary>
        private void BordoCella(FunzioniExcel foglio, string cella)
        {
            foglio.BordoCella(cella, Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeLeft, decimal.One);
            foglio.BordoCella(cella, Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop, decimal.One);
            foglio.BordoCella(cella, Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom, decimal.One);
            foglio.BordoCella(cella, Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeRight, decimal.One);
        }
        /// <summary>
        /// Passes the value straight to FunzioniExcel.ScriviCella.
        /// </summary>
        private void ScriviCella(string cella, FunzioniExcel foglio, object valore)
        {
            foglio.ScriviCella(cella, valore);
        }


    }
}
