/*
 * Turns a list of label records into printed labels, with the output chosen by the module row that
 * the first record's IdModulo selects. For the graphical interface ("GE") each label fills one
 * cell of a row-by-column grid on page controls built by GestioneModulo. Finished pages are
 * collected, then printed in one job or shown in a preview window. For the command interfaces
 * ("ZE", "TO") a list of printer command strings is built for each label. That list is either
 * written to a shared file and copied to the module's client path, or sent straight out through
 * CollegamentoSeriale or CollegamentoUsb. The module row and its detail rows are read once per
 * call, and each field takes its position, size and font from the detail row whose IdSegnalibro
 * matches it.
 */
using Controlli;
using LibreriaModelStampe.Model;
using Main;
using System;
using System.Collections.ObjectModel;
using System.IO;
using System.IO.Ports;
using System.Linq;
using System.Windows.Controls;

namespace LibreriaStampe.Etichette
{
    /// <summary>
    /// Holds no state except the serial port field; StampaEtichette is the only public method, and
    /// the two private methods are the direct-output paths it calls per label.
    /// </summary>
    public static class Metodi
    {
        /// <summary>
        /// Shared by every call of CollegamentoSeriale, which replaces it with a newly built port
        /// each time; the instance created here is never opened by this class.
        /// </summary>
        static SerialPort portaseriale = new();

