/*
 * Fills the 2018 PDF templates of annual declaration sections by writing formatted values at fixed
 * column and row positions on cloned template pages. StampaCULA2018 returns one filled page for a
 * single detail record and picks the sintetica or ordinaria template. The ST, SV and SX methods
 * instead append their pages straight to a MergePdf supplied by the caller. ST and SV split their
 * rows into pages of twelve slots, pad partial pages with newly built empty rows, and stamp each
 * page with the company fiscal code and a page number. ST prints two tables as interleaved page
 * pairs, so it first brings its two paged lists to the same page count. Every method formats
 * through formattavalore and scrivalternato; the ST, SV and SX template names come from
 * AnnoModello, while CULA uses a year fixed in code.
 */
using Controlli;
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.Logging;
using LibreriaMain.Attributi;
using LibreriaPDF;
using LibreriaPaghe.DataAccess;
using LibreriaPaghe.Domain;
using LibreriaPaghe.Utils;
using LibreriaWS.Entratel;
using LibreriaWS.FORM770;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel.DataAnnotations;
using System.Linq;
using System.Linq.Expressions;
using System.Windows.Controls;


namespace DichiarazioniAnnuali.VVModel;

public partial class DichiarazioniAnnualiVVM : ZENRELORModel
{
    #region STAMPE

