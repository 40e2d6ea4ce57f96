/*
 * Builds the invoice lines (DettaglioLinee) of the first body of an electronic invoice from a
 * warehouse movement's article rows. Before building them, it appends or inserts synthetic rows
 * for collection fees, taxable and exempt expenses, discounts, free goods, tax-only charges, the
 * split between IVA codes 22 and 10, and CONAI contributions. It works on the movement in place:
 * it adds rows to ListaMovimentiArticoli, moves amounts between rows of ListaMovimentiIva and
 * writes NumeroLinea back onto each emitted row. It then counts the rows that will produce a line,
 * sizes the array to that count and fills it in list order, so the counting switch and the
 * emission switch must agree. Problems show a message box and set the shared flag swNatura to
 * false; only an empty movement returns early.
 */
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;


namespace FatturazioneElettronica.VVModel
{
    public partial class FatturazioneElettronicaVVM : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Reads the shared fields CondizionePagamentoFE, DocumentoFE and ListaLineaVendita, and
        /// overwrites the shared field ArticoloMagazzino while it runs.
        /// </summary>
        private void CorpoMagazzino(ClasseFE122.FatturaElettronicaType fe, LibreriaMagazzino.Model.Movimentimagazzino movimento)
        {
            // Sign multiplier: every use multiplies an amount by -1 to negate it.
            Int32 ans = -1;

            // A movement with no article rows gets no lines at all: the error is shown, swNatura
            // is cleared, and fe is left untouched.
            if (movimento.ListaMovimentiArticoli == null || movimento.ListaMovimentiArticoli.Count() == 0)
            {
                MessageBox.Show("Documento nr. " + movimento.NumeroDocumento + " del " + movimento.DataDocumento.ToShortDateString() + " - Documento senza articoli", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                swNatura = false;
                return;
            }

            // New rows are numbered on from the highest Rigo among rows that have a non-zero Id.
            // Each added row takes a++, so bridator number never clashes with a stored row.
            int a = movimento.ListaMovimentiArticoli.OrderByDescending(dati => dati.Rigo).Where(x => x.Id != 0).FirstOrDefault().Rigo;

            // Placeholder only; every branch below assigns a fresh instance or a found row before
            // using it.
            Movimentimagazzinoarticoli articolo = new Movimentimagazzinoarticoli();

            // The two collection-fee fields are summed. Example: 2.50 + 1.00 gives one "Spese
            // incasso" row of 3.50.
            decimal tempospeseincasso = Libreria.FunzioniNumeriche.ToDecimal(movimento.SpeseIncasso01) + Libreria.FunzioniNumeriche.ToDecimal(movimento.SpeseIncasso02);
            if (tempospeseincasso != 0)
            {
                // The fee row is added only when a payment condition with a non-empty
                // CodiceIvaIncasso is present; otherwise a non-zero fee produces no row and no
                // message.
                if (CondizionePagamentoFE != null)
           
                {
                    if (!string.IsNullOrEmpty(CondizionePagamentoFE.CodiceIvaIncasso))
                    {
                        // Synthetic expense rows are type "E" with Quantita 0.0001. At output an
                        // "E" row reports QuantitaImputata, or 1.00 when that is null or zero, so
                        // this quantity does not reach the invoice line.
                        a++;
                        articolo = new Movimentimagazzinoarticoli();
                        articolo.TipoRigo = "E";
                        articolo.Rigo = a;
                        articolo.DescrizioneRigo = "Spese incasso";
                        articolo.Quantita = 0.0001M;
                        articolo.CodiceUM = "PZ";
                        articolo.PrezzoUnitario = tempospeseincasso;
                        articolo.TotaleImponibile = tempospeseincasso;
                        articolo.CodiceIva = CondizionePagamentoFE.CodiceIvaIncasso;
                        movimento.ListaMovimentiArticoli.Add(articolo);
                    }
                }  
            }
            // Taxable expenses take the IVA code with the highest rate found among the movement's
            // accounting rows.
            decimal tempospeseimponibili = Libreria.FunzioniNumeriche.ToDecimal(movimento.SpeseImponibili01) + Libreria.FunzioniNumeriche.ToDecimal(movimento.SpeseImponibili02);
            if (tempospeseimponibili != 0)
            {
                string currentCodiceIva = string.Empty;
                decimal currentMaxIva = 0;
                foreach (Movimentimagazzinoconti item in movimento.ListaMovimentiConti)
                {
                    // A code that is not found, or that has a null or zero rate, counts as rate 0.
                    decimal? iva = 0;
                    var t1 = LibreriaContabilita.DataAccess.ArchiviProvider.GetCodiciIva(item.CodiceIva); 
                    if (t1 != null) iva = t1.Aliquota;
                    if (Libreria.FunzioniNumeriche.IsNullOrZero(iva))
                    {
                        decimal iva1 = 0;
                        iva = iva1;
                    }
                    // The comparison is >=, so on a tie the later row wins. With rates 10 and 22
                    // the code for 22 is chosen; when every rate is 0, the last row's code is
                    // chosen. An empty ListaMovimentiConti leaves the code empty, and then no row
                    // is added.
                    if (iva >= currentMaxIva)
                    {
                        currentMaxIva = (decimal)iva;
                        currentCodiceIva = item.CodiceIva;
                    }
                }
                if (!string.IsNullOrEmpty(currentCodiceIva))
                {
                    a++;
                    articolo = new Movimentimagazzinoarticoli();
                    articolo.TipoRigo = "E";
                    articolo.Rigo = a;
                    articolo.DescrizioneRigo = "Spese emissione effetti";
                    articolo.Quantita = 0.0001M;
                    articolo.CodiceUM = "PZ";
                    articolo.PrezzoUnitario = tempospeseimponibili;
                    articolo.TotaleImponibile = tempospeseimponibili;
                    articolo.CodiceIva = currentCodiceIva;
                    movimento.ListaMovimentiArticoli.Add(articolo);
                }
            }

   
            // Exempt expenses use the IdIvaArt15 code of the sales line selected by DocumentoFE.
            decimal tempospeseescludibili = Libreria.FunzioniNumeriche.ToDecimal(movimento.SpeseEsente01) + Libreria.FunzioniNumeriche.ToDecimal(movimento.SpeseEsente02);
            if (tempospeseescludibili != 0)
            {
                string currentCodiceIva = string.Empty;
                // First throws when ListaLineaVendita has no line with
                // DocumentoFE.IdLineaVenditaAcquisti. A line with an empty IdIvaArt15 means no row
                // is added.
                Lineavenditeacquisti currentlinea = ListaLineaVendita.First(x => x.Id == DocumentoFE.IdLineaVenditaAcquisti);
                if (!string.IsNullOrEmpty(currentlinea.IdIvaArt15)) currentCodiceIva = currentlinea.IdIvaArt15;
                if (!string.IsNullOrEmpty(currentCodiceIva))
                {
                    a++;
                    articolo = new Movimentimagazzinoarticoli();
                    articolo.TipoRigo = "E";
                    articolo.Rigo = a;
                    articolo.DescrizioneRigo = "Spese emissione effetti";
                    articolo.Quantita = 0.0001M;
                    articolo.CodiceUM = "PZ"; 
                    articolo.PrezzoUnitario = tempospeseescludibili;
                    articolo.TotaleImponibile = tempospeseescludibili;
                    articolo.CodiceIva = currentCodiceIva;
                    movimento.ListaMovimentiArticoli.Add(articolo);
                }
            }
            // Turns each accounting row that has a non-zero Sconto into a negative "E" row under
            // the same IVA code.
            foreach (Movimentimagazzinoconti itemc in movimento.ListaMovimentiConti.Where(x => x.Sconto != 0))
            {
                // Discounts that share an IVA code feed one "Sconto" row. The lookup finds that
                // row, and the negated discount is combined with its current amounts through
                // AggiungiValore. Two rows with code 22 and discounts 10 and 5 therefore reach a
                // single row.
                articolo = movimento.ListaMovimentiArticoli.FirstOrDefault(x =>  x.TipoRigo == "E" && x.DescrizioneRigo == "Sconto" && x.TipoCessazionePrestazione == "SC" && x.CodiceIva == itemc.CodiceIva);  
                if (articolo == null) 
                {
                    a++;
                    articolo = new Movimentimagazzinoarticoli();
                    articolo.Rigo = a;
                    articolo.TipoRigo = "E";
                    articolo.DescrizioneRigo = "Sconto";
                    articolo.Quantita = 0.0001M;
                    articolo.CodiceUM = "PZ";
                    articolo.TipoCessazionePrestazione = "SC";
                    articolo.CodiceIva = itemc.CodiceIva;
                    movimento.ListaMovimentiArticoli.Add(articolo);
                } 
                articolo.PrezzoUnitario = Libreria.FunzioniNumeriche.AggiungiValore(articolo.PrezzoUnitario, itemc.Sconto * -1);
                articolo.TotaleImponibile = Libreria.FunzioniNumeriche.AggiungiValore(articolo.TotaleImponibile, itemc.Sconto * -1);
              
                // For accounting rows of type "O", the discount is also shifted in the IVA
                // summary. The normal IVA row (TipoRigoIva null) loses it and has its tax
                // recomputed, while the "O" IVA row gains it.
                if (itemc.TipoRigoConti == "O")
                {
                    Movimentimagazzinoiva riva = movimento.ListaMovimentiIva.FirstOrDefault(x => x.TipoRigoIva == null && x.CodiceIva == itemc.CodiceIva);
                    if (riva == null)
                    {
                        MessageBox.Show("Documento nr. " + movimento.NumeroDocumento + " del " + movimento.DataDocumento.ToShortDateString() + "Sconto senza IVA", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        swNatura = false;
                    }
                    else
                    {
                        riva.Imponibile += itemc.Sconto * -1;
                        riva.Imposta = Libreria.Varie.CalcoloImposta(riva.Imponibile,riva.CodiceIva, false);
                    }
                    // The positive "Sconto su omaggio" row balances the negative "Sconto" row.
                    // Example: discount 10 gives -10 under the code and +10 with no code, and at
                    // output a row with no code is written as AB with rate 0.
                    a++;
                    articolo = new Movimentimagazzinoarticoli();
                    articolo.TipoRigo = "E";
                    articolo.Rigo = a;
                    articolo.DescrizioneRigo = "Sconto su omaggio";
                    articolo.Quantita = 0.0001M;
                    articolo.CodiceUM = "PZ";
                    articolo.PrezzoUnitario = itemc.Sconto;
                    articolo.TotaleImponibile = itemc.Sconto;
                    articolo.CodiceIva = string.Empty;
                    articolo.TipoCessazionePrestazione = "SC";
                    movimento.ListaMovimentiArticoli.Add(articolo);


                    Movimentimagazzinoiva riva1 = movimento.ListaMovimentiIva.FirstOrDefault(x => x.TipoRigoIva == "O" && x.CodiceIva == itemc.CodiceIva);
                    if (riva1 == null)
                    {
                        MessageBox.Show("Documento nr. " + movimento.NumeroDocumento + " del " + movimento.DataDocumento.ToShortDateString() + " Sconto su omaggio", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        swNatura = false;
                    }
                    else
                    {
                        riva1.Imponibile += itemc.Sconto;
                    }
                }
            }

            // A copy of the "O" rows is taken because the loop inserts into
            // ListaMovimentiArticoli. Enumerating the live list while inserting would fail.
            ObservableCollection<Movimentimagazzinoarticoli> listdare = new(movimento.ListaMovimentiArticoli.Where(x => x.TipoRigo == "O"));

            int index1; 
            foreach (Movimentimagazzinoarticoli articolo1 in listdare)
            {
                // The index is read again on each pass, because earlier inserts shift positions.
                // Inserting at index1 + 1 keeps the offset row right after bridator free-goods line.
                index1 = movimento.ListaMovimentiArticoli.IndexOf(articolo1);
                // The free-goods line total is recomputed with CalcoloImponibile before it is
                // mirrored, so the offset row and the IVA moves use the same figure.
                articolo1.TotaleImponibile = CalcoloImponibile(articolo1, 2);
                a++;
                articolo = new Movimentimagazzinoarticoli();
                articolo.TipoRigo = "E";
                articolo.Rigo = a;
                articolo.DescrizioneRigo = "Omaggio con rivalsa dell IVA ex. art. 2 DPR 633/72";
                articolo.Quantita = 0.0001M;
                articolo.CodiceUM = "PZ";
                // A negated total, so the free line and bridator offset sum to zero. Example: goods of
                // 50 give an "AB" row of -50.
                articolo.PrezzoUnitario = articolo1.TotaleImponibile * ans;
                articolo.TotaleImponibile = articolo1.TotaleImponibile * ans;
                articolo.CodiceIva = string.Empty;
                articolo.TipoCessazionePrestazione = "AB";
                // The offset gets the next Rigo number but sits right after its source row in list
                // order, so line numbering follows list position rather than Rigo.
                movimento.ListaMovimentiArticoli.Insert(index1 + 1, articolo);

                // The free-goods amount moves from the "O" IVA row to the normal IVA row for the
                // same code. The normal row is created if missing, and its tax is recomputed.
                // Example: 50 under code 22 gives -50 on the "O" row and +50 on the normal row.
                Movimentimagazzinoiva riva1 = movimento.ListaMovimentiIva.FirstOrDefault(x => x.TipoRigoIva == "O" && x.CodiceIva == articolo1.CodiceIva);
                if (riva1 == null)
                {
                    MessageBox.Show("Documento nr. " + movimento.NumeroDocumento + " del " + movimento.DataDocumento.ToShortDateString() + " rigo " + articolo1.Rigo.ToString() + " OMAGGIO senza importo", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    swNatura = false;
                }
                else
                {
                    riva1.Imponibile += (articolo1.TotaleImponibile.Value * -1);
                    var temp1 = (movimento.ListaMovimentiIva.FirstOrDefault(x => x.TipoRigoIva == null && x.CodiceIva == articolo1.CodiceIva));
                    if (temp1 == null)
                    {
                        temp1 = new Movimentimagazzinoiva();
                        temp1.IdMovimentiMagazzino = movimento.Id;
                        temp1.CodiceIva = articolo1.CodiceIva;
                        movimento.ListaMovimentiIva.Add(temp1);
                    }

                    temp1.Imponibile += articolo1.TotaleImponibile.Value;
                    temp1.Imposta = Libreria.Varie.CalcoloImposta(temp1.Imponibile, temp1.CodiceIva,false);
                }
            }

            // Rows of type "V" get the same treatment under the description "Addebito della sola
            // imposta", with two differences noted below.
            ObservableCollection<Movimentimagazzinoarticoli> listadare = new(movimento.ListaMovimentiArticoli.Where(x => x.TipoRigo == "V"));
            foreach (Movimentimagazzinoarticoli articolo1 in listadare)
            {
                index1 = movimento.ListaMovimentiArticoli.IndexOf(articolo1);
                articolo1.TotaleImponibile = CalcoloImponibile(articolo1, 2);
                a++;
                articolo = new Movimentimagazzinoarticoli();
                articolo.TipoRigo = "E";
                articolo.Rigo = a;
                articolo.DescrizioneRigo = "Addebito della sola imposta";
                articolo.Quantita = 0.0001M;
                articolo.CodiceUM = "PZ";
                
                articolo.PrezzoUnitario = articolo1.TotaleImponibile * ans;
                articolo.TotaleImponibile = articolo1.TotaleImponibile * ans;
                articolo.CodiceIva = string.Empty;
                articolo.TipoCessazionePrestazione = "AB";
                movimento.ListaMovimentiArticoli.Insert(index1 + 1, articolo);

                // First throws when no "V" IVA row exists for the article's code; this loop has no
                // message-box path like the "O" loop.
                Movimentimagazzinoiva riva1 = movimento.ListaMovimentiIva.First(x => x.TipoRigoIva == "V" && x.CodiceIva == articolo1.CodiceIva);
                riva1.Imponibile += (articolo1.TotaleImponibile.Value * -1);
                var temp2 = (movimento.ListaMovimentiIva.FirstOrDefault(x => x.TipoRigoIva == null && x.CodiceIva == articolo1.CodiceIva));
                if (temp2 == null)
                {
                    temp2 = new Movimentimagazzinoiva();
                    temp2.IdMovimentiMagazzino = movimento.Id;
                    temp2.CodiceIva = articolo1.CodiceIva;
                    movimento.ListaMovimentiIva.Add(temp2);
                }
                temp2.Imponibile += articolo1.TotaleImponibile.Value;
                // The tax is not recomputed here. The row's own TotaleImposta is added instead,
                // and .Value throws if that is null.
                temp2.Imposta += articolo1.TotaleImposta.Value;
            }
            // Runs only when the movement asks for the split between goods under codes 22 and 10.
            if (movimento.swCalcoloBeniSignificativi == true)
            {
                // Each net amount is the rows that are not type "A" minus the type "A" rows. Sum
                // over nullable decimals skips nulls and returns 0 for no rows, so .Value does not
                // fail here.
                decimal importo22 = movimento.ListaMovimentiArticoli.Where(z => z.CodiceIva == "22" && z.TipoRigo != "A").Sum(x => x.TotaleImponibile).Value;
                decimal importo22storno = movimento.ListaMovimentiArticoli.Where(z => z.CodiceIva == "22" && z.TipoRigo == "A").Sum(x => x.TotaleImponibile).Value;
                importo22 = importo22 - importo22storno;
                decimal importo10 = movimento.ListaMovimentiArticoli.Where(z => z.CodiceIva == "10" && z.TipoRigo != "A").Sum(x => x.TotaleImponibile).Value;
                decimal importo10storno = movimento.ListaMovimentiArticoli.Where(z => z.CodiceIva == "10" && z.TipoRigo == "A").Sum(x => x.TotaleImponibile).Value;
                importo10 = importo10 - importo10storno;
                // The split is written only when both nets are non-zero. Example: 1000 under 22
                // and 400 under 10 give -400 coded 22, +400 coded 10, and two "C" text rows
                // carrying 600 and 400.
                if (importo22 != 0 && importo10 != 0 )
                {
                    a++;
                    articolo = new Movimentimagazzinoarticoli();
                    articolo.TipoRigo = "E";
                    articolo.Rigo = a;
                    articolo.DescrizioneRigo = "Storno beni 22% beni significativi";
                    articolo.Quantita = 0.0001M;
                    articolo.CodiceUM = "PZ";
                    articolo.PrezzoUnitario = importo10 * -1;
                    articolo.TotaleImponibile = importo10 * -1;
                    // Each of these two rows also gets its TotaleImposta from CalcoloImposta,
                    // using the code named in the call.
                    articolo.TotaleImposta = Libreria.Varie.CalcoloImposta(importo10 * -1, "22", false);
                    articolo.CodiceIva = "22";
                    movimento.ListaMovimentiArticoli.Add(articolo);


                    a++;
                    articolo = new Movimentimagazzinoarticoli();
                    articolo.TipoRigo = "E";
                    articolo.Rigo = a;
                    articolo.DescrizioneRigo = "Parte dei beni significativi assoggettati al 10% ";
                    articolo.Quantita = 0.0001M;
                    articolo.CodiceUM = "PZ";
                    articolo.PrezzoUnitario = importo10;
                    articolo.TotaleImponibile = importo10;
                    articolo.TotaleImposta = Libreria.Varie.CalcoloImposta(importo10, "10", false);
                    articolo.CodiceIva = "10";
                    movimento.ListaMovimentiArticoli.Add(articolo);

                    a++;
                    articolo = new Movimentimagazzinoarticoli();
                    // Type "C" rows are description-only. At output they get zero amounts and a
                    // Natura value, and they are counted only when the description is non-empty.
                    articolo.TipoRigo = "C";
                    articolo.Rigo = a;
                    // The amount is formatted with two decimals using the current culture's
                    // decimal separator.
                    articolo.DescrizioneRigo = "Parte dei beni significativi assoggettati al 22% " + Libreria.FunzioniNumeriche.ToDecimal(importo22 - importo10).ToString("#######.00");
                    movimento.ListaMovimentiArticoli.Add(articolo);

                    a++;
                    articolo = new Movimentimagazzinoarticoli();
                    articolo.TipoRigo = "C";
                    articolo.Rigo = a;
                    articolo.DescrizioneRigo = "Altri costi iva 10% (Parti staccate-beni non significativi-posa in opera) " + Libreria.FunzioniNumeriche.ToDecimal(importo10).ToString("#######.00");
                    movimento.ListaMovimentiArticoli.Add(articolo);

                }
            }

            // A CONAI row is inserted right after each article whose TotaleConai is non-null and
            // non-zero. The snapshot keeps those inserts out of the enumeration.
            ObservableCollection<Movimentimagazzinoarticoli> listaconai = new(movimento.ListaMovimentiArticoli.Where(x => x.TotaleConai != null));
            foreach (Movimentimagazzinoarticoli articolo1 in listaconai)
            {
                // Overwrites the shared ArticoloMagazzino field. IdArticolo.Value throws on a row
                // with no article.
                ArticoloMagazzino = ArchiviProvider.GetArticolo(articolo1.IdArticolo.Value);
                if (articolo1.TotaleConai != 0 && articolo1.TotaleConai != null)
                {
                    int index2 = movimento.ListaMovimentiArticoli.IndexOf(articolo1);
                    a++;
                    string currentdescrizione = string.Empty;
                    // Only the first two characters of ConaiTipo are read; Substring throws if
                    // ConaiTipo is null or shorter than two. Unlisted prefixes leave the material
                    // name empty.
                    switch (ArticoloMagazzino.ConaiTipo.Substring(0, 2))
                    {
                        case "AC":
                            currentdescrizione = "Acciaio";
                            break;
                        case "AL":
                            currentdescrizione = "Alluminio";
                            break;
                        case "CA":
                        case "CB":
                            currentdescrizione = "Carta";
                            break;
                        case "LE":
                            currentdescrizione = "Legno";
                            break;
                        case "PA":
                        case "PB":
                        case "PC":
                            currentdescrizione = "Plastica";
                            break;
                        case "VE":
                            currentdescrizione = "Vetro";
                            break;
                    }
                    articolo = new Movimentimagazzinoarticoli();
                    articolo.TipoRigo = "E";
                    articolo.Rigo = a;
                    articolo.DescrizioneRigo = "Contributo CONAI - " + currentdescrizione;
                    // QuantitaImputata is set, so at output this row reports the CONAI quantity
                    // instead of 1.00.
                    articolo.QuantitaImputata = articolo1.QuantitaConai;
                    articolo.CodiceUM = "T.";
                    articolo.PrezzoUnitario = articolo1.PrezzoUnitarioConai;
                    articolo.TotaleImponibile = articolo1.TotaleImponibileConai;
                    articolo.CodiceIva = articolo1.CodiceIva;
                    movimento.ListaMovimentiArticoli.Insert(index2 + 1, articolo);

                }
            }

            // Counts the lines the loop below will emit. Example: rows M, C with empty text, E,
            // and E with empty text give 2.
            int numrighi = 0;
            foreach (Movimentimagazzinoarticoli item in movimento.ListaMovimentiArticoli)
            {
                switch (item.TipoRigo)
                {
                    case "M":
                    case "S":
                    case "I":
                    case "T":
                    case "A":
                    case "E":
                    case "R":
                    case "O":
                    case "V":
                        numrighi++;
                        // An "E" row with an empty description is counted and then taken back,
                        // matching the emission branch that skips it.
                        if (item.TipoRigo == "E" && string.IsNullOrEmpty(item.DescrizioneRigo)) numrighi = numrighi - 1;
                        break;
                    case "C":
                        if (!string.IsNullOrEmpty(item.DescrizioneRigo)) numrighi++;
                        break;
                }
            }
            // Replaces any DatiBeniServizi already on the first body, so earlier content there is
            // dropped.
            fe.FatturaElettronicaBody[0].DatiBeniServizi = new ClasseFE122.DatiBeniServiziType();
            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee = new ClasseFE122.DettaglioLineeType[numrighi];
            int num = 0;


            // Emits lines in list order. num is both the array slot and, plus one, the line
            // number, so numbering is consecutive over emitted lines only and skipped rows use no
            // number.
            foreach (Movimentimagazzinoarticoli item in movimento.ListaMovimentiArticoli)
            {
                Articoli ra = null;
                // ra is loaded only for rows with a non-zero article id and is passed on to
                // AltriDatiMagazzino.
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(item.IdArticolo)) ra = ArchiviProvider.GetArticolo(item.IdArticolo.Value);
                int currentlinea = num + 1;
                switch (item.TipoRigo)
                {
                    case "M":
                    case "R":
                    case "S":
                    case "I":
                    case "T":
                    case "A":
                    case "O":
                    case "V":
                        item.NumeroLinea = currentlinea;

                        fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num] = new ClasseFE122.DettaglioLineeType();
                        fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num].NumeroLinea = currentlinea.ToString();
                        // TipoCessionePrestazione becomes SC for rows flagged "SC" and for type
                        // "M". swSpeseAccessorie is checked last, so it overrides either with AC.
                        if (item.TipoCessazionePrestazione == "SC")
                        {
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num].TipoCessionePrestazione = ClasseFE122.TipoCessionePrestazioneType.SC;
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num].TipoCessionePrestazioneSpecified = true;
                        }
                        if (item.TipoRigo == "M")
                        {
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num].TipoCessionePrestazione = ClasseFE122.TipoCessionePrestazioneType.SC;
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num].TipoCessionePrestazioneSpecified = true;
                        }
                        if (item.swSpeseAccessorie == true)
                        {
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num].TipoCessionePrestazione = ClasseFE122.TipoCessionePrestazioneType.AC;
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num].TipoCessionePrestazioneSpecified = true;
                        }
                        switch (item.TipoRigo)
                        {
                            case "M":
                            case "R":
                            case "O":
                                // M, R and O rows take their description from the article archive
                                // and again overwrite ArticoloMagazzino. The quantity is
                                // multiplied by a non-zero CoefficienteVendita: 3 × 2.5 gives 7.5.
                                ArticoloMagazzino = ArchiviProvider.GetArticolo(item.IdArticolo.Value);
                                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num].Descrizione = ctrDescrizione(ArticoloMagazzino.Descrizione);
                                if (!Libreria.FunzioniNumeriche.IsNullOrZero(item.Quantita))
                                {
                                    decimal? Qa = item.Quantita;
                                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(ArticoloMagazzino.CoefficienteVendita)) Qa = Qa * ArticoloMagazzino.CoefficienteVendita;
                                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num].Quantita = Qa.Value;
                                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num].QuantitaSpecified = true;
                                }
                                // A null or zero quantity leaves Quantita unspecified, and the
                                // unit of measure is set only when present.
                                if (!string.IsNullOrEmpty(item.CodiceUM)) fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num].UnitaMisura = item.CodiceUM;
                                break;
                            case "S":
                            case "I":
                            case "T":
                            case "A":
                            case "V":
                                // These row types use their own description and a fixed quantity
                                // of 0.0001.
                                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num].Descrizione = ctrDescrizione(item.DescrizioneRigo);
                                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num].Quantita = 0.0001M;
                                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num].QuantitaSpecified = true;
                                break;
                        }
                        // R and A rows are written negated. An R row with unit 10 and total 30
                        // gives -10 and -30. An A row uses its total as the unit price as well, so
                        // a total of 30 gives -30 and -30.
                        if (item.TipoRigo == "R" || item.TipoRigo == "A")
                        {
                            if (item.TipoRigo != "A")
                            {
                                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num].PrezzoUnitario = ImpostaValore(item.PrezzoUnitario * ans);
                            }
                            else
                            {
                                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num].PrezzoUnitario = ImpostaValore(item.TotaleImponibile * ans);
                            }
                            

                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num].PrezzoTotale = ImpostaValore(item.TotaleImponibile * ans);
                        }
                        else
                        {
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num].PrezzoUnitario = ImpostaValore(Libreria.FunzioniNumeriche.ToDecimal(item.PrezzoUnitario));
                            decimal? precuni = item.TotaleImponibile;
                            // The line total is recomputed by CalcoloImponibile when prices
                            // include IVA or a first discount is present; otherwise the stored
                            // TotaleImponibile is used.
                            if (DocumentoFE.swPrezzoIvato == true || !Libreria.FunzioniNumeriche.IsNullOrZero(item.Sconto01)) precuni = CalcoloImponibile(item, 8);
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num].PrezzoTotale = ImpostaValore(Libreria.FunzioniNumeriche.ToDecimal(precuni));
                        }
                        // Discounts, the IVA code and the remaining data are then filled into the
                        // same line object before num moves to the next slot.
                        ImpostaScontiMagazzino(fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num], item);
                        CodiceIvaRigo(fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num], item.CodiceIva);
                        AltriDatiMagazzino(fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num], movimento.DataDocumento, item, ra);
                        num++;

                        // An M row makes sure a normal IVA row exists for its code. A missing one
                        // is appended with only the movement id and code set.
                        if (item.TipoRigo == "M")
                        {
                            Movimentimagazzinoiva riva = movimento.ListaMovimentiIva.FirstOrDefault(x => x.TipoRigoIva == null && x.CodiceIva == item.CodiceIva);
                            if (riva == null)
                            {
                                riva = new Movimentimagazzinoiva();
                                riva.IdMovimentiMagazzino = movimento.Id;
                                riva.CodiceIva = item.CodiceIva;
                                movimento.ListaMovimentiIva.Add(riva);
                            }
                        }
                        break;
                    case "C":
                        // Annotation text, when referenced, replaces the row description. This
                        // happens only here, after the count above was taken.
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(item.IdAnnotazioni)) item.DescrizioneRigo = provider.LeggiAnnotazioni(item.IdAnnotazioni);
                        if (!string.IsNullOrEmpty(item.DescrizioneRigo))
                        {
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num] = new ClasseFE122.DettaglioLineeType();
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num].NumeroLinea = currentlinea.ToString();
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num].Descrizione = ctrDescrizione(item.DescrizioneRigo);
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num].Quantita = 0.00M;
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num].QuantitaSpecified = true;
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num].PrezzoUnitario = 0.00M;
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num].PrezzoTotale = 0.00M;
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num].AliquotaIVA = 0.00M;
                            // Text lines carry zero amounts and rate 0. Documents dated before the
                            // cutoff in the code get Natura N2, and later ones get N22.
                            if (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data < new DateTime(2020, 10, 1))
                                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num].Natura = ClasseFE122.NaturaType.N2;
                            else
                                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num].Natura = ClasseFE122.NaturaType.N22;

                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num].NaturaSpecified = true;
                            item.NumeroLinea = currentlinea;
                            num++;
                        }
                        else
                        {
                            currentlinea = currentlinea - 1;
                        }
                        break;
                    case "E":
                        // "E" rows never read TipoCessazionePrestazione. They get AB only when
                        // they have no IVA code.
                        if (!string.IsNullOrEmpty(item.DescrizioneRigo))
                        {
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num] = new ClasseFE122.DettaglioLineeType();
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num].NumeroLinea = currentlinea.ToString();
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num].Descrizione = ctrDescrizione(item.DescrizioneRigo);
                            if (!Libreria.FunzioniNumeriche.IsNullOrZero(item.QuantitaImputata))
                            {
                                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num].Quantita = item.QuantitaImputata.Value;
                                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num].QuantitaSpecified = true;
                            }
                            else
                            {
                                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num].Quantita = 1.00M;
                                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num].QuantitaSpecified = true;
                            }
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num].UnitaMisura = item.CodiceUM;
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num].PrezzoUnitario = ImpostaValore(item.PrezzoUnitario);
                            ImpostaScontiMagazzino(fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num], item);

                            // Unlike the branch above, only swPrezzoIvato triggers the
                            // recomputation here; Sconto01 is not checked.
                            decimal? precuni = item.TotaleImponibile;
                            if (DocumentoFE.swPrezzoIvato == true) precuni = CalcoloImponibile(item, 8);
                            fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num].PrezzoTotale = ImpostaValore(Libreria.FunzioniNumeriche.ToDecimal(precuni));

                            // A row without an IVA code is written as AB with rate 0 and the same
                            // date-based Natura as text lines. This covers "Sconto su omaggio" and
                            // the free-goods and tax-only offset rows.
                            if (!string.IsNullOrEmpty(item.CodiceIva)) CodiceIvaRigo(fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num], item.CodiceIva);
                            else
                            {
                                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num].TipoCessionePrestazione = ClasseFE122.TipoCessionePrestazioneType.AB;
                                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num].TipoCessionePrestazioneSpecified = true;
                                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num].AliquotaIVA = 0.00M;
                                if (fe.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data < new DateTime(2020, 10, 1))
                                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num].Natura = ClasseFE122.NaturaType.N2;
                                else
                                    fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num].Natura = ClasseFE122.NaturaType.N22;

                                fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num].NaturaSpecified = true;
                            }
                            item.NumeroLinea = currentlinea;
                            AltriDatiMagazzino(fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee[num], movimento.DataDocumento, item, ra);
                            num++;
                        }
                        else
                        {
                            currentlinea = currentlinea - 1;
                        }
                        break;


                }

            }
            //fine corpo magazzino
        }
    }
}