        /// <summary>
        /// The list must hold at least one record. The first record supplies the module id, the
        /// starting grid cell, the copy count used for duplication, the preview flag and the
        /// printer name used by the graphical paths. In the graphical product and document branches
        /// the records are changed in place (description split, barcode image path), so the caller
        /// sees those changes after the call returns.
        /// </summary>
        public static void StampaEtichette(ObservableCollection<LibreriaModelStampe.Model.Etichette> listaetichette)
        {
            // Pages finished by the grid loops, kept in print order; only the graphical branches
            // fill it, the command branches leave it empty.
            ObservableCollection<UserControl> ListaUserControl = new();
            // Reading element 0 throws on an empty list, so in that case no module is read and
            // nothing is printed.
            LibreriaModelStampe.Model.Etichette etichettainiziale = listaetichette[0];
            //Recupero dati del modulo dalle variabili passate
            ModuliStampa moduloetichetta = new();
            // Fills moduloetichetta with the module row, which holds the type, the interface, the
            // grid size, the serial settings and the client path.
            Libreria.TabellaParametri.LetturaTabella( etichettainiziale.IdModulo, moduloetichetta);
            // Keeps only the detail rows of this module. Each row places one field, identified by
            // IdSegnalibro, with bridator position, size, font and maximum text length.
            ObservableCollection<ModuliStampaDettaglio> dettaglimodulo = new(Libreria.TabellaParametri.LetturaTabella("ETICHDETT", new ModuliStampaDettaglio()).Where(z => z.IdModulo == etichettainiziale.IdModulo));

            // Starting cell on the first page, which lets a partly used sheet be resumed; every
            // later page starts again at row 1, column 1.
            int riga = etichettainiziale.RigaIniziale;
            int colonna = etichettainiziale.ColonnaIniziale;

            // Page currently being filled; it is replaced with a fresh page of the same module
            // each time the grid overflows.
            GestioneModulo modulostampa = new(etichettainiziale.IdModulo);
            // Reused across labels: the "ZE" branches assign a new list for each label and the
            // "TO" branch clears it, so each job only ever holds one label's commands.
            ObservableCollection<string> ListaComandiBarcode = new();
            string comando = string.Empty;
            // A single double-quote character, wrapped around text and barcode values in the
            // product "ZE" commands.
            string apici = "\"";
            // Dispatches on the module's label type; an unknown type prints nothing. Inside "AA"
            // and "DM" a second switch picks the interface: "GE" builds page controls, the others
            // build command strings.
            switch (moduloetichetta.TipoEtichetta)
            {
                // Uses the same grid layout as the other graphical branches, but with no copy
                // duplication and no description split, so each record takes exactly one cell.
                case "AN": //Analisi CQ
                    foreach (var etichetta in listaetichette)
                    {
                        // A fixed label identified by a literal number, followed by three address
                        // fields, all placed in the current cell.
                        modulostampa.AggiungiLabel(367, 0, colonna, riga);
                        modulostampa.AggiungiOggetto(WPFControlModuloStampa.Tipologia366RagionprineVane, etichetta.RagionprineVane, 0, colonna, riga);
                        modulostampa.AggiungiOggetto(WPFControlModuloStampa.Tipologia368Indirizzo, etichetta.Indirizzo, 0, colonna, riga);
                        modulostampa.AggiungiOggetto(WPFControlModuloStampa.Tipologia369Localita, etichetta.Localita, 0, colonna, riga);
                        // Grid advance. With Colonne 3 and Righe 2, starting at 1,1: after the
                        // third label the column wraps to 1 and the row becomes 2. After the sixth
                        // label the row becomes 3, which exceeds Righe, so the page is stored and
                        // a new one starts at 1,1.
                        colonna++;
                        if (colonna > moduloetichetta.Colonne)
                        {
                            colonna = 1;
                            riga++;
                        }
                        // Checked after the column wrap, so a page is closed only right after a
                        // label has filled its last cell.
                        if (riga > moduloetichetta.Righe)
                        {
                            ListaUserControl.Add(modulostampa.modulo);
                            // The new page is built from the same module id, so every page has the
                            // same grid and field layout.
                            modulostampa = new GestioneModulo(etichettainiziale.IdModulo);
                            colonna = 1;
                            riga = 1;
                        }
                    }
                    // Stores the last, partly filled page. When the final label exactly filled a
                    // page, the position was already reset to 1,1 and no empty page is added. On a
                    // 3×2 grid, 7 labels give two pages and 6 labels give one.
                    if ((colonna != 1 || riga != 1))
                    { ListaUserControl.Add(modulostampa.modulo); }
                    //Visualizzazione di anteprima, altrimenti stampa diretta
                    if (!etichettainiziale.Anteprima)
                    {
                        // All collected pages go to one object and are printed together by a
                        // single StampaDiretta call.
                        Main.ElsatixXPS xr = new(ListaUserControl);
                        bool swprintdialog = false;
                        // The flag passed to StampaDiretta is true exactly when the first record
                        // carries no printer name; the name itself is passed unchanged either way.
                        if (string.IsNullOrEmpty(etichettainiziale.NomeStampante))
                        { swprintdialog = true; }
                        else { swprintdialog = false; }
                        xr.StampaDiretta(etichettainiziale.NomeStampante, swprintdialog);
                    }
                    else
                    {
                        // The preview receives only the first page of ListaUserControl, so later
                        // pages are not shown. ShowDialog blocks until the window is closed.
                        WPFModuliStampa wpf = new(ListaUserControl.First());
                        wpf.ShowDialog();
                    }
                    break;

                // Product labels. Only the interfaces "GE", "ZE" and "TO" are handled; any other
                // value prints nothing.
                case "AA": //Etichetta prodotto
                    switch (moduloetichetta.TipoInterfaccia)
                    {
                        case "GE":
                        // Both detail rows are looked up once, before the loop. Either may be
                        // missing, and the loop checks for that before using them.
                        ModuliStampaDettaglio dett344 = dettaglimodulo.FirstOrDefault(z => z.IdSegnalibro == WPFControlModuloStampa.Tipologia344Descrizione);
                        ModuliStampaDettaglio dett342 = dettaglimodulo.FirstOrDefault(z => z.IdSegnalibro == WPFControlModuloStampa.Tipologia342Barcode);
                        foreach (var etichetta in listaetichette)
                        {
                            // Splits a long description into two lines on the record itself. With
                            // LunghezzaDescrizione 20, a 30-character description leaves
                            // characters 0–19 in Descrizione and puts characters 20–29 in
                            // DescrizioneSecondoRigo. A length of 0, a missing row or a short
                            // description leave both untouched.
                            if (dett344 != null && dett344.LunghezzaDescrizione != 0)
                            {
                                if (etichetta.Descrizione.Length > dett344.LunghezzaDescrizione)
                                {
                                    etichetta.DescrizioneSecondoRigo = etichetta.Descrizione.Substring(dett344.LunghezzaDescrizione);
                                    etichetta.Descrizione = etichetta.Descrizione.Substring(0, dett344.LunghezzaDescrizione);
                                }
                            }
                            // An image is made only when the module has a barcode row and the
                            // record has both a code and a type. The row's height and width go
                            // through ConvertiMisura, the format is "BMP", and the returned path
                            // is stored on the record for AggiungiImmagine below. The library
                            // object is disposed right after each image.
                            if (dett342 != null && !string.IsNullOrEmpty(etichetta.CodiceBarra) && !string.IsNullOrEmpty(etichetta.TipoCodiceBarra))
                            {
                                LibreriaBarcode libbarcode = new();
                                etichetta.PercorsoBarcode = libbarcode.ConverterCodeBar(etichetta.CodiceBarra.Trim(), etichetta.TipoCodiceBarra, MetodiModulo.ConvertiMisura(dett342.Altezza), MetodiModulo.ConvertiMisura(dett342.Larghezza), "BMP");
                                libbarcode.Dispose();
                            }
                        }
                        //Raddoppio se il numero di copie da stampare e' maggiore di uno
                        ObservableCollection<LibreriaModelStampe.Model.Etichette> listetichetteoriginale;
                        // The copy count comes from the first record only and applies to every
                        // record. Records A and B with Quantita 3 become A, A, A, B, B, B, where
                        // each copy is the same object. Splitting and image creation already ran,
                        // so they are not repeated for each copy.
                        if (etichettainiziale.Quantita > 1)
                        {
                            // The original order is copied first, so the loop reads the old
                            // records while it fills the replacement list; the caller's collection
                            // object is not modified, only replaced locally.
                            listetichetteoriginale = new ObservableCollection<LibreriaModelStampe.Model.Etichette>(listaetichette);
                            listaetichette = new ObservableCollection<LibreriaModelStampe.Model.Etichette>();
                            foreach (var item in listetichetteoriginale)
                            {
                                for (int i = 0; i < etichettainiziale.Quantita; i++)
                                {
                                    listaetichette.Add(item);
                                };
                            }
                        }
                        // Each record, or copy, takes the next grid cell, with the fields added in
                        // a fixed order.
                        foreach (var etichetta in listaetichette)
                        {
                            // When the module's frame flag is set, a frame is added to the cell
                            // before its fields.
                            if (moduloetichetta.swRiquadro)
                            { modulostampa.AggiungiRiquadro(0, colonna, riga); }
                            // Uses the path stored above; when no image was made, whatever value
                            // the record already had is passed.
                            modulostampa.AggiungiImmagine(WPFControlModuloStampa.Tipologia342Barcode, etichetta.PercorsoBarcode, 0, colonna, riga);
                            modulostampa.AggiungiOggetto(WPFControlModuloStampa.Tipologia352PrezzoAcquistoCodifica, etichetta.PrezzoAcquistoCodifica, 0, colonna, riga);
                            modulostampa.AggiungiOggetto(WPFControlModuloStampa.Tipologia353Produttore, etichetta.Produttore, 0, colonna, riga);
                            modulostampa.AggiungiOggetto(WPFControlModuloStampa.Tipologia343Articolo, etichetta.Articolo, 0, colonna, riga);
                            modulostampa.AggiungiOggetto(WPFControlModuloStampa.Tipologia344Descrizione, etichetta.Descrizione, 0, colonna, riga);
                            modulostampa.AggiungiOggetto(WPFControlModuloStampa.Tipologia354Catalogo, etichetta.Catalogo, 0, colonna, riga);
                            // A fixed text selected by its IdSegnalibro only; no value from the
                            // record is passed.
                            modulostampa.AggiungiLabel(WPFControlModuloStampa.Tipologia356Lire, 0, colonna, riga); //lire
                            modulostampa.AggiungiOggetto(WPFControlModuloStampa.Tipologia347PrezzoVendita, etichetta.PrezzoVendita, 0, colonna, riga);
                            // Empty unless the split above moved text into it, or the record
                            // already carried a second line.
                            modulostampa.AggiungiOggetto(WPFControlModuloStampa.Tipologia346Descrizione2, etichetta.DescrizioneSecondoRigo, 0, colonna, riga);
                            modulostampa.AggiungiOggetto(WPFControlModuloStampa.Tipologia351PrezzoAcquisto,etichetta.PrezzoAcquisto, 0, colonna, riga);
                            modulostampa.AggiungiOggetto(WPFControlModuloStampa.Tipologia413CoefficienteCarico,etichetta.CoefficienteCarico, 0, colonna, riga);
                            modulostampa.AggiungiOggetto(WPFControlModuloStampa.Tipologia414CodiceIva, etichetta.CodiceIva, 0, colonna, riga);
                            modulostampa.AggiungiOggetto(WPFControlModuloStampa.Tipologia412PrezzoNoIva, etichetta.PrezzoNonIvato, 0, colonna, riga);
                            modulostampa.AggiungiImmagine(WPFControlModuloStampa.Tipologia415Immagine, etichetta.Immagine, 0, colonna, riga);
                            modulostampa.AggiungiImmagine(WPFControlModuloStampa.Tipologia417Logo, etichetta.Logo, 0, colonna, riga);
                            // Same grid advance and page closing as the analysis branch.
                            colonna++;
                            if (colonna > moduloetichetta.Colonne)
                            {
                                colonna = 1;
                                riga++;
                            }
                            if (riga > moduloetichetta.Righe)
                            {
                                ListaUserControl.Add(modulostampa.modulo);
                                modulostampa = new GestioneModulo(etichettainiziale.IdModulo);
                                colonna = 1;
                                riga = 1;
                            }
                        }
                            // Same final-page, print and preview handling as the analysis branch.
                            if ((colonna != 1 || riga != 1))
                            { ListaUserControl.Add(modulostampa.modulo); }
                            //Visualizzazione di anteprima, altrimenti stampa diretta
                            if (!etichettainiziale.Anteprima)
                            {
                                Main.ElsatixXPS xr = new(ListaUserControl);
                                bool swprintdialog = false;
                                if (string.IsNullOrEmpty(etichettainiziale.NomeStampante))
                                { swprintdialog = true; }
                                else { swprintdialog = false; }
                                xr.StampaDiretta(etichettainiziale.NomeStampante, swprintdialog);
                            }
                            else
                            {
                                WPFModuliStampa wpf = new(ListaUserControl.First());
                                wpf.ShowDialog();
                            }
                            break;
                        // Command interface: no list duplication happens here. Copies are
                        // requested inside each job from the record's own Quantita instead.
                        case "ZE":
                            // Each label becomes bridator own command job and is sent before the next
                            // label is built. A send failure therefore leaves the earlier labels
                            // already printed.
                            foreach (var etichetta in listaetichette)
                            {
                                // Rebuilt for every label, so no command from the previous label
                                // is carried over. The header takes the label height, width and
                                // margins from the module. Bridator last element, "N", comes before the
                                // field commands.
                                ListaComandiBarcode = new() {"I8,A,001",
                                    "Q" + moduloetichetta.Altezza + ",024",
                                    "q" + moduloetichetta.Larghezza,
                                    "rN",
                                    "S4",
                                    "D7",
                                    "ZT",
                                    "JF",
                                    "OD",
                                    "R" + moduloetichetta.MargineSinistro + "," + moduloetichetta.MargineSuperiore,
                                    "f100",
                                    "N"};
                                // Placeholder only; every use below first replaces it with the
                                // result of a FirstOrDefault lookup.
                                ModuliStampaDettaglio dettaglio = new();
                                // The barcode command is built only when the record has a code.
                                // The barcode detail row must then exist, because its position and
                                // height are read without a null check.
                                if (!string.IsNullOrEmpty(etichetta.CodiceBarra))
                                { //barcode

                                    string tipocode39 = string.Empty;
                                    // Maps the record's type to the code placed in the command. A
                                    // type other than "13", "8" or "39" leaves it empty, which
                                    // gives an empty field between two commas.
                                    switch (etichetta.TipoCodiceBarra)
                                    {
                                        case "13":
                                            tipocode39 = "E30"; //EAN13
                                            break;
                                        case "8":
                                            tipocode39 = "E80"; //EAN8
                                            break;
                                        case "39":
                                            tipocode39 = "3"; //Codice 3 of 9
                                            break;
                                    }
                                    dettaglio = dettaglimodulo.FirstOrDefault(z => z.IdSegnalibro == WPFControlModuloStampa.Tipologia342Barcode);
                                    // The two commands differ only in the pair of numbers after
                                    // the type: "2,2" normally, and "4,12" when the licence value
                                    // equals "658". Position 10,20, type "13", height 80 and code
                                    // 123 give B10,20,0,E30,2,2,80,B,"123".
                                    if (Libreria.InfoGlobali.LicenzaUso != "658")
                                    {
                                        comando = "B" + dettaglio.PosizioneX + "," + dettaglio.PosizioneY + ",0," + tipocode39.Trim() + ",2,2," + dettaglio.Altezza + ",B," + apici + etichetta.CodiceBarra.Trim() + apici;
                                    }
                                    else
                                    {
                                        comando = "B" + dettaglio.PosizioneX + "," + dettaglio.PosizioneY + ",0," + tipocode39.Trim() + ",4,12," + dettaglio.Altezza + ",B," + apici + etichetta.CodiceBarra.Trim() + apici;
                                    }
                                    ListaComandiBarcode.Add(comando);
                                }
                                //{Lire}
                                dettaglio = dettaglimodulo.FirstOrDefault(z => z.IdSegnalibro == WPFControlModuloStampa.Tipologia356Lire);
                                // The fixed text is printed only when the row exists and has text;
                                // its position and font size come from that row.
                                if (dettaglio != null && !string.IsNullOrEmpty(dettaglio.TestoFisso))
                                {
                                    comando = "A" + dettaglio.PosizioneX + "," + dettaglio.PosizioneY + ",0," + dettaglio.DimensioneFont + ",1,1,N," + apici + dettaglio.TestoFisso.Trim() + apici;
                                    ListaComandiBarcode.Add(comando);
                                }
                                //{PrezzoVendita IVA}
                                dettaglio = dettaglimodulo.FirstOrDefault(z => z.IdSegnalibro == WPFControlModuloStampa.Tipologia347PrezzoVendita);
                                // Emitted only when the row exists and the record has a price; the
                                // price is written as stored, with no trimming.
                                if (dettaglio != null && !string.IsNullOrEmpty(etichetta.PrezzoVendita))
                                {
                                    comando = "A" + dettaglio.PosizioneX + "," + dettaglio.PosizioneY + ",0," + dettaglio.DimensioneFont + ",1,1,N," + apici + etichetta.PrezzoVendita + apici;
                                    ListaComandiBarcode.Add(comando);
                                }
                                //{Descrizione}
                                string articolodescrizione;
                                // Remembers the first line's length. The second line starts bridator
                                // substring at that offset.
                                int lunghezzatesto = 0;
                                // Starts as the full description, so a length of 0 prints it
                                // whole.
                                articolodescrizione = etichetta.Descrizione;
                                // Unlike the other rows, this one is read without a null check, so
                                // this branch needs a description row in the module.
                                dettaglio = dettaglimodulo.FirstOrDefault(z => z.IdSegnalibro == WPFControlModuloStampa.Tipologia344Descrizione);
                                lunghezzatesto = dettaglio.LunghezzaDescrizione;
                                if (dettaglio.LunghezzaDescrizione != 0)
                                {
                                    // The first line holds at most LunghezzaDescrizione
                                    // characters. With a length of 20, a 30-character description
                                    // gives characters 0–19, and a 12-character one is printed
                                    // whole.
                                    if (etichetta.Descrizione.Length >= dettaglio.LunghezzaDescrizione)
                                        articolodescrizione = etichetta.Descrizione.Substring(0, dettaglio.LunghezzaDescrizione);
                                    else
                                        articolodescrizione = etichetta.Descrizione;
                                }
                                comando = "A" + dettaglio.PosizioneX + "," + dettaglio.PosizioneY + ",0," + dettaglio.DimensioneFont + ",1,1,N," + apici + articolodescrizione.Trim() + apici;
                                ListaComandiBarcode.Add(comando);
                                //2Descrizione
                                dettaglio = dettaglimodulo.FirstOrDefault(z => z.IdSegnalibro == WPFControlModuloStampa.Tipologia346Descrizione2);
                                // A second line is emitted only when the description is longer
                                // than both this row's length and the first line's length. With
                                // both lengths at 20, a 50-character description gives characters
                                // 20–39. With 30 characters, 30 is not above 40, so the substring
                                // from 20 gives characters 20–29.
                                if (dettaglio != null && dettaglio.LunghezzaDescrizione != 0 && etichetta.Descrizione.Length > dettaglio.LunghezzaDescrizione && etichetta.Descrizione.Length > lunghezzatesto)
                                {
                                    if (etichetta.Descrizione.Length > lunghezzatesto + dettaglio.LunghezzaDescrizione)
                                        articolodescrizione = etichetta.Descrizione.Substring(lunghezzatesto, dettaglio.LunghezzaDescrizione);
                                    else
                                        articolodescrizione = etichetta.Descrizione.Substring(lunghezzatesto);
                                    comando = "A" + dettaglio.PosizioneX + "," + dettaglio.PosizioneY + ",0," + dettaglio.DimensioneFont + ",1,1,N," + apici + articolodescrizione.Trim() + apici;
                                    ListaComandiBarcode.Add(comando);
                                }
                                //Stampa
                                comando = "P1";
                                // Uses the record's own Quantita, not the first record's. A value
                                // of 1 gives "P1", 3 gives "P1,3" and 0 gives "P1,0".
                                if (etichetta.Quantita != 1)
                                { comando += "," + etichetta.Quantita; }
                                ListaComandiBarcode.Add(comando);

                                // A non-empty client path sends the job through a file instead of
                                // a port. The file has a fixed name in StampeExport under the
                                // server and shared folder named in InfoGlobali. It is then copied
                                // into the client path as seriale.txt, overwriting any earlier
                                // copy.
                                if (!string.IsNullOrEmpty(moduloetichetta.PercorsoEtichetta))
                                {               //stampa sul server, copiando i file nella cartella per il client
                                    string percorsocondivisione = "\\\\" + Libreria.InfoGlobali.NomeServer + "\\" + Libreria.InfoGlobali.NomeCartellaCondivisa + "\\StampeExport\\" + "zebra.txt";
                                    StreamWriter swriter = new(percorsocondivisione);
                                    // The file starts with the serial settings, one per line:
                                    // "COM" plus the port number, then baud, data bits, parity,
                                    // stop bits and handshake. The commands follow, one per line.
                                    swriter.Write("COM" + moduloetichetta.SerialePortaCom.ToString() + Environment.NewLine);
                                    swriter.Write(moduloetichetta.SerialeBaud.ToString() + Environment.NewLine);
                                    swriter.Write(moduloetichetta.SerialeDataBits.ToString() + Environment.NewLine);
                                    // A parity of null or zero is written as "N". Any other value
                                    // is written as bridator number.
                                    if (Libreria.FunzioniNumeriche.IsNullOrZero(moduloetichetta.SerialeParity))
                                    {
                                        swriter.Write("N" + Environment.NewLine);
                                    }
                                    else
                                    {
                                        swriter.Write(moduloetichetta.SerialeParity.ToString() + Environment.NewLine);
                                    }
                                    swriter.Write(moduloetichetta.SerialeStopBits.ToString() + Environment.NewLine);
                                    // Handshake 0 writes "N" and 1 writes "S". Any other value
                                    // writes no line at all, so every command line moves up by
                                    // one.
                                    if (moduloetichetta.SerialeHandshake == 0)
                                        swriter.Write("N" + Environment.NewLine);
                                    if (moduloetichetta.SerialeHandshake == 1)
                                        swriter.Write("S" + Environment.NewLine);
                                    foreach (var item in ListaComandiBarcode)
                                    {
                                        swriter.Write(item + Environment.NewLine);
                                    }
                                    // Flush and Close run before File.Copy, so the copy receives
                                    // the complete content.
                                    swriter.Flush();
                                    swriter.Close(); //chiude il file
                                    // Each label rewrites and recopies both files, so once the
                                    // loop ends they hold only the last label's job.
                                    File.Copy(percorsocondivisione, moduloetichetta.PercorsoEtichetta + "\\seriale.txt", true); //percorso etichetta e' variabile utilizzata per passare il percorso client e la porta, ma gioco forza sul server
                                }
                                else
                                {
                                    // With no client path, a non-zero COM port selects the serial
                                    // link. Otherwise the job goes to the printer named on this
                                    // record, not on the first record.
                                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(moduloetichetta.SerialePortaCom))
                                    {
                                        CollegamentoSeriale(moduloetichetta, ListaComandiBarcode);
                                    }
                                    else
                                    {
                                        CollegamentoUsb(etichetta.NomeStampante, ListaComandiBarcode);
                                    }
                                }

                            }
                            break;
                        // Second command interface for product labels. The same list object is
                        // cleared for each label, and each label is delivered before the next one
                        // is built.
                        case "TO":
                            foreach (var etichetta in listaetichette)
                            {
                                ListaComandiBarcode.Clear();
                                //{Etichetta}
                                comando = "{D" + (moduloetichetta.Altezza + moduloetichetta.MargineSuperiore).ToString("0000") + "," + moduloetichetta.Larghezza.ToString("0000") + "," + moduloetichetta.Altezza.ToString("0000") + "|}";
                                ListaComandiBarcode.Add(comando);
                                comando = "{C|}";
                                ListaComandiBarcode.Add(comando);
                                // Needs both a code and a barcode row. Type "13" keeps the first
                                // 12 characters and "8" the first 7, so a shorter code throws in
                                // Substring. Any other type leaves both the type and the code
                                // empty.
                                if (!string.IsNullOrEmpty(etichetta.CodiceBarra))
                                { //barcode
                                    ModuliStampaDettaglio? dettaglio = dettaglimodulo.FirstOrDefault(z => z.IdSegnalibro == WPFControlModuloStampa.Tipologia342Barcode);
                                    if (dettaglio != null)
                                    {
                                        string codice39tipo = string.Empty;
                                        string barcode = string.Empty;
                                        switch (etichetta.TipoCodiceBarra)
                                        {
                                            case "13":
                                                codice39tipo = "5"; //EAN13
                                                barcode = etichetta.CodiceBarra.Substring(0, 12);
                                                break;
                                            case "8":
                                                codice39tipo = "0"; //EAN8
                                                barcode = etichetta.CodiceBarra.Substring(0, 7);
                                                break;
                                        }
                                        string modalita = "03";
                                        string cifra = "1";
                                        // Defaults are "03" and "1"; when the licence value equals
                                        // "1075" they become "01" and "0".
                                        if (Libreria.InfoGlobali.LicenzaUso == "1075")
                                        {
                                            modalita = "01";
                                            cifra = "0";//senza cifra di controllo
                                        }
                                        // Position and height are padded to four digits and width
                                        // to three. Position 50,30, type "5", height 100, width 3
                                        // and code 800123456789 give
                                        // {XB00;0050,0030,5,3,03,0,0100,+0000000000,003,1,00=800123456789|}.
                                        comando = "{XB00;" + dettaglio.PosizioneX.ToString("0000") + "," + dettaglio.PosizioneY.ToString("0000") + "," + codice39tipo + ",3," + modalita + ",0," + dettaglio.Altezza.ToString("0000") + ",+0000000000," + dettaglio.Larghezza.ToString("000") + "," + cifra + ",00=" + barcode.Trim() + "|}";
                                        ListaComandiBarcode.Add(comando);
                                    }
                                }
                                //{TestoFisso}
                                int x = 0;
                                ModuliStampaDettaglio dettaglio1 = dettaglimodulo.FirstOrDefault(z => z.IdSegnalibro == WPFControlModuloStampa.Tipologia356Lire);
                                if (dettaglio1 != null && !string.IsNullOrEmpty(dettaglio1.TestoFisso))
                                {
                                    // The font size fills both size slots, each padded to four
                                    // digits; a font of 24 gives 0024,0024.
                                    comando = "{PV" + x.ToString("00") + ";" + dettaglio1.PosizioneX.ToString("0000") + "," + dettaglio1.PosizioneY.ToString("0000") + "," + dettaglio1.DimensioneFont.ToString("0000") + "," + dettaglio1.DimensioneFont.ToString("0000") + ",B,00,B=" + dettaglio1.TestoFisso.Trim() + "|}";
                                    ListaComandiBarcode.Add(comando);
                                    x++;
                                }
                                //{PrezzoVendita}
                                ModuliStampaDettaglio? dettaglio2 = dettaglimodulo.FirstOrDefault(z => z.IdSegnalibro == WPFControlModuloStampa.Tipologia347PrezzoVendita);
                                if (dettaglio2 != null && !string.IsNullOrEmpty(etichetta.PrezzoVendita))
                                {
                                    comando = "{PV" + x.ToString("00") + ";" + dettaglio2.PosizioneX.ToString("0000") + "," + dettaglio2.PosizioneY.ToString("0000") + "," + dettaglio2.DimensioneFont.ToString("0000") + "," + dettaglio2.DimensioneFont.ToString("0000") + ",B,00,B=" + etichetta.PrezzoVendita.ToString() + "|}";
                                    ListaComandiBarcode.Add(comando);
                                    x++;
                                }
                                //{Descrizione}
                                int lunghezzatesto = 0;
                                // Unlike the product "ZE" branch, this one prints the article code
                                // as well, cut to its own row's length when that length is
                                // non-zero.
                                string articolonome = etichetta.Articolo;
                                ModuliStampaDettaglio? dettaglio3 = dettaglimodulo.FirstOrDefault(z => z.IdSegnalibro == WPFControlModuloStampa.Tipologia343Articolo);
                                if (dettaglio3 != null)
                                {
                                    lunghezzatesto = dettaglio3.LunghezzaDescrizione;
                                    if (dettaglio3.LunghezzaDescrizione != 0)
                                    {
                                        if (etichetta.Articolo.Length >= dettaglio3.LunghezzaDescrizione)
                                            articolonome = etichetta.Articolo.Substring(0, dettaglio3.LunghezzaDescrizione);
                                        else
                                            articolonome = etichetta.Articolo;
                                    }
                                    comando = "{PV" + x.ToString("00") + ";" + dettaglio3.PosizioneX.ToString("0000") + "," + dettaglio3.PosizioneY.ToString("0000") + "," + dettaglio3.DimensioneFont.ToString("0000") + "," + dettaglio3.DimensioneFont.ToString("0000") + ",B,00,B=" + articolonome.Trim() + "|}";
                                    ListaComandiBarcode.Add(comando);
                                    x++;
                                }

                                // articolonome is reused for the description once the article
                                // command has been built.
                                articolonome = etichetta.Descrizione;
                                ModuliStampaDettaglio? dettaglio4 = dettaglimodulo.FirstOrDefault(z => z.IdSegnalibro == WPFControlModuloStampa.Tipologia344Descrizione);
                                if (dettaglio4 != null)
                                {
                                    // The second line's offset comes from the description row,
                                    // overwriting the value set by the article row.
                                    lunghezzatesto = dettaglio4.LunghezzaDescrizione;
                                    if (dettaglio4.LunghezzaDescrizione != 0)
                                    {
                                        if (etichetta.Descrizione.Length >= dettaglio4.LunghezzaDescrizione)
                                            articolonome = etichetta.Descrizione.Substring(0, dettaglio4.LunghezzaDescrizione);
                                        else
                                            articolonome = etichetta.Descrizione;
                                    }
                                    comando = "{PV" + x.ToString("00") + ";" + dettaglio4.PosizioneX.ToString("0000") + "," + dettaglio4.PosizioneY.ToString("0000") + "," + dettaglio4.DimensioneFont.ToString("0000") + "," + dettaglio4.DimensioneFont.ToString("0000") + ",B,00,B=" + articolonome.Trim() + "|}";
                                    ListaComandiBarcode.Add(comando);
                                    x++;
                                }

                                ModuliStampaDettaglio? dettaglio5 = dettaglimodulo.FirstOrDefault(z => z.IdSegnalibro == WPFControlModuloStampa.Tipologia346Descrizione2);
                                // A second line is emitted when the description is longer than the
                                // first line's length, and it takes up to the second row's length
                                // from that offset. With both lengths at 20, 50 characters give
                                // characters 20–39 and 30 characters give 20–29.
                                if (dettaglio5 != null && dettaglio5.LunghezzaDescrizione != 0 && etichetta.Descrizione.Length > lunghezzatesto)
                                {
                                    if (etichetta.Descrizione.Length > lunghezzatesto + dettaglio5.LunghezzaDescrizione)
                                        articolonome = etichetta.Descrizione.Substring(lunghezzatesto, dettaglio5.LunghezzaDescrizione);
                                    else
                                        articolonome = etichetta.Descrizione.Substring(lunghezzatesto);
                                    comando = "{PV" + x.ToString("00") + ";" + dettaglio5.PosizioneX.ToString("0000") + "," + dettaglio5.PosizioneY.ToString("0000") + "," + dettaglio5.DimensioneFont.ToString("0000") + "," + dettaglio5.DimensioneFont.ToString("0000") + ",B,00,B=" + articolonome.Trim() + "|}";
                                    ListaComandiBarcode.Add(comando);
                                    x++;
                                }
                                //Stampa
                                comando = "{XS;I," + etichetta.Quantita.ToString("0000") + ",0000C5001|}";
                                ListaComandiBarcode.Add(comando);
                                // Same file-or-port delivery as the product "ZE" branch, with the
                                // same header layout and the same overwrite of both files for each
                                // label.
                                if (!string.IsNullOrEmpty(moduloetichetta.PercorsoEtichetta))
                                {   //stampa sul server, copiando i file nella cartella per il client
                                    string percorsocondivisione = "\\\\" + Libreria.InfoGlobali.NomeServer + "\\" + Libreria.InfoGlobali.NomeCartellaCondivisa + "\\StampeExport\\" + "zebra.txt";
                                    StreamWriter swriter = new(percorsocondivisione);
                                    swriter.Write("COM" + moduloetichetta.SerialePortaCom.ToString() + Environment.NewLine);
                                    swriter.Write(moduloetichetta.SerialeBaud.ToString() + Environment.NewLine);
                                    swriter.Write(moduloetichetta.SerialeDataBits.ToString() + Environment.NewLine);
                                    if (Libreria.FunzioniNumeriche.IsNullOrZero(moduloetichetta.SerialeParity))
                                    {
                                        swriter.Write("N" + Environment.NewLine);
                                    }
                                    else
                                    {
                                        swriter.Write(moduloetichetta.SerialeParity.ToString() + Environment.NewLine);
                                    }
                                    swriter.Write(moduloetichetta.SerialeStopBits.ToString() + Environment.NewLine);
                                    if (moduloetichetta.SerialeHandshake == 0)
                                        swriter.Write("N" + Environment.NewLine);
                                    if (moduloetichetta.SerialeHandshake == 1)
                                        swriter.Write("S" + Environment.NewLine);

                                    foreach (var item in ListaComandiBarcode)
                                    {
                                        swriter.Write(item + Environment.NewLine);
                                    }
                                    swriter.Flush();
                                    swriter.Close(); //chiude il file
                                    File.Copy(percorsocondivisione, moduloetichetta.PercorsoEtichetta + "\\seriale.txt", true); //percorso etichetta e' variabile utilizzata per passare il percorso client e la porta, ma gioco forza sul server
                                }
                                else
                                {
                                    // With no client path, a non-zero COM port selects the serial
                                    // link; otherwise the record's printer name is used.
                                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(moduloetichetta.SerialePortaCom))
                                    {
                                        CollegamentoSeriale(moduloetichetta, ListaComandiBarcode);
                                    }
                                    else
                                    {
                                        CollegamentoUsb(etichetta.NomeStampante, ListaComandiBarcode);
                                    }
                                }
                            }
                            break;
                        default:
                            break;
                    }//Fine switch tipo interfaccia
                    break;
                // Document labels. "GE" uses the grid layout with this module's own detail rows,
                // and "ZE" builds a different command set; any other interface prints nothing.
                case "DM":
                    switch (moduloetichetta.TipoInterfaccia)
                    {
                        case "GE":
                            // Description and barcode rows for this module, looked up once; both
                            // are checked for null before use.
                            ModuliStampaDettaglio dett383 = dettaglimodulo.FirstOrDefault(z => z.IdSegnalibro == WPFControlModuloStampa.Tipologia383Descrizione);
                            ModuliStampaDettaglio dett381 = dettaglimodulo.FirstOrDefault(z => z.IdSegnalibro == WPFControlModuloStampa.Tipologia381BarcodeSK);
                            foreach (var etichetta in listaetichette)
                            {
                                // Same in-place description split as for product labels, driven by
                                // this module's description row.
                                if (dett383 != null && dett383.LunghezzaDescrizione != 0)
                                {
                                    if (etichetta.Descrizione.Length > dett383.LunghezzaDescrizione)
                                    {
                                        etichetta.DescrizioneSecondoRigo = etichetta.Descrizione.Substring(dett383.LunghezzaDescrizione);
                                        etichetta.Descrizione = etichetta.Descrizione.Substring(0, dett383.LunghezzaDescrizione);
                                    }
                                }
                                // Same barcode image step, sized from this module's barcode row.
                                if (dett381 != null && !string.IsNullOrEmpty(etichetta.CodiceBarra) && !string.IsNullOrEmpty(etichetta.TipoCodiceBarra))
                                {
                                    LibreriaBarcode libbarcode = new();
                                    etichetta.PercorsoBarcode = libbarcode.ConverterCodeBar(etichetta.CodiceBarra.Trim(), etichetta.TipoCodiceBarra, MetodiModulo.ConvertiMisura(dett381.Altezza), MetodiModulo.ConvertiMisura(dett381.Larghezza), "BMP");
                                    libbarcode.Dispose();
                                }
                            }
                            //Raddoppio se il numero di copie da stampare e' maggiore di uno
                            if (etichettainiziale.Quantita > 1)
                            {
                                ObservableCollection<LibreriaModelStampe.Model.Etichette> listetichetteoriginale = new(listaetichette);
                                listaetichette = new();
                                foreach (var item in listetichetteoriginale)
                                {
                                    for (int i = 0; i < etichettainiziale.Quantita; i++)
                                    {
                                        listaetichette.Add(item);
                                    };
                                }
                            }
                            foreach (var etichetta in listaetichette)
                            {
                                modulostampa.AggiungiImmagine(WPFControlModuloStampa.Tipologia381BarcodeSK, etichetta.PercorsoBarcode, 0, colonna, riga);
                                modulostampa.AggiungiLabel(WPFControlModuloStampa.Tipologia376ScarticoMagazzino, 0, colonna, riga);
                                // The document date is formatted with the current culture's short
                                // date pattern.
                                modulostampa.AggiungiOggetto(WPFControlModuloStampa.Tipologia378Data, etichetta.DataDocumento.ToShortDateString(), 0, colonna, riga);
                                modulostampa.AggiungiOggetto(WPFControlModuloStampa.Tipologia379NumeroDocumento, etichetta.NumeroDocumento, 0, colonna, riga);
                                modulostampa.AggiungiOggetto(WPFControlModuloStampa.Tipologia385Scadenza, etichetta.Scadenza, 0, colonna, riga);
                                modulostampa.AggiungiOggetto(WPFControlModuloStampa.Tipologia386Lotto, etichetta.Lotto, 0, colonna, riga);
                                modulostampa.AggiungiOggetto(WPFControlModuloStampa.Tipologia383Descrizione, etichetta.Descrizione, 0, colonna, riga);
                                modulostampa.AggiungiOggetto(WPFControlModuloStampa.Tipologia377RagionprineVane, etichetta.RagionprineVane, 0, colonna, riga);
                                modulostampa.AggiungiOggetto(WPFControlModuloStampa.Tipologia384Descrizione2, etichetta.DescrizioneSecondoRigo, 0, colonna, riga);
                                colonna++;
                                if (colonna > moduloetichetta.Colonne)
                                {
                                    colonna = 1;
                                    riga++;
                                }
                                if (riga > moduloetichetta.Righe)
                                {
                                    ListaUserControl.Add(modulostampa.modulo);
                                    // The new page uses the same module id as the first.
                                    modulostampa = new GestioneModulo(etichettainiziale.IdModulo);
                                    colonna = 1;
                                    riga = 1;
                                }
                            }
                            // Same final-page, print and preview handling as the other graphical
                            // branches.
                            if ((colonna != 1 || riga != 1))
                            { ListaUserControl.Add(modulostampa.modulo); }
                            //Visualizzazione di anteprima, altrimenti stampa diretta
                            if (!etichettainiziale.Anteprima)
                            {
                                Main.ElsatixXPS xr = new(ListaUserControl);
                                bool swprintdialog = false;
                                if (string.IsNullOrEmpty(etichettainiziale.NomeStampante))
                                { swprintdialog = true; }
                                else { swprintdialog = false; }
                                xr.StampaDiretta(etichettainiziale.NomeStampante, swprintdialog);
                            }
                            else
                            {
                                WPFModuliStampa wpf = new(ListaUserControl.First());
                                wpf.ShowDialog();
                            }
                            break;
                        // One command job per label. Unlike the product branch, the field commands
                        // come from walking every detail row of the module in stored order, not
                        // from looking rows up one by one.
                        case "ZE":
                            foreach (var etichetta in listaetichette)
                            {
                                // Fixed setup strings, then the page width from Larghezza and the
                                // length from Altezza; the header's "^XA" opens the format that
                                // the final command closes with "^XZ".
                                ListaComandiBarcode = new() {"\u0010CT~~CD,~CC^~CT~",
                                    "^XA~TA000~JSN^LT0^MNW^MTD^PON^PMN^LH0,0^JMA^PR5,5~SD15^JUS^LRN^CI0^XZ",
                                    "^XA",
                                    "^MMT",
                                    "^PW" + moduloetichetta.Larghezza,
                                    "^LL" + moduloetichetta.Altezza + ",024",
                                    "^LS0"};
                                // Font option placed after "^A0" in every text command: "N" by
                                // default, "I" when the licence value equals "84".
                                string dataenameset = "N";
                                if (Libreria.InfoGlobali.LicenzaUso == "84") dataenameset = "I";
                                // Shared across the loop over rows: the description row sets it
                                // and the second-line row reads it. The description row must
                                // therefore come earlier in dettaglimodulo for the offset to
                                // apply; otherwise it is still 0.
                                int lunghezzatesto = 0;
                                // A row whose IdSegnalibro is not listed below produces no
                                // command. Two rows for the same field produce two commands.
                                foreach (var dettaglioetichetta in dettaglimodulo)
                                {
                                    switch (dettaglioetichetta.IdSegnalibro)
                                    {
                                        case WPFControlModuloStampa.Tipologia376ScarticoMagazzino:
                                            // The fixed text comes from the row, not the record,
                                            // and is skipped when empty.
                                            if (!string.IsNullOrEmpty(dettaglioetichetta.TestoFisso))
                                            {
                                                comando = "^FT" + dettaglioetichetta.PosizioneX + "," + dettaglioetichetta.PosizioneY + "^A0" + dataenameset + "," + dettaglioetichetta.DimensioneFont + "," + dettaglioetichetta.DimensioneFont + "^FH\\^FD" + dettaglioetichetta.TestoFisso.Trim() + "^FS";
                                                ListaComandiBarcode.Add(comando);
                                            }
                                            break;
                                        case WPFControlModuloStampa.Tipologia377RagionprineVane:
                                            string ragionprinevane = etichetta.RagionprineVane;
                                            // Cut to the row's length when that length is
                                            // non-zero, following the same rule as the
                                            // description.
                                            if (dettaglioetichetta.LunghezzaDescrizione != 0)
                                            {
                                                if (etichetta.RagionprineVane.Length >= dettaglioetichetta.LunghezzaDescrizione)
                                                    ragionprinevane = etichetta.RagionprineVane.Substring(0, dettaglioetichetta.LunghezzaDescrizione);
                                                else
                                                    ragionprinevane = etichetta.RagionprineVane;
                                            }
                                            comando = "^FT" + dettaglioetichetta.PosizioneX + "," + dettaglioetichetta.PosizioneY + "^A0" + dataenameset + "," + dettaglioetichetta.DimensioneFont + "," + dettaglioetichetta.DimensioneFont + "^FH\\^FD" + ragionprinevane.Trim() + "^FS";
                                            ListaComandiBarcode.Add(comando);
                                            break;
                                        case WPFControlModuloStampa.Tipologia378Data:
                                            // The date uses the current culture's short date
                                            // pattern, as in the graphical layout.
                                            comando = "^FT" + dettaglioetichetta.PosizioneX + "," + dettaglioetichetta.PosizioneY + "^A0" + dataenameset + "," + dettaglioetichetta.DimensioneFont + "," + dettaglioetichetta.DimensioneFont + "^FH\\^FD" + etichetta.DataDocumento.ToShortDateString() + "^FS";
                                            ListaComandiBarcode.Add(comando);
                                            break;
                                        case WPFControlModuloStampa.Tipologia379NumeroDocumento:
                                            comando = "^FT" + dettaglioetichetta.PosizioneX + "," + dettaglioetichetta.PosizioneY + "^A0" + dataenameset + "," + dettaglioetichetta.DimensioneFont + "," + dettaglioetichetta.DimensioneFont + "^FH\\^FD" + etichetta.NumeroDocumento.Trim() + "^FS";
                                            ListaComandiBarcode.Add(comando);
                                            break;
                                        // Barcode: the width and height go into "^BY", followed by
                                        // the position, the type command and the code. The code is
                                        // trimmed, so a record needs one whenever the module has
                                        // this row.
                                        case WPFControlModuloStampa.Tipologia381BarcodeSK:
                                            string tipocode39 = string.Empty;
                                            // "13" maps to "E", "8" to "8" and "39" to "3"; any
                                            // other type leaves the letter empty, so the type
                                            // command becomes "^BN,N,,N,N".
                                            switch (etichetta.TipoCodiceBarra)
                                            {
                                                case "13":
                                                    tipocode39 = "E"; //EAN13
                                                    break;
                                                case "8":
                                                    tipocode39 = "8"; //EAN8
                                                    break;
                                                case "39":
                                                    tipocode39 = "3"; //Codice 3 of 9
                                                    break;
                                            }
                                            // The row's Larghezza is the first value. A width of 2
                                            // and a height of 80 give "^BY2,3,80".
                                            comando = "^BY" + dettaglioetichetta.Larghezza + ",3," + dettaglioetichetta.Altezza;
                                            ListaComandiBarcode.Add(comando);
                                            comando = "^FT" + dettaglioetichetta.PosizioneX + "," + dettaglioetichetta.PosizioneY;
                                            ListaComandiBarcode.Add(comando);
                                            comando = "^B" + tipocode39.Trim() + "N,N,,N,N";
                                            ListaComandiBarcode.Add(comando);
                                            comando = "^FD" + etichetta.CodiceBarra.Trim() + "^FS";
                                            ListaComandiBarcode.Add(comando);
                                            break;
                                        case WPFControlModuloStampa.Tipologia383Descrizione:
                                            string articolodescrizione = etichetta.Descrizione;
                                            // Stores this row's length in lunghezzatesto, which
                                            // the second-line case reads as its starting offset.
                                            lunghezzatesto = dettaglioetichetta.LunghezzaDescrizione;
                                            // A length of 0 prints the description whole;
                                            // otherwise at most that many characters are printed.
                                            if (dettaglioetichetta.LunghezzaDescrizione != 0)
                                            {
                                                if (etichetta.Descrizione.Length >= dettaglioetichetta.LunghezzaDescrizione)
                                                    articolodescrizione = etichetta.Descrizione.Substring(0, dettaglioetichetta.LunghezzaDescrizione);
                                                else
                                                    articolodescrizione = etichetta.Descrizione;
                                            }
                                            comando = "^FT" + dettaglioetichetta.PosizioneX + "," + dettaglioetichetta.PosizioneY + "^A0" + dataenameset + "," + dettaglioetichetta.DimensioneFont + "," + dettaglioetichetta.DimensioneFont + "^FH\\^FD" + articolodescrizione.Trim() + "^FS";
                                            ListaComandiBarcode.Add(comando);
                                            break;
                                        case WPFControlModuloStampa.Tipologia384Descrizione2:
                                            // Same rule as the product second line. With a first
                                            // length of 25 and a second of 25, a 60-character
                                            // description gives characters 25–49.
                                            if (dettaglioetichetta != null && dettaglioetichetta.LunghezzaDescrizione != 0 && etichetta.Descrizione.Length > dettaglioetichetta.LunghezzaDescrizione && etichetta.Descrizione.Length > lunghezzatesto)
                                            {
                                                if (etichetta.Descrizione.Length > lunghezzatesto + dettaglioetichetta.LunghezzaDescrizione)
                                                    articolodescrizione = etichetta.Descrizione.Substring(lunghezzatesto, dettaglioetichetta.LunghezzaDescrizione);
                                                else
                                                    articolodescrizione = etichetta.Descrizione.Substring(lunghezzatesto);
                                                comando = "^FT" + dettaglioetichetta.PosizioneX + "," + dettaglioetichetta.PosizioneY + "^A0" + dataenameset + "," + dettaglioetichetta.DimensioneFont + "," + dettaglioetichetta.DimensioneFont + "^FH\\^FD" + articolodescrizione.Trim() + "^FS";
                                                ListaComandiBarcode.Add(comando);
                                            }
                                            break;
                                        case WPFControlModuloStampa.Tipologia385Scadenza:
                                            comando = "^FT" + dettaglioetichetta.PosizioneX + "," + dettaglioetichetta.PosizioneY + "^A0" + dataenameset + "," + dettaglioetichetta.DimensioneFont + "," + dettaglioetichetta.DimensioneFont + "^FH\\^FD" + etichetta.Scadenza + "^FS";
                                            ListaComandiBarcode.Add(comando);
                                            break;
                                        case WPFControlModuloStampa.Tipologia386Lotto:
                                            comando = "^FT" + dettaglioetichetta.PosizioneX + "," + dettaglioetichetta.PosizioneY + "^A0" + dataenameset + "," + dettaglioetichetta.DimensioneFont + "," + dettaglioetichetta.DimensioneFont + "^FH\\^FD" + etichetta.Lotto + "^FS";
                                            ListaComandiBarcode.Add(comando);
                                            break;
                                    }
                                }
                                //Stampa
                                comando = "^PQ" + etichetta.Quantita + ",0,1,Y^XZ";
                                ListaComandiBarcode.Add(comando);
                                // Unlike the product branches, the serial settings go into the
                                // file only when a COM port is set; without one the file holds
                                // only the commands.
                                if (!string.IsNullOrEmpty(moduloetichetta.PercorsoEtichetta))
                                {
                                    //stampa sul server, copiando i file nella cartella per il client
                                    string percorsocondivisione = "\\\\" + Libreria.InfoGlobali.NomeServer + "\\" + Libreria.InfoGlobali.NomeCartellaCondivisa + "\\StampeExport\\" + "zebra.txt";
                                    StreamWriter swriter = new(percorsocondivisione);
                                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(moduloetichetta.SerialePortaCom))
                                    {
                                        swriter.Write("COM" + moduloetichetta.SerialePortaCom.ToString() + Environment.NewLine);
                                        swriter.Write(moduloetichetta.SerialeBaud.ToString() + Environment.NewLine);
                                        swriter.Write(moduloetichetta.SerialeDataBits.ToString() + Environment.NewLine);
                                        if (Libreria.FunzioniNumeriche.IsNullOrZero(moduloetichetta.SerialeParity))
                                        {
                                            swriter.Write("N" + Environment.NewLine);
                                        }
                                        else
                                        {
                                            swriter.Write(moduloetichetta.SerialeParity.ToString() + Environment.NewLine);
                                        }
                                        swriter.Write(moduloetichetta.SerialeStopBits.ToString() + Environment.NewLine);
                                        if (moduloetichetta.SerialeHandshake == 0)
                                            swriter.Write("N" + Environment.NewLine);
                                        if (moduloetichetta.SerialeHandshake == 1)
                                            swriter.Write("S" + Environment.NewLine);
                                    }
                                    foreach (var item in ListaComandiBarcode)
                                    {
                                        swriter.Write(item + Environment.NewLine);
                                    }
                                    swriter.Flush();
                                    swriter.Close(); //chiude il file
                                    File.Copy(percorsocondivisione, moduloetichetta.PercorsoEtichetta + "\\seriale.txt", true); //percorso etichetta e' variabile utilizzata per passare il percorso client e la porta, ma gioco forza sul server
                                }
                                else
                                {
                                    // With no client path, a non-zero COM port selects the serial
                                    // link; otherwise the record's own printer name is used.
                                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(moduloetichetta.SerialePortaCom))
                                    {
                                        CollegamentoSeriale(moduloetichetta, ListaComandiBarcode);
                                    }
                                    else
                                    {
                                        CollegamentoUsb(etichetta.NomeStampante, ListaComandiBarcode);
                                    }
                                }

                            }
                            break;
                        default:
                            break;
                    }
                    break;
                default:
                    break;

            }
        }

        /// <summary>
        /// Sends one job over the COM port named in the module row, using the serial settings
        /// stored there. The port is opened, written and closed inside the call. An exception from
        /// Open or Write is not caught, so it reaches StampaEtichette and stops the remaining
        /// labels.
        /// </summary>
        private static void CollegamentoSeriale(ModuliStampa etichetta, ObservableCollection<string> ComandiBarcode)
        {
            string porta;
            int baudrate;
            // The default, Parity.None, is kept for stored values outside 0–4.
            Parity parita = default;
            int dataBits;
            StopBits stopBits;
            // The default is Handshake.None, which is kept for any value other than 0 and 1.
            Handshake handshake = default;
            // A stored port number of 3 gives "COM3".
            porta = "COM" + etichetta.SerialePortaCom.ToString();
            // Baud and data bits go through ToInt because of their stored types; parity, stop bits
            // and handshake are compared as numbers directly.
            baudrate = Libreria.FunzioniNumeriche.ToInt(etichetta.SerialeBaud);
            switch (etichetta.SerialeParity)
            {
                case 0: //nessuna
                    parita = Parity.None;
                    break;
                case 1: //dispari
                    parita = Parity.Odd;
                    break;
                case 2: //pari
                    parita = Parity.Even;
                    break;
                case 3: //marcino
                    parita = Parity.Mark;
                    break;
                case 4: // spazio
                    parita = Parity.Space;
                    break;
            }
            dataBits = Libreria.FunzioniNumeriche.ToInt(etichetta.SerialeDataBits);
            // 0, 1 and 2 map to None, One and Two; any other value becomes One.
            switch (etichetta.SerialeStopBits)
            {
                case 0:
                    stopBits = StopBits.None;
                    break;
                case 1:
                    stopBits = StopBits.One;
                    break;
                case 2:
                    stopBits = StopBits.Two;
                    break;
                default:
                    stopBits = StopBits.One; //assegnazione a caso
                    break;
            }
            switch (etichetta.SerialeHandshake) //protocollo di trasferimento
            {
                case 0:
                    handshake = Handshake.None;
                    break;
                case 1:
                    handshake = Handshake.XOnXOff;
                    break;
            }
            // Replaces the shared static field with a new port built from these settings.
            portaseriale = new SerialPort(porta, baudrate, parita, dataBits, stopBits);
            // The handshake is set only for XOnXOff; otherwise the port keeps the value it was
            // constructed with.
            if (handshake == Handshake.XOnXOff)
                portaseriale.Handshake = handshake; //Handshake seriale
            // The RTS and DTR lines are kept off while the port is open.
            portaseriale.RtsEnable = false;
            portaseriale.DtrEnable = false;
            portaseriale.Open();
            // Each command is written as is, in list order, with no line ending added between
            // commands.
            foreach (var item in ComandiBarcode)
                portaseriale.Write(item);
            portaseriale.Close(); //Chiudo la porta seriale
        }

        /// <summary>
        /// Hands the printer name and the whole command list to RawPrinterHelper in one call; the
        /// name is passed exactly as it was on the record.
        /// </summary>
        private static void CollegamentoUsb(string nomestampante, ObservableCollection<string> ComandiBarcode)
        {
            RawPrinterHelper.SendStringToPrinter(nomestampante, ComandiBarcode);
        }

    }
}