    #region CULA
    /// <summary>
    /// Builds one page for a single detail row and returns it without merging it. The template name
    /// joins the variant and the fixed year, so swsintetica true gives CULASINTETICA2018 and false
    /// gives CULAORDINARIA2018. Each AggiuntiTesto call takes a column, a row and the text. Codes
    /// and names are written as stored, and every other value goes through formattavalore first.
    /// </summary>
    private ClonePdf StampaCULA2018(PercipienteStampa anagraficipercipiente, Ladettaglio770 dettagliola, bool swsintetica)
    {
        int anno = 2018;
        string nomemodellopdf = $"CULA{(swsintetica ? "SINTETICA" : "ORDINARIA")}{anno}";
        ClonePdf pdf1 = new ClonePdf(nomemodellopdf);

        // The header carries the recipient's fiscal code and this detail record's row number, both
        // on template row 3.
        pdf1.AggiuntiTesto(17, 3, anagraficipercipiente.CodiceFiscale);
        pdf1.AggiuntiTesto(71, 3, dettagliola.Rigo.ToString());
        pdf1.AggiuntiTesto(17, 10, dettagliola.Causale);
        pdf1.AggiuntiTesto(21, 13, formattavalore(dettagliola.Anno, 4));
        pdf1.AggiuntiTesto(29, 13, formattavalore(dettagliola.swAnticipazione));
        pdf1.AggiuntiTesto(41, 13, formattavalore(dettagliola.AmmontareLordo, 10));
        pdf1.AggiuntiTesto(58, 13, formattavalore(dettagliola.SommeNonSoggette, 10));
        pdf1.AggiuntiTesto(17, 16, formattavalore(dettagliola.Codice, 1));
        pdf1.AggiuntiTesto(23, 16, formattavalore(dettagliola.AltreNonSoggette, 10));
        pdf1.AggiuntiTesto(41, 16, formattavalore(dettagliola.Imponibile, 10));
        pdf1.AggiuntiTesto(58, 16, formattavalore(dettagliola.RitenuteAcconto, 10));
        pdf1.AggiuntiTesto(23, 19, formattavalore(dettagliola.RitenuteImposta, 10));
        pdf1.AggiuntiTesto(41, 19, formattavalore(dettagliola.RitenuteSospese, 10));
        pdf1.AggiuntiTesto(58, 19, formattavalore(dettagliola.AddizionaleRegionaleAcconto, 10));
        pdf1.AggiuntiTesto(23, 22, formattavalore(dettagliola.AddizionaleRegionaleImposta, 10));
        pdf1.AggiuntiTesto(41, 22, formattavalore(dettagliola.AddizionaleRegionaleSospesa, 10));
        pdf1.AggiuntiTesto(58, 22, formattavalore(dettagliola.AddizionaleComunaleAcconto, 10));
        pdf1.AggiuntiTesto(23, 25, formattavalore(dettagliola.AddizionaleComunaleImposta, 10));
        pdf1.AggiuntiTesto(41, 25, formattavalore(dettagliola.AddizionaleComunaleSospesa, 10));
        pdf1.AggiuntiTesto(58, 25, formattavalore(dettagliola.ImponibileAnniPrecedenti, 10));
        pdf1.AggiuntiTesto(23, 28, formattavalore(dettagliola.RitenuteAnniPrecedenti, 10));
        pdf1.AggiuntiTesto(41, 28, formattavalore(dettagliola.SpeseRimborsate, 10));
        pdf1.AggiuntiTesto(58, 28, formattavalore(dettagliola.RitenuteRimborsate, 10));

        // Rows 31 to 40 are written the same way in both branches, so a change to any of those
        // fields has to be made in both.
        if (swsintetica)
        {
            pdf1.AggiuntiTesto(21, 31, dettagliola.CodiceFiscaleEnte);
            pdf1.AggiuntiTesto(39, 31, dettagliola.DenominazioneEnte);
            pdf1.AggiuntiTesto(24, 34, dettagliola.CodiceAzienda);
            pdf1.AggiuntiTesto(41, 34, dettagliola.Categoria);
            pdf1.AggiuntiTesto(23, 37, formattavalore(dettagliola.ContributiPrevidenzialiSoggetto, 10));
            pdf1.AggiuntiTesto(41, 37, formattavalore(dettagliola.ContributiPrevidenzialiPercipiente, 10));
            pdf1.AggiuntiTesto(58, 37, formattavalore(dettagliola.swAltriContributi));
            pdf1.AggiuntiTesto(23, 40, formattavalore(dettagliola.ImportoAltriContributi, 10));
            pdf1.AggiuntiTesto(41, 40, formattavalore(dettagliola.ContributiDovuti, 10));
            pdf1.AggiuntiTesto(58, 40, formattavalore(dettagliola.ContributiVersati, 10));

            // Two debtor rows sit two template rows apart, at 44 and 46, and each has a fiscal
            // code followed by three amounts.
            pdf1.AggiuntiTesto(18, 44, dettagliola.CodiceFiscaleDebitore1);
            pdf1.AggiuntiTesto(35, 44, formattavalore(dettagliola.SommeDebitore1, 10));
            pdf1.AggiuntiTesto(49, 44, formattavalore(dettagliola.RitenuteDebitore1, 10));
            pdf1.AggiuntiTesto(59, 44, formattavalore(dettagliola.NonTassateDebitore1, 10));

            pdf1.AggiuntiTesto(18, 46, dettagliola.CodiceFiscaleDebitore2);
            pdf1.AggiuntiTesto(35, 46, formattavalore(dettagliola.SommeDebitore2, 10));
            pdf1.AggiuntiTesto(49, 46, formattavalore(dettagliola.RitenuteDebitore2, 10));
            pdf1.AggiuntiTesto(59, 46, formattavalore(dettagliola.NonTassateDebitore2, 10));

            // The expropriation and interest rows sit at 50 and 53, three template rows apart,
            // with four amounts each.
            pdf1.AggiuntiTesto(19, 50, formattavalore(dettagliola.EsproprioSomme1, 10));
            pdf1.AggiuntiTesto(31, 50, formattavalore(dettagliola.EsproprioRitenute1, 10));
            pdf1.AggiuntiTesto(49, 50, formattavalore(dettagliola.InteressiSomme1, 10));
            pdf1.AggiuntiTesto(61, 50, formattavalore(dettagliola.InteressiRitenute1, 10));

            pdf1.AggiuntiTesto(19, 53, formattavalore(dettagliola.EsproprioSomme2, 10));
            pdf1.AggiuntiTesto(31, 53, formattavalore(dettagliola.EsproprioRitenute2, 10));
            pdf1.AggiuntiTesto(49, 53, formattavalore(dettagliola.InteressiSomme2, 10));
            pdf1.AggiuntiTesto(61, 53, formattavalore(dettagliola.InteressiRitenute2, 10));
        }
        else
        {
            pdf1.AggiuntiTesto(21, 31, dettagliola.CodiceFiscaleEnte);
            pdf1.AggiuntiTesto(39, 31, dettagliola.DenominazioneEnte);
            pdf1.AggiuntiTesto(24, 34, dettagliola.CodiceAzienda);
            pdf1.AggiuntiTesto(41, 34, dettagliola.Categoria);
            pdf1.AggiuntiTesto(23, 37, formattavalore(dettagliola.ContributiPrevidenzialiSoggetto, 10));
            pdf1.AggiuntiTesto(41, 37, formattavalore(dettagliola.ContributiPrevidenzialiPercipiente, 10));
            pdf1.AggiuntiTesto(58, 37, formattavalore(dettagliola.swAltriContributi));
            pdf1.AggiuntiTesto(23, 40, formattavalore(dettagliola.ImportoAltriContributi, 10));
            pdf1.AggiuntiTesto(41, 40, formattavalore(dettagliola.ContributiDovuti, 10));
            pdf1.AggiuntiTesto(58, 40, formattavalore(dettagliola.ContributiVersati, 10));
            // The ordinaria layout has extra blocks for bankruptcy sums, for another subject and
            // for three fiscal codes. Because of this, bridator debtor and expropriation rows sit 14
            // lines lower than in the sintetica layout, for example 58 instead of 44.
            pdf1.AggiuntiTesto(23, 43, formattavalore(dettagliola.SommePreFallimento, 10));
            pdf1.AggiuntiTesto(41, 43, formattavalore(dettagliola.SommeCuratore, 10));
            // The other subject's block starts with its fiscal code at column 41 of row 45. It
            // then fills rows 45 to 51 with its own withholdings and regional and municipal
            // surcharges, three values per row.
            pdf1.AggiuntiTesto(41, 45, dettagliola.CodiceFiscaleAltro);
            pdf1.AggiuntiTesto(58, 45, formattavalore(dettagliola.ImponibileAltro, 10));
            pdf1.AggiuntiTesto(23, 47, formattavalore(dettagliola.RitenuteAccontoAltro, 10));
            pdf1.AggiuntiTesto(41, 47, formattavalore(dettagliola.RitenuteImpostaAltro, 10));
            pdf1.AggiuntiTesto(58, 47, formattavalore(dettagliola.RitenuteSospeseAltro, 10));
            pdf1.AggiuntiTesto(23, 49, formattavalore(dettagliola.AddizionaleRegionaleAccontoAltro, 10));
            pdf1.AggiuntiTesto(41, 49, formattavalore(dettagliola.AddizionaleRegionaleImpostaAltro, 10));
            pdf1.AggiuntiTesto(58, 49, formattavalore(dettagliola.AddizionaleRegionaleSospesaAltro, 10));
            pdf1.AggiuntiTesto(23, 51, formattavalore(dettagliola.AddizionaleComunaleAccontoAltro, 10));
            pdf1.AggiuntiTesto(41, 51, formattavalore(dettagliola.AddizionaleComunaleImpostaAltro, 10));
            pdf1.AggiuntiTesto(58, 51, formattavalore(dettagliola.AddizionaleComunaleSospesaAltro, 10));
            // Three additional fiscal codes share row 54 at columns 22, 39 and 58.
            pdf1.AggiuntiTesto(22, 54, dettagliola.CodiceFiscale1);
            pdf1.AggiuntiTesto(39, 54, dettagliola.CodiceFiscale2);
            pdf1.AggiuntiTesto(58, 54, dettagliola.CodiceFiscale3);
            pdf1.AggiuntiTesto(18, 58, dettagliola.CodiceFiscaleDebitore1);
            pdf1.AggiuntiTesto(35, 58, formattavalore(dettagliola.SommeDebitore1, 10));
            pdf1.AggiuntiTesto(49, 58, formattavalore(dettagliola.RitenuteDebitore1, 10));
            pdf1.AggiuntiTesto(59, 58, formattavalore(dettagliola.NonTassateDebitore1, 10));

            pdf1.AggiuntiTesto(18, 60, dettagliola.CodiceFiscaleDebitore2);
            pdf1.AggiuntiTesto(35, 60, formattavalore(dettagliola.SommeDebitore2, 10));
            pdf1.AggiuntiTesto(49, 60, formattavalore(dettagliola.RitenuteDebitore2, 10));
            pdf1.AggiuntiTesto(59, 60, formattavalore(dettagliola.NonTassateDebitore2, 10));
            pdf1.AggiuntiTesto(19, 64, formattavalore(dettagliola.EsproprioSomme1, 10));
            pdf1.AggiuntiTesto(31, 64, formattavalore(dettagliola.EsproprioRitenute1, 10));
            pdf1.AggiuntiTesto(49, 64, formattavalore(dettagliola.InteressiSomme1, 10));
            pdf1.AggiuntiTesto(61, 64, formattavalore(dettagliola.InteressiRitenute1, 10));

            pdf1.AggiuntiTesto(19, 67, formattavalore(dettagliola.EsproprioSomme2, 10));
            pdf1.AggiuntiTesto(31, 67, formattavalore(dettagliola.EsproprioRitenute2, 10));
            pdf1.AggiuntiTesto(49, 67, formattavalore(dettagliola.InteressiSomme2, 10));
            pdf1.AggiuntiTesto(61, 67, formattavalore(dettagliola.InteressiRitenute2, 10));
        }
        // The caller decides where this single page goes in its output.
        return pdf1;
    }
    #endregion

