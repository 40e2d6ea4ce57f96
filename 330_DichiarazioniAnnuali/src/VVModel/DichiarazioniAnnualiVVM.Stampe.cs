/*
 * Renders annual-return forms into PDF by cloning named templates and writing field text at fixed
 * column and row positions. The CULA method fills one page for a single detail record in either
 * the short or the full layout, and returns it to the caller. The ST/ST2 and SV methods split
 * their entries into pages of twelve rows and pad unused slots with empty objects. They then
 * append each finished page, in order, to a shared MergePdf passed in by the caller. ST and ST2
 * get the same page count and are emitted alternately, so ST page n is followed by ST2 page n.
 */
using System.Collections.ObjectModel;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM
    {
        /// <summary>
        /// Builds one CULA page for a single detail record. The template name comes from the layout
        /// flag and the year: swsintetica true gives CULASINTETICA2025, false gives
        /// CULAORDINARIA2025. The recipient contributes only its fiscal code; every other value
        /// comes from dettagliola. The page is only returned and is added to no merge here.
        /// </summary>
        private LibreriaPDF.ClonePdf StampaCULA2025(Model.PercipienteStampa anagraficipercipiente, Model.Ladettaglio770 dettagliola, bool swsintetica)
        {
            int anno = 2025;
            // The year is fixed in this method, while the ST and SV methods take theirs from
            // AnnoModello, so this template name does not follow AnnoModello.
            string nomefile = "CULA" + (swsintetica ? "SINTETICA" : "ORDINARIA") + anno.ToString();
            LibreriaPDF.ClonePdf pdfnew = new(nomefile);
            // These three header fields sit at the same positions in both layouts, so they are
            // written once before the branch.
            pdfnew.AggiuntiTesto(17, 3, anagraficipercipiente.CodiceFiscale);
            pdfnew.AggiuntiTesto(71, 3, dettagliola.Rigo.ToString());
            pdfnew.AggiuntiTesto(17, 10, dettagliola.Causale);
            // Up to row 28 the short layout places each field one row lower than the full layout.
            // For example, the first block is at row 13 here and at row 12 in the else branch.
            if (swsintetica)
            {
                // The numeric second argument of formattavalore differs by field: 4 for the year,
                // 1 for Codice and 10 for amounts. The sw flags use the overload with no second
                // argument.
                pdfnew.AggiuntiTesto(21, 13, formattavalore(dettagliola.Anno, 4));
                pdfnew.AggiuntiTesto(29, 13, formattavalore(dettagliola.swAnticipazione));
                pdfnew.AggiuntiTesto(41, 13, formattavalore(dettagliola.AmmontareLordo, 10));
                pdfnew.AggiuntiTesto(58, 13, formattavalore(dettagliola.SommeNonSoggette, 10));

                pdfnew.AggiuntiTesto(17, 16, formattavalore(dettagliola.Codice, 1));
                pdfnew.AggiuntiTesto(23, 16, formattavalore(dettagliola.AltreNonSoggette, 10));
                pdfnew.AggiuntiTesto(41, 16, formattavalore(dettagliola.Imponibile, 10));
                pdfnew.AggiuntiTesto(58, 16, formattavalore(dettagliola.RitenuteAcconto, 10));

                pdfnew.AggiuntiTesto(23, 19, formattavalore(dettagliola.RitenuteImposta, 10));
                pdfnew.AggiuntiTesto(41, 19, formattavalore(dettagliola.RitenuteSospese, 10));
                pdfnew.AggiuntiTesto(58, 19, formattavalore(dettagliola.AddizionaleRegionaleAcconto, 10));

                pdfnew.AggiuntiTesto(23, 22, formattavalore(dettagliola.AddizionaleRegionaleImposta, 10));
                pdfnew.AggiuntiTesto(41, 22, formattavalore(dettagliola.AddizionaleRegionaleSospesa, 10));
                pdfnew.AggiuntiTesto(58, 22, formattavalore(dettagliola.AddizionaleComunaleAcconto, 10));

                pdfnew.AggiuntiTesto(23, 25, formattavalore(dettagliola.AddizionaleComunaleImposta, 10));
                pdfnew.AggiuntiTesto(41, 25, formattavalore(dettagliola.AddizionaleComunaleSospesa, 10));
                pdfnew.AggiuntiTesto(58, 25, formattavalore(dettagliola.ImponibileAnniPrecedenti, 10));

                // Last block with the one-row offset: row 28 here against 27 in the full layout.
                pdfnew.AggiuntiTesto(23, 28, formattavalore(dettagliola.RitenuteAnniPrecedenti, 10));
                pdfnew.AggiuntiTesto(41, 28, formattavalore(dettagliola.SpeseRimborsate, 10));
                pdfnew.AggiuntiTesto(58, 28, formattavalore(dettagliola.RitenuteRimborsate, 10));

                // From this row on, the short layout omits the fields the full layout prints at
                // rows 45 to 56, so bridator rows stay closer together (31 against 33, 44 against 59).
                pdfnew.AggiuntiTesto(21, 31, dettagliola.CodiceFiscaleEnte);
                pdfnew.AggiuntiTesto(39, 31, dettagliola.DenominazioneEnte);

                // TipoRapporto and CodiceAzienda are only three columns apart (21 and 24), so the
                // first of them has room for very little text.
                pdfnew.AggiuntiTesto(21, 34, dettagliola.TipoRapporto);
                pdfnew.AggiuntiTesto(24, 34, dettagliola.CodiceAzienda);
                pdfnew.AggiuntiTesto(41, 34, dettagliola.Categoria);

                pdfnew.AggiuntiTesto(23, 37, formattavalore(dettagliola.ContributiPrevidenzialiSoggetto, 10));
                pdfnew.AggiuntiTesto(41, 37, formattavalore(dettagliola.ContributiPrevidenzialiPercipiente, 10));
                pdfnew.AggiuntiTesto(58, 37, formattavalore(dettagliola.swAltriContributi));

                pdfnew.AggiuntiTesto(23, 40, formattavalore(dettagliola.ImportoAltriContributi, 10));
                pdfnew.AggiuntiTesto(41, 40, formattavalore(dettagliola.ContributiDovuti, 10));
                pdfnew.AggiuntiTesto(58, 40, formattavalore(dettagliola.ContributiVersati, 10));

                // The two debtor lines sit two rows apart, at 44 and 46. The full layout prints
                // the same block at 59 and 61, with the same columns.
                pdfnew.AggiuntiTesto(18, 44, dettagliola.CodiceFiscaleDebitore1);
                pdfnew.AggiuntiTesto(35, 44, formattavalore(dettagliola.SommeDebitore1, 10));
                pdfnew.AggiuntiTesto(49, 44, formattavalore(dettagliola.RitenuteDebitore1, 10));
                pdfnew.AggiuntiTesto(59, 44, formattavalore(dettagliola.NonTassateDebitore1, 10));

                pdfnew.AggiuntiTesto(18, 46, dettagliola.CodiceFiscaleDebitore2);
                pdfnew.AggiuntiTesto(35, 46, formattavalore(dettagliola.SommeDebitore2, 10));
                pdfnew.AggiuntiTesto(49, 46, formattavalore(dettagliola.RitenuteDebitore2, 10));
                pdfnew.AggiuntiTesto(59, 46, formattavalore(dettagliola.NonTassateDebitore2, 10));

                // The two expropriation/interest lines sit at rows 50 and 53, using columns 19,
                // 31, 49 and 61. The full layout uses the same columns at rows 65 and 68.
                pdfnew.AggiuntiTesto(19, 50, formattavalore(dettagliola.EsproprioSomme1, 10));
                pdfnew.AggiuntiTesto(31, 50, formattavalore(dettagliola.EsproprioRitenute1, 10));
                pdfnew.AggiuntiTesto(49, 50, formattavalore(dettagliola.InteressiSomme1, 10));
                pdfnew.AggiuntiTesto(61, 50, formattavalore(dettagliola.InteressiRitenute1, 10));

                pdfnew.AggiuntiTesto(19, 53, formattavalore(dettagliola.EsproprioSomme2, 10));
                pdfnew.AggiuntiTesto(31, 53, formattavalore(dettagliola.EsproprioRitenute2, 10));
                pdfnew.AggiuntiTesto(49, 53, formattavalore(dettagliola.InteressiSomme2, 10));
                pdfnew.AggiuntiTesto(61, 53, formattavalore(dettagliola.InteressiRitenute2, 10));
            }
            else
            {
                // The full layout starts with the same fields as the short layout's first six
                // rows, each one row higher.
                pdfnew.AggiuntiTesto(21, 12, formattavalore(dettagliola.Anno, 4));
                pdfnew.AggiuntiTesto(29, 12, formattavalore(dettagliola.swAnticipazione));
                pdfnew.AggiuntiTesto(41, 12, formattavalore(dettagliola.AmmontareLordo, 10));
                pdfnew.AggiuntiTesto(58, 12, formattavalore(dettagliola.SommeNonSoggette, 10));

                pdfnew.AggiuntiTesto(17, 15, formattavalore(dettagliola.Codice, 1));
                pdfnew.AggiuntiTesto(23, 15, formattavalore(dettagliola.AltreNonSoggette, 10));
                pdfnew.AggiuntiTesto(41, 15, formattavalore(dettagliola.Imponibile, 10));
                pdfnew.AggiuntiTesto(58, 15, formattavalore(dettagliola.RitenuteAcconto, 10));

                pdfnew.AggiuntiTesto(23, 18, formattavalore(dettagliola.RitenuteImposta, 10));
                pdfnew.AggiuntiTesto(41, 18, formattavalore(dettagliola.RitenuteSospese, 10));
                pdfnew.AggiuntiTesto(58, 18, formattavalore(dettagliola.AddizionaleRegionaleAcconto, 10));

                pdfnew.AggiuntiTesto(23, 21, formattavalore(dettagliola.AddizionaleRegionaleImposta, 10));
                pdfnew.AggiuntiTesto(41, 21, formattavalore(dettagliola.AddizionaleRegionaleSospesa, 10));
                pdfnew.AggiuntiTesto(58, 21, formattavalore(dettagliola.AddizionaleComunaleAcconto, 10));

                pdfnew.AggiuntiTesto(23, 24, formattavalore(dettagliola.AddizionaleComunaleImposta, 10));
                pdfnew.AggiuntiTesto(41, 24, formattavalore(dettagliola.AddizionaleComunaleSospesa, 10));
                pdfnew.AggiuntiTesto(58, 24, formattavalore(dettagliola.ImponibileAnniPrecedenti, 10));

                pdfnew.AggiuntiTesto(23, 27, formattavalore(dettagliola.RitenuteAnniPrecedenti, 10));
                pdfnew.AggiuntiTesto(41, 27, formattavalore(dettagliola.SpeseRimborsate, 10));
                pdfnew.AggiuntiTesto(58, 27, formattavalore(dettagliola.RitenuteRimborsate, 10));

                // The entity block starts at row 33, two rows below the short layout's 31. That
                // two-row shift holds through row 42.
                pdfnew.AggiuntiTesto(21, 33, dettagliola.CodiceFiscaleEnte);
                pdfnew.AggiuntiTesto(39, 33, dettagliola.DenominazioneEnte);

                pdfnew.AggiuntiTesto(21, 36, dettagliola.TipoRapporto);
                pdfnew.AggiuntiTesto(24, 36, dettagliola.CodiceAzienda);
                pdfnew.AggiuntiTesto(41, 36, dettagliola.Categoria);

                pdfnew.AggiuntiTesto(23, 39, formattavalore(dettagliola.ContributiPrevidenzialiSoggetto, 10));
                pdfnew.AggiuntiTesto(41, 39, formattavalore(dettagliola.ContributiPrevidenzialiPercipiente, 10));
                pdfnew.AggiuntiTesto(58, 39, formattavalore(dettagliola.swAltriContributi));

                pdfnew.AggiuntiTesto(23, 42, formattavalore(dettagliola.ImportoAltriContributi, 10));
                pdfnew.AggiuntiTesto(41, 42, formattavalore(dettagliola.ContributiDovuti, 10));
                pdfnew.AggiuntiTesto(58, 42, formattavalore(dettagliola.ContributiVersati, 10));

                // Rows 45 to 56 hold fields that only this layout prints: SommePreFallimento,
                // SommeCuratore, the set ending in Altro, and CodiceFiscale1 to 3.
                pdfnew.AggiuntiTesto(23, 45, formattavalore(dettagliola.SommePreFallimento, 10));
                pdfnew.AggiuntiTesto(41, 45, formattavalore(dettagliola.SommeCuratore, 10));

                // CodiceFiscaleAltro starts at column 41, leaving the left part of row 47 empty.
                pdfnew.AggiuntiTesto(41, 47, dettagliola.CodiceFiscaleAltro);
                pdfnew.AggiuntiTesto(58, 47, formattavalore(dettagliola.ImponibileAltro, 10));

                pdfnew.AggiuntiTesto(23, 49, formattavalore(dettagliola.RitenuteAccontoAltro, 10));
                pdfnew.AggiuntiTesto(41, 49, formattavalore(dettagliola.RitenuteImpostaAltro, 10));
                pdfnew.AggiuntiTesto(58, 49, formattavalore(dettagliola.RitenuteSospeseAltro, 10));

                pdfnew.AggiuntiTesto(23, 51, formattavalore(dettagliola.AddizionaleRegionaleAccontoAltro, 10));
                pdfnew.AggiuntiTesto(41, 51, formattavalore(dettagliola.AddizionaleRegionaleImpostaAltro, 10));
                pdfnew.AggiuntiTesto(58, 51, formattavalore(dettagliola.AddizionaleRegionaleSospesaAltro, 10));

                pdfnew.AggiuntiTesto(23, 53, formattavalore(dettagliola.AddizionaleComunaleAccontoAltro, 10));
                pdfnew.AggiuntiTesto(41, 53, formattavalore(dettagliola.AddizionaleComunaleImpostaAltro, 10));
                pdfnew.AggiuntiTesto(58, 53, formattavalore(dettagliola.AddizionaleComunaleSospesaAltro, 10));

                // The three extra fiscal codes share row 56, at columns 22, 39 and 58.
                pdfnew.AggiuntiTesto(22, 56, dettagliola.CodiceFiscale1);
                pdfnew.AggiuntiTesto(39, 56, dettagliola.CodiceFiscale2);
                pdfnew.AggiuntiTesto(58, 56, dettagliola.CodiceFiscale3);

                // From here the rows are the short layout's debtor and expropriation blocks moved
                // down by 15: 44 becomes 59, 50 becomes 65.
                pdfnew.AggiuntiTesto(18, 59, dettagliola.CodiceFiscaleDebitore1);
                pdfnew.AggiuntiTesto(35, 59, formattavalore(dettagliola.SommeDebitore1, 10));
                pdfnew.AggiuntiTesto(49, 59, formattavalore(dettagliola.RitenuteDebitore1, 10));
                pdfnew.AggiuntiTesto(59, 59, formattavalore(dettagliola.NonTassateDebitore1, 10));

                pdfnew.AggiuntiTesto(18, 61, dettagliola.CodiceFiscaleDebitore2);
                pdfnew.AggiuntiTesto(35, 61, formattavalore(dettagliola.SommeDebitore2, 10));
                pdfnew.AggiuntiTesto(49, 61, formattavalore(dettagliola.RitenuteDebitore2, 10));
                pdfnew.AggiuntiTesto(59, 61, formattavalore(dettagliola.NonTassateDebitore2, 10));

                pdfnew.AggiuntiTesto(19, 65, formattavalore(dettagliola.EsproprioSomme1, 10));
                pdfnew.AggiuntiTesto(31, 65, formattavalore(dettagliola.EsproprioRitenute1, 10));
                pdfnew.AggiuntiTesto(49, 65, formattavalore(dettagliola.InteressiSomme1, 10));
                pdfnew.AggiuntiTesto(61, 65, formattavalore(dettagliola.InteressiRitenute1, 10));

                pdfnew.AggiuntiTesto(19, 68, formattavalore(dettagliola.EsproprioSomme2, 10));
                pdfnew.AggiuntiTesto(31, 68, formattavalore(dettagliola.EsproprioRitenute2, 10));
                pdfnew.AggiuntiTesto(49, 68, formattavalore(dettagliola.InteressiSomme2, 10));
                pdfnew.AggiuntiTesto(61, 68, formattavalore(dettagliola.InteressiRitenute2, 10));
            }
            // The caller receives the filled clone and decides whether to stream it or merge it.
            return pdfnew;

        }

        /// <summary>
        /// Appends ST and ST2 pages for one company to pdf, twelve entries per page. Either list
        /// may be null. When idestinto has a value, each ST page header gets an extra fiscal code
        /// fetched through provider.
        /// </summary>
        void stampaST2025(LibreriaPDF.MergePdf pdf, GestioneAnagrafica.Model.Aziende aziendadastampare, ObservableCollection<Model.Quadrost>? datist, ObservableCollection<Model.Quadrost2>? datist2, int? idestinto = null)
        {
            // Nothing prints when both lists are null. If only one list is null it is replaced
            // with an empty one, so the paging and pairing below can treat both lists the same
            // way.
            if (datist == null && datist2 == null) return;
            if (datist == null && datist2 != null) datist = new();
            if (datist != null && datist2 == null) datist2 = new();
            // Two empty lists also print nothing. The null-forgiving operators hold here because
            // the lines above leave neither list null.
            if (datist!.Count == 0 && datist2!.Count == 0) return;
            LibreriaPDF.ClonePdf pdfst = new("QUADROST" + AnnoModello.ToString());
            LibreriaPDF.ClonePdf pdfst2 = new("QUADROST2" + AnnoModello.ToString());
            // Each element is one page: an array of exactly twelve entries, matching the twelve
            // row slots the page loop writes.
            ObservableCollection<Model.Quadrost[]> dtst = new();
            ObservableCollection<Model.Quadrost2[]> dtst2 = new();
            // intconta is the next free slot in the current array. It goes back to 0 once slot 11
            // is filled.
            int intconta = 0;
            Model.Quadrost[] datisttemp = new Model.Quadrost[12];
            for (int x = 0; x < datist.Count; x++)
            {
                datisttemp[intconta] = datist[x];
                // Filling slot 11 completes the array, which is stored before a fresh one is
                // started. With 14 entries, the first array takes entries 0 to 11, the second gets
                // entries 12 and 13 in slots 0 and 1, and intconta ends at 2.
                if (intconta == 11)
                {
                    dtst.Add(datisttemp);
                    datisttemp = new Model.Quadrost[12];
                    intconta = 0;
                }
                else
                    intconta++;
            }
            // The current array is added before its free slots are filled. This works because the
            // collection holds a reference to the same array that the next loop completes.
            dtst.Add(datisttemp);
            // The remaining slots get new empty objects so the page loop never reads null. With 14
            // entries, slots 2 to 11 of the second array become blanks.
            while (intconta < 12)
            {
                datisttemp[intconta] = new Model.Quadrost();
                intconta++;
            }
            intconta = 0;
            // The ST2 entries go through the same twelve-per-page split, with intconta starting
            // again from 0.
            Model.Quadrost2[] datist2temp = new Model.Quadrost2[12];
            for (int x = 0; x < datist2!.Count; x++)
            {
                datist2temp[intconta] = datist2[x];
                if (intconta == 11)
                {
                    dtst2.Add(datist2temp);
                    datist2temp = new Model.Quadrost2[12];
                    intconta = 0;
                }
                else
                    intconta++;
            }
            dtst2.Add(datist2temp);
            while (intconta < 12)
            {
                datist2temp[intconta] = new Model.Quadrost2();
                intconta++;
            }
            // The shorter set is padded with fully blank pages because the page loop reads
            // dtst2[y] for every y of dtst. For example, 30 ST and 5 ST2 entries give 3 and 1
            // pages, so two blank ST2 pages are added.
            while (dtst.Count > dtst2.Count)
            {
                datist2temp = new Model.Quadrost2[12];
                dtst2.Add(datist2temp);
                for (int x = 0; x < 12; x++)
                {
                    datist2temp[x] = new Model.Quadrost2();
                }
            }
            // This is the opposite case: blank ST pages are added when ST2 has more pages, so
            // every ST2 page still gets printed.
            while (dtst2.Count > dtst.Count)
            {
                datisttemp = new Model.Quadrost[12];
                dtst.Add(datisttemp);
                for (int x = 0; x < 12; x++)
                {
                    datisttemp[x] = new Model.Quadrost();
                }
            }
            // Each pass emits one ST page and then the matching ST2 page, so the merged output
            // alternates ST, ST2, ST, ST2.
            for (int y = 0; y < dtst.Count; y++)
            {
                // The first row has bridator own fixed positions (16 and 19) because the header sits
                // above it. The other eleven rows are placed by the formula in the inner loop.
                Model.Quadrost x = dtst[y][0];
                pdfst = new LibreriaPDF.ClonePdf("QUADROST" + AnnoModello.ToString());
                pdfst2 = new LibreriaPDF.ClonePdf("QUADROST2" + AnnoModello.ToString());
                // The header gets the company fiscal code at (32,6) and the page number y + 1 at
                // (57,10), both through scrivalternato with 16 and 2 as its second argument.
                pdfst.AggiuntiTesto(32, 6, scrivalternato(aziendadastampare.CodiceFiscale, 16));
                pdfst.AggiuntiTesto(57, 10, scrivalternato((y + 1).ToString(), 2));
                // The extra header code is written only when idestinto has a value, and provider
                // is called again for every page.
                if (idestinto != null)
                    pdfst.AggiuntiTesto(42, 13, provider.GetCodiceFiscaleEstinto(idestinto));
                // The first entry occupies rows 16 and 19. Columns 18 to 60 carry month, year and
                // four amounts, each amount passed with 8.
                pdfst.AggiuntiTesto(18, 16, formattavalore(x.MeseRiferimento, 2));
                pdfst.AggiuntiTesto(22, 16, formattavalore(x.AnnoRiferimento, 2));
                pdfst.AggiuntiTesto(27, 16, formattavalore(x.RitenuteOperate, 8));
                pdfst.AggiuntiTesto(38, 16, formattavalore(x.CreditiUtilizzati, 8));
                pdfst.AggiuntiTesto(49, 16, formattavalore(x.ImportoVersato, 8));
                pdfst.AggiuntiTesto(60, 16, formattavalore(x.Interessi, 8));

                // The second line of the first entry is three rows below its first line (16 to
                // 19), whereas the formula rows use a gap of two.
                pdfst.AggiuntiTesto(18, 19, formattavalore(x.swRavvedimento));
                pdfst.AggiuntiTesto(22, 19, x.Note);
                pdfst.AggiuntiTesto(33, 19, x.CodiceTributo);
                pdfst.AggiuntiTesto(40, 19, formattavalore(x.DataVersamento));
                pdfst.AggiuntiTesto(53, 19, x.NotaSospensioneCovid);
                pdfst.AggiuntiTesto(58, 19, formattavalore(x.ImportoSospensioneCovid, 8));
                // Slot 0 was written above, so this loop covers slots 1 to 11.
                for (int w = 1; w < 12; w++)
                {
                    x = dtst[y][w];
                    // Entries 1 to 11 start at row 17 + 4w: w = 1 gives rows 21 and 23, w = 11
                    // gives 61 and 63. Each entry takes two lines two apart, and entries step by
                    // four.
                    int intriga = 20 + w * 4 - 3;
                    pdfst.AggiuntiTesto(18, intriga, formattavalore(x.MeseRiferimento, 2));
                    pdfst.AggiuntiTesto(22, intriga, formattavalore(x.AnnoRiferimento, 2));
                    pdfst.AggiuntiTesto(27, intriga, formattavalore(x.RitenuteOperate, 8));
                    pdfst.AggiuntiTesto(38, intriga, formattavalore(x.CreditiUtilizzati, 8));
                    pdfst.AggiuntiTesto(49, intriga, formattavalore(x.ImportoVersato, 8));
                    pdfst.AggiuntiTesto(60, intriga, formattavalore(x.Interessi, 8));

                    // The second line repeats the columns of the first entry's second line, two
                    // rows under the first line.
                    pdfst.AggiuntiTesto(18, intriga + 2, formattavalore(x.swRavvedimento));
                    pdfst.AggiuntiTesto(22, intriga + 2, x.Note);
                    pdfst.AggiuntiTesto(33, intriga + 2, x.CodiceTributo);
                    pdfst.AggiuntiTesto(40, intriga + 2, formattavalore(x.DataVersamento));
                    pdfst.AggiuntiTesto(53, intriga + 2, x.NotaSospensioneCovid);
                    pdfst.AggiuntiTesto(58, intriga + 2, formattavalore(x.ImportoSospensioneCovid, 8));
                }
                // The ST page is streamed into the shared merge before its ST2 page is built,
                // which sets the alternating order.
                pdf.AggiungiPdf(pdfst.StreamPdf());

                // ST2 page y takes its entries from dtst2[y], which the padding above guarantees
                // exists for every y.
                Model.Quadrost2 x2 = dtst2[y][0];
                pdfst2 = new LibreriaPDF.ClonePdf("QUADROST2" + AnnoModello.ToString());
                // The ST2 header differs from the ST one. The fiscal code goes in as is at (16,3),
                // without scrivalternato, and the page number goes at (68,3). No idestinto line
                // appears on this page.
                pdfst2.AggiuntiTesto(16, 3, aziendadastampare.CodiceFiscale);
                pdfst2.AggiuntiTesto(68, 3, scrivalternato((y + 1).ToString(), 2));
                // The first ST2 entry uses rows 7 and 10, three rows apart like the first ST
                // entry, and the same first six columns as ST.
                pdfst2.AggiuntiTesto(18, 7, formattavalore(x2.MeseRiferimento, 2));
                pdfst2.AggiuntiTesto(22, 7, formattavalore(x2.AnnoRiferimento, 2));
                pdfst2.AggiuntiTesto(27, 7, formattavalore(x2.TrattenuteEffettutate, 8));
                pdfst2.AggiuntiTesto(38, 7, formattavalore(x2.CreditiScomputo, 8));
                pdfst2.AggiuntiTesto(49, 7, formattavalore(x2.ImportoVersato, 8));
                pdfst2.AggiuntiTesto(60, 7, formattavalore(x2.Interessi, 8));
                pdfst2.AggiuntiTesto(18, 10, formattavalore(x2.swRavvedimento));
                pdfst2.AggiuntiTesto(22, 10, x2.Note);
                pdfst2.AggiuntiTesto(33, 10, x2.CodiceTributo);
                pdfst2.AggiuntiTesto(40, 10, formattavalore(x2.DataVersamento));
                // The note and its amount sit at columns 52 and 55 here, not at 53 and 58 as on
                // the ST page.
                pdfst2.AggiuntiTesto(52, 10, x2.NotaSospensioneCovid);
                pdfst2.AggiuntiTesto(55, 10, formattavalore(x2.ImportoSospensioneCovid, 8));
                for (int w = 1; w < 12; w++)
                {
                    x2 = dtst2[y][w];
                    // Entries 1 to 11 start at row 8 + 4w: w = 1 gives rows 12 and 14, w = 11
                    // gives 52 and 54.
                    int intriga = 11 + w * 4 - 3;
                    pdfst2.AggiuntiTesto(18, intriga, formattavalore(x2.MeseRiferimento, 2));
                    pdfst2.AggiuntiTesto(22, intriga, formattavalore(x2.AnnoRiferimento, 2));
                    pdfst2.AggiuntiTesto(27, intriga, formattavalore(x2.TrattenuteEffettutate, 8));
                    pdfst2.AggiuntiTesto(38, intriga, formattavalore(x2.CreditiScomputo, 8));
                    pdfst2.AggiuntiTesto(49, intriga, formattavalore(x2.ImportoVersato, 8));
                    pdfst2.AggiuntiTesto(60, intriga, formattavalore(x2.Interessi, 8));

                    pdfst2.AggiuntiTesto(18, intriga + 2, formattavalore(x2.swRavvedimento));
                    pdfst2.AggiuntiTesto(22, intriga + 2, x2.Note);
                    pdfst2.AggiuntiTesto(33, intriga + 2, x2.CodiceTributo);
                    pdfst2.AggiuntiTesto(40, intriga + 2, formattavalore(x2.DataVersamento));
                    pdfst2.AggiuntiTesto(52, intriga + 2, x2.NotaSospensioneCovid);
                    pdfst2.AggiuntiTesto(55, intriga + 2, formattavalore(x2.ImportoSospensioneCovid, 8));
                }
                // The ST2 page is appended right after its ST page, which completes the pair for
                // page y.
                pdf.AggiungiPdf(pdfst2.StreamPdf());
            }
        }

        /// <summary>
        /// Appends SV pages for one company, twelve entries per page. The header and row positions
        /// match the ST page, apart from the note and amount columns. Unlike the ST/ST2 method, SV
        /// has no paired page.
        /// </summary>
        void stampaSV2025(LibreriaPDF.MergePdf pdf, GestioneAnagrafica.Model.Aziende aziendadastampare, ObservableCollection<Model.Quadrosv> datisv, int? idestinto = null)
        {
            // A null or empty list prints nothing. datisv is used directly below, so only this
            // check keeps it from being null.
            if (datisv == null || datisv.Count == 0) return;
            // As in the ST split, each element is one page of exactly twelve entries.
            ObservableCollection<Model.Quadrosv[]> dtsv = new();
            int intconta = 0;
            Model.Quadrosv[] datisvtemp = new Model.Quadrosv[12];
            for (int x = 0; x < datisv.Count; x++)
            {
                datisvtemp[intconta] = datisv[x];
                // A full array is stored and a new one started, with intconta back at 0.
                if (intconta == 11)
                {
                    dtsv.Add(datisvtemp);
                    datisvtemp = new Model.Quadrosv[12];
                    intconta = 0;
                }
                else
                    intconta++;
            }
            // The last partial array is added only when the entries do not fill whole pages.
            // Twenty-four entries give exactly 2 pages; 25 give 3, the third holding one entry and
            // eleven blanks.
            if (datisv.Count % 12 != 0)
                dtsv.Add(datisvtemp);
            // When the count is a multiple of 12, intconta is 0 and this fills a fresh array that
            // was never added, so output is unchanged. Otherwise it blanks the tail of the last
            // page.
            while (intconta < 12)
            {
                datisvtemp[intconta] = new Model.Quadrosv();
                intconta++;
            }
            // Each pass writes and appends one SV page, so pages reach the merge in list order.
            for (int y = 0; y < dtsv.Count; y++)
            {
                Model.Quadrosv x = dtsv[y][0];
                // Each page clones a fresh template, so text from one page never lands on another.
                LibreriaPDF.ClonePdf pdfsv = new("QUADROSV" + AnnoModello.ToString());
                pdfsv.AggiuntiTesto(32, 6, scrivalternato(aziendadastampare.CodiceFiscale, 16));
                // Page numbers count from 1 within this call, independently of any ST pages the
                // caller may also print.
                pdfsv.AggiuntiTesto(57, 10, scrivalternato((y + 1).ToString(), 2));
                if (idestinto != null)
                    pdfsv.AggiuntiTesto(42, 13, provider.GetCodiceFiscaleEstinto(idestinto));
                pdfsv.AggiuntiTesto(18, 16, formattavalore(x.MeseRiferimento, 2));
                pdfsv.AggiuntiTesto(22, 16, formattavalore(x.AnnoRiferimento, 2));
                pdfsv.AggiuntiTesto(27, 16, formattavalore(x.TrattenuteEffettutate, 8));
                pdfsv.AggiuntiTesto(38, 16, formattavalore(x.CreditiScomputo, 8));
                pdfsv.AggiuntiTesto(49, 16, formattavalore(x.ImportoVersato, 8));
                pdfsv.AggiuntiTesto(60, 16, formattavalore(x.Interessi, 8));
                pdfsv.AggiuntiTesto(18, 19, formattavalore(x.swRavvedimento));
                pdfsv.AggiuntiTesto(22, 19, x.Note);
                pdfsv.AggiuntiTesto(33, 19, x.CodiceTributo);
                pdfsv.AggiuntiTesto(40, 19, formattavalore(x.DataVersamento));
                // SV places the note and its amount at columns 52 and 57, which differ from both
                // the ST positions (53, 58) and the ST2 positions (52, 55).
                pdfsv.AggiuntiTesto(52, 19, x.NotaSospensioneCovid);
                pdfsv.AggiuntiTesto(57, 19, formattavalore(x.ImportoSospensioneCovid, 8));
                for (int w = 1; w < 12; w++)
                {
                    x = dtsv[y][w];
                    // The row formula is the same as on the ST page: w = 1 gives rows 21 and 23, w
                    // = 11 gives 61 and 63.
                    int intriga = 20 + w * 4 - 3;
                    pdfsv.AggiuntiTesto(18, intriga, formattavalore(x.MeseRiferimento, 2));
                    pdfsv.AggiuntiTesto(22, intriga, formattavalore(x.AnnoRiferimento, 2));
                    pdfsv.AggiuntiTesto(27, intriga, formattavalore(x.TrattenuteEffettutate, 8));
                    pdfsv.AggiuntiTesto(38, intriga, formattavalore(x.CreditiScomputo, 8));
                    pdfsv.AggiuntiTesto(49, intriga, formattavalore(x.ImportoVersato, 8));
                    pdfsv.AggiuntiTesto(60, intriga, formattavalore(x.Interessi, 8));
                    pdfsv.AggiuntiTesto(18, intriga + 2, formattavalore(x.swRavvedimento));
                    pdfsv.AggiuntiTesto(22, intriga + 2, x.Note);
                    pdfsv.AggiuntiTesto(33, intriga + 2, x.CodiceTributo);
                    pdfsv.AggiuntiTesto(40, intriga + 2, formattavalore(x.DataVersamento));
                    pdfsv.AggiuntiTesto(52, intriga + 2, x.NotaSospensioneCovid);
                    pdfsv.AggiuntiTesto(57, intriga + 2, formattavalore(x.ImportoSospensioneCovid, 8));
                }
                // Each completed SV page is streamed straight into the shared merge.
                pdf.AggiungiPdf(pdfsv.StreamPdf());
            }
        }
    }
}
