/*
 * Imports product data from files the user picks, with one method for each file layout. The
 * spreadsheet imports read rows through FunzioniExcel and stop at the first row whose key cell is
 * empty. Each row is matched against lists the view model already holds (products, units,
 * merchandise groups, customers and suppliers, producers, zones, VAT codes, barcodes), and the
 * result is saved through provider. These lookups use the lists as they were before the import
 * began, because CaricaArticoli reloads products only after a whole file is done. The wait cursor
 * is set before reading and restored before the reload and the summary message.
 */
namespace Articoli.VVModel
{
    using Libreria;
    using System.Collections.ObjectModel;
    using System.Linq;

    public partial class ArticoliVVM : System.ComponentModel.INotifyPropertyChanged
    {
        /// <summary>
        /// Creates new products from a sheet whose columns A to F hold code, description, type, VAT
        /// code, unit code and group abbreviation. Any row whose code already exists in
        /// ListaArticoli is skipped.
        /// </summary>
        internal void ImportazioneFileArticoli156()
        {
            // A null result from the file choice means nothing was picked, so the method returns
            // before the cursor changes. Otherwise only the first chosen path is used.
            string[] file = Varie.SceltaFile($@"\\{InfoGlobali.NomeServer}\{InfoGlobali.NomeCartellaCondivisa}\StampeExport\", "xls");
            if(file == null)
                return;
            string pathfile = file[0];

            System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Wait;
            FunzioniExcel funzioniExcel = new FunzioniExcel(pathfile);

            string a = string.Empty;
            string b = string.Empty;
            // The counter starts at 0 and is incremented at the top of the loop, so row 1 is read
            // as data rather than as a header.
            int i = 0;
            while (true)
            {
                i++;
                a = $"A{i}";
                b = $"F{i}";

                // Reads the whole A to F range of the row. The loop ends at the first row whose A
                // cell comes back null, so a blank code ends the import even if later rows hold
                // data.
                object[,] oggettodati = funzioniExcel.LeggiCelle(a, b);
                if (oggettodati[1, 1] == null)
                    break;

                Articoli.Model.Articoli articolo = new Articoli.Model.Articoli();
                // All six child collections are created empty, so the new product carries no
                // barcodes, customer links, bill of materials, substitutes, sizes or extra units.
                articolo = new Articoli.Model.Articoli() { ListaBarcode = new ObservableCollection<Model.Articolibarcode>(), ListaClifor = new ObservableCollection<Model.Articoliclifor>(), ListaDistintaBase = new ObservableCollection<LibreriaMagazzino.Model.DistintaBase>(), ListaSostitutivi = new ObservableCollection<Model.Articolisostitutivi>(), ListaTaglie = new ObservableCollection<Model.Articolitaglie>(), ListaUm = new ObservableCollection<Model.Articoliunitamisure>() };
                articolo.Codice = funzioniExcel.LeggiCella($"A{i}").ToString().TrimEnd();
                // The duplicate check runs against ListaArticoli as loaded before the import, and
                // rows whose code is already there are left untouched.
                if (this.ListaArticoli.FirstOrDefault(x => x.Codice == articolo.Codice) == null)
                {
                    articolo.Descrizione = funzioniExcel.LeggiCella($"B{i}").ToString().TrimEnd();
                    articolo.TipoArticolo= funzioniExcel.LeggiCella($"C{i}").ToString().TrimEnd();
                    articolo.CodiceIva = funzioniExcel.LeggiCella($"D{i}").ToString().TrimEnd();
                    string codiceum = string.Empty;
                    codiceum = funzioniExcel.LeggiCella($"E{i}").ToString().TrimEnd();



                    // The unit is matched by the code in column E, and its Id is stored.
                    articolo.IdUnitaMisura = ListaUnitaMisure.FirstOrDefault(x => x.Codice == codiceum).Id;
                    string sigla = string.Empty;


                    // Column F is optional: an empty cell or the literal text NULL leaves the
                    // merchandise group unset.
                    object xx = funzioniExcel.LeggiCella($"F{i}");
                    if (xx != null)
                    {
                        sigla = xx.ToString().TrimEnd();
                        if (sigla != "NULL")
                        {
                            // If the abbreviation matches no group, an error is shown for that
                            // row, but the product is still saved without a group.
                            if (this.ListaGruppiMerceologici.FirstOrDefault(x => x.Sigla == sigla) != null)
                                articolo.IdGruppoMerce = this.ListaGruppiMerceologici.FirstOrDefault(x => x.Sigla == sigla).Id;
                            else
                                System.Windows.MessageBox.Show("Manca gruppo merceologico " + sigla, Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Error);
                        }
                    }

                    // Reached only for products whose code was new.
                    provider.Aggiorna(articolo);
                }
            }
            funzioniExcel.Close();
            System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Arrow;

            // Reloads the product list with the current search type so the imported products
            // appear.
            CaricaArticoli(this.TipoRicercaAnagrafica.Codice);
            // The counter ends on the first empty row, so i - 1 is the number of rows scanned.
            // With data in rows 1 to 5 it shows 5, including rows skipped as existing.
            System.Windows.MessageBox.Show("Acquisizione terminata! " + (i - 1).ToString());
        }


        /// <summary>
        /// Links existing products to customers or suppliers. The sheet holds the product code in
        /// A, the partner's own article code in C and the partner's numeric code in D.
        /// </summary>
        internal void ImportazioneFileArticoli919()
        {
            string[] file = Varie.SceltaFile($@"\\{InfoGlobali.NomeServer}\{InfoGlobali.NomeCartellaCondivisa}\StampeExport\", "xls");
            if (file == null)
                return;
            string pathfile = file[0];

            System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Wait;
            FunzioniExcel funzioniExcel = new FunzioniExcel(pathfile);

            string a = string.Empty;
            string b = string.Empty;
            int i = 0;
            while (true)
            {
                i++;
                a = $"A{i}";
                b = $"D{i}";

                // Reads A to D. A null in A ends the import.
                object[,] oggettodati = funzioniExcel.LeggiCelle(a, b);
                if (oggettodati[1, 1] == null)
                    break;
                // Rows missing C or D are skipped, and the scan goes on to the next row.
                if (oggettodati[1, 3] == null || oggettodati[1, 4] == null)
                    continue;

                // Rows whose code matches no product are ignored.
                string codice = funzioniExcel.LeggiCella($"A{i}").ToString().TrimEnd();
                var articolo = this.ListaArticoli.FirstOrDefault(x => x.Codice == codice);
                if (articolo != null)
                {
                    string codicearticoloclifor = funzioniExcel.LeggiCella($"C{i}").ToString();
                    if (!string.IsNullOrEmpty(codicearticoloclifor))
                    {
                        codicearticoloclifor = codicearticoloclifor.Trim();
                        // Column D must convert to an integer, because Convert.ToInt32 throws
                        // otherwise and stops the import. The value is matched against the Codice
                        // of ListaClientiFornitori.
                        int codfor = System.Convert.ToInt32(funzioniExcel.LeggiCella($"D{i}").ToString());
                        Model.Articoliclifor clifor = new Model.Articoliclifor();
                        var c = this.ListaClientiFornitori.FirstOrDefault(x => x.Codice == codfor);
                        // If no partner matches, nothing is saved for the row.
                        if (c != null)
                        {
                            clifor.IdArticolo = articolo.Id;
                            clifor.IdCliente = c.Id;
                            clifor.CodiceArticolo= codicearticoloclifor;
                            // The link record holds the product Id, the partner Id and the trimmed
                            // partner article code.
                            provider.AggiornaClifor(clifor);
                        }
                    }
                }
            }
            funzioniExcel.Close();
            System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Arrow;

            CaricaArticoli(this.TipoRicercaAnagrafica.Codice);
            System.Windows.MessageBox.Show("Acquisizione terminata! " + (i - 1).ToString());
        }



        /// <summary>
        /// Adds barcodes to existing products from a two-column sheet, with the product code in A
        /// and the barcode in B.
        /// </summary>
        internal void ImportazioneFileArticoli909()
        {
            string[] file = Varie.SceltaFile($@"\\{InfoGlobali.NomeServer}\{InfoGlobali.NomeCartellaCondivisa}\StampeExport\", "xls");
            if (file == null)
                return;
            string pathfile = file[0];

            System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Wait;
            FunzioniExcel funzioniExcel = new FunzioniExcel(pathfile);

            string a = string.Empty;
            string b = string.Empty;
            // Starting at 1 means the first row read is row 2, so row 1 is left as a header.
            int i = 1;
            while (true)
            {
                i++;
                a = $"A{i}";
                b = $"B{i}";

                object[,] oggettodati = funzioniExcel.LeggiCelle(a, b);
                if (oggettodati[1, 1] == null)
                    break;
                // A row with a code but no barcode is skipped, and later rows are still read.
                if (oggettodati[1, 2] == null)
                    continue;

                string codice = funzioniExcel.LeggiCella($"A{i}").ToString().Trim();
                string barcode = funzioniExcel.LeggiCella($"B{i}").ToString().Trim();

                var articolo = this.ListaArticoli.FirstOrDefault(x=>x.Codice == codice);
                if (articolo != null && !string.IsNullOrEmpty(barcode))
                {
                    // A barcode already in ElencoBarCode for the same product is not added again.
                    // The same barcode on a different product still passes this check.
                    if (this.ElencoBarCode.FirstOrDefault(x => x.IdArticolo == articolo.Id && x.CodiceBarCode == barcode) == null)
                    {
                        Model.Articolibarcode bc = new Model.Articolibarcode();
                        bc.IdArticolo = articolo.Id;

                        // The type comes only from the length: 13 characters give type 13 and any
                        // other length gives type 8. For example, a 12-digit code is stored as
                        // type 8.
                        if (barcode.Length == 13)
                            bc.TipoBarCode = "13";
                        else
                            bc.TipoBarCode = "8";
                        bc.BarCode = barcode;
                        provider.AggiornaBarcode(bc);

                    }
                }
            }
            funzioniExcel.Close();
            System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Arrow;

            CaricaArticoli(this.TipoRicercaAnagrafica.Codice);
            System.Windows.MessageBox.Show("Acquisizione terminata! " + (i - 1).ToString());
        }



        /// <summary>
        /// Creates or updates products from a sheet with code in A, description in B, producer code
        /// in C, group description in D, zone description in F and sale price in G. Column E is not
        /// read, and row 1 is skipped as a header.
        /// </summary>
        internal void ImportazioneFileArticoli1001()
        {
            string[] file = Varie.SceltaFile($@"\\{InfoGlobali.NomeServer}\{InfoGlobali.NomeCartellaCondivisa}\StampeExport\", "xls");
            if (file == null) 
                return;
            string pathfile = file[0];

            System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Wait;
            FunzioniExcel funzioniExcel = new FunzioniExcel(pathfile);

            string codice = string.Empty;
            int? idproduttore = null;
            string descrizione = string.Empty;
            int idum = 0;
            string codiva = null;
            string grumer = null;
            int? idgrumer = null;
            decimal prezzo = 0;
            string codicearea = string.Empty;
            string area = string.Empty;

            string a = string.Empty;
            string b = string.Empty;
            int i = 1;
            while (true)
            {
                i++;
                a = $"A{i}";
                b = $"G{i}";
                object[,] oggettodati = funzioniExcel.LeggiCelle(a, b);
                // The import stops at the first row missing either the code or the description.
                if (oggettodati[1, 1] == null || oggettodati[1, 2] == null)
                    break;

                codice = oggettodati[1, 1].ToString().Trim();
                descrizione = oggettodati[1, 2].ToString().Trim();

                // Reset on every row so a producer from the previous row is not carried over.
                idproduttore = null;
                if (oggettodati[1, 3] != null)
                {
                    string produttore = oggettodati[1, 3].ToString().Trim();
                    // The producer code must exist in ListaProduttori, because First throws when
                    // nothing matches. The short Id is widened to int?.
                    short? xx = this.ListaProduttori.First(x => x.Codice == produttore).Id;
                    int? yy = xx == null ? null : (int)xx;
                    idproduttore = yy;
                }

                // Every product gets the unit whose code is PZ, whatever the sheet says.
                idum= ListaUnitaMisure.FirstOrDefault(x => x.Codice == "PZ").Id;
                idgrumer = null;
                if(oggettodati[1, 4] != null)
                {
                    // Groups are matched on trimmed, upper-cased description, so " food " matches
                    // "FOOD". When nothing matches, idgrumer stays null.
                    grumer = oggettodati[1, 4].ToString().TrimEnd();
                    if(this.ListaGruppiMerceologici.FirstOrDefault(x => x.Descrizione.Trim().ToUpper() == grumer.Trim().ToUpper()) != null)
                        idgrumer = this.ListaGruppiMerceologici.FirstOrDefault(x => x.Descrizione.Trim().ToUpper() == grumer.Trim().ToUpper()).Id;

                }
                codicearea = null;
                if (oggettodati[1, 6] != null)
                {
                    area = oggettodati[1, 6].ToString().TrimEnd();
                    // Areas are matched on their description, and only areas that have a code are
                    // considered. The area's code, not bridator description, is what gets stored.
                    if (this.ListaZone.FirstOrDefault(x => x.Codice!=null && x.Descrizione.Trim().ToUpper() == area.Trim().ToUpper()) != null)
                        codicearea = this.ListaZone.FirstOrDefault(x => x.Codice != null && x.Descrizione.Trim().ToUpper() == area.Trim().ToUpper()).Codice;

                }
                // The VAT code is fixed at 22 for every row.
                codiva = "22";
                // Column G, when present, is parsed with Convert.ToDecimal, which follows the
                // current culture's number format.
                if (oggettodati[1, 7] != null)
                    prezzo = System.Convert.ToDecimal(oggettodati[1, 7].ToString());


                Articoli.Model.Articoli articolo = new Articoli.Model.Articoli();
                Articoli.Model.ListaArticoli lista = new Articoli.Model.ListaArticoli();
                // When the row names a producer, an existing product must match both code and
                // producer. Otherwise the code alone decides.
                if (!idproduttore.IsNullOrZero())
                    lista = this.ListaArticoli.FirstOrDefault(x => x.Codice == codice && x.IdProduttore == idproduttore);
                else
                    lista = this.ListaArticoli.FirstOrDefault(x => x.Codice == codice);

                if (lista == null)
                    {
                    articolo = new Articoli.Model.Articoli() { ListaBarcode = new System.Collections.ObjectModel.ObservableCollection<Model.Articolibarcode>(), ListaClifor = new System.Collections.ObjectModel.ObservableCollection<Model.Articoliclifor>(), ListaDistintaBase = new System.Collections.ObjectModel.ObservableCollection<LibreriaMagazzino.Model.DistintaBase>(), ListaSostitutivi = new System.Collections.ObjectModel.ObservableCollection<Model.Articolisostitutivi>(), ListaTaglie = new System.Collections.ObjectModel.ObservableCollection<Model.Articolitaglie>(), ListaUm = new System.Collections.ObjectModel.ObservableCollection<Model.Articoliunitamisure>() };
                }
                else 
                { 
                    // An existing product is reloaded in full, and bridator stored code is kept in
                    // place of the sheet's text.
                    articolo= LeggiArticolo(lista.Id); 
                    codice = articolo.Codice;
                }

                
                // For a reloaded product these assignments overwrite what LeggiArticolo returned.
                // Producer, group, area and price change only when the row supplies a value, so
                // empty cells keep the stored values.
                articolo.Codice = codice;
                 if(!idproduttore.IsNullOrZero())
                    articolo.IdProduttore =(short?) idproduttore;
                // Descriptions are cut to 100 characters. For example, a 130-character text keeps
                // bridator first 100.
                if (descrizione.Length > 100)
                    articolo.Descrizione = descrizione.Substring(0, 100);
                else
                    articolo.Descrizione = descrizione;
                articolo.IdUnitaMisura = idum;
                articolo.CodiceIva = codiva;
                if (!idgrumer.IsNullOrZero())
                    articolo.IdGruppoMerce = idgrumer;
                if(!string.IsNullOrEmpty(codicearea))
                    articolo.AreaGeografica = codicearea;
                if(prezzo!=0)
                    articolo.PrezzoVendita= prezzo;
                // The same call saves both new products and reloaded ones.
                provider.Aggiorna(articolo);
            }
            i++;
            funzioniExcel.Close();
            System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Arrow;
            CaricaArticoli(this.TipoRicercaAnagrafica.Codice);

            System.Windows.MessageBox.Show("Acquisizione terminata! " + (i - 1).ToString());
        }



        /// <summary>
        /// Runs three imports in sequence, each with bridator own file choice. The user can cancel any
        /// of them and the others still run: products from an xls file, then barcodes from an xls
        /// file, then purchase price lists from an XML report export.
        /// </summary>
        internal void ImportazioneFileArticoli1075()
        {
            // These working values are shared by all three phases below, and each phase reassigns
            // the ones it uses.
            string pathfile = string.Empty;
            string codice = string.Empty;
            string descrizione = string.Empty;
            string descrreg = string.Empty;
            string barcode = string.Empty;
            string tipobarcode = string.Empty;
            string um = string.Empty;
            int idum = 0;
            string? codiva = null;
            decimal? prezzo = null;
            string lisacq = string.Empty;
            int i = 0;

            string a = string.Empty;
            string b = string.Empty;

            string[] file = new string[1];
            // Each phase opens its own file choice. A null result skips only that phase, and the
            // next one still runs.
            file = Varie.SceltaFile($@"C:\Users\utente\Desktop\Cliente", "xls");
            if (file != null)
            {
                pathfile = file[0];

                System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Wait;
                FunzioniExcel funzioniExcel = new FunzioniExcel(pathfile);

                // Row 1 is treated as a header, so the first row read is row 2.
                i = 1;
                while (true)
                {
                    i++;
                    a = $"A{i}";
                    b = $"I{i}";
                    object[,] oggettodati = funzioniExcel.LeggiCelle(a, b);
                    if (oggettodati[1, 1] == null )
                        break;

                    // Column A joins code and description with dashes: "ab12 - Bolt" gives code
                    // AB12 and description BOLT. With more dashes, only the text between the first
                    // two is kept. A cell without any dash has no second part, so the indexing
                    // throws.
                    string[] arr = oggettodati[1, 1].ToString().Trim().Split("-");
                    codice = arr[0].Trim().ToUpper();
                    descrizione = arr[1].Trim().ToUpper();
                    // Column B, when present, supplies the cash register description.
                    if(oggettodati[1, 2] != null)
                        descrreg = oggettodati[1, 2].ToString().Trim().ToUpper();

                    // Column D gives the unit code, which must exist in ListaUnitaMisure. An
                    // unknown unit is shown and ends the whole product phase, leaving later rows
                    // unread.
                    um = oggettodati[1, 4].ToString().Trim().ToUpper();
                    if (this.ListaUnitaMisure.FirstOrDefault(x => x.Codice == um) == null)
                    {
                        System.Windows.MessageBox.Show("UM:" + um);
                        break;
                    }
                    idum = ListaUnitaMisure.First(x => x.Codice == um).Id;
                    codiva = oggettodati[1, 9].ToString().Trim().Split("-")[0].Trim().ToUpper();
                    if (this.ListaCodiciIva.FirstOrDefault(x => x.Codice == codiva) == null)
                    {
                        System.Windows.MessageBox.Show("codiva:" + oggettodati[1, 9].ToString().Trim());
                        break;
                    }

                    Articoli.Model.Articoli art = new Articoli.Model.Articoli();
                    // Products are looked up by code only. A match is reloaded in full, and its
                    // stored code replaces the sheet text.
                    Articoli.Model.ListaArticoli lista = this.ListaArticoli.FirstOrDefault(x => x.Codice == codice);
                    if (lista == null)
                    {
                        art = new Articoli.Model.Articoli() { ListaBarcode = new System.Collections.ObjectModel.ObservableCollection<Model.Articolibarcode>(), ListaClifor = new System.Collections.ObjectModel.ObservableCollection<Model.Articoliclifor>(), ListaDistintaBase = new System.Collections.ObjectModel.ObservableCollection<LibreriaMagazzino.Model.DistintaBase>(), ListaSostitutivi = new System.Collections.ObjectModel.ObservableCollection<Model.Articolisostitutivi>(), ListaTaglie = new System.Collections.ObjectModel.ObservableCollection<Model.Articolitaglie>(), ListaUm = new System.Collections.ObjectModel.ObservableCollection<Model.Articoliunitamisure>() };
                    }
                    else
                    {
                        art = LeggiArticolo(lista.Id);
                        codice = art.Codice;
                    }

                    art.Codice = codice;
                    // The description is capped at 100 characters and the register description at
                    // 25, so a 40-character register text keeps its first 25.
                    if (descrizione.Length > 100)
                        art.Descrizione = descrizione.Substring(0, 100);
                    else
                        art.Descrizione = descrizione;
                    if (!string.IsNullOrEmpty(descrreg) && descrreg.Length > 25) 
                        descrreg= descrreg.Substring(0, 25);
                    art.DescrizioneRegistratoreCassa = descrreg;
                    art.IdUnitaMisura = idum;
                    art.CodiceIva = codiva;
                    // Saves each row before the next is read. A break from an unknown unit or VAT
                    // code therefore keeps the rows already saved.
                    provider.Aggiorna(art);
                }
                funzioniExcel.Close();
                System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Arrow;
                CaricaArticoli(this.TipoRicercaAnagrafica.Codice);

                System.Windows.MessageBox.Show("Acquisizione articoli terminata! " + (i - 1).ToString());
            }

            // Barcode phase: the sheet holds the product code in A (the text before the first
            // dash), the barcode in B and the barcode type in C. It stops at the first row missing
            // A or B.
            file = Varie.SceltaFile($@"C:\Users\utente\Desktop\Cliente", "xls");
            if (file != null)
            {
                pathfile = file[0];

                System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Wait;
                FunzioniExcel funzioniExcel = new FunzioniExcel(pathfile);

                i = 1;
                while (true)
                {
                    i++;
                    a = $"A{i}";
                    b = $"C{i}";
                    object[,] oggettodati = funzioniExcel.LeggiCelle(a, b);
                    if (oggettodati[1, 1] == null || oggettodati[1, 2] == null)
                        break;

                    codice = oggettodati[1, 1].ToString().Trim().Split("-")[0].Trim().ToUpper();

                    var articolo = this.ListaArticoli.FirstOrDefault(x => x.Codice == codice);
                    if (articolo != null)
                    {
                        // The product is reloaded so its own barcode list can be checked for
                        // duplicates.
                        Articoli.Model.Articoli art = LeggiArticolo(articolo.Id);
                        barcode = oggettodati[1, 2].ToString().Trim();
                        // A 12-character barcode gets a leading zero, so 123456789012 becomes
                        // 0123456789012 before both the duplicate check and the save.
                        if(barcode.Length == 12)
                            barcode = "0" + barcode;
                        // Duplicates are checked against the reloaded product's ListaBarcode, not
                        // against ElencoBarCode.
                        if(art.ListaBarcode.FirstOrDefault(x=>x.BarCode == barcode) == null)
                        {
                            tipobarcode= oggettodati[1, 3].ToString().Trim();
                            // Barcodes longer than 20 characters are skipped.
                            if (barcode.Length <= 20)
                            {
                                Articoli.Model.Articolibarcode barcodeart = new Model.Articolibarcode();
                                barcodeart.IdArticolo = art.Id;
                                // The text EAN 13 maps to type 13, EAN 8 maps to type 8, and any
                                // other text maps to type 39.
                                if (tipobarcode == "EAN 13")
                                    barcodeart.TipoBarCode = "13";
                                else if (tipobarcode == "EAN 8")
                                    barcodeart.TipoBarCode = "8";
                                else
                                    barcodeart.TipoBarCode = "39";

                                barcodeart.BarCode = barcode;
                                provider.AggiornaBarcode(barcodeart);
                            }
                        }
                    }
                }
                funzioniExcel.Close();
                System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Arrow;
                CaricaArticoli(this.TipoRicercaAnagrafica.Codice);

                System.Windows.MessageBox.Show("Acquisizione barcode terminata! " + (i - 1).ToString());
            }

            // Price list phase: reads an XML report export and sends each article code and
            // purchase price to provider.InserisciListino, under the price list named in the same
            // section.
            file = Varie.SceltaFile($@"C:\Users\utente\Desktop\Cliente", "xml");
            if (file != null)
            {
                pathfile = file[0];

                System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Wait;
                var doc = new System.Xml.XmlDocument();
                doc.Load(pathfile);
                // Buffers of 10000 slots hold the code and price pairs collected since the last
                // price list name was seen. i counts the filled slots.
                string[] codarticolo = new string[10000];
                decimal[] prezzarticolo = new decimal[10000];
                i = 0;
                // contatore sums the values InserisciListino returns across all lists and is shown
                // at the end.
                int contatore = 0;
                // The walk goes down through CrystalReport, Group, GroupHeader and Section. Within
                // each such Section, a Subreport carries the article rows and a Field carries the
                // price list name.
                foreach (System.Xml.XmlNode node1 in doc)
                {
                    if (node1.Name == "CrystalReport")
                    {
                        foreach (System.Xml.XmlElement node2 in node1.ChildNodes)
                        {
                            if (node2.Name == "Group")
                            {
                                foreach (System.Xml.XmlElement node3 in node2.ChildNodes)
                                {
                                    if (node3.Name == "GroupHeader")
                                    {
                                        foreach (System.Xml.XmlElement node4 in node3.ChildNodes)
                                        {
                                            if (node4.Name == "Section")
                                            {
                                                // Cleared for each outer Section.
                                                lisacq = string.Empty;
                                                foreach (System.Xml.XmlElement node5 in node4.ChildNodes)
                                                {
                                                    if (node5.Name == "Subreport")
                                                    {
                                                        foreach (System.Xml.XmlElement node6 in node5.ChildNodes)
                                                        {
                                                            if (node6.Name == "Group")
                                                            {
                                                                foreach (System.Xml.XmlElement node7 in node6.ChildNodes)
                                                                {
                                                                    if (node7.Name == "Group")
                                                                    {
                                                                        foreach (System.Xml.XmlElement node8 in node7.ChildNodes)
                                                                        {
                                                                            if (node8.Name == "Group")
                                                                            {

                                                                                // Only groups whose Level attribute is 3 are
                                                                                // searched for article rows.
                                                                                bool xx = false;
                                                                                foreach (System.Xml.XmlAttribute attr6 in node8.Attributes)
                                                                                {
                                                                                    if (attr6.Name == "Level" && attr6.Value == "3")
                                                                                        xx = true;
                                                                                }
                                                                                if (xx)
                                                                                {
                                                                                    foreach (System.Xml.XmlElement node9 in node8.ChildNodes)
                                                                                    {
                                                                                        if (node9.Name == "GroupHeader")
                                                                                        {
                                                                                            foreach (System.Xml.XmlElement node10 in node9.ChildNodes)
                                                                                            {
                                                                                                if (node10.Name == "Section")
                                                                                                {
                                                                                                    // Code and price are cleared for each row Section,
                                                                                                    // so a field missing from one row does not reuse the
                                                                                                    // previous row's value.
                                                                                                    codice = string.Empty;
                                                                                                    prezzo = null;
                                                                                                    foreach (System.Xml.XmlElement node11 in node10.ChildNodes)
                                                                                                    {
                                                                                                        if (node11.Name == "Field")
                                                                                                        {
                                                                                                            foreach (System.Xml.XmlAttribute attr1 in node11.Attributes)
                                                                                                            {

                                                                                                                // The RPTArticolo1 field carries the article. The
                                                                                                                // text before its first dash is kept as the code.
                                                                                                                if (attr1.Name == "Name" && attr1.Value == "RPTArticolo1")
                                                                                                                {
                                                                                                                    foreach (System.Xml.XmlElement node12 in node11.ChildNodes)
                                                                                                                    {
                                                                                                                        if (node12.Name == "FormattedValue")
                                                                                                                            codice = node12.InnerText.Split("-")[0].Trim();
                                                                                                                    }
                                                                                                                }
                                                                                                                // The RPTPrezzoValuta1 field carries the price,
                                                                                                                // parsed with Convert.ToDecimal in the current
                                                                                                                // culture.
                                                                                                                if (attr1.Name == "Name" && attr1.Value == "RPTPrezzoValuta1")
                                                                                                                {
                                                                                                                    foreach (System.Xml.XmlElement node12 in node11.ChildNodes)
                                                                                                                    {
                                                                                                                        if (node12.Name == "FormattedValue")
                                                                                                                            prezzo = System.Convert.ToDecimal(node12.InnerText);
                                                                                                                    }
                                                                                                                }
                                                                                                            }
                                                                                                        }
                                                                                                    }
                                                                                                    // Only rows with both a code and a non-zero price
                                                                                                    // are buffered.
                                                                                                    if (!string.IsNullOrEmpty(codice) && !prezzo.IsNullOrZero())
                                                                                                    {
                                                                                                        codarticolo[i] = codice;
                                                                                                        prezzarticolo[i] = prezzo.Value;
                                                                                                        i++;
                                                                                                    }
                                                                                                }
                                                                                            }
                                                                                        }
                                                                                    }
                                                                                }

                                                                            }
                                                                        }
                                                                    }
                                                                }
                                                            }
                                                        }

                                                    }

                                                    // Order inside the Section matters: every pair
                                                    // buffered before this field is reached is assigned
                                                    // to the list named by RPTListino5.
                                                    if (node5.Name == "Field")
                                                    {
                                                        foreach (System.Xml.XmlAttribute attr3 in node5.Attributes)
                                                        {
                                                            if (attr3.Name == "Name" && attr3.Value == "RPTListino5")
                                                            {
                                                                foreach (System.Xml.XmlElement node6 in node5.ChildNodes)
                                                                {
                                                                    if (node6.Name == "FormattedValue")
                                                                    {
                                                                        lisacq = node6.InnerText.Trim();
                                                                        // Each buffered pair is inserted under this list
                                                                        // name. The buffers and the count are then cleared,
                                                                        // so the next Section starts empty.
                                                                        for (int k = 0; k < i; k++)
                                                                        {
                                                                            contatore += provider.InserisciListino(lisacq, codarticolo[k], prezzarticolo[k]);
                                                                        }
                                                                        lisacq = string.Empty;
                                                                        codarticolo = new string[10000];
                                                                        prezzarticolo = new decimal[10000];
                                                                        i = 0;
                                                                    }
                                                                }
                                                            }
                                                        }

                                                    }
                                                }


                                            }
                                        }
                                    }
                                }
                            }
                        }
                    }
                }

                // This phase has no workbook to close, so only the cursor is restored before the
                // products are reloaded.
                System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Arrow;
                CaricaArticoli(this.TipoRicercaAnagrafica.Codice);

                System.Windows.MessageBox.Show("Acquisizione listino terminata! " + contatore.ToString());
            
            }
        }
    }
}