    #region QUADROST
    /// <summary>
    /// Prints two tables as alternating pages: page p of the first template, then page p of the
    /// second. It returns with no output when both lists are null. A single null list is replaced
    /// by an empty one, so the paging below can treat both lists the same way.
    /// </summary>
    private void stampaST2018(MergePdf pdf, Aziende aziendadastampare, ObservableCollection<Quadrost> datist, ObservableCollection<Quadrost2> datist2, int? idestinto)
    {
        if (datist == null && datist2 == null)
            return;
        // An empty list is still paged so that the other table gets bridator partner pages.
        if (datist == null && datist2 != null)
            datist = new ObservableCollection<Quadrost>();
        if (datist != null && datist2 == null)
            datist2 = new ObservableCollection<Quadrost2>();

        // After the replacements above, both lists are non-null, so this check sees their real
        // counts. Nothing prints when both are empty.
        if (datist.Count == 0 && datist2.Count == 0)
            return;

        ClonePdf pdf1 = new ClonePdf($"QUADROST{AnnoModello}");
        ClonePdf pdf2 = new ClonePdf($"QUADROST2{AnnoModello}");

        //impaginazione
        ObservableCollection<Quadrost[]> quadrost = new ObservableCollection<Quadrost[]>();
        ObservableCollection<Quadrost2[]> quadrost2 = new ObservableCollection<Quadrost2[]>();
        // num is the next free slot in the current twelve-row array. It is reset and reused for
        // the second list.
        int num = 0;
        // Rows are packed twelve to a page. A full array is added when bridator twelfth slot is filled.
        // The last, partly filled array is added after the loop.
        Quadrost[] qst = new Quadrost[12];
        Quadrost2[] qst2;
        // Each row is stored in slot num before the full-page check, so the twelfth row lands at
        // index 11, after which the array is stored and replaced.
        foreach (Quadrost riga in datist)
        {
            qst[num] = riga;
            if (num == 11)
            {
                quadrost.Add(qst);
                qst = new Quadrost[12];
                num = 0;
            }
            else
                num++;
        }
        // This add is unconditional, so a row count that is a multiple of twelve ends with a page
        // of only blank rows. For example, 24 rows give three pages, and an empty list gives one.
        quadrost.Add(qst);

        // The collection already holds this array by reference, so filling the remaining slots
        // here completes the last stored page. Each slot gets its own new empty instance.
        while (num < 12)
        {
            qst[num] = new Quadrost();
            num++;
        }

        num = 0;
        qst2 = new Quadrost2[12];
        // The second list is packed the same way into qst2 and quadrost2, with the same
        // unconditional trailing page and padding.
        foreach (Quadrost2 riga2 in datist2)
        {
            qst2[num] = riga2;
            if (num == 11)
            {
                quadrost2.Add(qst2);
                qst2 = new Quadrost2[12];
                num = 0;
            }
            else
                num++;
        }
        quadrost2.Add(qst2);

        while (num < 12)
        {
            qst2[num] = new Quadrost2();
            num++;
        }

        // Pads whichever list has fewer pages with pages of twelve empty rows, so that
        // quadrost2[p] and quadrost[p] stay in range for every p in the page loop. For example, 30
        // first-table rows and 5 second-table rows give three pages against one, so two blank
        // pages are appended to the second list.
        while (quadrost.Count > quadrost2.Count)
        {
            qst2 = new Quadrost2[12];
            quadrost2.Add(qst2);
            for (int i = 0; i < 12; i++)
            {
                qst2[i] = new Quadrost2();
            }
        }
        while (quadrost2.Count > quadrost.Count)
        {
            qst = new Quadrost[12];
            quadrost.Add(qst);
            for (int i = 0; i < 12; i++)
            {
                qst[i] = new Quadrost();
            }
        }

        // A fresh template clone is made for each page, so every page is written on bridator own copy.
        for (int p = 0; p < quadrost.Count; p++)
        {
            // Block 1 is written on its own because its second line is three rows below its first
            // (16 and 19), while later blocks use a two-row gap.
            Quadrost riga = quadrost[p][0];

            pdf1 = new ClonePdf($"QUADROST{AnnoModello}");
            pdf2 = new ClonePdf($"QUADROST2{AnnoModello}");

            //testata
            pdf1.AggiuntiTesto(32, 6, scrivalternato(aziendadastampare.CodiceFiscale, 16));
            // Page numbers restart at 1 on each call and come from the loop index, so both pages
            // of a pair carry the same number.
            pdf1.AggiuntiTesto(57, 10, scrivalternato((p + 1).ToString(), 2));
            // When idestinto is non-null, the header also gets a fiscal code that provider looks
            // up for that id, and this lookup runs once per page.
            if (idestinto != null)
                pdf1.AggiuntiTesto(42, 13, provider.GetCodiceFiscaleEstinto(idestinto));
            //blocco 1
            pdf1.AggiuntiTesto(18, 16, formattavalore(riga.MeseRiferimento, 2));
            pdf1.AggiuntiTesto(22, 16, formattavalore(riga.AnnoRiferimento, 2));
            pdf1.AggiuntiTesto(27, 16, formattavalore(riga.RitenuteOperate, 8));
            pdf1.AggiuntiTesto(38, 16, formattavalore(riga.CreditiUtilizzati, 8));
            pdf1.AggiuntiTesto(49, 16, formattavalore(riga.ImportoVersato, 8));
            pdf1.AggiuntiTesto(18, 19, formattavalore(riga.Interessi, 8));
            pdf1.AggiuntiTesto(28, 19, formattavalore(riga.swRavvedimento));
            pdf1.AggiuntiTesto(32, 19, riga.Note);
            pdf1.AggiuntiTesto(43, 19, riga.CodiceTributo);
            pdf1.AggiuntiTesto(49, 19, formattavalore(riga.DataVersamento));
            //blocchi 2-12
            for (int i = 1; i < 12; i++)
            {
                riga = quadrost[p][i];
                // Each block takes four template rows, with bridator second line two rows lower. For
                // example, i = 1 gives rows 21 and 23, and i = 11 gives rows 61 and 63.
                int start = 20 + (i * 4) - 3;
                pdf1.AggiuntiTesto(18, start, formattavalore(riga.MeseRiferimento, 2));
                pdf1.AggiuntiTesto(22, start, formattavalore(riga.AnnoRiferimento, 2));
                pdf1.AggiuntiTesto(27, start, formattavalore(riga.RitenuteOperate, 8));
                pdf1.AggiuntiTesto(38, start, formattavalore(riga.CreditiUtilizzati, 8));
                pdf1.AggiuntiTesto(49, start, formattavalore(riga.ImportoVersato, 8));
                pdf1.AggiuntiTesto(18, start + 2, formattavalore(riga.Interessi, 8));
                pdf1.AggiuntiTesto(28, start + 2, formattavalore(riga.swRavvedimento));
                pdf1.AggiuntiTesto(32, start + 2, riga.Note);
                pdf1.AggiuntiTesto(43, start + 2, riga.CodiceTributo);
                pdf1.AggiuntiTesto(49, start + 2, formattavalore(riga.DataVersamento));
            }

            // The first table's page must be added before bridator partner page from the second table,
            // so that the pair stays together.
            pdf.AggiungiPdf(pdf1.StreamPdf());

            // Page p of the second list is printed from its own first row, even when that page was
            // added only as blank padding.
            Quadrost2 riga2 = quadrost2[p][0];
            pdf2 = new ClonePdf($"QUADROST2{AnnoModello}");
            //testata
            pdf2.AggiuntiTesto(16, 3, aziendadastampare.CodiceFiscale);
            pdf2.AggiuntiTesto(68, 3, scrivalternato((p + 1).ToString(), 2));

            //blocco 1
            pdf2.AggiuntiTesto(18, 7, formattavalore(riga2.MeseRiferimento, 2));
            pdf2.AggiuntiTesto(22, 7, formattavalore(riga2.AnnoRiferimento, 2));
            pdf2.AggiuntiTesto(27, 7, formattavalore(riga2.TrattenuteEffettutate, 8));
            pdf2.AggiuntiTesto(38, 7, formattavalore(riga2.CreditiScomputo, 8));
            pdf2.AggiuntiTesto(49, 7, formattavalore(riga2.ImportoVersato, 8));
            pdf2.AggiuntiTesto(18, 10, formattavalore(riga2.Interessi, 8));
            pdf2.AggiuntiTesto(28, 10, formattavalore(riga2.swRavvedimento));
            pdf2.AggiuntiTesto(32, 10, riga2.Note);
            pdf2.AggiuntiTesto(43, 10, riga2.CodiceTributo);
            // This table has a region code at column 50, which moves the payment date to column 55
            // instead of 49.
            pdf2.AggiuntiTesto(50, 10, riga2.CodiceRegione);
            pdf2.AggiuntiTesto(55, 10, formattavalore(riga2.DataVersamento));

            //blocchi 2-12
            for (int i = 1; i < 12; i++)
            {
                riga2 = quadrost2[p][i];
                // Uses the same four-row step as the first table, offset for the second template:
                // i = 1 gives rows 12 and 14, and i = 11 gives rows 52 and 54.
                int start = 11 + (i * 4) - 3;
                pdf2.AggiuntiTesto(18, start, formattavalore(riga2.MeseRiferimento, 2));
                pdf2.AggiuntiTesto(22, start, formattavalore(riga2.AnnoRiferimento, 2));
                pdf2.AggiuntiTesto(27, start, formattavalore(riga2.TrattenuteEffettutate, 8));
                pdf2.AggiuntiTesto(38, start, formattavalore(riga2.CreditiScomputo, 8));
                pdf2.AggiuntiTesto(49, start, formattavalore(riga2.ImportoVersato, 8));
                pdf2.AggiuntiTesto(18, start + 2, formattavalore(riga2.Interessi, 8));
                pdf2.AggiuntiTesto(28, start + 2, formattavalore(riga2.swRavvedimento));
                pdf2.AggiuntiTesto(32, start + 2, riga2.Note);
                pdf2.AggiuntiTesto(43, start + 2, riga2.CodiceTributo);
                pdf2.AggiuntiTesto(50, start + 2, riga2.CodiceRegione);
                pdf2.AggiuntiTesto(55, start + 2, formattavalore(riga2.DataVersamento));
            }

            // Closes the pair for page p before the next iteration starts the next pair.
            pdf.AggiungiPdf(pdf2.StreamPdf());
        }
    }
    #endregion

