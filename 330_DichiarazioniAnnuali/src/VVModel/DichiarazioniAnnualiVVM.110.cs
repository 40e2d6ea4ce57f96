/*
 * Fills fixed PDF templates for the annual withholding declarations: one method builds a single
 * certification page for one recipient row, and two methods append paged ST and SV section pages
 * to a merged document. Each page starts from a template chosen by a name built from a prefix and
 * a year. Text is then placed with AggiuntiTesto at fixed position pairs, with amounts passed
 * through formattavalore and tax codes or page numbers through scrivalternato. The ST and SV
 * printers split their rows into arrays of twelve, pad the last array with empty rows, then fill
 * one template copy per array and append its stream to the caller's MergePdf. The ST printer also
 * pads its two lists to the same page count, so its two templates alternate page by page.
 * StampaCULA2024 uses the fixed year 2024, while the page printers take the year from AnnoModello.
 */
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.Stampe;
using DichiarazioniAnnuali.UserControls.ucDichiarazioni;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.Stampe;
using GestioneAnagrafica.UserControls.ucAziende;
using LibreriaPaghe.DataAccess;
using LibreriaPaghe.Model;
using LibreriaPaghe.Stampe;
using LibreriaPDF;
using LibreriaWS.RichiestaCF.Model;
using LibreriaWS.RichiestaCF.WS;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using static DichiarazioniAnnuali.UserControls.ucDichiarazioni.UserControlDichiarazioniAnnuali;
using TipoContributo = DichiarazioniAnnuali.Model.TipoContributo;
using DettaglioModello770 = DichiarazioniAnnuali.Model.DettaglioModelloT;
using Libreria;
using static DichiarazioniAnnuali.VVModel.DichiarazioniAnnualiVVM;
using static DichiarazioniAnnuali.Stampe.StampaModello770_2023;
using DichiarazioniAnnuali.Stampe.Modello730;
using DichiarazioniAnnuali.Entities;
using GestioneAnagrafica.TinyMCEEditorControl;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        #region CUD
        /// <summary>
        /// Returns a filled ClonePdf for one recipient row and adds it to no merged document, so
        /// the caller decides where the page goes. swsintetica picks both the template and the
        /// position table. Fields the summary branch leaves out (the insolvency amounts, the Altro
        /// amounts and the three extra tax codes) are not written at all, not written blank. The
        /// header fields sit at the same positions in both layouts.
        /// </summary>
        private ClonePdf StampaCULA2024(PercipienteStampa anagraficipercipiente, Ladettaglio770 dettagliola, bool swsintetica)
        {
            // The year is fixed here and not taken from AnnoModello, so this method loads the 2024
            // templates whatever the model year is.
            int annoRappresentazioneTestuale = 2024;
            // Example: swsintetica true gives the template name CULASINTETICA2024, and false gives
            // CULAORDINARIA2024; a template must exist under each of these names.
            string nome_form = "CULA" + (swsintetica ? "SINTETICA" : "ORDINARIA") + annoRappresentazioneTestuale.ToString();
            ClonePdf pdf = new ClonePdf(nome_form);

            #region Sezione Percipiente
            // Tax code and row number have the same positions in both layouts, so they are written
            // once, before the branch.
            pdf.AggiuntiTesto(17, 3, anagraficipercipiente.CodiceFiscale);
            pdf.AggiuntiTesto(71, 3, dettagliola.Rigo.ToString());
            #endregion

            #region Prestazione
            // Causale and the other text fields are passed as they stand. Numbers go through
            // formattavalore, which gets 4 for the year, 1 for Codice and 10 for amounts, while
            // the switches use the one-argument overload.
            pdf.AggiuntiTesto(17, 10, dettagliola.Causale);
            #region Quadro A

            // The summary layout has no Quadro C insolvency amounts, no "Altro" block and no E/F/G
            // tax codes. Bridator debtor and expropriation rows therefore sit higher, at rows 44-53
            // instead of 59-68.
            if (swsintetica)
            {
                // Summary layout: Quadro A sits on rows 13 and 16, and Quadro B on rows 19 to 28
                // in steps of three. Each row holds up to four fields, at columns between 17 and
                // 58.
                pdf.AggiuntiTesto(21, 13, formattavalore(dettagliola.Anno, 4));
                pdf.AggiuntiTesto(29, 13, formattavalore(dettagliola.swAnticipazione));
                pdf.AggiuntiTesto(41, 13, formattavalore(dettagliola.AmmontareLordo, 10));
                pdf.AggiuntiTesto(58, 13, formattavalore(dettagliola.SommeNonSoggette, 10));
                pdf.AggiuntiTesto(17, 16, formattavalore(dettagliola.Codice, 1));
                pdf.AggiuntiTesto(23, 16, formattavalore(dettagliola.AltreNonSoggette, 10));
                pdf.AggiuntiTesto(41, 16, formattavalore(dettagliola.Imponibile, 10));
                pdf.AggiuntiTesto(58, 16, formattavalore(dettagliola.RitenuteAcconto, 10));
                #endregion
                #region Quadro B
                pdf.AggiuntiTesto(23, 19, formattavalore(dettagliola.RitenuteImposta, 10));
                pdf.AggiuntiTesto(41, 19, formattavalore(dettagliola.RitenuteSospese, 10));
                pdf.AggiuntiTesto(58, 19, formattavalore(dettagliola.AddizionaleRegionaleAcconto, 10));
                pdf.AggiuntiTesto(23, 22, formattavalore(dettagliola.AddizionaleRegionaleImposta, 10));
                pdf.AggiuntiTesto(41, 22, formattavalore(dettagliola.AddizionaleRegionaleSospesa, 10));
                pdf.AggiuntiTesto(58, 22, formattavalore(dettagliola.AddizionaleComunaleAcconto, 10));
                pdf.AggiuntiTesto(23, 25, formattavalore(dettagliola.AddizionaleComunaleImposta, 10));
                pdf.AggiuntiTesto(41, 25, formattavalore(dettagliola.AddizionaleComunaleSospesa, 10));
                pdf.AggiuntiTesto(58, 25, formattavalore(dettagliola.ImponibileAnniPrecedenti, 10));
                pdf.AggiuntiTesto(23, 28, formattavalore(dettagliola.RitenuteAnniPrecedenti, 10));
                pdf.AggiuntiTesto(41, 28, formattavalore(dettagliola.SpeseRimborsate, 10));
                pdf.AggiuntiTesto(58, 28, formattavalore(dettagliola.RitenuteRimborsate, 10));
                #endregion
                #region Quadro C
                // Entity data in the summary layout ends at row 40. The two insolvency amounts
                // that the full layout prints at row 45 have no position here.
                pdf.AggiuntiTesto(21, 31, dettagliola.CodiceFiscaleEnte);
                pdf.AggiuntiTesto(39, 31, dettagliola.DenominazioneEnte);
                pdf.AggiuntiTesto(24, 34, dettagliola.CodiceAzienda);
                pdf.AggiuntiTesto(41, 34, dettagliola.Categoria);
                pdf.AggiuntiTesto(23, 37, formattavalore(dettagliola.ContributiPrevidenzialiSoggetto, 10));
                pdf.AggiuntiTesto(41, 37, formattavalore(dettagliola.ContributiPrevidenzialiPercipiente, 10));
                pdf.AggiuntiTesto(58, 37, formattavalore(dettagliola.swAltriContributi));
                pdf.AggiuntiTesto(23, 40, formattavalore(dettagliola.ImportoAltriContributi, 10));
                pdf.AggiuntiTesto(41, 40, formattavalore(dettagliola.ContributiDovuti, 10));
                pdf.AggiuntiTesto(58, 40, formattavalore(dettagliola.ContributiVersati, 10));
                #endregion
                #region Quadri Debitori
                // Two debtor lines two rows apart, each with tax code, amount, withholding and
                // untaxed amount at columns 18, 35, 49 and 59.
                pdf.AggiuntiTesto(18, 44, dettagliola.CodiceFiscaleDebitore1);
                pdf.AggiuntiTesto(35, 44, formattavalore(dettagliola.SommeDebitore1, 10));
                pdf.AggiuntiTesto(49, 44, formattavalore(dettagliola.RitenuteDebitore1, 10));
                pdf.AggiuntiTesto(59, 44, formattavalore(dettagliola.NonTassateDebitore1, 10));
                pdf.AggiuntiTesto(18, 46, dettagliola.CodiceFiscaleDebitore2);
                pdf.AggiuntiTesto(35, 46, formattavalore(dettagliola.SommeDebitore2, 10));
                pdf.AggiuntiTesto(49, 46, formattavalore(dettagliola.RitenuteDebitore2, 10));
                pdf.AggiuntiTesto(59, 46, formattavalore(dettagliola.NonTassateDebitore2, 10));
                #endregion
                #region Quadro D
                // Two expropriation and interest lines, at rows 50 and 53, each with four amounts
                // at columns 19, 31, 49 and 61.
                pdf.AggiuntiTesto(19, 50, formattavalore(dettagliola.EsproprioSomme1, 10));
                pdf.AggiuntiTesto(31, 50, formattavalore(dettagliola.EsproprioRitenute1, 10));
                pdf.AggiuntiTesto(49, 50, formattavalore(dettagliola.InteressiSomme1, 10));
                pdf.AggiuntiTesto(61, 50, formattavalore(dettagliola.InteressiRitenute1, 10));
                pdf.AggiuntiTesto(19, 53, formattavalore(dettagliola.EsproprioSomme2, 10));
                pdf.AggiuntiTesto(31, 53, formattavalore(dettagliola.EsproprioRitenute2, 10));
                pdf.AggiuntiTesto(49, 53, formattavalore(dettagliola.InteressiSomme2, 10));
                pdf.AggiuntiTesto(61, 53, formattavalore(dettagliola.InteressiRitenute2, 10));
                #endregion
            }
            else
            {
                #region Quadro A
                // The full layout starts one row above the summary layout, at 12 instead of 13,
                // and bridator Quadro B follows the same one-row shift.
                pdf.AggiuntiTesto(21, 12, formattavalore(dettagliola.Anno, 4));
                // The switch field goes through the one-argument formattavalore, like
                // swAltriContributi further down.
                pdf.AggiuntiTesto(29, 12, formattavalore(dettagliola.swAnticipazione));
                pdf.AggiuntiTesto(41, 12, formattavalore(dettagliola.AmmontareLordo, 10));
                pdf.AggiuntiTesto(58, 12, formattavalore(dettagliola.SommeNonSoggette, 10));
                pdf.AggiuntiTesto(17, 15, formattavalore(dettagliola.Codice, 1));
                pdf.AggiuntiTesto(23, 15, formattavalore(dettagliola.AltreNonSoggette, 10));
                pdf.AggiuntiTesto(41, 15, formattavalore(dettagliola.Imponibile, 10));
                pdf.AggiuntiTesto(58, 15, formattavalore(dettagliola.RitenuteAcconto, 10));
                #endregion
                #region Quadro B
                pdf.AggiuntiTesto(23, 18, formattavalore(dettagliola.RitenuteImposta, 10));
                pdf.AggiuntiTesto(41, 18, formattavalore(dettagliola.RitenuteSospese, 10));
                pdf.AggiuntiTesto(58, 18, formattavalore(dettagliola.AddizionaleRegionaleAcconto, 10));
                pdf.AggiuntiTesto(23, 21, formattavalore(dettagliola.AddizionaleRegionaleImposta, 10));
                pdf.AggiuntiTesto(41, 21, formattavalore(dettagliola.AddizionaleRegionaleSospesa, 10));
                pdf.AggiuntiTesto(58, 21, formattavalore(dettagliola.AddizionaleComunaleAcconto, 10));
                pdf.AggiuntiTesto(23, 24, formattavalore(dettagliola.AddizionaleComunaleImposta, 10));
                pdf.AggiuntiTesto(41, 24, formattavalore(dettagliola.AddizionaleComunaleSospesa, 10));
                pdf.AggiuntiTesto(58, 24, formattavalore(dettagliola.ImponibileAnniPrecedenti, 10));
                pdf.AggiuntiTesto(23, 27, formattavalore(dettagliola.RitenuteAnniPrecedenti, 10));
                pdf.AggiuntiTesto(41, 27, formattavalore(dettagliola.SpeseRimborsate, 10));
                pdf.AggiuntiTesto(58, 27, formattavalore(dettagliola.RitenuteRimborsate, 10));
                #endregion
                #region Quadro C
                // Quadro C starts at row 33 here, against 31 in the summary layout, so from this
                // point on the gap between the two layouts is two rows instead of one.
                pdf.AggiuntiTesto(21, 33, dettagliola.CodiceFiscaleEnte);
                pdf.AggiuntiTesto(39, 33, dettagliola.DenominazioneEnte);
                pdf.AggiuntiTesto(24, 36, dettagliola.CodiceAzienda);
                pdf.AggiuntiTesto(41, 36, dettagliola.Categoria);
                pdf.AggiuntiTesto(23, 39, formattavalore(dettagliola.ContributiPrevidenzialiSoggetto, 10));
                pdf.AggiuntiTesto(41, 39, formattavalore(dettagliola.ContributiPrevidenzialiPercipiente, 10));
                pdf.AggiuntiTesto(58, 39, formattavalore(dettagliola.swAltriContributi));
                pdf.AggiuntiTesto(23, 42, formattavalore(dettagliola.ImportoAltriContributi, 10));
                pdf.AggiuntiTesto(41, 42, formattavalore(dettagliola.ContributiDovuti, 10));
                pdf.AggiuntiTesto(58, 42, formattavalore(dettagliola.ContributiVersati, 10));
                // These two insolvency amounts exist only in the full layout, on row 45.
                pdf.AggiuntiTesto(23, 45, formattavalore(dettagliola.SommePreFallimento, 10));
                pdf.AggiuntiTesto(41, 45, formattavalore(dettagliola.SommeCuratore, 10));
                #endregion
                #region Quadro D
                // The Altro block fills rows 47 to 53. Its tax code shares row 47 with the taxable
                // amount, at columns 41 and 58.
                pdf.AggiuntiTesto(41, 47, dettagliola.CodiceFiscaleAltro);
                pdf.AggiuntiTesto(58, 47, formattavalore(dettagliola.ImponibileAltro, 10));
                pdf.AggiuntiTesto(23, 49, formattavalore(dettagliola.RitenuteAccontoAltro, 10));
                pdf.AggiuntiTesto(41, 49, formattavalore(dettagliola.RitenuteImpostaAltro, 10));
                pdf.AggiuntiTesto(58, 49, formattavalore(dettagliola.RitenuteSospeseAltro, 10));
                pdf.AggiuntiTesto(23, 51, formattavalore(dettagliola.AddizionaleRegionaleAccontoAltro, 10));
                pdf.AggiuntiTesto(41, 51, formattavalore(dettagliola.AddizionaleRegionaleImpostaAltro, 10));
                pdf.AggiuntiTesto(58, 51, formattavalore(dettagliola.AddizionaleRegionaleSospesaAltro, 10));
                pdf.AggiuntiTesto(23, 53, formattavalore(dettagliola.AddizionaleComunaleAccontoAltro, 10));
                pdf.AggiuntiTesto(41, 53, formattavalore(dettagliola.AddizionaleComunaleImpostaAltro, 10));
                pdf.AggiuntiTesto(58, 53, formattavalore(dettagliola.AddizionaleComunaleSospesaAltro, 10));
                #endregion
                #region Quadro E/F/G
                // Three further tax codes go on a single row; the summary layout prints none of
                // them.
                pdf.AggiuntiTesto(22, 56, dettagliola.CodiceFiscale1);
                pdf.AggiuntiTesto(39, 56, dettagliola.CodiceFiscale2);
                pdf.AggiuntiTesto(58, 56, dettagliola.CodiceFiscale3);
                #endregion
                #region Quadri Debitori
                // The debtor lines keep the summary columns but move down 15 rows, from 44 and 46
                // to 59 and 61.
                pdf.AggiuntiTesto(18, 59, dettagliola.CodiceFiscaleDebitore1);
                pdf.AggiuntiTesto(35, 59, formattavalore(dettagliola.SommeDebitore1, 10));
                pdf.AggiuntiTesto(49, 59, formattavalore(dettagliola.RitenuteDebitore1, 10));
                pdf.AggiuntiTesto(59, 59, formattavalore(dettagliola.NonTassateDebitore1, 10));
                pdf.AggiuntiTesto(18, 61, dettagliola.CodiceFiscaleDebitore2);
                pdf.AggiuntiTesto(35, 61, formattavalore(dettagliola.SommeDebitore2, 10));
                pdf.AggiuntiTesto(49, 61, formattavalore(dettagliola.RitenuteDebitore2, 10));
                pdf.AggiuntiTesto(59, 61, formattavalore(dettagliola.NonTassateDebitore2, 10));
                #endregion
                #region Quadro H
                // The expropriation lines keep the summary columns and move to rows 65 and 68.
                // Only InteressiRitenute1 is written at row 66.
                pdf.AggiuntiTesto(19, 65, formattavalore(dettagliola.EsproprioSomme1, 10));
                pdf.AggiuntiTesto(31, 65, formattavalore(dettagliola.EsproprioRitenute1, 10));
                pdf.AggiuntiTesto(49, 65, formattavalore(dettagliola.InteressiSomme1, 10));
                pdf.AggiuntiTesto(61, 66, formattavalore(dettagliola.InteressiRitenute1, 10));
                pdf.AggiuntiTesto(19, 68, formattavalore(dettagliola.EsproprioSomme2, 10));
                pdf.AggiuntiTesto(31, 68, formattavalore(dettagliola.EsproprioRitenute2, 10));
                pdf.AggiuntiTesto(49, 68, formattavalore(dettagliola.InteressiSomme2, 10));
                pdf.AggiuntiTesto(61, 68, formattavalore(dettagliola.InteressiRitenute2, 10));
                #endregion
            }
            #endregion
            return pdf;
        }

        /// <summary>
        /// Prints the ST section and bridator second part (QUADROST2) as pairs of pages, twelve rows
        /// each. Page i of one part is always followed by page i of the other. The pages are
        /// appended to the merged PDF. If idestinto has a value, the first part of each pair also
        /// carries the tax code of the merged predecessor.
        /// </summary>
        private void stampaST2024(MergePdf pdf, Aziende aziendadastampare, ObservableCollection<Quadrost> datist, ObservableCollection<Quadrost2> datist2, int? idestinto)
        {
            // If both lists are null, or both are empty, nothing is printed. If only one list is
            // missing, it is replaced by an empty list so that the pairing below still produces
            // bridator pages.
            if (datist == null && datist2 == null) return;
            // At most one list is null here, and that list is swapped for an empty one, so the
            // Count checks and loops below always have two lists.
            if (datist == null && datist2 != null) datist = new ObservableCollection<Quadrost>();
            if (datist != null && datist2 == null) datist2 = new ObservableCollection<Quadrost2>();
            // Both lists are present but empty, so no page is appended to pdf.
            if (datist.Count == 0 && datist2.Count == 0) return;

            //contiene i fogli di ogni pagina
            ClonePdf pdf_quadro = new ClonePdf("QUADROST" + AnnoModello.ToString());
            ClonePdf pdf_quadro2023 = new ClonePdf("QUADROST2" + AnnoModello.ToString());
            //raggruppo le dic ST in gruppi di 12 dichiarazioni da stampare per ogni pagina
            ObservableCollection<Quadrost[]> quadroST = new ObservableCollection<Quadrost[]>();
            // Each entry is one page: an array of exactly twelve rows, indexed 0 to 11.
            ObservableCollection<Quadrost2[]> quadroST2 = new ObservableCollection<Quadrost2[]>();
            // Groups the rows into arrays of 12. An array is added to the page list as soon as bridator
            // twelfth slot is filled, and a new array is started.
            int ririga = 0;
            // ririga is the next free slot in the current array. The array goes into quadroST as
            // soon as slot 11 is filled.
            var rigadastampare = new Quadrost[12];
            // The rows keep their input order, so page n holds rows 12(n-1) to 12n-1.
            for (int l = 0; l < datist.Count; l++)
            {
                rigadastampare[ririga] = datist[l];
                if (ririga == 11)
                {
                    quadroST.Add(rigadastampare);
                    rigadastampare = new Quadrost[12];
                    ririga = 0;
                }
                else
                    ririga++;
            }
            // A partly filled array is added only when the count is not a multiple of twelve.
            // Example: with 14 rows, the first full page is added inside the loop. Rows 12 and 13
            // then fill slots 0 and 1 of a second array, ririga is 2, and 14 % 12 = 2, so the
            // second array is added.
            if (datist.Count % 12 != 0)
                quadroST.Add(rigadastampare);
            // The array is already in the list by reference, so filling its free slots here with
            // empty Quadrost objects also completes the last page. In the 14-row example, slots 2
            // to 11 get empty rows. With a multiple of twelve, including zero, this fills a new
            // array that is never added.
            while (ririga < 12)
            {
                rigadastampare[ririga] = new Quadrost();
                ririga++;
            }

            // The same grouping runs on the second list. ririga must be reset because the padding
            // loop above leaves it at 12.
            ririga = 0;
            var rigadastampare2023 = new Quadrost2[12];
            // The second list fills its own arrays, so the two parts can have different page
            // counts until the padding below.
            for (int l = 0; l < datist2.Count; l++)
            {
                rigadastampare2023[ririga] = datist2[l];
                if (ririga == 11)
                {
                    quadroST2.Add(rigadastampare2023);
                    rigadastampare2023 = new Quadrost2[12];
                    ririga = 0;
                }
                else
                    ririga++;
            }
            // Same rule as for the first list: 25 rows give three pages, the last holding one real
            // row and eleven empty ones.
            if (datist2.Count % 12 != 0)
                quadroST2.Add(rigadastampare2023);
            while (ririga < 12)
            {
                rigadastampare2023[ririga] = new Quadrost2();
                ririga++;
            }

            //stampo almeno una pagina come quello con meno dichiarazioni
            while (quadroST.Count > quadroST2.Count)
            {
                // Each extra page is added to the list first and filled with twelve empty rows
                // afterwards; both refer to the same array, so the order does no harm. Example: 30
                // ST rows (3 pages) and 5 second-part rows (1 page) add two empty second-part
                // pages.
                rigadastampare2023 = new Quadrost2[12];
                quadroST2.Add(rigadastampare2023);
                for (int l = 0; l < 12; l++)
                {
                    rigadastampare2023[l] = new Quadrost2();
                }
            }
            while (quadroST2.Count > quadroST.Count)
            {
                // Mirror case: the first list gets empty pages when the second has more. After
                // both loops the counts are equal, so quadroST2[pagina] below stays in range.
                rigadastampare = new Quadrost[12];
                quadroST.Add(rigadastampare);
                for (int l = 0; l < 12; l++)
                {
                    rigadastampare[l] = new Quadrost();
                }
            }

            // Each iteration fills one copy of each template and appends them in that order, so
            // the merged output alternates first part and second part for every page number.
            for (int pagina = 0; pagina < quadroST.Count; pagina++)
            {
                // Slot 0 has its own fixed rows, 16 and 19; the other eleven slots use the formula
                // in the inner loop.
                Quadrost riga = quadroST[pagina][0];
                pdf_quadro = new ClonePdf("QUADROST" + AnnoModello.ToString());
                pdf_quadro2023 = new ClonePdf("QUADROST2" + AnnoModello.ToString());
                // The company tax code goes through scrivalternato with 16, and the one-based page
                // number through scrivalternato with 2.
                pdf_quadro.AggiuntiTesto(32, 6, scrivalternato(aziendadastampare.CodiceFiscale, 16));
                pdf_quadro.AggiuntiTesto(57, 10, scrivalternato((pagina + 1).ToString(), 2));
                // The predecessor code is fetched through provider again on every page, and it is
                // printed only on the first-part template.
                if (idestinto != null)
                    pdf_quadro.AggiuntiTesto(42, 13, provider.GetCodiceFiscaleEstinto(idestinto));

                // Each data row takes two printed lines: the amounts on the first, then switch,
                // note, tax code, date and suspension fields on the second.
                pdf_quadro.AggiuntiTesto(18, 16, formattavalore(riga.MeseRiferimento, 2));
                pdf_quadro.AggiuntiTesto(22, 16, formattavalore(riga.AnnoRiferimento, 2));
                pdf_quadro.AggiuntiTesto(27, 16, formattavalore(riga.RitenuteOperate, 8));
                pdf_quadro.AggiuntiTesto(38, 16, formattavalore(riga.CreditiUtilizzati, 8));
                pdf_quadro.AggiuntiTesto(49, 16, formattavalore(riga.ImportoVersato, 8));
                pdf_quadro.AggiuntiTesto(60, 16, formattavalore(riga.Interessi, 8));
                pdf_quadro.AggiuntiTesto(18, 19, formattavalore(riga.swRavvedimento));
                pdf_quadro.AggiuntiTesto(22, 19, riga.Note);
                pdf_quadro.AggiuntiTesto(33, 19, riga.CodiceTributo);
                pdf_quadro.AggiuntiTesto(40, 19, formattavalore(riga.DataVersamento));
                pdf_quadro.AggiuntiTesto(53, 19, riga.NotaSospensioneCovid);
                pdf_quadro.AggiuntiTesto(58, 19, formattavalore(riga.ImportoSospensioneCovid, 8));

                // Slot 0 was written above, so the loop covers slots 1 to 11. Padded slots are
                // written too, as empty rows.
                for (int subrighe = 1; subrighe < 12; subrighe++)
                {
                    riga = quadroST[pagina][subrighe];
                    // The rows after the first start at 21 and step by 4. For example, subrighe 1
                    // gives 20 + 4 - 3 = 21 and subrighe 11 gives 61, with the second line two
                    // rows lower (23 to 63).
                    int rigaministampare = 20 + subrighe * 4 - 3;

                    pdf_quadro.AggiuntiTesto(18, rigaministampare, formattavalore(riga.MeseRiferimento, 2));
                    pdf_quadro.AggiuntiTesto(22, rigaministampare, formattavalore(riga.AnnoRiferimento, 2));
                    pdf_quadro.AggiuntiTesto(27, rigaministampare, formattavalore(riga.RitenuteOperate, 8));
                    pdf_quadro.AggiuntiTesto(38, rigaministampare, formattavalore(riga.CreditiUtilizzati, 8));
                    pdf_quadro.AggiuntiTesto(49, rigaministampare, formattavalore(riga.ImportoVersato, 8));
                    pdf_quadro.AggiuntiTesto(60, rigaministampare, formattavalore(riga.Interessi, 8));
                    pdf_quadro.AggiuntiTesto(18, rigaministampare + 2, formattavalore(riga.swRavvedimento));
                    pdf_quadro.AggiuntiTesto(22, rigaministampare + 2, riga.Note);
                    pdf_quadro.AggiuntiTesto(33, rigaministampare + 2, riga.CodiceTributo);
                    pdf_quadro.AggiuntiTesto(40, rigaministampare + 2, formattavalore(riga.DataVersamento));
                    pdf_quadro.AggiuntiTesto(53, rigaministampare + 2, riga.NotaSospensioneCovid);
                    pdf_quadro.AggiuntiTesto(58, rigaministampare + 2, formattavalore(riga.ImportoSospensioneCovid, 8));
                }
                // The filled first-part page is streamed into the merged document before the
                // second part with the same page number.
                pdf.AggiungiPdf(pdf_quadro.StreamPdf());

                //parte 2023
                Quadrost2 riga2023 = quadroST2[pagina][0];
                // The second-part header is on row 3. The tax code is written as it stands,
                // without scrivalternato, and the page number is at column 68.
                pdf_quadro2023 = new ClonePdf("QUADROST2" + AnnoModello.ToString());
                pdf_quadro2023.AggiuntiTesto(16, 3, aziendadastampare.CodiceFiscale);
                pdf_quadro2023.AggiuntiTesto(68, 3, scrivalternato((pagina + 1).ToString(), 2));
                pdf_quadro2023.AggiuntiTesto(18, 7, formattavalore(riga2023.MeseRiferimento, 2));
                pdf_quadro2023.AggiuntiTesto(22, 7, formattavalore(riga2023.AnnoRiferimento, 2));
                pdf_quadro2023.AggiuntiTesto(27, 7, formattavalore(riga2023.TrattenuteEffettutate, 8));
                pdf_quadro2023.AggiuntiTesto(38, 7, formattavalore(riga2023.CreditiScomputo, 8));
                pdf_quadro2023.AggiuntiTesto(49, 7, formattavalore(riga2023.ImportoVersato, 8));
                pdf_quadro2023.AggiuntiTesto(60, 7, formattavalore(riga2023.Interessi, 8));
                pdf_quadro2023.AggiuntiTesto(18, 10, formattavalore(riga2023.swRavvedimento));
                pdf_quadro2023.AggiuntiTesto(22, 10, riga2023.Note);
                pdf_quadro2023.AggiuntiTesto(33, 10, riga2023.CodiceTributo);
                // This template has an extra region code column at 40, which pushes the date, note
                // and suspension amount to columns 45, 57 and 60.
                pdf_quadro2023.AggiuntiTesto(40, 10, riga2023.CodiceRegione);
                pdf_quadro2023.AggiuntiTesto(45, 10, formattavalore(riga2023.DataVersamento));
                pdf_quadro2023.AggiuntiTesto(57, 10, riga2023.NotaSospensioneCovid);
                pdf_quadro2023.AggiuntiTesto(60, 10, formattavalore(riga2023.ImportoSospensioneCovid, 8));

                // Slots 1 to 11 of the second part follow, padded slots included.
                for (int subrighe = 1; subrighe < 12; subrighe++)
                {
                    riga2023 = quadroST2[pagina][subrighe];
                    // The second-part rows start at 12 and step by 4. For example, subrighe 1
                    // gives 11 + 4 - 3 = 12 and subrighe 11 gives 52, with the second line at 14
                    // to 54.
                    int rigaministampare2023 = 11 + subrighe * 4 - 3;

                    pdf_quadro2023.AggiuntiTesto(18, rigaministampare2023, formattavalore(riga2023.MeseRiferimento, 2));
                    pdf_quadro2023.AggiuntiTesto(22, rigaministampare2023, formattavalore(riga2023.AnnoRiferimento, 2));
                    pdf_quadro2023.AggiuntiTesto(27, rigaministampare2023, formattavalore(riga2023.TrattenuteEffettutate, 8));
                    pdf_quadro2023.AggiuntiTesto(38, rigaministampare2023, formattavalore(riga2023.CreditiScomputo, 8));
                    pdf_quadro2023.AggiuntiTesto(49, rigaministampare2023, formattavalore(riga2023.ImportoVersato, 8));
                    pdf_quadro2023.AggiuntiTesto(60, rigaministampare2023, formattavalore(riga2023.Interessi, 8));
                    pdf_quadro2023.AggiuntiTesto(18, rigaministampare2023 + 2, formattavalore(riga2023.swRavvedimento));
                    pdf_quadro2023.AggiuntiTesto(22, rigaministampare2023 + 2, riga2023.Note);
                    pdf_quadro2023.AggiuntiTesto(33, rigaministampare2023 + 2, riga2023.CodiceTributo);
                    pdf_quadro2023.AggiuntiTesto(40, rigaministampare2023 + 2, riga2023.CodiceRegione);
                    pdf_quadro2023.AggiuntiTesto(45, rigaministampare2023 + 2, formattavalore(riga2023.DataVersamento));
                    pdf_quadro2023.AggiuntiTesto(57, rigaministampare2023 + 2, riga2023.NotaSospensioneCovid);
                    pdf_quadro2023.AggiuntiTesto(60, rigaministampare2023 + 2, formattavalore(riga2023.ImportoSospensioneCovid, 8));
                }
                // The page is appended right after its first-part page, which keeps the pair
                // together in the merged output.
                pdf.AggiungiPdf(pdf_quadro2023.StreamPdf());
            }
        }

        /// <summary>
        /// Appends one QUADROSV page per twelve SV rows to the merged document. It uses the same
        /// grouping, padding, header and row spacing as the first ST part, with the withholding and
        /// credit fields of Quadrosv, and moves the note and suspension amount one column left, to
        /// 52 and 57.
        /// </summary>
        private void stampaSV2024(MergePdf pdf, Aziende aziendadastampare, ObservableCollection<Quadrosv> datisv, int? idestinto)
        {
            // A null or empty list prints nothing. There is no second list to pair with, so no
            // padding pages are added.
            if (datisv == null || datisv.Count == 0) return;
            //raggruppo le dic SV in gruppi di 12 dichiarazioni da stampare per ogni pagina
            ObservableCollection<Quadrosv[]> quadroSV = new ObservableCollection<Quadrosv[]>();
            // ririga is the next free slot in the current twelve-row array, reset to 0 whenever a
            // full array is added.
            int ririga = 0;
            var rigadastampare = new Quadrosv[12];
            for (int l = 0; l < datisv.Count; l++)
            {
                rigadastampare[ririga] = datisv[l];
                if (ririga == 11)
                {
                    quadroSV.Add(rigadastampare);
                    rigadastampare = new Quadrosv[12];
                    ririga = 0;
                }
                else
                    ririga++;
            }
            // Example: with 12 rows, one page is added inside the loop. Since 12 % 12 = 0, the new
            // array is not added, and the padding below only fills that unused array.
            if (datisv.Count % 12 != 0)
                quadroSV.Add(rigadastampare);
            // Fills the free slots of the last added page with empty Quadrosv objects, so the slot
            // loop below never reads a null row.
            while (ririga < 12)
            {
                rigadastampare[ririga] = new Quadrosv();
                ririga++;
            }

            // One template copy is filled and appended per twelve-row array, in input order.
            for (int pagina = 0; pagina < quadroSV.Count; pagina++)
            {
                Quadrosv riga = quadroSV[pagina][0];
                // A new template copy is made for each page, so no text carries over from the
                // previous page.
                ClonePdf pdf_quadro = new ClonePdf("QUADROSV" + AnnoModello.ToString());
                // The header matches the ST first part: the company tax code through
                // scrivalternato with 16, and the page number pagina + 1 through scrivalternato
                // with 2.
                pdf_quadro.AggiuntiTesto(32, 6, scrivalternato(aziendadastampare.CodiceFiscale, 16));
                pdf_quadro.AggiuntiTesto(57, 10, scrivalternato((pagina + 1).ToString(), 2));
                // When idestinto has a value, the predecessor tax code is looked up on every page
                // and printed at the same position as in the ST print.
                if (idestinto != null)
                    pdf_quadro.AggiuntiTesto(42, 13, provider.GetCodiceFiscaleEstinto(idestinto));

                pdf_quadro.AggiuntiTesto(18, 16, formattavalore(riga.MeseRiferimento, 2));
                pdf_quadro.AggiuntiTesto(22, 16, formattavalore(riga.AnnoRiferimento, 2));
                pdf_quadro.AggiuntiTesto(27, 16, formattavalore(riga.TrattenuteEffettutate, 8));
                pdf_quadro.AggiuntiTesto(38, 16, formattavalore(riga.CreditiScomputo, 8));
                pdf_quadro.AggiuntiTesto(49, 16, formattavalore(riga.ImportoVersato, 8));
                pdf_quadro.AggiuntiTesto(60, 16, formattavalore(riga.Interessi, 8));
                pdf_quadro.AggiuntiTesto(18, 19, formattavalore(riga.swRavvedimento));
                pdf_quadro.AggiuntiTesto(22, 19, riga.Note);
                pdf_quadro.AggiuntiTesto(33, 19, riga.CodiceTributo);
                pdf_quadro.AggiuntiTesto(40, 19, formattavalore(riga.DataVersamento));
                // The note and suspension amount sit at columns 52 and 57, one column left of
                // their ST positions.
                pdf_quadro.AggiuntiTesto(52, 19, riga.NotaSospensioneCovid);
                pdf_quadro.AggiuntiTesto(57, 19, formattavalore(riga.ImportoSospensioneCovid, 8));

                for (int subrighe = 1; subrighe < 12; subrighe++)
                {
                    riga = quadroSV[pagina][subrighe];
                    // Same spacing as the ST first part: rows 21, 25 and so on up to 61, with the
                    // second line two rows lower.
                    int rigaministampare = 20 + subrighe * 4 - 3;

                    pdf_quadro.AggiuntiTesto(18, rigaministampare, formattavalore(riga.MeseRiferimento, 2));
                    pdf_quadro.AggiuntiTesto(22, rigaministampare, formattavalore(riga.AnnoRiferimento, 2));
                    pdf_quadro.AggiuntiTesto(27, rigaministampare, formattavalore(riga.TrattenuteEffettutate, 8));
                    pdf_quadro.AggiuntiTesto(38, rigaministampare, formattavalore(riga.CreditiScomputo, 8));
                    pdf_quadro.AggiuntiTesto(49, rigaministampare, formattavalore(riga.ImportoVersato, 8));
                    pdf_quadro.AggiuntiTesto(60, rigaministampare, formattavalore(riga.Interessi, 8));
                    pdf_quadro.AggiuntiTesto(18, rigaministampare + 2, formattavalore(riga.swRavvedimento));
                    pdf_quadro.AggiuntiTesto(22, rigaministampare + 2, riga.Note);
                    pdf_quadro.AggiuntiTesto(33, rigaministampare + 2, riga.CodiceTributo);
                    pdf_quadro.AggiuntiTesto(40, rigaministampare + 2, formattavalore(riga.DataVersamento));
                    pdf_quadro.AggiuntiTesto(52, rigaministampare + 2, riga.NotaSospensioneCovid);
                    pdf_quadro.AggiuntiTesto(57, rigaministampare + 2, formattavalore(riga.ImportoSospensioneCovid, 8));
                }
                // Each page is streamed into the caller's merged document as soon as it is filled.
                pdf.AggiungiPdf(pdf_quadro.StreamPdf());
            }
        }
        #endregion
    }
}
