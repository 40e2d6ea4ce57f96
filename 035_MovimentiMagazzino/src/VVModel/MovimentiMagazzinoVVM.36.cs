/*
 * Builds export rows from the current warehouse document's lines and writes them to a txt, xml or
 * xls file on the shared StampeExport folder, and reads rows from an xls sheet back into the
 * document as new lines. Import creates each new line with NuovoRigo and then runs the library's
 * article, price, quantity, excise and total calculations on ItemArticoloCorrente,
 * ArticoloCorrente, ItemCorrente and DocumentoMagazzinoCorrente. Document totals are recomputed
 * only once, after the last row. Further methods open the attachments window for a movement, flip
 * the received-invoice flag of a movement, and run a search that either opens the single match or
 * loads and sorts a list. Small predicates at the end compare entities with the current row,
 * article or deposit ids as they are when called.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Input;
using Controlli;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.WPF;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaMagazzino;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.funzioni;
using LibreriaMagazzino.Model;
using LibreriaMagazzino.Report;
using Libreria.MacchinaSinformation;
using MovimentiMagazzino.DataAccess;
using MovimentiMagazzino.Model;
using static Libreria.FunzioniStringhe;
using static Libreria.FunzioniNumeriche;
using System.Windows.Controls;
using LibreriaMagazzino.AggiornaVisione;
using Microsoft.EntityFrameworkCore;
using System.Data;
using Dati = LibreriaContabilita.WPF.OpzioniVisualizzaDati;
using System.Xml.Serialization;
using GestioneAnagrafica.funzioni;
using System.IO;
using System.Reflection;
using Libreria.Source.Utility;
using System.Security.AccessControl;
using System.Data.SqlClient;

namespace MovimentiMagazzino.VVModel
{
    public partial class MovimentiMagazzinoVVM : ZENRELORModel
    {
        /// <summary>
        /// Asks for confirmation, maps each saved line to an ExportDocumento, asks for a format
        /// code, then writes the file in that format. The same row list feeds all three formats.
        /// </summary>
        internal void ExportXML()
        {
            // Fixed piece count and quantity given to spese, imballo, trasporto, acconto and "E"
            // rows, which have no article quantity of their own in this mapping.
            int numPezzi = 1;
            // The default button is No, so pressing Enter cancels the export.
            if (MessageBox.Show("Conferma l'esportazione del documento in XML?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            ObservableCollection<ExportDocumento> ListaExport = new ObservableCollection<ExportDocumento>();
            foreach (var item in ItemCorrente.ListaMovimentiArticoli)
            {
                // Rows not yet saved (Id 0) are left out of every format.
                if (item.Id == 0) continue;
                var itemExport = new ExportDocumento();
                // Translates the one-letter row type into a label. Codes not listed here leave
                // TipoRigo unset. A null code becomes "Vendita", while "E" becomes "VENDITA" and
                // takes its text from the movement description.
                switch (item.TipoRigo)
                {
                    case "M":
                        itemExport.TipoRigo = "Sconto merce";
                        break;
                    case "O":
                        itemExport.TipoRigo = "Omaggio";
                        break;
                    case "R":
                        itemExport.TipoRigo = "Reso";
                        break;
                    case "V":
                        itemExport.TipoRigo = "Addebito Solo IVA";
                        break;
                    case "S":
                        itemExport.TipoRigo = "Spese";
                        itemExport.Descrizione = item.DescrizioneMovimento;
                        itemExport.NumeroPezzi = numPezzi;
                        itemExport.Quantita = numPezzi;
                        break;
                    case "I":
                        itemExport.TipoRigo = "Imballo";
                        itemExport.Descrizione = item.DescrizioneMovimento;
                        itemExport.NumeroPezzi = numPezzi;
                        itemExport.Quantita = numPezzi;
                        break;
                    case "T":
                        itemExport.TipoRigo = "Trasporto";
                        itemExport.Descrizione = item.DescrizioneMovimento;
                        itemExport.NumeroPezzi = numPezzi;
                        itemExport.Quantita = numPezzi;
                        break;
                    case "A":
                        itemExport.TipoRigo = "Acconto";
                        itemExport.Descrizione = item.DescrizioneMovimento;
                        itemExport.NumeroPezzi = numPezzi;
                        itemExport.Quantita = numPezzi;
                        break;
                    case "C":
                        itemExport.TipoRigo = "Commento";
                        itemExport.Descrizione = item.DescrizioneMovimento;
                        break;
                    case "E":
                        itemExport.TipoRigo = "VENDITA";
                        itemExport.Descrizione = item.DescrizioneMovimento;
                        itemExport.NumeroPezzi = numPezzi;
                        itemExport.Quantita = numPezzi;
                        break;
                    case null:
                        itemExport.TipoRigo = "Vendita";
                        break;
                }
                // Header fields are repeated on every row, so each line of the txt file is
                // self-contained.
                itemExport.TipoDocumento = DocumentoMagazzinoCorrente.Codice;
                itemExport.DataDocumento = ItemCorrente.DataDocumento;
                itemExport.Numerodocumento = ItemCorrente.NumeroDocumento;

                // Article rows take code, barcode and description from the article archive,
                // replacing any description set in the switch.
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(item.IdArticolo))
                {
                    var XMLArticolo = ArchiviProvider.GetArticolo(item.IdArticolo.Value);
                    itemExport.CodiceArticolo = XMLArticolo.Codice;
                    var barcode = ArticoliProvider.LeggiBarcodeArticolo(item.IdArticolo.Value);
                    if (!string.IsNullOrEmpty(barcode)) itemExport.CodiceBarre = barcode;
                    itemExport.Descrizione = XMLArticolo.Descrizione;
                    itemExport.UnitaMisura = item.CodiceUM;
                    decimal? coefficiente = null;
                    decimal? numeroPezzi = item.Quantita;
                    // With sale coefficient 6 and quantity 2, pieces become 12. With coefficient
                    // 0.5 and quantity 2, pieces stay 2. A null or zero coefficient keeps pieces
                    // equal to the quantity.
                    if (!XMLArticolo.CoefficienteVendita.IsNullOrZero())
                    {
                        if (XMLArticolo.CoefficienteVendita > 1)
                        {
                            coefficiente = item.Quantita;
                            numeroPezzi = XMLArticolo.CoefficienteVendita * item.Quantita;
                        }
                        else
                        {
                            coefficiente = XMLArticolo.CoefficienteVendita;
                            numeroPezzi = item.Quantita;
                        }
                    }
                    if (XMLArticolo.CoefficienteVendita.IsNullOrZero() && InfoGlobali.LicenzaUso == "179")
                        coefficiente = null;
                    // For KG articles under licence code 919 the piece count is forced to 1,
                    // whatever the quantity.
                    if (XMLArticolo.UnitaMisura == "KG" && InfoGlobali.LicenzaUso == "919" )
                        numeroPezzi = 1;
                    itemExport.NumeroPezzi = numeroPezzi;
                    // Only when the load/unload coefficient is exactly 1 is the row quantity used.
                    // Any other value exports QuantitaImputata instead.
                    if (item.CoefficienteCaricoScarico == 1)
                        itemExport.Quantita = item.Quantita;
                    else
                        itemExport.Quantita = item.QuantitaImputata;
                }
                else
                {
                    // For rows without an article this replaces the quantity of 1 set in the
                    // switch, so only NumeroPezzi keeps that value.
                    itemExport.Quantita = item.QuantitaImputata;
                }
                itemExport.PrezzoUnitario = item.PrezzoUnitario;
                itemExport.Sconto01 = item.Sconto01;
                itemExport.Sconto02 = item.Sconto02;
                itemExport.Sconto03 = item.Sconto03;
                itemExport.Totale = item.Totale;
                itemExport.CodiceIva = item.CodiceIva;
                ListaExport.Add(itemExport);
            }
            // Numeric input box preset to "1". Cancel or a null value ends silently. An empty
            // value shows the success message without writing any file.
            InputBox box = new InputBox("Scegli il tipo di file [1] txt - [2] xml - [3] xls", TipoTexbox.NUMERICO, 1);
            box.Valore = "1";
            box.ShowDialog();
            if (box.DialogResult == false) return;
            if (box.Valore == null) return;
            if (string.IsNullOrEmpty(box.Valore.ToString()))
            {
                MessageBox.Show("Esportazione effettuata", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }
            // Base path without extension on the shared StampeExport folder: document code, date
            // with '/' replaced by '_', and document number. Each format appends bridator own
            // extension.
            string strFile = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\StampeExport\\" + DocumentoMagazzinoCorrente.Codice.Trim() + "-" + ItemCorrente.DataDocumento.ToShortDateString().Replace("/", "_") + "-" + ItemCorrente.NumeroDocumento.Trim();
            //txt
            if (box.Valore.ToString() == "1")
            {
                // An existing file with the same name is deleted first, so exporting the same
                // document again replaces the earlier file.
                strFile += ".txt";
                if (File.Exists(strFile)) File.Delete(strFile);
                StreamWriter stream = null;
                stream = new StreamWriter(strFile);
                foreach ( var item in ListaExport)
                {
                    string strRigo = String.Empty;
                    // Fixed-width record. Fields are padded to the given widths and concatenated
                    // with no separators, so changing a width shifts every later column for
                    // whoever reads the file. The date is not padded and bridator length depends on the
                    // culture's short date format.
                    strRigo += FunzioniStringhe.PadRight(item.TipoDocumento, 10);
                    strRigo += item.DataDocumento.ToShortDateString();
                    strRigo += FunzioniStringhe.PadRight(item.Numerodocumento, 20);
                    
                    strRigo += FunzioniStringhe.PadRight(item.TipoRigo, 20);
                    strRigo += FunzioniStringhe.PadRight(item.CodiceArticolo, 18);
                    strRigo += FunzioniStringhe.PadRight(item.CodiceBarre, 13);
                    strRigo += FunzioniStringhe.PadRight(item.Descrizione, 50);
                    strRigo += FunzioniStringhe.PadRight(item.UnitaMisura, 10);
                    // Pieces are formatted with no decimals and the numeric fields with a fixed
                    // number of decimals. For example, 12.4 pieces are written as "12".
                    strRigo += FunzioniStringhe.PadRight(item.NumeroPezzi.ToDecimal().ToString("####0"), 5);
                    strRigo += FunzioniStringhe.PadRight(item.Quantita.ToDecimal().ToString("####0.000"), 10);
                    strRigo += FunzioniStringhe.PadRight(item.PrezzoUnitario.ToDecimal().ToString("####0.000"), 10);
                    strRigo += FunzioniStringhe.PadRight(item.Sconto01.ToDecimal().ToString("##0.00"), 10);
                    strRigo += FunzioniStringhe.PadRight(item.Sconto02.ToDecimal().ToString("##0.00"), 10);
                    strRigo += FunzioniStringhe.PadRight(item.Sconto03.ToDecimal().ToString("##0.00"), 10);
                    strRigo += FunzioniStringhe.PadRight(item.Totale.ToDecimal().ToString("#####0.00"), 10);
                    strRigo += FunzioniStringhe.PadRight(item.CodiceIva, 10);
                    stream.WriteLine(strRigo);
                }
                stream.Flush();
                stream.Close();
                stream.Dispose();
                GC.SuppressFinalize(stream);
            }
            //xml
            if (box.Valore.ToString() == "2")
            {
                // The rows are copied into a DocMagazzxml wrapper and serialized with
                // XmlSerializer. A StreamWriter opened on a path overwrites any existing file.
                strFile += ".xml";
                DocMagazzxml docMagazzumulo = new DocMagazzxml();
                docMagazzumulo.ListaMovimenti = new ObservableCollection<ExportDocumento>(ListaExport);
                XmlSerializer ser = new XmlSerializer(docMagazzumulo.GetType());
                StreamWriter stream = new StreamWriter(strFile);
                ser.Serialize(stream, docMagazzumulo);
                stream.Close();
            }
            //xls
            if (box.Valore.ToString() == "3")
            {
                // The embedded template is copied to a temporary file under DNRCOPIETEMP and
                // filled. The user then saves it into StampeExport, and the temporary copy is
                // deleted.
                strFile += ".xls";
                Assembly _assembly = this.GetType().Assembly;
                Stream _test = _assembly.GetManifestResourceStream("MovimentiMagazzino.Modelli.Documento.xls");
                String ModelloOutput = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\StampeExport\\";
                // Both share folders are created if missing, so the export works on a share that
                // has never been used.
                if (!System.IO.Directory.Exists(ModelloOutput))
                    System.IO.Directory.CreateDirectory(ModelloOutput);
                string strFilePath = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\DNRCOPIETEMP\\";
                if (!Directory.Exists(strFilePath))
                    Directory.CreateDirectory(strFilePath);
                // '/' in the date and in the document number becomes '-', because '/' cannot
                // appear in a file name.
                string nomeFile = CliforCorrente.RagionprineVane.Trim() + "-" + ItemCorrente.DataDocumento.ToShortDateString().Replace("/", "-") + "-" + ItemCorrente.NumeroDocumento.Trim().Replace("/", "-");
                var modello1 = strFilePath + nomeFile + ".XLS";
                // The whole template resource is read into memory and written to the temporary
                // .XLS path, replacing any copy left there earlier.
                byte[] b = new byte[_test.Length];
                _test.Read(b, 0, b.Length);
                System.IO.FileStream fs2 = new System.IO.FileStream(modello1, System.IO.FileMode.Create);
                fs2.Write(b, 0, b.Length);
                fs2.Flush();
                fs2.Close();
                FunzioniExcel xls = new FunzioniExcel(modello1);
                Anagrafica anagrafica = GestioneAnagraficaProvider.GetAnagraficaStampa(CliforCorrente.IdAnagrafica);
                // The client header goes in C1 to C6. The client code is padded to six digits, so
                // 42 becomes "000042". The optional fields are written only when they are not
                // empty.
                xls.ScriviCella("C1", CliforCorrente.Codice.ToString("000000"));//CODICE CLIENTE
                xls.ScriviCella("C2", CliforCorrente.RagionprineVane);//RAGIONE SOCIALE CLIENTE
                if (!string.IsNullOrEmpty(anagrafica.IndirizzoLegaleCompleto)) xls.ScriviCella("C3", anagrafica.IndirizzoLegaleCompleto);//INDIRIZZO CLIENTE
                if (!string.IsNullOrEmpty(anagrafica.DescrizioneComuneLegale)) xls.ScriviCella("C4", anagrafica.DescrizioneComuneLegale.ToString());//CITTA CLIENTE
                if (!string.IsNullOrEmpty(CliforCorrente.CodiceFiscale)) xls.ScriviCella("C5", CliforCorrente.CodiceFiscale.ToString());//CODICE FISCALE CLIENTE
                if (!string.IsNullOrEmpty(CliforCorrente.PartitaIva)) xls.ScriviCella("C6", CliforCorrente.PartitaIva.ToString());//PARTITA IVA CLIENTE
                // riga is incremented before each write, so the first line lands on sheet row 9
                // and the rows continue without gaps.
                int riga = 8;
                string SalvaFile;
                foreach (var item in ListaExport)
                {
                    riga++;
                    xls.ScriviCella("B" + riga.ToString(), item.CodiceArticolo);
                    xls.ScriviCella("C" + riga.ToString(), item.Descrizione);
                    xls.ScriviCella("D" + riga.ToString(), item.CodiceBarre);
                    xls.ScriviCella("E" + riga.ToString(), item.UnitaMisura);
                    xls.ScriviCella("F" + riga.ToString(), item.Quantita);
                    // Quantity and price get five decimals and discount and total get two, all
                    // right-aligned.
                    xls.FormatoNumeroricoCella("F" + riga.ToString(), "0.00000");
                    xls.AllineamentoCella("F" + riga.ToString(), "R");
                    xls.ScriviCella("G" + riga.ToString(), item.PrezzoUnitario);
                    xls.FormatoNumeroricoCella("G" + riga.ToString(), "0.00000");
                    xls.AllineamentoCella("G" + riga.ToString(), "R");
                    xls.ScriviCella("H" + riga.ToString(), item.Sconto01);
                    xls.FormatoNumeroricoCella("H" + riga.ToString(), "0.00");
                    xls.AllineamentoCella("H" + riga.ToString(), "R");
                    xls.ScriviCella("I" + riga.ToString(), item.Totale);
                    xls.FormatoNumeroricoCella("I" + riga.ToString(), "0.00");
                    xls.AllineamentoCella("I" + riga.ToString(), "R");
                }
                //salva doc in xls
                SalvaFile = Varie.SalvaFile(ModelloOutput, nomeFile, "xls");
                if (SalvaFile != null)
                    xls.SaveAs(SalvaFile);
                xls.Close();
                var fileDel = new System.IO.FileInfo(modello1);
                fileDel.Delete();
                Varie.ProcessStart(SalvaFile);
            }
            // Reached by every format code, including values other than 1, 2 or 3, which write
            // nothing.
            MessageBox.Show("Esportazione effettuata", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }

        /// <summary>
        /// Reads a chosen xls sheet from row 2 onward. Column A holds the article code, B the
        /// barcode, C the quantity and D an optional cost. Each row whose article is found is
        /// appended as a new document line.
        /// </summary>
        internal void ImportXls()
        {
            string[] nomeFileCompleto = Varie.SceltaFile("\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\StampeExport\\", "xls");
            if (nomeFileCompleto == null) return;
            String nomeFile = nomeFileCompleto[0];
            // A wait cursor is shown for the whole import and reset to the arrow at the end.
            Mouse.OverrideCursor = Cursors.Wait;
            FunzioniExcel xls = new FunzioniExcel(nomeFile);
            int rigo = 0;
            // Imported rows are appended after the current last row number. If the last row is an
            // unsaved blank row (Id 0), bridator number is taken back so the blank row's slot is
            // reused.
            if (ItemCorrente.ListaMovimentiArticoli.Count() != 0)
            {
                rigo = LeggiNumeroRigo();
                if (rigo != 0)
                {
                    // First throws if no line carries that number, so the line numbers in the list
                    // must include the value just read.
                    if (ItemCorrente.ListaMovimentiArticoli.First(x => x.Rigo == rigo).Id == 0)
                        rigo--;
                }
            }
            string daCella = string.Empty;
            string aCella = string.Empty;
            // i is incremented before each read, so sheet row 1 is never read.
            int i = 1;
            do//do principale
            {
                i++;
                daCella = "A" + i.ToString();
                aCella = "D" + i.ToString();
                object[,] cell1 = xls.LeggiCelle(daCella, aCella);
                // The loop ends at the first row with both A and B empty. Rows after a blank one
                // are ignored.
                if (cell1[1, 1] == null && cell1[1, 2] == null)
                    break;

                string codice = string.Empty;
                if (cell1[1, 1] != null)
                    codice = xls.LeggiCella("A" + i.ToString()).ToString().Trim();
                string barcode = string.Empty;
                if (cell1[1, 2] != null)
                    barcode = xls.LeggiCella("B" + i.ToString()).ToString().Trim();
                // The quantity in column C is required and parsed as text. An empty or non-numeric
                // value throws and stops the import partway, leaving the lines already added.
                decimal quantita = Convert.ToDecimal(xls.LeggiCella("C" + i.ToString()).ToString().Trim());
                decimal costo = 0;
                // The cost stays 0 when column D is empty, which later selects the calculated
                // price.
                if (cell1[1, 4] != null)
                {
                    var prezzo = xls.LeggiCella("D" + i.ToString()).ToString().Trim();
                    costo = Convert.ToDecimal(xls.LeggiCella("D" + i.ToString()).ToString().Trim());
                }
                bool Continua = true;

                //ricerca articolo per codice
                if (!string.IsNullOrEmpty(codice))
                {
                    ArticoloRicerca = ListaArticoli.Where(dati => dati.Codice == codice).FirstOrDefault();
                    if (ArticoloRicerca == null)
                    {
                        // An unknown code only shows a message. The row is skipped and the loop
                        // goes on to the next row.
                        Continua = false;
                        MessageBox.Show("Articolo non trovato " + codice, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    }
                    else
                    {
                        // rigo advances only for rows that produce a line, so line numbers stay
                        // contiguous when rows are skipped.
                        rigo = rigo + 1;
                        NuovoRigo(rigo);
                        ArticoloCorrente = ArchiviProvider.GetArticolo(ArticoloRicerca.Id);
                        ItemArticoloCorrente.IdArticolo = ArticoloRicerca.Id;
                    }
                }
                //ricerca articolo per barcode
                else
                {
                    // Barcode lookup goes through the article provider with type "B" and the
                    // upper-cased barcode. A result of 0 means no article was found.
                    var idArticolo = ArticoliProvider.LeggiIdArticolo("B", barcode.ToUpper().Trim(), 0);
                    if (idArticolo == 0)
                    {
                        Continua = false;
                        MessageBox.Show("Barcode non trovato " + barcode, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    }
                    else
                    {
                        rigo = rigo + 1;
                        NuovoRigo(rigo);
                        ArticoloCorrente = ArchiviProvider.GetArticolo(idArticolo);
                        ItemArticoloCorrente.IdArticolo = idArticolo;
                    }
                }
                // These calls run in a fixed sequence on the new line: fill it from the article,
                // set the imputed quantity, read stock, set the price, then compute unit price,
                // quantity, excise, line totals and the article update.
                if (Continua)
                {
                    // The VAT-exemption amount is passed only when a saved client with a non-zero
                    // exemption amount is loaded. Otherwise null is passed.
                    decimal? eseIVA = null;
                    if (CliforCorrente != null && CliforCorrente.Id != 0)
                        if (!CliforCorrente.ImportoEsenzioneIVA.IsNullOrZero()) eseIVA = CliforCorrente.ImportoEsenzioneIVA;

                    LibreriaMagazzino.MovimentiMagazzino.LeggiArticolo(ItemCorrente, ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente, swCoefficiente, swMisura, eseIVA);
                    ItemArticoloCorrente.QuantitaImputata = quantita;
                    LetturaGiacenze();
                    // A non-zero cost from the file becomes the imputed unit price. A zero cost
                    // lets CalcoloPrezzo fill the price instead.
                    if (costo != 0) ItemArticoloCorrente.PrezzoUnitarioImputato = costo;
                    else CalcoloPrezzo();
                    LibreriaMagazzino.MovimentiMagazzino.CalcoloPrezzoUnitario(ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente, DGMagazzino);
                    LibreriaMagazzino.MovimentiMagazzino.CalcoloQuantita(ItemArticoloCorrente.QuantitaImputata, ItemArticoloCorrente, DGMagazzino);
                    LibreriaMagazzino.DataAccess.Accise.ValoriAccise(ItemCorrente.DataDocumento, ItemCorrente.utifRegistro, ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente, DGMagazzino);
                    LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaliArticolo(ItemCorrente, ItemArticoloCorrente, ArticoloCorrente, DocumentoMagazzinoCorrente, ListaGiacenze, CalcoloPrezzi, true, false, swCoefficiente, swMisura, true, true, DGMagazzino);                    
                    LibreriaMagazzino.MovimentiMagazzino.AggiornaArticolo(false, ItemArticoloCorrente, ItemCorrente, DocumentoMagazzinoCorrente, swCoefficiente, swMisura, true, DGMagazzino);
                }
            } while (true);//do principale
            // Totals are recomputed once after all rows, then a blank line numbered one past the
            // last is added for further entry.
            CalcoloTotaleDocumento(DocumentoMagazzinoCorrente, ItemCorrente);
            RigoNuovo(LeggiNumeroRigo() + 1);
            xls.Close();
            Mouse.OverrideCursor = Cursors.Arrow;
            // i is the first row with A and B both empty, so i - 1 is the last sheet row read.
            // With data in rows 2 to 4 the message shows 4. Rows whose article was not found are
            // counted too.
            MessageBox.Show("Acquisizione terminata! " + (i - 1).ToString());
        }

        #region Richiamo e impostazione documenti
        /// <summary>
        /// Opens the documents window modally for the given movement id, using prefix "MM", and
        /// returns when it is closed.
        /// </summary>
        public void RichiamoDocumenti(int idmovmag)
        {
            GestioneAnagrafica.WPFGestioneDocumenti.Documenti Parametri = new GestioneAnagrafica.WPFGestioneDocumenti.Documenti();
            Parametri.Id = idmovmag;
            Parametri.Prefisso = "MM";
            GestioneAnagrafica.WPFGestioneDocumenti winDocumenti = new GestioneAnagrafica.WPFGestioneDocumenti(Parametri);
            winDocumenti.ShowDialog();
        }
        /// <summary>
        /// A zero id does nothing. Otherwise the movement is loaded, its received-invoice flag is
        /// flipped (true becomes false, any other value becomes true) and the movement is saved.
        /// </summary>
        public void ImpostaRicerca(int idmovmag)
        {
            if (idmovmag.IsNullOrZero()) return;
            int ricerca = idmovmag;
            ItemCorrente = LibreriaMagazzino.MovimentiMagazzino.GetMovimentoMagazzino(ricerca);
            if (ItemCorrente.swFatturaRicevuta == true)
                ItemCorrente.swFatturaRicevuta = false;
            else
                ItemCorrente.swFatturaRicevuta = true;
            LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(ItemCorrente);
        }
        /// <summary>
        /// Counts the documents matching the current search. No match does nothing, and a single
        /// match with a non-zero id opens it for editing. Several matches load the filtered list.
        /// </summary>
        public void RichiamaRicerca()
        {
            int contaRicerca = provider.ContaDocumentoRicerca();
            if (contaRicerca == 0) return;
            if (contaRicerca == 1)
            {
                int ricerca2 = provider.LeggiDocumentoRicerca();
                if (ricerca2 != 0)
                    ModificaMovimento(ricerca2);
            }
            else
            {
                ElencoMovimentiMagazzino = provider.GetListaMovimentiMagazzino(DallaDataFiltro, AllaDataFiltro, DalNumeroFiltro, AlNumeroFiltro, MovimentoSezionale, IdDocumentoMagazzinoFiltro,
                    TipoRichiestaFiltro, IdCliforFiltro, IdDepositoFiltro, TipoDocumentoFiltro, TipoEvasioneFiltro, DocumentiSospesiFiltro, IdAppaltoCommessaFiltro,
                    IdCantiereFiltro, IdCentroCostoFiltro, DestinazioneCorrenteFiltro.Id, swSplitPayment, swNonFatturare, swGiaFatturato, DescrizioneRigo, swFeNoninviate, ListaTipoDocumenti,
                    true);
                // The list returned by LockMovimenti replaces the loaded list before it is shown
                // and sorted.
                ElencoMovimentiMagazzino = provider.LockMovimenti(ElencoMovimentiMagazzino);
                // The user's chosen sort column is applied again only if one is set.
                if (!string.IsNullOrEmpty(ColonnaOrdinamento))
                    UCM.lstMovimenti.Ordina(ColonnaOrdinamento, TipoOrdinamento);
            }
        }
        #endregion


        /// <summary>
        /// These predicates read the current row, article or deposit ids each time they are
        /// evaluated, so their result follows whatever is current when a query runs.
        /// </summary>
        private bool IsUnitaMisuraArticoloCorrente(Articoliunitamisure x) => x.IdUnitaMisure == ItemArticoloCorrente.IdUnitaMisura;

        /// <summary>
        /// Matches other lines for the same article. Lines with the same Id as the current line are
        /// excluded, which covers other unsaved lines (Id 0) when the current line is unsaved.
        /// </summary>
        private bool IsAltroRigoStessoArticolo(Movimentimagazzinoarticoli x) => x.IdArticolo == ArticoloCorrente.Id && x.Id != ItemArticoloCorrente.Id;

        /// <summary>
        /// Same test as IsAltroRigoStessoArticolo.
        /// </summary>
        private bool IsAltroRigoStessoArticolo2(Movimentimagazzinoarticoli x) => x.IdArticolo == ArticoloCorrente.Id && x.Id != ItemArticoloCorrente.Id;

        private bool IsDocumentoTrasferimento(Documentimagazzino x) => x.Id == IdDocumentoMagazzinoTrasferimento;

        private bool IsDepositoCorrente(Deposito x) => x.Id == ItemCorrente.IdDeposito;

        private bool IsDepositoTrasferimento(Deposito x) => x.Id == IdDepositoTrasferimento;

        /// <summary>
        /// Same test as IsDepositoCorrente.
        /// </summary>
        private bool IsDepositoCorrente2(Deposito x) => x.Id == ItemCorrente.IdDeposito;

        /// <summary>
        /// Same test as IsDepositoTrasferimento.
        /// </summary>
        private bool IsDepositoTrasferimento2(Deposito x) => x.Id == IdDepositoTrasferimento;

        /// <summary>
        /// Same test as IsDocumentoTrasferimento.
        /// </summary>
        private bool IsDocumentoTrasferimento2(Documentimagazzino x) => x.Id == IdDocumentoMagazzinoTrasferimento;

        private bool IsDepositoScarico(Deposito x) => x.Id == IdDepositoScarico;

        private bool IsDepositoCarico(Deposito x) => x.Id == IdDepositoCarico;

        /// <summary>
        /// Same test as IsDepositoCarico.
        /// </summary>
        private bool IsDepositoCarico2(Deposito x) => x.Id == IdDepositoCarico;

        /// <summary>
        /// Same test as IsDepositoScarico.
        /// </summary>
        private bool IsDepositoScarico2(Deposito x) => x.Id == IdDepositoScarico;
    }
}