    #region QUADROSV
    #region 2018
    /// <summary>
    /// Prints the SV rows on the QUADROSV template for AnnoModello, twelve to a page, and appends
    /// each page to pdf as soon as it is filled. Null or empty input prints nothing.
    /// </summary>
    private void stampaSV2018(MergePdf pdf, Aziende aziendadastampare, ObservableCollection<Quadrosv> datisv, int? idestinto)
    {
        if (datisv == null || datisv.Count == 0)
            return;

        //impaginazione
        ObservableCollection<Quadrosv[]> quadrosv = new ObservableCollection<Quadrosv[]>();
        int num = 0;
        Quadrosv[] sv = new Quadrosv[12];
        foreach (Quadrosv riga in datisv)
        {
            sv[num] = riga;
            if (num == 11)
            {
                quadrosv.Add(sv);
                sv = new Quadrosv[12];
                num = 0;
            }
            else
                num++;
        }
        // Unlike the ST pager, the partial array is added only when rows remain. So 12 rows print
        // exactly one page, and 13 rows print two, the second holding row 13 plus eleven empty
        // rows.
        if (datisv.Count % 12 != 0)
            quadrosv.Add(sv);

        // When the count is a multiple of twelve, num is 0 and this loop fills a fresh array that
        // is not in the collection, so the printed pages are unchanged.
        while (num < 12)
        {
            sv[num] = new Quadrosv();
            num++;
        }

        for (int p = 0; p < quadrosv.Count; p++)
        {
            // The layout matches the first ST template: block 1 on rows 16 and 19, then blocks 2
            // to 12 from row 21 in steps of four.
            Quadrosv quadro = quadrosv[p][0];
            ClonePdf pdf1 = new ClonePdf($"QUADROSV{AnnoModello}");
            //testata
            pdf1.AggiuntiTesto(32, 6, scrivalternato(aziendadastampare.CodiceFiscale, 16));
            pdf1.AggiuntiTesto(57, 10, scrivalternato((p + 1).ToString(), 2));
            if (idestinto != null)
                pdf1.AggiuntiTesto(42, 13, provider.GetCodiceFiscaleEstinto(idestinto));
            //blocco 1
            pdf1.AggiuntiTesto(18, 16, formattavalore(quadro.MeseRiferimento, 2));
            pdf1.AggiuntiTesto(22, 16, formattavalore(quadro.AnnoRiferimento, 2));
            pdf1.AggiuntiTesto(27, 16, formattavalore(quadro.TrattenuteEffettutate, 8));
            pdf1.AggiuntiTesto(38, 16, formattavalore(quadro.CreditiScomputo, 8));
            pdf1.AggiuntiTesto(49, 16, formattavalore(quadro.ImportoVersato, 8));
            pdf1.AggiuntiTesto(18, 19, formattavalore(quadro.Interessi, 8));
            pdf1.AggiuntiTesto(28, 19, formattavalore(quadro.swRavvedimento));
            pdf1.AggiuntiTesto(32, 19, quadro.Note);
            pdf1.AggiuntiTesto(43, 19, quadro.CodiceTributo);
            pdf1.AggiuntiTesto(49, 19, formattavalore(quadro.DataVersamento));
            //blocchi 2-12
            for (int i = 1; i < 12; i++)
            {
                quadro = quadrosv[p][i];
                // For example, i = 1 gives rows 21 and 23, and i = 11 gives rows 61 and 63.
                int start = 20 + (i * 4) - 3;
                pdf1.AggiuntiTesto(18, start, formattavalore(quadro.MeseRiferimento, 2));
                pdf1.AggiuntiTesto(22, start, formattavalore(quadro.AnnoRiferimento, 2));
                pdf1.AggiuntiTesto(27, start, formattavalore(quadro.TrattenuteEffettutate, 8));
                pdf1.AggiuntiTesto(38, start, formattavalore(quadro.CreditiScomputo, 8));
                pdf1.AggiuntiTesto(49, start, formattavalore(quadro.ImportoVersato, 8));
                pdf1.AggiuntiTesto(18, start + 2, formattavalore(quadro.Interessi, 8));
                pdf1.AggiuntiTesto(28, start + 2, formattavalore(quadro.swRavvedimento));
                pdf1.AggiuntiTesto(32, start + 2, quadro.Note);
                pdf1.AggiuntiTesto(43, start + 2, quadro.CodiceTributo);
                pdf1.AggiuntiTesto(49, start + 2, formattavalore(quadro.DataVersamento));
            }

            // Pages are appended in the order they are filled, so page order follows row order.
            pdf.AggiungiPdf(pdf1.StreamPdf());
        }
    }
    #endregion

