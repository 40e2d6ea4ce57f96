/*
 * Fills fixed PDF templates for the annual declaration: one payee certification page built from a
 * detail record, plus the tax-payment, levy and summary sections that are appended to a merged
 * document. Each method opens a fresh ClonePdf copy of a template named from a prefix and a year.
 * It writes values at column and row positions with AggiuntiTesto, usually after formatting them
 * with formattavalore or scrivalternato. It then either returns the clone or streams it into the
 * MergePdf passed in. The list-based sections cut their records into groups of twelve, pad the
 * last group with new empty records and print one page per group with a running page number, so
 * pages land in the merged document in the order the groups are processed.
 */
using Controlli;
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.Views;
using GestioneAnagrafica.Model;
using Libreria;
using LibreriaPDF;
using Newtonsoft.Json;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : Libreria.ZENRELORModel
    {
        #region StampaCULA 2019-2023

        /// <summary>
        /// Builds one payee's certification page on a fresh copy of the template. The "sintetica"
        /// and "ordinaria" layouts share every position down to row 40. From there the ordinary
        /// layout adds extra sections, so the debtor and expropriation rows sit lower on bridator page.
        /// </summary>
        private ClonePdf StampaCULA2019(PercipienteStampa anagraficipercipiente, Ladettaglio770 dettagliola, bool swsintetica)
        {
            // The year in the template name is fixed at 2019 here, while the other sections take
            // it from AnnoModello; for example the ordinary layout opens the template
            // CULAORDINARIA2019.
            int anno = 2019;
            string nomefile = "CULA" + (swsintetica ? "SINTETICA" : "ORDINARIA") + anno.ToString();

            // Every call creates a separate clone, so the returned page holds only this payee's
            // values and nothing from earlier calls.
            ClonePdf cloneCULA = new ClonePdf(nomefile);

            //Scrivo i dati del percipiente
            cloneCULA.AggiuntiTesto(17, 3, anagraficipercipiente.CodiceFiscale);
            // The detail row number is converted with ToString and written as is, while the fields
            // below go through formattavalore.
            cloneCULA.AggiuntiTesto(71, 3, dettagliola.Rigo.ToString());
            cloneCULA.AggiuntiTesto(17, 10, dettagliola.Causale);
            // The numeric second argument of formattavalore varies per field: 4 for the year, 10
            // for amounts and 1 for Codice. The calls without it are used for the sw flag fields
            // such as swAnticipazione.
            cloneCULA.AggiuntiTesto(21, 13, formattavalore(dettagliola.Anno, 4));
            cloneCULA.AggiuntiTesto(29, 13, formattavalore(dettagliola.swAnticipazione));
            cloneCULA.AggiuntiTesto(41, 13, formattavalore(dettagliola.AmmontareLordo, 10));
            cloneCULA.AggiuntiTesto(58, 13, formattavalore(dettagliola.SommeNonSoggette, 10));
            cloneCULA.AggiuntiTesto(17, 16, formattavalore(dettagliola.Codice, 1));
            cloneCULA.AggiuntiTesto(23, 16, formattavalore(dettagliola.AltreNonSoggette, 10));
            cloneCULA.AggiuntiTesto(41, 16, formattavalore(dettagliola.Imponibile, 10));
            cloneCULA.AggiuntiTesto(58, 16, formattavalore(dettagliola.RitenuteAcconto, 10));
            cloneCULA.AggiuntiTesto(23, 19, formattavalore(dettagliola.RitenuteImposta, 10));
            cloneCULA.AggiuntiTesto(41, 19, formattavalore(dettagliola.RitenuteSospese, 10));
            cloneCULA.AggiuntiTesto(58, 19, formattavalore(dettagliola.AddizionaleRegionaleAcconto, 10));
            cloneCULA.AggiuntiTesto(23, 22, formattavalore(dettagliola.AddizionaleRegionaleImposta, 10));
            cloneCULA.AggiuntiTesto(41, 22, formattavalore(dettagliola.AddizionaleRegionaleSospesa, 10));
            cloneCULA.AggiuntiTesto(58, 22, formattavalore(dettagliola.AddizionaleComunaleAcconto, 10));
            cloneCULA.AggiuntiTesto(23, 25, formattavalore(dettagliola.AddizionaleComunaleImposta, 10));
            cloneCULA.AggiuntiTesto(41, 25, formattavalore(dettagliola.AddizionaleComunaleSospesa, 10));
            cloneCULA.AggiuntiTesto(58, 25, formattavalore(dettagliola.ImponibileAnniPrecedenti, 10));
            cloneCULA.AggiuntiTesto(23, 28, formattavalore(dettagliola.RitenuteAnniPrecedenti, 10));
            cloneCULA.AggiuntiTesto(41, 28, formattavalore(dettagliola.SpeseRimborsate, 10));
            cloneCULA.AggiuntiTesto(58, 28, formattavalore(dettagliola.RitenuteRimborsate, 10));

            // Both branches write the same block from row 31 to row 40 and differ only after it,
            // so a change to one of those shared fields has to be made in both branches.
            if (swsintetica)
            {
                cloneCULA.AggiuntiTesto(21, 31, dettagliola.CodiceFiscaleEnte);
                cloneCULA.AggiuntiTesto(39, 31, dettagliola.DenominazioneEnte);
                cloneCULA.AggiuntiTesto(24, 34, dettagliola.CodiceAzienda);
                cloneCULA.AggiuntiTesto(41, 34, dettagliola.Categoria);
                cloneCULA.AggiuntiTesto(23, 37, formattavalore(dettagliola.ContributiPrevidenzialiSoggetto, 10));
                cloneCULA.AggiuntiTesto(41, 37, formattavalore(dettagliola.ContributiPrevidenzialiPercipiente, 10));
                cloneCULA.AggiuntiTesto(58, 37, formattavalore(dettagliola.swAltriContributi));
                cloneCULA.AggiuntiTesto(23, 40, formattavalore(dettagliola.ImportoAltriContributi, 10));
                cloneCULA.AggiuntiTesto(41, 40, formattavalore(dettagliola.ContributiDovuti, 10));
                cloneCULA.AggiuntiTesto(58, 40, formattavalore(dettagliola.ContributiVersati, 10));
                // In the synthetic layout the two debtor lines follow straight after row 40, at
                // rows 44 and 46, and the expropriation and interest lines sit at rows 50 and 53.
                cloneCULA.AggiuntiTesto(18, 44, dettagliola.CodiceFiscaleDebitore1);
                cloneCULA.AggiuntiTesto(35, 44, formattavalore(dettagliola.SommeDebitore1, 10));
                cloneCULA.AggiuntiTesto(49, 44, formattavalore(dettagliola.RitenuteDebitore1, 10));
                cloneCULA.AggiuntiTesto(59, 44, formattavalore(dettagliola.NonTassateDebitore1, 10));
                cloneCULA.AggiuntiTesto(18, 46, dettagliola.CodiceFiscaleDebitore2);
                cloneCULA.AggiuntiTesto(35, 46, formattavalore(dettagliola.SommeDebitore2, 10));
                cloneCULA.AggiuntiTesto(49, 46, formattavalore(dettagliola.RitenuteDebitore2, 10));
                cloneCULA.AggiuntiTesto(59, 46, formattavalore(dettagliola.NonTassateDebitore2, 10));
                cloneCULA.AggiuntiTesto(19, 50, formattavalore(dettagliola.EsproprioSomme1, 10));
                cloneCULA.AggiuntiTesto(31, 50, formattavalore(dettagliola.EsproprioRitenute1, 10));
                cloneCULA.AggiuntiTesto(49, 50, formattavalore(dettagliola.InteressiSomme1, 10));
                cloneCULA.AggiuntiTesto(61, 50, formattavalore(dettagliola.InteressiRitenute1, 10));
                cloneCULA.AggiuntiTesto(19, 53, formattavalore(dettagliola.EsproprioSomme2, 10));
                cloneCULA.AggiuntiTesto(31, 53, formattavalore(dettagliola.EsproprioRitenute2, 10));
                cloneCULA.AggiuntiTesto(49, 53, formattavalore(dettagliola.InteressiSomme2, 10));
                cloneCULA.AggiuntiTesto(61, 53, formattavalore(dettagliola.InteressiRitenute2, 10));
            }
            else
            {
                cloneCULA.AggiuntiTesto(21, 31, dettagliola.CodiceFiscaleEnte);
                cloneCULA.AggiuntiTesto(39, 31, dettagliola.DenominazioneEnte);
                cloneCULA.AggiuntiTesto(24, 34, dettagliola.CodiceAzienda);
                cloneCULA.AggiuntiTesto(41, 34, dettagliola.Categoria);
                cloneCULA.AggiuntiTesto(23, 37, formattavalore(dettagliola.ContributiPrevidenzialiSoggetto, 10));
                cloneCULA.AggiuntiTesto(41, 37, formattavalore(dettagliola.ContributiPrevidenzialiPercipiente, 10));
                cloneCULA.AggiuntiTesto(58, 37, formattavalore(dettagliola.swAltriContributi));
                cloneCULA.AggiuntiTesto(23, 40, formattavalore(dettagliola.ImportoAltriContributi, 10));
                cloneCULA.AggiuntiTesto(41, 40, formattavalore(dettagliola.ContributiDovuti, 10));
                cloneCULA.AggiuntiTesto(58, 40, formattavalore(dettagliola.ContributiVersati, 10));
                // The ordinary layout inserts rows 43 to 54 for the pre-bankruptcy and curator
                // sums, the amounts tied to CodiceFiscaleAltro and three further codes. This
                // pushes the debtor lines to 58 and 60 and the expropriation lines to 64 and 67,
                // fourteen units lower than in the synthetic branch.
                cloneCULA.AggiuntiTesto(23, 43, formattavalore(dettagliola.SommePreFallimento, 10));
                cloneCULA.AggiuntiTesto(41, 43, formattavalore(dettagliola.SommeCuratore, 10));
                cloneCULA.AggiuntiTesto(41, 45, dettagliola.CodiceFiscaleAltro);
                cloneCULA.AggiuntiTesto(58, 45, formattavalore(dettagliola.ImponibileAltro, 10));
                cloneCULA.AggiuntiTesto(23, 47, formattavalore(dettagliola.RitenuteAccontoAltro, 10));
                cloneCULA.AggiuntiTesto(41, 47, formattavalore(dettagliola.RitenuteImpostaAltro, 10));
                cloneCULA.AggiuntiTesto(58, 47, formattavalore(dettagliola.RitenuteSospeseAltro, 10));
                cloneCULA.AggiuntiTesto(23, 49, formattavalore(dettagliola.AddizionaleRegionaleAccontoAltro, 10));
                cloneCULA.AggiuntiTesto(41, 49, formattavalore(dettagliola.AddizionaleRegionaleImpostaAltro, 10));
                cloneCULA.AggiuntiTesto(58, 49, formattavalore(dettagliola.AddizionaleRegionaleSospesaAltro, 10));
                cloneCULA.AggiuntiTesto(23, 51, formattavalore(dettagliola.AddizionaleComunaleAccontoAltro, 10));
                cloneCULA.AggiuntiTesto(41, 51, formattavalore(dettagliola.AddizionaleComunaleImpostaAltro, 10));
                cloneCULA.AggiuntiTesto(58, 51, formattavalore(dettagliola.AddizionaleComunaleSospesaAltro, 10));
                // The three codes share row 54 at columns 22, 39 and 58 and are written as plain
                // strings.
                cloneCULA.AggiuntiTesto(22, 54, dettagliola.CodiceFiscale1);
                cloneCULA.AggiuntiTesto(39, 54, dettagliola.CodiceFiscale2);
                cloneCULA.AggiuntiTesto(58, 54, dettagliola.CodiceFiscale3);
                cloneCULA.AggiuntiTesto(18, 58, dettagliola.CodiceFiscaleDebitore1);
                cloneCULA.AggiuntiTesto(35, 58, formattavalore(dettagliola.SommeDebitore1, 10));
                cloneCULA.AggiuntiTesto(49, 58, formattavalore(dettagliola.RitenuteDebitore1, 10));
                cloneCULA.AggiuntiTesto(59, 58, formattavalore(dettagliola.NonTassateDebitore1, 10));
                cloneCULA.AggiuntiTesto(18, 60, dettagliola.CodiceFiscaleDebitore2);
                cloneCULA.AggiuntiTesto(35, 60, formattavalore(dettagliola.SommeDebitore2, 10));
                cloneCULA.AggiuntiTesto(49, 60, formattavalore(dettagliola.RitenuteDebitore2, 10));
                cloneCULA.AggiuntiTesto(59, 60, formattavalore(dettagliola.NonTassateDebitore2, 10));
                cloneCULA.AggiuntiTesto(19, 64, formattavalore(dettagliola.EsproprioSomme1, 10));
                cloneCULA.AggiuntiTesto(31, 64, formattavalore(dettagliola.EsproprioRitenute1, 10));
                cloneCULA.AggiuntiTesto(49, 64, formattavalore(dettagliola.InteressiSomme1, 10));
                cloneCULA.AggiuntiTesto(61, 64, formattavalore(dettagliola.InteressiRitenute1, 10));
                cloneCULA.AggiuntiTesto(19, 67, formattavalore(dettagliola.EsproprioSomme2, 10));
                cloneCULA.AggiuntiTesto(31, 67, formattavalore(dettagliola.EsproprioRitenute2, 10));
                cloneCULA.AggiuntiTesto(49, 67, formattavalore(dettagliola.InteressiSomme2, 10));
                cloneCULA.AggiuntiTesto(61, 67, formattavalore(dettagliola.InteressiRitenute2, 10));
            }


            // Nothing is added to a merged document here; the caller decides where the returned
            // clone goes.
            return cloneCULA;
        }

        #endregion

        #region Stampa ST 2019-2023
        /// <summary>
        /// Prints the tax-payment and additional-levy sections in pairs, with twelve rows on each
        /// page. Each page of the first kind is followed by bridator companion page with the same page
        /// number. If both lists are null or empty, nothing is added to the merged document.
        /// </summary>
        private void stampaST2019(MergePdf pdf, Aziende aziendadastampare, ObservableCollection<Quadrost> datist, ObservableCollection<Quadrost2> datist2, int? idestinto)
        {
            // The method returns at once only when both lists are null. A single null list is
            // replaced by an empty one, so the grouping code below can read Count on both lists.
            if (datist == null && datist2 == null) return;
            if (datist == null && datist2 != null) datist = new ObservableCollection<Quadrost>();
            if (datist != null && datist2 == null) datist2 = new ObservableCollection<Quadrost2>();
            // Two empty lists, or one empty list with the other null, also print nothing.
            if (datist.Count == 0 && datist2.Count == 0) return;
            ClonePdf quadrost = new ClonePdf("QUADROST" + AnnoModello.ToString());
            ClonePdf quadrost2 = new ClonePdf("QUADROST2" + AnnoModello.ToString());

            // Dividiamo gli oggetti a gruppi di 12 perche già da due tipologie complesse si riempie 
            // rapidamente il documento 

            ObservableCollection<Quadrost[]> qst = new ObservableCollection<Quadrost[]>();
            // Each entry of qst and qst2 is one page: an array of exactly twelve records, read by
            // index 0 to 11 in the print loop below.
            ObservableCollection<Quadrost2[]> qst2 = new ObservableCollection<Quadrost2[]>();
            // i is shared by both grouping passes and by the padding loop that follows each pass.
            int i = 0;

            /*
             * Divisione in liste di 12 supporti
             */

            Quadrost[] supporti = new Quadrost[12];
            // i is the next free slot in the current group of twelve. A group is stored as soon as
            // bridator twelfth slot is filled, and then a new array is started.
            for (int xi = 0; xi < datist.Count; xi++)
            {
                supporti[i] = datist[xi];
                if (i == 11)
                {
                    qst.Add(supporti);
                    supporti = new Quadrost[12];
                    i = 0;
                }
                else i++;
            }

            //ultimo
            qst.Add(supporti);
            // The last group was added to qst before this padding, which still works because the
            // list holds the array itself. Slots from i up to 11 get new empty records so the
            // print loop never reads null. With 14 records i ends at 2 and slots 2 to 11 are
            // filled. With 24 records i ends at 0, so the last group stored is made only of empty
            // records and gives a third page.
            while (i < 12) { supporti[i] = new Quadrost(); i++; }

            // i must be reset before the second list is grouped, since it still holds 12 after the
            // padding loop.
            i = 0;
            Quadrost2[] supporti2 = new Quadrost2[12];
            for (int xi = 0; xi < datist2.Count; xi++)
            {
                supporti2[i] = datist2[xi];
                if (i == 11)
                {
                    qst2.Add(supporti2);
                    supporti2 = new Quadrost2[12];
                    i = 0;
                }
                else i++;
            }

            // As with the first list, the trailing group is always added, even for an empty list,
            // so neither group list ends up empty.
            qst2.Add(supporti2);
            while (i < 12) { supporti2[i] = new Quadrost2(); i++; }

            /*
             * Conformazione del numero di Quadrost e Quadrost2 allo stesso numero indipendentemente
             * dal fatto che ci sia qalcosa o meno
             */

            while (qst.Count > qst2.Count)
            {
                // Pages come in pairs, so the shorter group list is topped up with groups of
                // twelve new empty records. For example, 14 tax-payment records give two groups
                // and 3 levy records give one, so one empty levy group is added.
                supporti2 = new Quadrost2[12];
                qst2.Add(supporti2);
                for (int xi = 0; xi < 12; xi++)
                {
                    supporti2[xi] = new Quadrost2();
                }
            }

            // At most one of the two topping-up loops runs, since the first one leaves the counts
            // equal.
            while (qst2.Count > qst.Count)
            {
                supporti = new Quadrost[12];
                qst.Add(supporti);
                for (int xi = 0; xi < 12; xi++)
                {
                    supporti[xi] = new Quadrost();
                }
            }

            // xi is the group index into both qst and qst2, and xi plus one is the page number
            // printed on both pages of the pair.
            for (int xi = 0; xi < qst.Count; xi++)
            {
                // The first record of each group has its own fixed rows, 16 and 19. Records 1 to
                // 11 are placed by the formula in the inner loop.
                Quadrost quad = qst[xi][0];

                // Fresh clones are made for every group, so values from the previous page are not
                // carried over.
                quadrost = new ClonePdf("QUADROST" + AnnoModello.ToString());
                quadrost2 = new ClonePdf("QUADROST2" + AnnoModello.ToString());

                // The company code and the page number go through scrivalternato with widths 16
                // and 2; for the third group the string passed is "3".
                quadrost.AggiuntiTesto(32, 6, scrivalternato(aziendadastampare.CodiceFiscale, 16));
                quadrost.AggiuntiTesto(57, 10, scrivalternato((xi + 1).ToString(), 2));

                // Only the payment page receives the code looked up for idestinto; the companion
                // page writes nothing for it.
                if (idestinto != null)
                    quadrost.AggiuntiTesto(42, 13, provider.GetCodiceFiscaleEstinto(idestinto));

                quadrost.AggiuntiTesto(18, 16, formattavalore(quad.MeseRiferimento, 2));
                quadrost.AggiuntiTesto(22, 16, formattavalore(quad.AnnoRiferimento, 2));
                // Amounts on this page use width 8, while month and year use width 2.
                quadrost.AggiuntiTesto(27, 16, formattavalore(quad.RitenuteOperate, 8));
                quadrost.AggiuntiTesto(38, 16, formattavalore(quad.CreditiUtilizzati, 8));
                quadrost.AggiuntiTesto(49, 16, formattavalore(quad.ImportoVersato, 8));
                quadrost.AggiuntiTesto(18, 19, formattavalore(quad.Interessi, 8));
                quadrost.AggiuntiTesto(28, 19, formattavalore(quad.swRavvedimento));
                quadrost.AggiuntiTesto(32, 19, quad.Note);
                quadrost.AggiuntiTesto(43, 19, quad.CodiceTributo);
                quadrost.AggiuntiTesto(49, 19, formattavalore(quad.DataVersamento));

                // j starts at 1 because record 0 was written above with its own spacing. Its two
                // lines are three units apart (16 and 19), while later records use lines two units
                // apart.
                for (int j = 1; j < 12; j++)
                {
                    quad = qst[xi][j];
                    // Each row takes two printed lines, four units apart, and bridator second line is
                    // two units lower. For example, j = 1 gives lines 21 and 23, and j = 11 gives
                    // lines 61 and 63.
                    int quadroriga = 20 + (j * 4) - 3;
                    quadrost.AggiuntiTesto(18, quadroriga, formattavalore(quad.MeseRiferimento, 2));
                    quadrost.AggiuntiTesto(22, quadroriga, formattavalore(quad.AnnoRiferimento, 2));
                    quadrost.AggiuntiTesto(27, quadroriga, formattavalore(quad.RitenuteOperate, 8));
                    quadrost.AggiuntiTesto(38, quadroriga, formattavalore(quad.CreditiUtilizzati, 8));
                    quadrost.AggiuntiTesto(49, quadroriga, formattavalore(quad.ImportoVersato, 8));
                    quadrost.AggiuntiTesto(18, quadroriga + 2, formattavalore(quad.Interessi, 8));
                    quadrost.AggiuntiTesto(28, quadroriga + 2, formattavalore(quad.swRavvedimento));
                    quadrost.AggiuntiTesto(32, quadroriga + 2, quad.Note);
                    quadrost.AggiuntiTesto(43, quadroriga + 2, quad.CodiceTributo);
                    quadrost.AggiuntiTesto(49, quadroriga + 2, formattavalore(quad.DataVersamento));
                }

                // This page is appended before bridator companion, so in the merged document each page
                // is followed by bridator companion.
                pdf.AggiungiPdf(quadrost.StreamPdf());

                // The companion page reads the group with the same index xi, which exists because
                // the two group lists were made the same length.
                Quadrost2 quad2 = qst2[xi][0];
                quadrost2 = new ClonePdf("QUADROST2" + AnnoModello.ToString());

                // Unlike the first page, the companion page writes the company code as a plain
                // string at bridator own header position.
                quadrost2.AggiuntiTesto(16, 3, aziendadastampare.CodiceFiscale);
                // Here the page number sits at column 68 of row 3, not at row 10 as on the payment
                // page.
                quadrost2.AggiuntiTesto(68, 3, scrivalternato((xi + 1).ToString(), 2));
                quadrost2.AggiuntiTesto(18, 7, formattavalore(quad2.MeseRiferimento, 2));
                quadrost2.AggiuntiTesto(22, 7, formattavalore(quad2.AnnoRiferimento, 2));
                quadrost2.AggiuntiTesto(27, 7, formattavalore(quad2.TrattenuteEffettutate, 8));
                quadrost2.AggiuntiTesto(38, 7, formattavalore(quad2.CreditiScomputo, 8));
                quadrost2.AggiuntiTesto(49, 7, formattavalore(quad2.ImportoVersato, 8));
                quadrost2.AggiuntiTesto(18, 10, formattavalore(quad2.Interessi, 8));
                quadrost2.AggiuntiTesto(28, 10, formattavalore(quad2.swRavvedimento));
                quadrost2.AggiuntiTesto(32, 10, quad2.Note);
                quadrost2.AggiuntiTesto(43, 10, quad2.CodiceTributo);
                // Companion rows carry an extra CodiceRegione at column 50, so the payment date
                // moves to column 55.
                quadrost2.AggiuntiTesto(50, 10, quad2.CodiceRegione);
                quadrost2.AggiuntiTesto(55, 10, formattavalore(quad2.DataVersamento));

                for (int j = 1; j < 12; j++)
                {
                    quad2 = qst2[xi][j];
                    int quadroriga = 11 + (j * 4) - 3;
                    quadrost2.AggiuntiTesto(18, quadroriga, formattavalore(quad2.MeseRiferimento, 2));
                    quadrost2.AggiuntiTesto(22, quadroriga, formattavalore(quad2.AnnoRiferimento, 2));
                    quadrost2.AggiuntiTesto(27, quadroriga, formattavalore(quad2.TrattenuteEffettutate, 8));
                    quadrost2.AggiuntiTesto(38, quadroriga, formattavalore(quad2.CreditiScomputo, 8));
                    quadrost2.AggiuntiTesto(49, quadroriga, formattavalore(quad2.ImportoVersato, 8));
                    quadrost2.AggiuntiTesto(18, quadroriga + 2, formattavalore(quad2.Interessi, 8));
                    quadrost2.AggiuntiTesto(28, quadroriga + 2, formattavalore(quad2.swRavvedimento));
                    quadrost2.AggiuntiTesto(32, quadroriga + 2, quad2.Note);
                    quadrost2.AggiuntiTesto(43, quadroriga + 2, quad2.CodiceTributo);
                    quadrost2.AggiuntiTesto(50, quadroriga + 2, quad2.CodiceRegione);
                    quadrost2.AggiuntiTesto(55, quadroriga + 2, formattavalore(quad2.DataVersamento));
                }

                // Appending inside the loop, right after the payment page, keeps each pair
                // together in the merged document.
                pdf.AggiungiPdf(quadrost2.StreamPdf());
            }
        }
        #endregion

        #region Stampa SV 2019-2023 
        /// <summary>
        /// Prints the QUADROSV template for the model year, one page per group of twelve records,
        /// with no companion page. It returns without adding pages when the list is null or empty.
        /// </summary>
        private void stampaSV2019(MergePdf pdf, Aziende aziendadastampare, ObservableCollection<Quadrosv> datisv, int? idestinto)
        {

            if (datisv == null || datisv.Count == 0) return;
            ObservableCollection<Quadrosv[]> qsv = new ObservableCollection<Quadrosv[]>();
            int i = 0;

            Quadrosv[] supporti = new Quadrosv[12];
            // This is the same grouping as the tax-payment section: a group is stored when bridator
            // twelfth slot is filled, and i wraps back to 0.
            for (int xi = 0; xi < datisv.Count; xi++)
            {
                supporti[i] = datisv[xi];
                if (i == 11)
                {
                    qsv.Add(supporti);
                    supporti = new Quadrosv[12];
                    i = 0;
                }
                else i++;
            }

            // Unlike the tax-payment section, the trailing group is stored only when it holds at
            // least one record. With 12 records the one full group was already stored inside the
            // loop and nothing more is added. With 13 records a second group holding one record is
            // added.
            if (datisv.Count % 12 != 0) qsv.Add(supporti);

            // When the count is a multiple of twelve, i is 0 and supporti is a fresh array not
            // held by qsv, so this padding changes nothing that is printed. Otherwise it fills the
            // unused slots of the last page with new empty records.
            while (i < 12) { supporti[i] = new Quadrosv(); i++; }

            for (int xi = 0; xi < qsv.Count; xi++)
            {
                // Record 0 uses fixed rows 16 and 19 and records 1 to 11 use the same row formula
                // as the tax-payment page, so the two templates share their layout positions.
                Quadrosv quad = qsv[xi][0];

                // A new clone per group keeps each page's values separate.
                ClonePdf quadrosv = new ClonePdf("QUADROSV" + AnnoModello.ToString());
                quadrosv.AggiuntiTesto(32, 6, scrivalternato(aziendadastampare.CodiceFiscale, 16));
                quadrosv.AggiuntiTesto(57, 10, scrivalternato((xi + 1).ToString(), 2));

                // When idestinto is set, the provider is asked for the code once per page.
                if (idestinto != null)
                    quadrosv.AggiuntiTesto(42, 13, provider.GetCodiceFiscaleEstinto(idestinto));

                quadrosv.AggiuntiTesto(18, 16, formattavalore(quad.MeseRiferimento, 2));
                quadrosv.AggiuntiTesto(22, 16, formattavalore(quad.AnnoRiferimento, 2));
                quadrosv.AggiuntiTesto(27, 16, formattavalore(quad.TrattenuteEffettutate, 8));
                quadrosv.AggiuntiTesto(38, 16, formattavalore(quad.CreditiScomputo, 8));
                quadrosv.AggiuntiTesto(49, 16, formattavalore(quad.ImportoVersato, 8));
                quadrosv.AggiuntiTesto(18, 19, formattavalore(quad.Interessi, 8));
                quadrosv.AggiuntiTesto(28, 19, formattavalore(quad.swRavvedimento));
                quadrosv.AggiuntiTesto(32, 19, quad.Note);
                quadrosv.AggiuntiTesto(43, 19, quad.CodiceTributo);
                quadrosv.AggiuntiTesto(49, 19, formattavalore(quad.DataVersamento));

                for (int j = 1; j < 12; j++)
                {
                    quad = qsv[xi][j];
                    int quadroriga = 20 + (j * 4) - 3;
                    quadrosv.AggiuntiTesto(18, quadroriga, formattavalore(quad.MeseRiferimento, 2));
                    quadrosv.AggiuntiTesto(22, quadroriga, formattavalore(quad.AnnoRiferimento, 2));
                    quadrosv.AggiuntiTesto(27, quadroriga, formattavalore(quad.TrattenuteEffettutate, 8));
                    quadrosv.AggiuntiTesto(38, quadroriga, formattavalore(quad.CreditiScomputo, 8));
                    quadrosv.AggiuntiTesto(49, quadroriga, formattavalore(quad.ImportoVersato, 8));
                    quadrosv.AggiuntiTesto(18, quadroriga + 2, formattavalore(quad.Interessi, 8));
                    quadrosv.AggiuntiTesto(28, quadroriga + 2, formattavalore(quad.swRavvedimento));
                    quadrosv.AggiuntiTesto(32, quadroriga + 2, quad.Note);
                    quadrosv.AggiuntiTesto(43, quadroriga + 2, quad.CodiceTributo);
                    quadrosv.AggiuntiTesto(49, quadroriga + 2, formattavalore(quad.DataVersamento));
                }
                // Pages are appended in group order, so the printed page numbers run 1, 2, 3 in
                // the merged document.
                pdf.AggiungiPdf(quadrosv.StreamPdf());
            }
        }
        #endregion

        #region Stampa SX 2019 - 2023

        /// <summary>
        /// Prints exactly one page from the fields of testatasx. Unlike the list sections, there is
        /// no check on empty input, so a null aziendadastampare or testatasx throws a
        /// NullReferenceException when its first property is read.
        /// </summary>
        private void stampaSX2019(MergePdf pdf, Aziende aziendadastampare, Testatasx testatasx, ObservableCollection<Dettagliosx> righisx)
        {
            ClonePdf quadrosx = new ClonePdf("QUADROSX" + AnnoModello.ToString());

            int i = 1;
            quadrosx.AggiuntiTesto(32, 6, scrivalternato(aziendadastampare.CodiceFiscale, 16));
            quadrosx.AggiuntiTesto(58, 10, scrivalternato(i.ToString(), 2));

            // Each header row has a fixed row number. In rows 15 and 21 the cells are ten units
            // apart, from column 21 to column 61.
            quadrosx.AggiuntiTesto(21, 15, formattavalore(testatasx.SX001001, 8));
            quadrosx.AggiuntiTesto(31, 15, formattavalore(testatasx.SX001002, 8));
            quadrosx.AggiuntiTesto(41, 15, formattavalore(testatasx.SX001003, 8));
            quadrosx.AggiuntiTesto(51, 15, formattavalore(testatasx.SX001004, 8));
            quadrosx.AggiuntiTesto(61, 15, formattavalore(testatasx.SX001005, 8));

            quadrosx.AggiuntiTesto(21, 18, formattavalore(testatasx.SX002001, 8));
            quadrosx.AggiuntiTesto(31, 18, formattavalore(testatasx.SX002002, 8));

            quadrosx.AggiuntiTesto(21, 21, formattavalore(testatasx.SX003001, 8));
            quadrosx.AggiuntiTesto(31, 21, formattavalore(testatasx.SX003002, 8));
            quadrosx.AggiuntiTesto(41, 21, formattavalore(testatasx.SX003003, 8));
            quadrosx.AggiuntiTesto(51, 21, formattavalore(testatasx.SX003004, 8));
            quadrosx.AggiuntiTesto(61, 21, formattavalore(testatasx.SX003005, 8));

            // Rows 24, 26 and 27 call the longer overload with two float values and false. The
            // first float changes per column (2, 3, -2 or -3), while the second is always 0.
            quadrosx.AggiuntiTesto(21, 24, formattavalore(testatasx.SX004001, 8), 2f, 0f, false);
            quadrosx.AggiuntiTesto(29, 24, formattavalore(testatasx.SX004002, 8), 2f, 0f, false);
            quadrosx.AggiuntiTesto(37, 24, formattavalore(testatasx.SX004003, 8), 3f, 0f, false);
            quadrosx.AggiuntiTesto(45, 24, formattavalore(testatasx.SX004004, 8), -2f, 0f, false);
            quadrosx.AggiuntiTesto(53, 24, formattavalore(testatasx.SX004005, 8), -3f, 0f, false);
            quadrosx.AggiuntiTesto(62, 24, formattavalore(testatasx.SX004006, 8), -3f, 0f, false);

            // These three fields use the overload without a width, as the sw fields do elsewhere
            // in this document.
            quadrosx.AggiuntiTesto(25, 25, formattavalore(testatasx.SX031001));
            quadrosx.AggiuntiTesto(34, 25, formattavalore(testatasx.SX031002));
            quadrosx.AggiuntiTesto(43, 25, formattavalore(testatasx.SX031003));

            quadrosx.AggiuntiTesto(54, 26, formattavalore(testatasx.SX032001, 8), 2f, 0f, false);
            quadrosx.AggiuntiTesto(64, 26, formattavalore(testatasx.SX032002, 8), -3f, 0f, false);

            quadrosx.AggiuntiTesto(54, 27, formattavalore(testatasx.SX033001, 8), 2f, 0f, false);
            quadrosx.AggiuntiTesto(64, 27, formattavalore(testatasx.SX033002, 8), -3f, 0f, false);

            quadrosx.AggiuntiTesto(31, 30, formattavalore(testatasx.SX035001, 8));
            quadrosx.AggiuntiTesto(42, 30, formattavalore(testatasx.SX035002, 8));
            quadrosx.AggiuntiTesto(63, 30, formattavalore(testatasx.SX035003, 8));

            quadrosx.AggiuntiTesto(31, 34, formattavalore(testatasx.SX037001, 8));
            quadrosx.AggiuntiTesto(42, 34, formattavalore(testatasx.SX037002, 8));
            quadrosx.AggiuntiTesto(52, 34, formattavalore(testatasx.SX037003, 8));
            quadrosx.AggiuntiTesto(63, 34, formattavalore(testatasx.SX037004, 8));
            // SX037006 sits alone on row 36 in the rightmost column, and nothing is written
            // between rows 36 and 63.
            quadrosx.AggiuntiTesto(63, 36, formattavalore(testatasx.SX037006, 8));

            quadrosx.AggiuntiTesto(27, 63, formattavalore(testatasx.SX047001, 8));
            quadrosx.AggiuntiTesto(36, 63, formattavalore(testatasx.SX047002, 8));
            quadrosx.AggiuntiTesto(45, 63, formattavalore(testatasx.SX047003, 8));
            quadrosx.AggiuntiTesto(54, 63, formattavalore(testatasx.SX047004, 8));
            quadrosx.AggiuntiTesto(63, 63, formattavalore(testatasx.SX047005, 8));

            // The page is streamed into the merged document at once; calling this method twice
            // would add two pages that are both numbered 1.
            pdf.AggiungiPdf(quadrosx.StreamPdf());
        }
        #endregion
    }
}
