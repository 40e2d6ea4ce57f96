/*
 * Turns a warehouse movement into the detail lines of the first body of an electronic invoice.
 * CorpoMagazzino works in three passes. First it appends or inserts synthetic rows into the
 * movement's own article list: collection and bill charges, exempt advances, discounts, gift and
 * VAT-only counter rows, the significant-goods split and CONAI contributions. It adjusts the
 * matching VAT buckets in ListaMovimentiIva as it goes. Then it counts the rows that will be
 * written, sizes DettaglioLinee from that count and fills one line per written row. Problems are
 * shown in a message box and recorded by clearing swNatura, and only the empty-article case
 * returns early.
 */
#region Using
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using Libreria;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using FatturazioneElettronica.ClasseFE123;
using MessageBox = System.Windows.MessageBox;
using static Libreria.FunzioniNumeriche;
#endregion

namespace FatturazioneElettronica.VVModel
{
   public partial class FatturazioneElettronicaVVM : ZENRELORModel
   {
      
      /// <summary>
      /// The movement is modified in place, so a second call on the same movement appends the
      /// synthetic rows again. fe must already hold a first body whose
      /// DatiGenerali.DatiGeneraliDocumento date is set, because note and unpriced rows read it.
      /// DocumentoFE, ListaLineaVendita and CondizionePagamentoFE are shared state read here.
      /// </summary>
      private void CorpoMagazzino(ClasseFE123.FatturaElettronicaType fe, LibreriaMagazzino.Model.Movimentimagazzino movimento)
      {
         // ans is a sign multiplier. Counter rows and the written prices of "R" and "A" rows are
         // multiplied by it, so an amount of 50 becomes -50.
         int ans = -1;

         // A null or empty article list stops the whole conversion. The message names the document
         // number and date, swNatura is cleared and fe is left untouched.
         if (movimento.ListaMovimentiArticoli == null || movimento.ListaMovimentiArticoli.Count() == 0)
         {
            MessageBox.Show("Documento nr. " + movimento.NumeroDocumento + " del " + movimento.DataDocumento.ToShortDateString()
               + " - Documento senza articoli", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            swNatura = false;
            return;
         }

         // s starts at the highest Rigo among saved rows (Id not 0), and each synthetic row takes
         // the next number: saved rows 1 to 7 give new rows 8, 9, 10. Rows without an Id are
         // ignored when finding the start.
         int s = movimento.ListaMovimentiArticoli.OrderByDescending(dati => dati.Rigo).Where(x => x.Id != 0).FirstOrDefault().Rigo;
         var articol = new LibreriaMagazzino.Model.Movimentimagazzinoarticoli();
         // The two collection-charge fields are summed. A row is added only when the total is
         // nonzero and the payment condition supplies a VAT code for it; otherwise the charge gets
         // no line.
         decimal speseIncasso = ToDecimal(movimento.SpeseIncasso01) + ToDecimal(movimento.SpeseIncasso02);
         if (speseIncasso != 0 && CondizionePagamentoFE != null && !String.IsNullOrEmpty(CondizionePagamentoFE.CodiceIvaIncasso))
         {
            s += 1;
            articol = new LibreriaMagazzino.Model.Movimentimagazzinoarticoli();
            articol.TipoRigo = "E";
            articol.Rigo = s;
            articol.DescrizioneRigo = "Spese incasso";
            // The tiny quantity only marks the row. For "E" rows the written quantity comes from
            // QuantitaImputata or is set to 1.00, and the amount is carried by PrezzoUnitario and
            // TotaleImponibile.
            articol.Quantita = 0.00001m;
            articol.CodiceUM = "PZ";
            articol.PrezzoUnitario = speseIncasso;
            articol.TotaleImponibile = speseIncasso;
            articol.CodiceIva = CondizionePagamentoFE.CodiceIvaIncasso;
            movimento.ListaMovimentiArticoli.Add(articol);
         }
         decimal speseEmissioneEffetti = ToDecimal(movimento.SpeseImponibili01) + ToDecimal(movimento.SpeseImponibili02);
         //spese emissione effetti
         if (speseEmissioneEffetti != 0)
         {
            // The bill-issue charge takes the VAT code of the account row with the highest rate.
            // Missing or zero rates count as 0, and the comparison is >=, so ties go to the later
            // row: rates 10, 22, 22 pick the code of the second 22 row. With no account rows the
            // code stays empty and no row is added.
            string ivaEffetti = string.Empty;
            decimal ivaMax = 0;
            foreach (var itemc in movimento.ListaMovimentiConti)
            {
               decimal? aliquotaIva = null;
               var civa = LibreriaContabilita.DataAccess.ArchiviProvider.GetCodiciIva(itemc.CodiceIva);
               if (civa != null) aliquotaIva = civa.Aliquota;
               if (aliquotaIva.IsNullOrZero()) aliquotaIva = 0;
               if (aliquotaIva >= ivaMax)
               {
                  ivaMax = aliquotaIva.Value;
                  ivaEffetti = itemc.CodiceIva;
               }
            }
            if (!String.IsNullOrEmpty(ivaEffetti))
            {
               s += 1;
               articol = new LibreriaMagazzino.Model.Movimentimagazzinoarticoli();
               articol.TipoRigo = "E";
               articol.Rigo = s;
               articol.DescrizioneRigo = "Spese emissione effetti";
               articol.Quantita = 0.00001m;
               articol.CodiceUM = "PZ";
               articol.PrezzoUnitario = speseEmissioneEffetti;
               articol.TotaleImponibile = speseEmissioneEffetti;
               articol.CodiceIva = ivaEffetti;
               movimento.ListaMovimentiArticoli.Add(articol);
            }
         }

         //spese anticipi con esigibilità
         decimal speseAnticipi = ToDecimal(movimento.SpeseEsente01) + ToDecimal(movimento.SpeseEsente02);
         if (speseAnticipi != 0)
         {
            string ivaAnticipi = string.Empty;
            // First throws when no sales line matches DocumentoFE.IdLineaVenditaAcquisti. The
            // advance row is added only when that line has an IdIvaArt15 code, so without it the
            // exempt advances get no line.
            var lineaVendita = ListaLineaVendita.First(x => x.Id == DocumentoFE.IdLineaVenditaAcquisti);
            if (!string.IsNullOrEmpty(lineaVendita.IdIvaArt15)) ivaAnticipi = lineaVendita.IdIvaArt15;
            if (!String.IsNullOrEmpty(ivaAnticipi))
            {
               s += 1;
               articol = new LibreriaMagazzino.Model.Movimentimagazzinoarticoli();
               articol.TipoRigo = "E";
               articol.Rigo = s;
               articol.DescrizioneRigo = "Spese emissione effetti";
               articol.Quantita = 0.00001m;
               articol.CodiceUM = "PZ";
               articol.PrezzoUnitario = speseAnticipi;
               articol.TotaleImponibile = speseAnticipi;
               articol.CodiceIva = ivaAnticipi;
               movimento.ListaMovimentiArticoli.Add(articol);
            }
         }

         // Discounts on account rows are merged into one negative "Sconto" row per VAT code, found
         // by type "E", description, the "SC" marker and code. For each account row the negated
         // discount is passed to AggiungiValore with the row's current price and total, so a later
         // account row with the same code reuses the existing row.
         foreach (var itemc in movimento.ListaMovimentiConti.Where(x => x.Sconto != 0))
         {
            articol = movimento.ListaMovimentiArticoli.FirstOrDefault(x => x.TipoRigo == "E" && x.DescrizioneRigo == "Sconto" && x.TipoCessazionePrestazione == "SC" && x.CodiceIva == itemc.CodiceIva);
            if (articol == null)
            {
               s += 1;
               articol = new LibreriaMagazzino.Model.Movimentimagazzinoarticoli();
               articol.Rigo = s;
               articol.TipoRigo = "E";
               articol.DescrizioneRigo = "Sconto";
               articol.Quantita = 0.00001m;
               articol.CodiceUM = "PZ";
               articol.TipoCessazionePrestazione = "SC";
               articol.CodiceIva = itemc.CodiceIva;
               movimento.ListaMovimentiArticoli.Add(articol);
            }
            articol.PrezzoUnitario = AggiungiValore(articol.PrezzoUnitario, itemc.Sconto * -1);
            articol.TotaleImponibile = AggiungiValore(articol.TotaleImponibile, itemc.Sconto * -1);

            // For gift account rows (TipoRigoConti "O"), the discount is also taken off the
            // ordinary VAT bucket of that code, and its tax is recomputed. A positive "Sconto su
            // omaggio" row without a VAT code is then added, and the same amount is added to the
            // gift bucket. Example: a Sconto of 5 lowers the ordinary taxable by 5 and raises the
            // gift taxable by 5.
            if (itemc.TipoRigoConti == "O")
            {
               var iva = movimento.ListaMovimentiIva.FirstOrDefault(x => x.TipoRigoIva == null && x.CodiceIva == itemc.CodiceIva);
               // A missing bucket is reported and swNatura cleared, but the loop goes on and the
               // "Sconto su omaggio" row below is still added.
               if (iva == null)
               {
                  MessageBox.Show("Documento nr. " + movimento.NumeroDocumento + " del " + movimento.DataDocumento.ToShortDateString()
               + "Sconto senza IVA", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                  swNatura = false;
               }
               else
               {
                  iva.Imponibile += itemc.Sconto * -1;
                  iva.Imposta = Varie.CalcoloImposta(iva.Imponibile, iva.CodiceIva);
               }

               s += 1;
               articol = new LibreriaMagazzino.Model.Movimentimagazzinoarticoli();
               articol.TipoRigo = "E";
               articol.Rigo = s;
               articol.DescrizioneRigo = "Sconto su omaggio";
               articol.Quantita = 0.00001m;
               articol.CodiceUM = "PZ";
               articol.PrezzoUnitario = itemc.Sconto;
               articol.TotaleImponibile = itemc.Sconto;
               articol.CodiceIva = string.Empty;
               articol.TipoCessazionePrestazione = "SC";
               movimento.ListaMovimentiArticoli.Add(articol);

               iva = movimento.ListaMovimentiIva.FirstOrDefault(x => x.TipoRigoIva == "O" && x.CodiceIva == itemc.CodiceIva);
               if (iva == null)
               {
                  MessageBox.Show("Documento nr. " + movimento.NumeroDocumento + " del " + movimento.DataDocumento.ToShortDateString()
               + " Sconto su omaggio", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                  swNatura = false;
               }
               else
               {
                  iva.Imponibile += itemc.Sconto;
               }
            }
         }
         // The filter is copied into a new collection because Insert below changes
         // ListaMovimentiArticoli during the loop. IndexOf is taken fresh each pass, so each
         // counter row lands directly after bridator own gift article even after earlier inserts shift
         // positions.
         ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinoarticoli> listaArticoli = new ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinoarticoli>(movimento.ListaMovimentiArticoli.Where(x => x.TipoRigo == "O"));
         foreach (var articolo in listaArticoli)
         {
            int ins = movimento.ListaMovimentiArticoli.IndexOf(articolo);
            // The gift's TotaleImponibile is recomputed through CalcoloImponibile before use, so
            // the counter row and the bucket transfer both use the fresh value. Example: a gift of
            // 50 gets a counter row of -50 with an empty VAT code and type AB. The gift bucket
            // loses 50 and the ordinary bucket of the same code gains 50.
            articolo.TotaleImponibile = CalcoloImponibile(articolo, 2);

            s += 1;
            articol = new LibreriaMagazzino.Model.Movimentimagazzinoarticoli();
            articol.TipoRigo = "E";
            articol.Rigo = s;
            articol.DescrizioneRigo = "Omaggio con rivalsa dell IVA ex. art. 2 DPR 633/72";
            articol.Quantita = 0.00001m;
            articol.CodiceUM = "PZ";
            articol.PrezzoUnitario = articolo.TotaleImponibile * ans;
            articol.TotaleImponibile = articolo.TotaleImponibile * ans;
            articol.CodiceIva = string.Empty;
            articol.TipoCessazionePrestazione = "AB";
            movimento.ListaMovimentiArticoli.Insert(ins + 1, articol);

            var iva = movimento.ListaMovimentiIva.FirstOrDefault(x => x.TipoRigoIva == "O" && x.CodiceIva == articolo.CodiceIva);
            // Without a gift bucket, the counter row already inserted stays in the list; only the
            // bucket transfer is skipped.
            if (iva == null)
            {
               MessageBox.Show("Documento nr. " + movimento.NumeroDocumento + " del " + movimento.DataDocumento.ToShortDateString()
                  + " rigo "+ articolo.Rigo.ToString() + " OMAGGIO senza importo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
               swNatura = false;
            }
            else
            {
               // Moves the gift's taxable amount out of the gift VAT bucket (TipoRigoIva "O") into
               // the ordinary bucket (TipoRigoIva null) for the same code. The ordinary bucket is
               // created when absent and bridator tax is recomputed.
               iva.Imponibile += articolo.TotaleImponibile.Value * -1;

               var iva2 = movimento.ListaMovimentiIva.FirstOrDefault(x => x.TipoRigoIva == null && x.CodiceIva == articolo.CodiceIva);
               if (iva2 == null)
               {
                  iva2 = new LibreriaMagazzino.Model.Movimentimagazzinoiva();
                  iva2.IdMovimentiMagazzino = movimento.Id;
                  iva2.CodiceIva = articolo.CodiceIva;
                  movimento.ListaMovimentiIva.Add(iva2);
               }
               iva2.Imponibile += articolo.TotaleImponibile.Value;
               iva2.Imposta = Varie.CalcoloImposta(iva2.Imponibile, iva2.CodiceIva);
            }
         }

         // Same snapshot-and-insert pattern as the gift loop. Each VAT-only article is followed by
         // a negated counter row, and bridator amount moves from the "V" bucket to the ordinary bucket.
         listaArticoli = new ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinoarticoli>(movimento.ListaMovimentiArticoli.Where(x => x.TipoRigo == "V"));
         foreach (var articolo in listaArticoli)
         {
            int ins = movimento.ListaMovimentiArticoli.IndexOf(articolo);
            articolo.TotaleImponibile = CalcoloImponibile(articolo, 2);

            s += 1;
            articol = new LibreriaMagazzino.Model.Movimentimagazzinoarticoli();
            articol.TipoRigo = "E";
            articol.Rigo = s;
            articol.DescrizioneRigo = "Addebito della sola imposta";
            articol.Quantita = 0.00001m;
            articol.CodiceUM = "PZ";
            articol.PrezzoUnitario = articolo.TotaleImponibile * ans;
            articol.TotaleImponibile = articolo.TotaleImponibile * ans;
            articol.CodiceIva = string.Empty;
            articol.TipoCessazionePrestazione = "AB";
            movimento.ListaMovimentiArticoli.Insert(ins + 1, articol);

            // First throws when no "V" bucket exists for the article's VAT code, whereas the gift
            // loop reports the missing bucket and continues.
            var iva = movimento.ListaMovimentiIva.First(x => x.TipoRigoIva == "V" && x.CodiceIva == articolo.CodiceIva);
            iva.Imponibile += articolo.TotaleImponibile.Value * -1;

            var iva2 = movimento.ListaMovimentiIva.FirstOrDefault(x => x.TipoRigoIva == null && x.CodiceIva == articolo.CodiceIva);
            if (iva2 == null)
            {
               iva2 = new LibreriaMagazzino.Model.Movimentimagazzinoiva();
               iva2.IdMovimentiMagazzino = movimento.Id;
               iva2.CodiceIva = articolo.CodiceIva;
               movimento.ListaMovimentiIva.Add(iva2);
            }
            iva2.Imponibile += articolo.TotaleImponibile.Value;
            // The ordinary bucket's tax grows by the article's own TotaleImposta instead of being
            // recomputed from the new taxable, and .Value throws when that total is null.
            iva2.Imposta += articolo.TotaleImposta.Value;
         }

         // The split runs only when the movement flag is set. The taxable per code is the sum of
         // non-"A" rows minus the sum of "A" rows, with codes "22" and "10" matched as literal
         // strings.
         if (movimento.swCalcoloBeniSignificativi == true)
         {
            decimal ivadir22 = movimento.ListaMovimentiArticoli.Where(z => z.CodiceIva == "22" && z.TipoRigo!="A").Sum(x => x.TotaleImponibile).Value;
            decimal ivadir10 = movimento.ListaMovimentiArticoli.Where(z => z.CodiceIva == "10" && z.TipoRigo != "A").Sum(x => x.TotaleImponibile).Value;

            decimal ivaSconto22 = movimento.ListaMovimentiArticoli.Where(z => z.CodiceIva == "22" && z.TipoRigo == "A").Sum(x => x.TotaleImponibile).Value;
            decimal ivaSconto10 = movimento.ListaMovimentiArticoli.Where(z => z.CodiceIva == "10" && z.TipoRigo == "A").Sum(x => x.TotaleImponibile).Value;

            decimal impon22 = ivadir22 - ivaSconto22;
            decimal impon10 = ivadir10 - ivaSconto10;

            // Both totals must be nonzero. Example: impon22 1000 and impon10 300 give an "E" row
            // of -300 at code 22, an "E" row of +300 at code 10, and two note rows showing 700.00
            // and 300.00. These rows are appended after all others, and their TotaleImposta comes
            // from CalcoloImposta with the fixed codes.
            if (impon22 != 0 && impon10 != 0)
            {
               s += 1;
               var articol22 = new LibreriaMagazzino.Model.Movimentimagazzinoarticoli();
               articol22.TipoRigo = "E";
               articol22.Rigo = s;
               articol22.DescrizioneRigo = "Storno beni 22% beni significativi";
               articol22.Quantita = 0.00001m;
               articol22.CodiceUM = "PZ";
               articol22.PrezzoUnitario = impon10 * -1;
               articol22.TotaleImponibile = impon10 * -1;
               articol22.TotaleImposta = Varie.CalcoloImposta(impon10 * -1, "22");
               articol22.CodiceIva = "22";
               movimento.ListaMovimentiArticoli.Add(articol22);

               s += 1;
               var articol10 = new LibreriaMagazzino.Model.Movimentimagazzinoarticoli();
               articol10.TipoRigo = "E";
               articol10.Rigo = s;
               articol10.DescrizioneRigo = "Parte dei beni significativi assoggettati al 10% ";
               articol10.Quantita = 0.00001m;
               articol10.CodiceUM = "PZ";
               articol10.PrezzoUnitario = impon10;
               articol10.TotaleImponibile = impon10;
               articol10.TotaleImposta = Varie.CalcoloImposta(impon10, "10");
               articol10.CodiceIva = "10";
               movimento.ListaMovimentiArticoli.Add(articol10);

               s += 1;
               var articolo22 = new LibreriaMagazzino.Model.Movimentimagazzinoarticoli();
               articolo22.TipoRigo = "C";
               articolo22.Rigo = s;
               articolo22.DescrizioneRigo = "Parte dei beni significativi assoggettati al 22% " + ToDecimal(impon22 - impon10).ToString("#######.00");
               movimento.ListaMovimentiArticoli.Add(articolo22);

               s += 1;
               var articolo10 = new LibreriaMagazzino.Model.Movimentimagazzinoarticoli();
               articolo10.TipoRigo = "C";
               articolo10.Rigo = s;
               articolo10.DescrizioneRigo = "Altri costi iva 10% (Parti staccate-beni non significativi-posa in opera) " + ToDecimal(impon10).ToString("#######.00");
               movimento.ListaMovimentiArticoli.Add(articolo10);
            }
         }

         // Contribution rows are built for every article whose TotaleConai is set and nonzero. The
         // shared ArticoloMagazzino property is overwritten with each article, and
         // IdArticolo.Value needs an article id on those rows.
         listaArticoli = new ObservableCollection<LibreriaMagazzino.Model.Movimentimagazzinoarticoli>(movimento.ListaMovimentiArticoli.Where(x => x.TotaleConai!=null));
         foreach (var articolo in listaArticoli)
         {
            this.ArticoloMagazzino = ArchiviProvider.GetArticolo(articolo.IdArticolo.Value);
            if (articolo.TotaleConai.IsNullOrZero() == false)
            {
               int ins = movimento.ListaMovimentiArticoli.IndexOf(articolo);
               s += 1;
               string tipoCONAI = String.Empty;
               // The first two characters of the article's ConaiTipo pick the material name. An
               // unlisted prefix leaves the name empty, so the description ends with the dash, and
               // a ConaiTipo shorter than two characters makes Substring throw.
               switch (ArticoloMagazzino.ConaiTipo.Substring(0, 2))
               {
                  case "AC":
                     tipoCONAI = "Acciaio";
                     break;
                  case "AL":
                     tipoCONAI = "Alluminio";
                     break;
                  case "CA": case "CB":
                     tipoCONAI = "Carta";
                     break;
                  case "LE":
                     tipoCONAI = "Legno";
                     break;
                  case "PA": case "PB": case "PC":
                     tipoCONAI = "Plastica";
                     break;
                  case "VE":
                     tipoCONAI = "Vetro";
                     break;
               }
               var articoloConai = new LibreriaMagazzino.Model.Movimentimagazzinoarticoli();
               articoloConai.TipoRigo = "E";
               articoloConai.Rigo = s;
               articoloConai.DescrizioneRigo = "Contributo CONAI - " + tipoCONAI;
               articoloConai.QuantitaImputata = articolo.QuantitaConai;
               articoloConai.CodiceUM = "T.";
               articoloConai.PrezzoUnitario = articolo.PrezzoUnitarioConai;
               articoloConai.TotaleImponibile = articolo.TotaleImponibileConai;
               // The contribution takes its quantity, unit price and taxable from the article's
               // CONAI fields and keeps the article's VAT code. "T." is written as the unit of
               // measure.
               articoloConai.CodiceIva = articolo.CodiceIva;
               // The contribution row goes directly after bridator article. The quantity comes from
               // QuantitaImputata, which the "E" output uses instead of the default 1.00.
               movimento.ListaMovimentiArticoli.Insert(ins + 1, articoloConai);
            }
         }
         
         // This count sizes the DettaglioLinee array, so it has to cover every row the writing
         // loop emits. Priced types always count, "E" rows count only with a description, and "C"
         // rows count only when their description is non-empty at this point.
         int couTronchetti = 0;
         foreach (var articolo in movimento.ListaMovimentiArticoli)
         {
            switch (articolo.TipoRigo)
            {
               case "M": case "S": case "I": case "T": case "A": case "E": case "R": case "O": case "V":
                  couTronchetti += 1;
                  if (articolo.TipoRigo == "E" && String.IsNullOrEmpty(articolo.DescrizioneRigo)) couTronchetti -= 1;
                  break;
               case "C":
                  if (!String.IsNullOrEmpty(articolo.DescrizioneRigo)) couTronchetti += 1;
                  break;
            }
         }

         // Any existing DatiBeniServizi of the first body is replaced. cou is the next free array
         // slot and advances only when a line is actually written.
         fe.FatturaElettronicaBody[0].DatiBeniServizi = new ClasseFE123.DatiBeniServiziType();
         fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee = new ClasseFE123.DettaglioLineeType[couTronchetti];
         int cou = 0;
         foreach (var articolo in movimento.ListaMovimentiArticoli)
         {
            LibreriaMagazzino.Model.Articoli articoloMag = null;
            if (!articolo.IdArticolo.IsNullOrZero()) articoloMag = ArchiviProvider.GetArticolo(articolo.IdArticolo.Value);
            // numeroLinea is cou + 1 for each row, so written lines are numbered 1, 2, 3 without
            // gaps. The number is stored back on the article in NumeroLinea.
            int numeroLinea = cou + 1;
            
            switch (articolo.TipoRigo)
            {
               case "M": case "R": case "S": case "I": case "T": case "A": case "O": case "V":
                  articolo.NumeroLinea = numeroLinea;
                  fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou] = new ClasseFE123.DettaglioLineeType();
                  fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou].NumeroLinea = numeroLinea.ToString();
                  // TipoCessionePrestazione becomes SC for rows flagged "SC" or of type "M".
                  // swSpeseAccessorie is tested last, so an accessory-charge row ends up as AC
                  // even when one of the first two checks matched.
                  if (articolo.TipoCessazionePrestazione == "SC")
                  {
                     fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou].TipoCessionePrestazione = ClasseFE123.TipoCessionePrestazioneType.SC;
                     fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou].TipoCessionePrestazioneSpecified = true;
                  }
                  if (articolo.TipoRigo == "M")
                  {
                     fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou].TipoCessionePrestazione = ClasseFE123.TipoCessionePrestazioneType.SC;
                     fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou].TipoCessionePrestazioneSpecified = true;
                  }
                  if (articolo.swSpeseAccessorie == true)
                  {
                     fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou].TipoCessionePrestazione = ClasseFE123.TipoCessionePrestazioneType.AC;
                     fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou].TipoCessionePrestazioneSpecified = true;
                  }