    #endregion

    #region QUADROSX
    /// <summary>
    /// Prints a single SX page from header values only, with the page number fixed at 1. testatasx
    /// must not be null, because its properties are read directly.
    /// </summary>
    private void stampaSX2018(MergePdf pdf, Aziende aziendadastampare, Testatasx testatasx, ObservableCollection<Dettagliosx> righisx)
    {
        ClonePdf pdf1 = new ClonePdf($"QUADROSX{AnnoModello}");
        //testata
        int livello = 1;
        pdf1.AggiuntiTesto(32, 6, scrivalternato(aziendadastampare.CodiceFiscale, 16));
        pdf1.AggiuntiTesto(58, 10, scrivalternato(livello.ToString(), 2));

        // Rows 15, 18 and 21 hold five, two and four values on a ten-column grid starting at
        // column 21.
        pdf1.AggiuntiTesto(21, 15, formattavalore(testatasx.SX001001, 8));
        pdf1.AggiuntiTesto(31, 15, formattavalore(testatasx.SX001002, 8));
        pdf1.AggiuntiTesto(41, 15, formattavalore(testatasx.SX001003, 8));
        pdf1.AggiuntiTesto(51, 15, formattavalore(testatasx.SX001004, 8));
        pdf1.AggiuntiTesto(61, 15, formattavalore(testatasx.SX001005, 8));

        pdf1.AggiuntiTesto(21, 18, formattavalore(testatasx.SX002001, 8));
        pdf1.AggiuntiTesto(31, 18, formattavalore(testatasx.SX002002, 8));

        pdf1.AggiuntiTesto(21, 21, formattavalore(testatasx.SX003001, 8));
        pdf1.AggiuntiTesto(31, 21, formattavalore(testatasx.SX003002, 8));
        pdf1.AggiuntiTesto(41, 21, formattavalore(testatasx.SX003003, 8));
        pdf1.AggiuntiTesto(51, 21, formattavalore(testatasx.SX003004, 8));

        // Row 24 has six columns eight apart. Each field passes its own anticipo value to
        // AggiuntiTesto: 2 or 3 for the first three fields and -2 or -3 for the last three.
        pdf1.AggiuntiTesto(21, 24, formattavalore(testatasx.SX004001, 8), anticipo: 2f);
        pdf1.AggiuntiTesto(29, 24, formattavalore(testatasx.SX004002, 8), anticipo: 2f);
        pdf1.AggiuntiTesto(37, 24, formattavalore(testatasx.SX004003, 8), anticipo: 3f);
        pdf1.AggiuntiTesto(45, 24, formattavalore(testatasx.SX004004, 8), anticipo: -2f);
        pdf1.AggiuntiTesto(53, 24, formattavalore(testatasx.SX004005, 8), anticipo: -3f);
        pdf1.AggiuntiTesto(62, 24, formattavalore(testatasx.SX004006, 8), anticipo: -3f);

        // The SX031 values use the formattavalore form without a second argument, as the sw fields
        // do in the other methods.
        pdf1.AggiuntiTesto(25, 25, formattavalore(testatasx.SX031001));
        pdf1.AggiuntiTesto(34, 25, formattavalore(testatasx.SX031002));
        pdf1.AggiuntiTesto(43, 25, formattavalore(testatasx.SX031003));

        // Rows 26 and 27 share the same column pair and the same anticipo values.
        pdf1.AggiuntiTesto(54, 26, formattavalore(testatasx.SX032001, 8), anticipo: 2f);
        pdf1.AggiuntiTesto(64, 26, formattavalore(testatasx.SX032002, 8), anticipo: -3f);

        pdf1.AggiuntiTesto(54, 27, formattavalore(testatasx.SX033001, 8), anticipo: 2f);
        pdf1.AggiuntiTesto(64, 27, formattavalore(testatasx.SX033002, 8), anticipo: -3f);
        pdf1.AggiuntiTesto(31, 30, formattavalore(testatasx.SX035001, 8));
        pdf1.AggiuntiTesto(42, 30, formattavalore(testatasx.SX035002, 8));
        pdf1.AggiuntiTesto(63, 30, formattavalore(testatasx.SX035003, 8));
        pdf1.AggiuntiTesto(31, 34, formattavalore(testatasx.SX037001, 8));
        pdf1.AggiuntiTesto(42, 34, formattavalore(testatasx.SX037002, 8));
        pdf1.AggiuntiTesto(52, 34, formattavalore(testatasx.SX037003, 8));
        pdf1.AggiuntiTesto(63, 34, formattavalore(testatasx.SX037004, 8));
        pdf1.AggiuntiTesto(63, 36, formattavalore(testatasx.SX037006, 8));
        // The last values jump to row 63, and the template rows between 36 and 63 get no text from
        // this method.
        pdf1.AggiuntiTesto(27, 63, formattavalore(testatasx.SX047001, 8));
        pdf1.AggiuntiTesto(36, 63, formattavalore(testatasx.SX047002, 8));
        pdf1.AggiuntiTesto(45, 63, formattavalore(testatasx.SX047003, 8));
        pdf1.AggiuntiTesto(54, 63, formattavalore(testatasx.SX047004, 8));
        pdf1.AggiuntiTesto(63, 63, formattavalore(testatasx.SX047005, 8));

        // Unlike StampaCULA2018, this page is merged here rather than returned.
        pdf.AggiungiPdf(pdf1.StreamPdf());

    }
    #endregion

    #endregion
}
