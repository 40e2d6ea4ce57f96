/*
 * Moves article records between the current company's catalogue and outside files. ExportArticoli
 * opens a selection dialog and then, depending on the ExportImport mode, either writes the
 * selected articles to a shared XML file or reads that file back and saves each article whose code
 * is new. Producer, goods group and unit travel as codes or descriptions rather than Ids. The two
 * spreadsheet routines read rows of an Excel workbook through FunzioniExcel, create missing units,
 * producers and groups as they go, add them to the in-memory lists so later rows reuse them, and
 * save each article through provider. All three routines depend on ListaUnitaMisure,
 * ListaProduttori and ListaGruppiMerceologici being loaded first.
 */
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using Libreria;
using LibreriaMagazzino.Model;
using System.Windows.Input;
using System.Windows;
using System.Windows.Data;
using Articoli.Model;
using System.Linq;
using System.Xml.Serialization;
using System.IO;
using System.Xml;
using Articoli.DataAccess;
using GestioneAnagrafica;
using Agentiprovvigioni = Articoli.Model.Agentiprovvigioni;
using Agenti = Articoli.Model.Agenti;
using Articoliunitamisure = Articoli.Model.Articoliunitamisure;
using ListaArticoli = Articoli.Model.ListaArticoli;

namespace Articoli.VVModel
{
   public partial class ArticoliVVM : INotifyPropertyChanged
   {
      /// <summary>
      /// Runs both directions of the XML exchange. The dialog decides the direction and the
      /// selection, a confirmation follows, and then one branch of the switch does the work.
      /// </summary>
      internal void ExportArticoli()
      {
         // The wrapper list is rebuilt on every call, so selection flags from an earlier run start
         // cleared.
         ListaArticoliAccorpabili = new ObservableCollection<ArticoliAccorpabili>();
         foreach (ListaArticoli item in ListaArticoli)
         {
            ListaArticoliAccorpabili.Add(new ArticoliAccorpabili(item));
         }


         // The dialog works on this default view, with its filter preset to the current article
         // filter.
         ListaArticoliAccorpabiliView = CollectionViewSource.GetDefaultView(ListaArticoliAccorpabili);
         this.FiltroArticoliAccorpabili = FiltroArticolo;
         WPFArticoliExport wpfop = new WPFArticoliExport(this);
         // ShowDialog blocks until the window closes. ExportImport and each Selezionato flag are
         // read only after it returns.
         wpfop.ShowDialog();

         // An export with no article selected ends silently. An import goes on whatever is
         // selected, because it ignores the selection.
         if (ListaArticoliAccorpabili.Count(x => x.Selezionato == true) == 0 && ExportImport == "E")
            return;

         // Cancel ends here, before the wait cursor is set.
         if (MessageBox.Show("Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.OKCancel, MessageBoxImage.Question, MessageBoxResult.OK) == MessageBoxResult.Cancel)
            return;
         Mouse.OverrideCursor = Cursors.Wait;


         ObservableCollection<ExportArticoli> ListaExp = new ObservableCollection<ExportArticoli>();
         // Export and import use this single UNC path, so an import reads whatever the last export
         // wrote. For example, server SRV and share Dati give
         // \\SRV\Dati\StampeExport\esportaarticoli.xml.
         String pathfileexp = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\StampeExport\" + "esportaarticoli.xml";

         FileArticolixml fileart = new FileArticolixml();

         // "E" exports and "I" imports. Any other value runs neither branch and only resets the
         // cursor.
         switch (ExportImport)
         {
            case "E":
               foreach(ArticoliAccorpabili item in ListaArticoliAccorpabili.Where(x => x.Selezionato == true))
               {
                  // The full article is read again by Id and passed to CopiaProprieta with a new
                  // export record. The three lookups below then set the producer, group and unit
                  // fields on that record.
                  Articoli.Model.Articoli artexp = LeggiArticolo(item.Id);
                  ExportArticoli newrec = new ExportArticoli();
                  GestioneDB.CopiaProprieta<Articoli.Model.Articoli, ExportArticoli>(artexp, newrec);
                  // Producer, unit and group are written as code or description, never as Id, so
                  // the importing side can map them to bridator own records. First throws if an Id is
                  // missing from the loaded lists.
                  if (!artexp.IdProduttore.IsNullOrZero())
                     newrec.Produttore = this.ListaProduttori.First(x => (int?)x.Id == artexp.IdProduttore).Codice;
                  if (!artexp.IdGruppoMerce.IsNullOrZero())
                     newrec.GruppoMerce = this.ListaGruppiMerceologici.First(x => x.Id == artexp.IdGruppoMerce).Descrizione;
                  if (!artexp.IdUnitaMisura.IsNullOrZero())
                     newrec.UM = this.ListaUnitaMisure.First(X => X.Id == artexp.IdUnitaMisura).Codice;
                  ListaExp.Add(newrec);
               }
               // Only the records built in this loop go into the file. The serializer is built
               // from the runtime type of the wrapper.
               fileart.ListaArticoli = new ObservableCollection<ExportArticoli>(ListaExp);
               XmlSerializer xmlSerializer = new XmlSerializer(fileart.GetType());
               // StreamWriter with a path alone creates the file or overwrites it, so each export
               // replaces the previous file rather than adding to it.
               StreamWriter writer = new StreamWriter(pathfileexp);
               xmlSerializer.Serialize(writer, fileart);
               writer.Close();

               MessageBox.Show("Esportazione effettuata", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
               break;
            case "I":
               // Outside debug mode the import needs the password dialog to return true. Closing
               // or cancelling it ends the method.
               if (!InfoGlobali.ModalitaDebug)
               {
                  GestioneAnagrafica.WPFInputPassword wininp = new GestioneAnagrafica.WPFInputPassword("", "RD");
                  wininp.ShowDialog();
                  if (wininp.DialogResult != true)
                     return;
               }
               fileart.ListaArticoli = new ObservableCollection<ExportArticoli>();

               // A missing export file ends the import with no message.
               if (!File.Exists(pathfileexp)) 
                  return;

               XmlSerializer xmlSerialized = new XmlSerializer(typeof(FileArticolixml));
               FileStream fs = new FileStream(pathfileexp, FileMode.Open);
               // Prohibiting DTD processing makes the reader raise an XmlException on a file that
               // contains a DTD, instead of processing it.
               XmlReader reader = new XmlTextReader(fs) { DtdProcessing = DtdProcessing.Prohibit };

               fileart = (FileArticolixml)xmlSerialized.Deserialize(reader);
               fs.Close();

               ListaExp = fileart.ListaArticoli;

               foreach (ExportArticoli item in ListaExp)
               {
                  // An article whose code already exists in ElencoArticoli is skipped, never
                  // overwritten. For example, a file holding codes A1 and B2 with A1 already
                  // present saves only B2.
                  if (ElencoArticoli.FirstOrDefault(X => X.Codice == item.Codice) != null)
                  {
                     continue;
                  }
                  // All six child lists start empty, so an imported article is saved with none of
                  // the related rows the source article had.
                  Articoli.Model.Articoli artnew = new Articoli.Model.Articoli();
                  artnew.ListaBarcode = new ObservableCollection<Articolibarcode>();
                  artnew.ListaClifor = new ObservableCollection<Articoliclifor>();
                  artnew.ListaDistintaBase = new ObservableCollection<LibreriaMagazzino.Model.DistintaBase>();
                  artnew.ListaSostitutivi = new ObservableCollection<Articolisostitutivi>();
                  artnew.ListaTaglie = new ObservableCollection<Articolitaglie>();
                  artnew.ListaUm = new ObservableCollection<Articoliunitamisure>();
                  GestioneDB.CopiaProprieta<ExportArticoli, Articoli.Model.Articoli>(item, artnew);
                  // Every imported article goes to the current company, whichever company exported
                  // it. Nullable.Value throws if no current company is set.
                  artnew.IdAziende = InfoGlobali.IdAziendaCorrente.Value;
                  // The reverse mapping matches producer and unit by code and the group by
                  // description. First throws when the receiving side has no match, which stops
                  // the loop and leaves the articles already saved in place.
                  if(!string.IsNullOrEmpty(item.Produttore))
                     artnew.IdProduttore = this.ListaProduttori.First(x => x.Codice == item.Produttore).Id;
                  if (!string.IsNullOrEmpty(item.GruppoMerce))
                     artnew.IdGruppoMerce = this.ListaGruppiMerceologici.First(x => x.Descrizione == item.GruppoMerce).Id;
                  if (!string.IsNullOrEmpty(item.UM))
                     artnew.IdUnitaMisura = this.ListaUnitaMisure.First(x => x.Codice == item.UM).Id;

                  // Each article is saved on its own as the loop reaches it. Nothing is collected
                  // for a single final save.
                  provider.Aggiorna(artnew);
               }
               // Reloads the article list by code so the imported articles appear.
               CaricaArticoli(TipoRicercaAnagrafica.Codice);
               break;
         }
         Mouse.OverrideCursor = Cursors.Arrow;
      }


      /// <summary>
      /// Reads the sheet in cycles of four rows counted by conta2, while conta holds the sheet row
      /// number. Row 1 of a cycle clears the fields, row 2 gives code (A) and description (F), row
      /// 3 is skipped, and row 4 gives the unit (M) and column Q and then saves the article.
      /// </summary>
      internal void ImportazioneFileArticoli895()
      {
         Mouse.OverrideCursor = Cursors.Wait;
         FunzioniExcel fileexcel = new FunzioniExcel(@"G:\aa");

         object valore = null;
         string codice = string.Empty;
         string des = string.Empty;
         int? codiceum;
         codiceum = null;
         string barcode = null;
         int conta = 0;
         int conta2 = 0;
         // Example: rows 1 to 4 make the first article, with its code from A2 and its unit from
         // M4. Row 5 then starts the next cycle, because conta2 goes back to 0.
         while (true)
         {
            conta++;
            conta2++;
            switch (conta2)
            {
               case 1:
                  codice = string.Empty;
                  des = string.Empty;
                  codiceum = null;
                  barcode = null;
                  break;
               case 2:
                  valore = fileexcel.LeggiCella(@"A" + conta.ToString());
                  codice = valore.ToString().TrimEnd();
                  valore = fileexcel.LeggiCella(@"F" + conta.ToString());
                  if (valore != null)
                     des = valore.ToString().TrimEnd();
                  if (!string.IsNullOrEmpty(codice) && string.IsNullOrEmpty(des))
                  {
                     break;
                  }
                  break;
               case 3:
                  break;
               case 4:
                  string codiceum2 = string.Empty;
                  // An empty M cell means the unit code "PZ".
                  valore = fileexcel.LeggiCella(@"M" + conta.ToString());
                  if (valore != null)
                     codiceum2 = valore.ToString().TrimEnd();
                  else
                     codiceum2 = "PZ";

                  // Unit codes are matched by exact, case-sensitive comparison on Codice.
                  if (ListaUnitaMisure.FirstOrDefault(x => x.Codice == codiceum2) != null)
                  {
                     codiceum = ListaUnitaMisure.FirstOrDefault(x => x.Codice == codiceum2).Id;
                  }
                  else
                  {
                     Unitamisure unum = new Unitamisure();
                     unum.Codice = codiceum2;
                     unum.Descrizione = codiceum2;
                     unum.TipoMisura = "PEZZI";
                     unum.NumeroMisure = 1;
                     // The unit is saved before bridator Id is read and is added to the list, so later
                     // rows with the same code reuse it instead of creating another.
                     this.provider.AggiornaUm(unum);
                     ListaUnitaMisure.Add(unum);
                     codiceum = unum.Id;
                  }
                  // The Q value is trimmed at both ends, while code and description are trimmed
                  // only at the end.
                  valore = fileexcel.LeggiCella(@"Q" + conta.ToString());
                  if (valore != null)
                     barcode = valore.ToString().Trim();


                  Articoli.Model.Articoli artnew = new Articoli.Model.Articoli();
                  ListaArticoli artesistente = new ListaArticoli();
                  // When the code is already in ListaArticoli, the full stored article is read and
                  // updated. Otherwise a new article with empty child lists is built.
                  artesistente = ListaArticoli.FirstOrDefault(x => x.Codice == codice);
                  if (artesistente == null)
                  {
                     artnew = new Articoli.Model.Articoli();
                     artnew.ListaBarcode = new ObservableCollection<Articolibarcode>();
                     artnew.ListaClifor = new ObservableCollection<Articoliclifor>();
                     artnew.ListaDistintaBase = new ObservableCollection<LibreriaMagazzino.Model.DistintaBase>();
                     artnew.ListaSostitutivi = new ObservableCollection<Articolisostitutivi>();
                     artnew.ListaTaglie = new ObservableCollection<Articolitaglie>();
                     artnew.ListaUm = new ObservableCollection<Articoliunitamisure>();
                  }
                  else
                  {
                     artnew = LeggiArticolo(artesistente.Id);
                  }
                  artnew.Codice = codice;
                  // The description is cut to 100 characters. For example, a 130-character text
                  // keeps bridator first 100.
                  if (des.Length > 100)
                     artnew.Descrizione = des.Substring(0, 100);
                  else
                     artnew.Descrizione = des;
                  // Step 4 always sets codiceum, either by lookup or through the newly saved unit,
                  // before it is read here.
                  artnew.IdUnitaMisura = codiceum.Value;
                  // The value read from column Q is stored as CodiceIva.
                  artnew.CodiceIva = barcode;
                  provider.Aggiorna(artnew);
                  // Resetting to 0 means the next increment gives 1, so the next row begins a new
                  // cycle.
                  conta2 = 0;
                  break;
            }
         }
      }

      /// <summary>
      /// Two passes. The first reads columns A to L from row 2 onward into a list of row objects
      /// and closes the workbook. The second turns each row into a saved article, with its unit,
      /// producer, goods group, per-agent commissions and barcode.
      /// </summary>
      internal void ImportazioneFileArticoli9191()
      {
         Mouse.OverrideCursor = Cursors.Wait;
         FunzioniExcel fileexcel = new FunzioniExcel(@"C:\Users\utente\Desktop\Sospesi\Talmeza\PRODOTTI SELEZIONATI.xlsx");
         ObservableCollection<ArticoliTalmeza> listanuovi = new ObservableCollection<ArticoliTalmeza>();
         string primacelle = string.Empty;
         string ultimacella = string.Empty;
         int conta = 1;
         ObservableCollection<Agenti> ListaAgenti = provider.GetAgenti();
         int codiceum = 0;
         int codiceprod = 0;
         int codicegruppo = 0;
         while (true)
         {
            conta++;
            primacelle = @"A" + conta.ToString();
            ultimacella = @"L" + conta.ToString();
            // The returned array is indexed from 1, so [1,1] is column A and [1,12] is column L.
            // Columns C and G are never read.
            object[,] valore = fileexcel.LeggiCelle(primacelle, ultimacella);
            // The first row with an empty A cell ends the reading. Rows below a gap are ignored.
            if (valore[1, 1] == null)
            {
               break;
            }
            ArticoliTalmeza rigoarticolo = new ArticoliTalmeza();
            rigoarticolo.Codice = valore[1, 1].ToString().Trim();
            rigoarticolo.Descrizione = valore[1, 2].ToString().Trim();
            // Columns B, D, E and K are read with no null check, so every row must fill them. D
            // must hold a whole number.
            rigoarticolo.Pezzi = Convert.ToInt32(valore[1, 4].ToString());
            rigoarticolo.UM = valore[1, 5].ToString().Trim();
            if (valore[1, 6] != null && !string.IsNullOrEmpty(valore[1, 6].ToString()))
               rigoarticolo.Gruppo = valore[1, 6].ToString().Trim();
            if (valore[1, 8] != null && !string.IsNullOrEmpty(valore[1, 8].ToString()))
               rigoarticolo.Produttore = valore[1, 8].ToString().Trim();
            if (valore[1, 9] != null && !string.IsNullOrEmpty(valore[1, 9].ToString()))
               rigoarticolo.Sottogruppo = valore[1, 9].ToString().Trim();
            if (valore[1, 10] != null && !string.IsNullOrEmpty(valore[1, 10].ToString()))
               rigoarticolo.Provvigione = Convert.ToDecimal(valore[1, 10].ToString());
            rigoarticolo.CodiceIva = valore[1, 11].ToString().Trim();
            // A tax code of "4" becomes "04". Other codes are kept as written.
            if (rigoarticolo.CodiceIva == "4")
               rigoarticolo.CodiceIva = "04";
            if (valore[1, 12] != null && !string.IsNullOrEmpty(valore[1, 12].ToString()))
               rigoarticolo.BarCode = valore[1, 12].ToString().Trim();

            listanuovi.Add(rigoarticolo);
         }
         // The workbook is closed before any database write. An error while reading rows therefore
         // stops the routine before anything is saved.
         fileexcel.Close();

         codiceum = 0;
         codiceprod = 0;
         codicegruppo = 0;
         foreach (ArticoliTalmeza rigoarticolo in listanuovi)
         {
            Articoli.Model.Articoli art = new Articoli.Model.Articoli();
            art.ListaBarcode = new ObservableCollection<Articolibarcode>();
            art.ListaClifor = new ObservableCollection<Articoliclifor>();
            art.ListaDistintaBase = new ObservableCollection<LibreriaMagazzino.Model.DistintaBase>();
            art.ListaSostitutivi = new ObservableCollection<Articolisostitutivi>();
            art.ListaTaglie = new ObservableCollection<Articolitaglie>();
            art.ListaUm = new ObservableCollection<Articoliunitamisure>();
            art.Codice = rigoarticolo.Codice;
            art.Descrizione = rigoarticolo.Descrizione;
            // The load type is "P" unless Pezzi is non-zero. For example, Pezzi 6 gives type "C"
            // with a load coefficient of 6.
            art.TipoCarico = "P";
            if (!rigoarticolo.Pezzi.IsNullOrZero())
            {
               art.TipoCarico = "C";
               art.CoefficienteCarico = rigoarticolo.Pezzi;
            }
            codiceum = 0;
            if (ListaUnitaMisure.FirstOrDefault(x => x.Codice == rigoarticolo.UM) != null)
            {
               codiceum = ListaUnitaMisure.FirstOrDefault(x => x.Codice == rigoarticolo.UM).Id;
            }
            else
            {
               Unitamisure unum = new Unitamisure();
               unum.Codice = rigoarticolo.UM;
               unum.Descrizione = rigoarticolo.UM;
               unum.TipoMisura = "PEZZI";
               unum.NumeroMisure = 1;
               this.provider.AggiornaUm(unum);
               ListaUnitaMisure.Add(unum);
               codiceum = unum.Id;
            }
            // The unit flagged swDefault is used only when the Id found or created is 0.
            if (codiceum != 0)
               art.IdUnitaMisura = codiceum;
            else
               art.IdUnitaMisura = ListaUnitaMisure.FirstOrDefault(x => x.swDefault == true).Id;

            // Producers are matched by description. A missing producer is created with a two-digit
            // code from a counter that starts at 0 on each run: the first new one gets "01", the
            // second "02", and the hundredth "100".
            codiceprod = 0;
            if (!string.IsNullOrEmpty(rigoarticolo.Produttore))
            {
               if (ListaProduttori.FirstOrDefault(x => x.Descrizione == rigoarticolo.Produttore) != null)
               {
                  codiceprod = ListaProduttori.FirstOrDefault(x => x.Descrizione == rigoarticolo.Produttore).Id.Value;
               }
               else
               {
                  codicegruppo++;
                  Produttori produt = new Produttori();
                  produt.Codice = codicegruppo.ToString("00");
                  produt.Descrizione = rigoarticolo.Produttore;
                  this.provider.AggiornaProduttore(produt);
                  ListaProduttori.Add(produt);
                  codiceprod = produt.Id.Value;
               }
            }
            if (codiceprod != 0)
               art.IdProduttore = (short)codiceprod;

            art.CodiceIva = rigoarticolo.CodiceIva;

            //gruppi
            if (!string.IsNullOrEmpty(rigoarticolo.Gruppo))
            {
               if (ListaGruppiMerceologici.FirstOrDefault(x => x.Descrizione == rigoarticolo.Gruppo) != null)
               {
                  rigoarticolo.IdGruppo = ListaGruppiMerceologici.FirstOrDefault(x => x.Descrizione == rigoarticolo.Gruppo).Id;
               }
               else
               {
                  GruppiMerceologici gruppomerce = new GruppiMerceologici();
                  gruppomerce.Descrizione = rigoarticolo.Gruppo;
                  this.provider.AggiornaGruppo(gruppomerce);
                  ListaGruppiMerceologici.Add(gruppomerce);
                  rigoarticolo.IdGruppo = gruppomerce.Id;
               }
               // If a subgroup with this description exists under another parent, only a message
               // is shown and IdSottogruppo stays unset, so the article falls back to the group. A
               // missing subgroup is created under the group found above.
               if (!string.IsNullOrEmpty(rigoarticolo.Sottogruppo))
               {
                  if (ListaGruppiMerceologici.FirstOrDefault(x => x.Descrizione == rigoarticolo.Sottogruppo) != null)
                  {
                     if (ListaGruppiMerceologici.FirstOrDefault(x => x.Descrizione == rigoarticolo.Sottogruppo && x.IdParent != rigoarticolo.IdGruppo) != null)
                     {
                        MessageBox.Show("Sottogruppo multiplo " + rigoarticolo.Sottogruppo);
                     }
                     else
                     {
                        rigoarticolo.IdSottogruppo = ListaGruppiMerceologici.FirstOrDefault(x => x.Descrizione == rigoarticolo.Sottogruppo).Id;
                     }
                  }
                  else
                  {
                     GruppiMerceologici gruppomerce = new GruppiMerceologici();
                     gruppomerce.Descrizione = rigoarticolo.Sottogruppo;
                     gruppomerce.IdParent = rigoarticolo.IdGruppo;
                     this.provider.AggiornaGruppo(gruppomerce);
                     ListaGruppiMerceologici.Add(gruppomerce);
                     rigoarticolo.IdSottogruppo = gruppomerce.Id;
                  }
               }
               else
               {
                  // A row with a group but no subgroup only warns when that group has children,
                  // and the article still takes the group.
                  if (ListaGruppiMerceologici.FirstOrDefault(x => x.IdParent == rigoarticolo.IdGruppo) != null)
                  {
                     MessageBox.Show("Gruppo con sottogruppi " + rigoarticolo.Gruppo);
                  }
               }
            }

            // The subgroup wins over the group. For example, a group with Id 3 and a subgroup with
            // Id 7 give IdGruppoMerce 7, and with no subgroup it becomes 3.
            if (rigoarticolo.IdSottogruppo != 0)
            {
               art.IdGruppoMerce = rigoarticolo.IdSottogruppo;
            }
            else
            {
               if (rigoarticolo.IdGruppo != 0)
                  art.IdGruppoMerce = rigoarticolo.IdGruppo;
            }
            // The article is saved before its commission and barcode records, because those
            // records take art.Id.
            provider.Aggiorna(art);

            //provvigioni
            if (!rigoarticolo.Provvigione.IsNullOrZero())
            {
               // Each agent gets one "P" record carrying the rate in Aliquota01. For example, a
               // rate of 5 with three agents gives three records.
               foreach (Agenti item in ListaAgenti)
               {
                  Agentiprovvigioni rec = new Agentiprovvigioni();
                  rec.IdAgente = item.Id;
                  rec.IdArticoli = art.Id;
                  rec.TipoProvvigione = "P";
                  rec.Aliquota01 = rigoarticolo.Provvigione.Value;
                  provider.AggiornaProvvigione(rec);

               }
            }
            //barcode
            if (!string.IsNullOrEmpty(rigoarticolo.BarCode))
            {
               if (art.ListaBarcode.FirstOrDefault(x => x.BarCode == rigoarticolo.BarCode) == null)
               {
                  Articolibarcode bar = new Articolibarcode();
                  bar.IdArticolo = art.Id;
                  // A 13-character barcode gets type "13". Any other length gets type "8", so a
                  // 12-character code is also typed "8".
                  if (rigoarticolo.BarCode.Length == 13)
                     bar.TipoBarCode = "13";
                  else
                     bar.TipoBarCode = "8";
                  bar.BarCode = rigoarticolo.BarCode;
                  provider.AggiornaBarcode(bar);
               }
            }
         }
         CaricaArticoli(TipoRicercaAnagrafica.Codice);
         Mouse.OverrideCursor = Cursors.Arrow;
         // conta stops on the first empty row and reading started at row 2, so conta minus 2 is
         // the number of rows read. For example, data in rows 2 to 11 leave conta at 12, and the
         // message shows 10.
         MessageBox.Show("Acquisizione terminata! " + (conta - 2).ToString());
      }
   }
}