                  switch (articolo.TipoRigo)
                  {
                     case "M": case "R": case "O":
                        // Article-based rows take the description from the article master, not
                        // from the row. The quantity is scaled by CoefficienteVendita when set, so
                        // 3 units with coefficient 12 give 36. A zero or null quantity leaves
                        // Quantita unspecified.
                        ArticoloMagazzino = ArchiviProvider.GetArticolo(articolo.IdArticolo.Value);
                        fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou].Descrizione = ctrDescrizione(ArticoloMagazzino.Descrizione);
                        if (articolo.Quantita.IsNullOrZero() == false)
                        {
                           decimal? quantitaFatturata = articolo.Quantita;
                           if (ArticoloMagazzino.CoefficienteVendita.IsNullOrZero() == false)
                           {
                              quantitaFatturata = quantitaFatturata * ArticoloMagazzino.CoefficienteVendita;
                           }
                           
                           fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou].Quantita = quantitaFatturata.Value;
                           fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou].QuantitaSpecified = true;
                        }
                        if (String.IsNullOrEmpty(articolo.CodiceUM) == false) fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou].UnitaMisura = articolo.CodiceUM;
                        break;
                     // Descriptive priced rows use the row text and always write the nominal
                     // quantity 0.00001.
                     case "S": case "I": case "T": case "A": case "V":
                        fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou].Descrizione = ctrDescrizione(articolo.DescrizioneRigo);
                        fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou].Quantita = 0.00001m;
                        fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou].QuantitaSpecified = true;
                        break;
                  }

                  // "R" and "A" rows are written with their sign flipped by ans. "R" keeps its
                  // unit price, while "A" uses its taxable as both unit and total price, so an "A"
                  // row of 20 becomes -20 on both.
                  if (articolo.TipoRigo == "R" || articolo.TipoRigo == "A")
                  {
                     if (articolo.TipoRigo != "A")
                     {
                        fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou].PrezzoUnitario = ImpostaValore(articolo.PrezzoUnitario * ans);
                     }
                     else
                     {
                        fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou].PrezzoUnitario = ImpostaValore(articolo.TotaleImponibile * ans);
                     }
                     fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou].PrezzoTotale = ImpostaValore(articolo.TotaleImponibile * ans);
                  }
                  else
                  {
                     fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou].PrezzoUnitario = ImpostaValore(articolo.PrezzoUnitario.ToDecimal());
                     decimal? prezzoTotale = articolo.TotaleImponibile;
                     // Other rows use TotaleImponibile as the total. It is recomputed through
                     // CalcoloImponibile with 8 as second argument when the document's prices
                     // include VAT or the row has a first discount.
                     if (DocumentoFE.swPrezzoIvato == true || !articolo.Sconto01.IsNullOrZero()) prezzoTotale = CalcoloImponibile(articolo, 8);
                     fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou].PrezzoTotale = ImpostaValore(prezzoTotale.ToDecimal());
                  }

                  // Discounts, VAT rate or nature, and the remaining line data are filled by the
                  // helpers after the amounts. AltriDatiMagazzino receives the catalogue article
                  // looked up at the top of the loop, which is null for rows without an article
                  // id.
                  ImpostaScontiMagazzino(fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou], articolo);
                  CodiceIvaRigo(fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou], articolo.CodiceIva);
                  AltriDatiMagazzino(fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou], movimento.DataDocumento, articolo, articoloMag);
                  cou++;
                  // An "M" row makes sure an ordinary VAT bucket with its code exists in
                  // ListaMovimentiIva. A new bucket gets no amounts here.
                  if (articolo.TipoRigo == "M")
                  {
                     var iva = movimento.ListaMovimentiIva.FirstOrDefault(x => x.TipoRigoIva == null && x.CodiceIva == articolo.CodiceIva);
                     if (iva == null)
                     {
                        iva = new LibreriaMagazzino.Model.Movimentimagazzinoiva();
                        iva.IdMovimentiMagazzino = movimento.Id;
                        iva.CodiceIva = articolo.CodiceIva;
                        movimento.ListaMovimentiIva.Add(iva);
                     }
                  }
                  break;
               case "C":
                  // A note row's text is replaced by its annotation when IdAnnotazioni is set. It
                  // is written as a zero-priced line with zero rate and a nature code chosen by
                  // the document date: N2 before the cut-off in the code, N22 from then on.
                  if (!articolo.IdAnnotazioni.IsNullOrZero()) articolo.DescrizioneRigo = provider.LeggiAnnotazioni(articolo.IdAnnotazioni);
                  if (!String.IsNullOrEmpty(articolo.DescrizioneRigo))
                  {
                     fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou] = new ClasseFE123.DettaglioLineeType();
                     fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou].NumeroLinea = numeroLinea.ToString();
                     fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou].Descrizione =ctrDescrizione(articolo.DescrizioneRigo);
                     fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou].Quantita = 0.00m;
                     fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou].QuantitaSpecified = true;
                     fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou].PrezzoUnitario = 0.00m;
                     fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou].PrezzoTotale = 0.00m;
                     fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou].AliquotaIVA = 0.00m;
                     if (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data < new DateTime(2020, 10, 1)) fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou].Natura = ClasseFE123.NaturaType.N2;
                     else fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou].Natura = ClasseFE123.NaturaType.N22;

                     fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou].NaturaSpecified = true;
                     articolo.NumeroLinea = numeroLinea;
                     cou++;
                  }
                  else numeroLinea--;
               break;
               case "E":
               // "E" rows without a description produce no line and take no array slot.
               if (!String.IsNullOrEmpty(articolo.DescrizioneRigo))
                  {
                     fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou] = new ClasseFE123.DettaglioLineeType();
                     fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou].NumeroLinea = numeroLinea.ToString();
                     fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou].Descrizione = ctrDescrizione(articolo.DescrizioneRigo);
                     // The quantity is QuantitaImputata when set, as for CONAI rows, and 1.00
                     // otherwise, so the internal marker quantity 0.00001 never reaches the
                     // output.
                     if (!articolo.QuantitaImputata.IsNullOrZero()) 
                     {
                        fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou].Quantita = articolo.QuantitaImputata.Value;
                        fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou].QuantitaSpecified = true;
                     }
                     else
                     {
                        fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou].Quantita = 1.00m;
                        fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou].QuantitaSpecified = true;
                     }
                     fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou].UnitaMisura = articolo.CodiceUM;
                     fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou].PrezzoUnitario = ImpostaValore(articolo.PrezzoUnitario);
                     ImpostaScontiMagazzino(fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou], articolo);
                     decimal? prezzoTotale = articolo.TotaleImponibile;
                     if (DocumentoFE.swPrezzoIvato == true) prezzoTotale = CalcoloImponibile(articolo, 8);
                     fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou].PrezzoTotale = ImpostaValore(prezzoTotale.ToDecimal());
                     // Rows without a VAT code, such as the gift and VAT-only counter rows and
                     // "Sconto su omaggio", are written as type AB with zero rate. They get the
                     // same date-based nature choice as note rows.
                     if (!String.IsNullOrEmpty(articolo.CodiceIva)) CodiceIvaRigo(fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou], articolo.CodiceIva);
                     else
                     {
                        fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou].TipoCessionePrestazione = ClasseFE123.TipoCessionePrestazioneType.AB;
                        fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou].TipoCessionePrestazioneSpecified = true;
                        fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou].AliquotaIVA = 0.00m;
                        if (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data < new DateTime(2020, 10, 1)) fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou].Natura = ClasseFE123.NaturaType.N2;
                        else fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou].Natura = ClasseFE123.NaturaType.N22;

                        fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou].NaturaSpecified = true;
                     }
                     articolo.NumeroLinea = numeroLinea;
                     AltriDatiMagazzino(fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[cou], movimento.DataDocumento, articolo, articoloMag);
                     cou++;
                  }
                  else numeroLinea--;
               break;
            }
         }
      }
   }
}
