/*
 * Fills fixed-position PDF templates for an annual withholding declaration: one recipient detail
 * page for 2021 (summary or ordinary layout), and the ST, SV and SX sections. Each page starts as
 * a ClonePdf built from a template name, receives text at column/row grid positions through
 * AggiuntiTesto, and the ST, SV and SX methods append it to the caller's MergePdf through
 * StreamPdf. StampaCULA2021 instead hands its page back to the caller. ST and SV records are split
 * into pages of 12 rows, and short pages are padded with empty records so every row of the
 * template can be written. ST and ST2 pages are paired one to one, so the merged output alternates
 * between them.
 */
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.Model;
using Libreria;
using LibreriaPDF;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace DichiarazioniAnnuali.VVModel;

public partial class DichiarazioniAnnualiVVM : ZENRELORModel
{
    /// <summary>
    /// Builds and returns one page for a single detail record without adding it to any MergePdf, so
    /// the caller decides where it goes. Rows 3 to 28 are shared by both layouts, and only the
    /// lower block depends on swsintetica.
    /// </summary>
    ClonePdf StampaCULA2021(PercipienteStampa anagraficipercipiente, Ladettaglio770 dettagliola, bool swsintetica)
    {
        // The year is fixed here rather than taken from AnnoModello, as the ST, SV and SX methods
        // do, so this template name stays tied to 2021.
        int anno = 2021;
        // For example, swsintetica true gives "CULASINTETICA2021" and false gives
        // "CULAORDINARIA2021"; a template with exactly that name must exist for the ClonePdf to be
        // built.
        string nomemaschera = "CULA" + (swsintetica ? "SINTETICA" : "ORDINARIA") + anno.ToString();

        ClonePdf pdfcula = new ClonePdf(nomemaschera);
        // Header row 3 carries the recipient's fiscal code at column 17 and this detail's Rigo
        // number at column 71.
        pdfcula.AggiuntiTesto(17, 3, anagraficipercipiente.CodiceFiscale);
        pdfcula.AggiuntiTesto(71, 3, dettagliola.Rigo.ToString());

        pdfcula.AggiuntiTesto(17, 10, dettagliola.Causale);
        // Amounts on this page all pass 10 to formattavalore, the year passes 4 and Codice passes
        // 1; a new amount cell should follow the same pattern as its neighbours.
        pdfcula.AggiuntiTesto(21, 13, formattavalore(dettagliola.Anno, 4));
        // Switch fields such as swAnticipazione call formattavalore with no numeric argument, the
        // same way the other sw fields are printed throughout the file.
        pdfcula.AggiuntiTesto(29, 13, formattavalore(dettagliola.swAnticipazione));
        pdfcula.AggiuntiTesto(41, 13, formattavalore(dettagliola.AmmontareLordo, 10));
        pdfcula.AggiuntiTesto(58, 13, formattavalore(dettagliola.SommeNonSoggette, 10));
        pdfcula.AggiuntiTesto(17, 16, formattavalore(dettagliola.Codice, 1));
        pdfcula.AggiuntiTesto(23, 16, formattavalore(dettagliola.AltreNonSoggette, 10));
        pdfcula.AggiuntiTesto(41, 16, formattavalore(dettagliola.Imponibile, 10));
        pdfcula.AggiuntiTesto(58, 16, formattavalore(dettagliola.RitenuteAcconto, 10));
        pdfcula.AggiuntiTesto(23, 19, formattavalore(dettagliola.RitenuteImposta, 10));
        pdfcula.AggiuntiTesto(41, 19, formattavalore(dettagliola.RitenuteSospese, 10));
        pdfcula.AggiuntiTesto(58, 19, formattavalore(dettagliola.AddizionaleRegionaleAcconto, 10));
        pdfcula.AggiuntiTesto(23, 22, formattavalore(dettagliola.AddizionaleRegionaleImposta, 10));
        pdfcula.AggiuntiTesto(41, 22, formattavalore(dettagliola.AddizionaleRegionaleSospesa, 10));
        pdfcula.AggiuntiTesto(58, 22, formattavalore(dettagliola.AddizionaleComunaleAcconto, 10));
        pdfcula.AggiuntiTesto(23, 25, formattavalore(dettagliola.AddizionaleComunaleImposta, 10));
        pdfcula.AggiuntiTesto(41, 25, formattavalore(dettagliola.AddizionaleComunaleSospesa, 10));
        pdfcula.AggiuntiTesto(58, 25, formattavalore(dettagliola.ImponibileAnniPrecedenti, 10));
        pdfcula.AggiuntiTesto(23, 28, formattavalore(dettagliola.RitenuteAnniPrecedenti, 10));
        pdfcula.AggiuntiTesto(41, 28, formattavalore(dettagliola.SpeseRimborsate, 10));
        pdfcula.AggiuntiTesto(58, 28, formattavalore(dettagliola.RitenuteRimborsate, 10));

        // The summary template sits one grid row higher (31, 34, and so on) than the full one (30,
        // 33, and so on). Bridator fields stop at the two debtor and expropriation/interest blocks.
        if (swsintetica)
        {
            // The summary layout goes straight from the contribution rows (37 and 40) to the
            // debtor rows 44 and 46. It has no bankruptcy sums, no other-subject block and no
            // three extra fiscal codes, which are all in the ordinary branch.
            pdfcula.AggiuntiTesto(21, 31, dettagliola.CodiceFiscaleEnte);
            pdfcula.AggiuntiTesto(39, 31, dettagliola.DenominazioneEnte);
            pdfcula.AggiuntiTesto(24, 34, dettagliola.CodiceAzienda);
            pdfcula.AggiuntiTesto(41, 34, dettagliola.Categoria);
            pdfcula.AggiuntiTesto(23, 37, formattavalore(dettagliola.ContributiPrevidenzialiSoggetto, 10));
            pdfcula.AggiuntiTesto(41, 37, formattavalore(dettagliola.ContributiPrevidenzialiPercipiente, 10));
            pdfcula.AggiuntiTesto(58, 37, formattavalore(dettagliola.swAltriContributi));
            pdfcula.AggiuntiTesto(23, 40, formattavalore(dettagliola.ImportoAltriContributi, 10));
            pdfcula.AggiuntiTesto(41, 40, formattavalore(dettagliola.ContributiDovuti, 10));
            pdfcula.AggiuntiTesto(58, 40, formattavalore(dettagliola.ContributiVersati, 10));
            // The debtor and expropriation/interest cells use the same columns in both branches
            // (18, 35, 49, 59 and 19, 31, 49, 61); only the rows differ.
            pdfcula.AggiuntiTesto(18, 44, dettagliola.CodiceFiscaleDebitore1);
            pdfcula.AggiuntiTesto(35, 44, formattavalore(dettagliola.SommeDebitore1, 10));
            pdfcula.AggiuntiTesto(49, 44, formattavalore(dettagliola.RitenuteDebitore1, 10));
            pdfcula.AggiuntiTesto(59, 44, formattavalore(dettagliola.NonTassateDebitore1, 10));
            pdfcula.AggiuntiTesto(18, 46, dettagliola.CodiceFiscaleDebitore2);
            pdfcula.AggiuntiTesto(35, 46, formattavalore(dettagliola.SommeDebitore2, 10));
            pdfcula.AggiuntiTesto(49, 46, formattavalore(dettagliola.RitenuteDebitore2, 10));
            pdfcula.AggiuntiTesto(59, 46, formattavalore(dettagliola.NonTassateDebitore2, 10));
            pdfcula.AggiuntiTesto(19, 50, formattavalore(dettagliola.EsproprioSomme1, 10));
            pdfcula.AggiuntiTesto(31, 50, formattavalore(dettagliola.EsproprioRitenute1, 10));
            pdfcula.AggiuntiTesto(49, 50, formattavalore(dettagliola.InteressiSomme1, 10));
            pdfcula.AggiuntiTesto(61, 50, formattavalore(dettagliola.InteressiRitenute1, 10));
            pdfcula.AggiuntiTesto(19, 53, formattavalore(dettagliola.EsproprioSomme2, 10));
            pdfcula.AggiuntiTesto(31, 53, formattavalore(dettagliola.EsproprioRitenute2, 10));
            pdfcula.AggiuntiTesto(49, 53, formattavalore(dettagliola.InteressiSomme2, 10));
            pdfcula.AggiuntiTesto(61, 53, formattavalore(dettagliola.InteressiRitenute2, 10));
        }
        else
        {
            // The ordinary layout repeats the entity and contribution fields one row higher than
            // the summary branch. It then adds the rows from 42 to 53 before the debtor and
            // expropriation blocks.
            pdfcula.AggiuntiTesto(21, 30, dettagliola.CodiceFiscaleEnte);
            pdfcula.AggiuntiTesto(39, 30, dettagliola.DenominazioneEnte);
            pdfcula.AggiuntiTesto(24, 33, dettagliola.CodiceAzienda);
            pdfcula.AggiuntiTesto(41, 33, dettagliola.Categoria);
            pdfcula.AggiuntiTesto(23, 36, formattavalore(dettagliola.ContributiPrevidenzialiSoggetto, 10));
            pdfcula.AggiuntiTesto(41, 36, formattavalore(dettagliola.ContributiPrevidenzialiPercipiente, 10));
            pdfcula.AggiuntiTesto(58, 36, formattavalore(dettagliola.swAltriContributi));
            pdfcula.AggiuntiTesto(23, 39, formattavalore(dettagliola.ImportoAltriContributi, 10));
            pdfcula.AggiuntiTesto(41, 39, formattavalore(dettagliola.ContributiDovuti, 10));
            pdfcula.AggiuntiTesto(58, 39, formattavalore(dettagliola.ContributiVersati, 10));
            // Pre-bankruptcy sums and receiver sums appear only in this branch, on row 42.
            pdfcula.AggiuntiTesto(23, 42, formattavalore(dettagliola.SommePreFallimento, 10));
            pdfcula.AggiuntiTesto(41, 42, formattavalore(dettagliola.SommeCuratore, 10));
            // The other-subject block starts here: its fiscal code and taxable amount share row
            // 44. Its withholdings and regional and municipal surcharges then fill rows 46, 48 and
            // 50 at columns 23, 41 and 58.
            pdfcula.AggiuntiTesto(41, 44, dettagliola.CodiceFiscaleAltro);
            pdfcula.AggiuntiTesto(58, 44, formattavalore(dettagliola.ImponibileAltro, 10));
            pdfcula.AggiuntiTesto(23, 46, formattavalore(dettagliola.RitenuteAccontoAltro, 10));
            pdfcula.AggiuntiTesto(41, 46, formattavalore(dettagliola.RitenuteImpostaAltro, 10));
            pdfcula.AggiuntiTesto(58, 46, formattavalore(dettagliola.RitenuteSospeseAltro, 10));
            pdfcula.AggiuntiTesto(23, 48, formattavalore(dettagliola.AddizionaleRegionaleAccontoAltro, 10));
            pdfcula.AggiuntiTesto(41, 48, formattavalore(dettagliola.AddizionaleRegionaleImpostaAltro, 10));
            pdfcula.AggiuntiTesto(58, 48, formattavalore(dettagliola.AddizionaleRegionaleSospesaAltro, 10));
            pdfcula.AggiuntiTesto(23, 50, formattavalore(dettagliola.AddizionaleComunaleAccontoAltro, 10));
            pdfcula.AggiuntiTesto(41, 50, formattavalore(dettagliola.AddizionaleComunaleImpostaAltro, 10));
            pdfcula.AggiuntiTesto(58, 50, formattavalore(dettagliola.AddizionaleComunaleSospesaAltro, 10));
            // Three further fiscal codes share row 53 and are printed as they are, without
            // formattavalore.
            pdfcula.AggiuntiTesto(22, 53, dettagliola.CodiceFiscale1);
            pdfcula.AggiuntiTesto(39, 53, dettagliola.CodiceFiscale2);
            pdfcula.AggiuntiTesto(58, 53, dettagliola.CodiceFiscale3);
            // The debtor block sits 13 rows below its summary position (44 becomes 57, 46 becomes
            // 59), and the expropriation/interest rows move the same way (50 becomes 63, 53
            // becomes 66).
            pdfcula.AggiuntiTesto(18, 57, dettagliola.CodiceFiscaleDebitore1);
            pdfcula.AggiuntiTesto(35, 57, formattavalore(dettagliola.SommeDebitore1, 10));
            pdfcula.AggiuntiTesto(49, 57, formattavalore(dettagliola.RitenuteDebitore1, 10));
            pdfcula.AggiuntiTesto(59, 57, formattavalore(dettagliola.NonTassateDebitore1, 10));
            pdfcula.AggiuntiTesto(18, 59, dettagliola.CodiceFiscaleDebitore2);
            pdfcula.AggiuntiTesto(35, 59, formattavalore(dettagliola.SommeDebitore2, 10));
            pdfcula.AggiuntiTesto(49, 59, formattavalore(dettagliola.RitenuteDebitore2, 10));
            pdfcula.AggiuntiTesto(59, 59, formattavalore(dettagliola.NonTassateDebitore2, 10));
            pdfcula.AggiuntiTesto(19, 63, formattavalore(dettagliola.EsproprioSomme1, 10));
            pdfcula.AggiuntiTesto(31, 63, formattavalore(dettagliola.EsproprioRitenute1, 10));
            pdfcula.AggiuntiTesto(49, 63, formattavalore(dettagliola.InteressiSomme1, 10));
            pdfcula.AggiuntiTesto(61, 63, formattavalore(dettagliola.InteressiRitenute1, 10));
            pdfcula.AggiuntiTesto(19, 66, formattavalore(dettagliola.EsproprioSomme2, 10));
            pdfcula.AggiuntiTesto(31, 66, formattavalore(dettagliola.EsproprioRitenute2, 10));
            pdfcula.AggiuntiTesto(49, 66, formattavalore(dettagliola.InteressiSomme2, 10));
            pdfcula.AggiuntiTesto(61, 66, formattavalore(dettagliola.InteressiRitenute2, 10));
        }

        // The caller receives the filled page; nothing here streams it.
        return pdfcula;
    }

    /// <summary>
    /// Prints the ST section as pairs of pages: an ST page with up to 12 Quadrost rows, followed by
    /// a QUADROST2 page with up to 12 Quadrost2 rows. It returns without output when both lists are
    /// null or both are empty.
    /// </summary>
    void stampaST2021(MergePdf pdf, Aziende aziendadastampare, ObservableCollection<Quadrost> datist, ObservableCollection<Quadrost2> datist2, int? idestinto)
    {
        if (datist == null && datist2 == null) return;
        // A null list is replaced by an empty one when the other list exists, so the paging below
        // can treat both the same way.
        if (datist == null && datist2 != null) datist = new ObservableCollection<Quadrost>();
        if (datist != null && datist2 == null) datist2 = new ObservableCollection<Quadrost2>();
        // Both lists are non-null at this point, so Count can be read; one null and one empty list
        // also ends here.
        if (datist.Count == 0 && datist2.Count == 0) return;

        ClonePdf pdfst = new ClonePdf("QUADROST" + AnnoModello);
        ClonePdf pdfst2 = new ClonePdf("QUADROST2" + AnnoModello);

        // Each entry is one page: a 12-slot array whose slots map in order to the template's 12
        // rows.
        ObservableCollection<Quadrost[]> datistbis = new ObservableCollection<Quadrost[]>();
        ObservableCollection<Quadrost2[]> datist2bis = new ObservableCollection<Quadrost2[]>();

        int index = 0;
        Quadrost[] quadrost = new Quadrost[12];
        Quadrost2[] quadrost2;

        // Records are copied in order. When slot 11 is filled, the array is stored as a full page
        // and a fresh one is started. For example, 27 records give full pages after records 12 and
        // 24, and leave index at 3 with three records in the third array.
        for (int i = 0; i < datist.Count; i++)
        {
            quadrost[index] = datist[i];
            if (index == 11)
            {
                datistbis.Add(quadrost);
                quadrost = new Quadrost[12];
                index = 0;
            }
            else index++;
        }
        // A partial last page is added before bridator empty slots are filled. This works because the
        // list holds a reference to the same array, so the padding loop below fills that page in
        // place. When the count is a multiple of 12 (including 0), index is 0 and the padding goes
        // into a spare array that is never added.
        if (datist.Count % 12 != 0) datistbis.Add(quadrost);
        // The empty slots are filled from index to 11. With 27 records, slots 3 to 11 get empty
        // Quadrost objects, so the print loop reads no null entry and prints those rows from
        // default values.
        while (index < 12)
        {
            quadrost[index] = new Quadrost();
            index++;
        }

        index = 0;
        quadrost2 = new Quadrost2[12];

        // Quadrost2 records are paged and padded exactly like the Quadrost records above.
        for (int i = 0; i < datist2.Count; i++)
        {
            quadrost2[index] = datist2[i];
            if (index == 11)
            {
                datist2bis.Add(quadrost2);
                quadrost2 = new Quadrost2[12];
                index = 0;
            }
            else index++;
        }
        if (datist2.Count % 12 != 0) datist2bis.Add(quadrost2);
        while (index < 12)
        {
            quadrost2[index] = new Quadrost2();
            index++;
        }

        // The page counts are made equal because the print loop runs over datistbis and reads
        // datist2bis[j] for the same j. For example, 27 ST records (3 pages) and 5 ST2 records (1
        // page) get two all-empty ST2 pages added.
        while (datistbis.Count > datist2bis.Count)
        {
            quadrost2 = new Quadrost2[12];
            datist2bis.Add(quadrost2);
            for (int i = 0; i < 12; i++)
            {
                quadrost2[i] = new Quadrost2();
            }
        }

        // This is the reverse case: extra ST2 pages get all-empty ST pages, so every ST2 page is
        // still printed with a partner.
        while (datist2bis.Count > datistbis.Count)
        {
            quadrost = new Quadrost[12];
            datistbis.Add(quadrost);
            for (int i = 0; i < 12; i++)
            {
                quadrost[i] = new Quadrost();
            }
        }

        // Each pass appends the j-th ST page and then the j-th ST2 page, so the merged PDF reads
        // ST 1, ST2 1, ST 2, ST2 2, and so on.
        for (int j = 0; j < datistbis.Count; j++)
        {
            // Row 0 is written on bridator own because bridator grid rows (16 and 19) do not follow the
            // spacing used for rows 1 to 11.
            Quadrost q = datistbis[j][0];
            pdfst = new ClonePdf("QUADROST" + AnnoModello);
            pdfst2 = new ClonePdf("QUADROST2" + AnnoModello);

            //aggiunta dati nella prima parte del quadro ST
            pdfst.AggiuntiTesto(32, 6, scrivalternato(aziendadastampare.CodiceFiscale, 16));
            // The module number is j + 1, so the first page is 1, and it is passed with 2 to
            // scrivalternato; the ST2 header at column 68 carries the same number.
            pdfst.AggiuntiTesto(57, 10, scrivalternato((j + 1).ToString(), 2));
            // The extinct-entity fiscal code is looked up once per page only when idestinto has a
            // value; otherwise row 13 is left blank.
            if (idestinto != null)
                pdfst.AggiuntiTesto(42, 13, provider.GetCodiceFiscaleEstinto(idestinto));

            pdfst.AggiuntiTesto(18, 16, formattavalore(q.MeseRiferimento, 2));
            pdfst.AggiuntiTesto(22, 16, formattavalore(q.AnnoRiferimento, 2));
            pdfst.AggiuntiTesto(27, 16, formattavalore(q.RitenuteOperate, 8));
            pdfst.AggiuntiTesto(38, 16, formattavalore(q.CreditiUtilizzati, 8));
            pdfst.AggiuntiTesto(49, 16, formattavalore(q.ImportoVersato, 8));
            pdfst.AggiuntiTesto(60, 16, formattavalore(q.Interessi, 8));
            pdfst.AggiuntiTesto(18, 19, formattavalore(q.swRavvedimento));
            pdfst.AggiuntiTesto(22, 19, q.Note);
            pdfst.AggiuntiTesto(33, 19, q.CodiceTributo);
            pdfst.AggiuntiTesto(40, 19, formattavalore(q.DataVersamento));
            pdfst.AggiuntiTesto(53, 19, q.NotaSospensioneCovid);
            pdfst.AggiuntiTesto(58, 19, formattavalore(q.ImportoSospensioneCovid, 8));

            // Each record takes two template rows: amounts on row k and switch, notes, tax code,
            // date and suspension on row k + 2.
            for (int i = 1; i < 12; i++)
            {
                q = datistbis[j][i];
                // k is 17 + 4i, so record 1 lands on rows 21 and 23 and record 11 on rows 61 and
                // 63.
                int k = 20 + i * 4 - 3;
                pdfst.AggiuntiTesto(18, k, formattavalore(q.MeseRiferimento, 2));
                pdfst.AggiuntiTesto(22, k, formattavalore(q.AnnoRiferimento, 2));
                pdfst.AggiuntiTesto(27, k, formattavalore(q.RitenuteOperate, 8));
                pdfst.AggiuntiTesto(38, k, formattavalore(q.CreditiUtilizzati, 8));
                pdfst.AggiuntiTesto(49, k, formattavalore(q.ImportoVersato, 8));
                pdfst.AggiuntiTesto(60, k, formattavalore(q.Interessi, 8));
                pdfst.AggiuntiTesto(18, k + 2, formattavalore(q.swRavvedimento));
                pdfst.AggiuntiTesto(22, k + 2, q.Note);
                pdfst.AggiuntiTesto(33, k + 2, q.CodiceTributo);
                pdfst.AggiuntiTesto(40, k + 2, formattavalore(q.DataVersamento));
                pdfst.AggiuntiTesto(53, k + 2, q.NotaSospensioneCovid);
                pdfst.AggiuntiTesto(58, k + 2, formattavalore(q.ImportoSospensioneCovid, 8));
            }
            // The ST page is streamed into the merge before its ST2 partner is built, which keeps
            // the pair in order.
            pdf.AggiungiPdf(pdfst.StreamPdf());

            //aggiunta dati nella seconda parte del quadro ST
            Quadrost2 q2 = datist2bis[j][0];
            pdfst2 = new ClonePdf("QUADROST2" + AnnoModello);
            // The ST2 header prints the company fiscal code as it is at column 16, while the ST
            // header passes it through scrivalternato with 16.
            pdfst2.AggiuntiTesto(16, 3, aziendadastampare.CodiceFiscale);
            pdfst2.AggiuntiTesto(68, 3, scrivalternato((j + 1).ToString(), 2));
            // The first ST2 record uses rows 7 and 10. Its second row adds CodiceRegione at column
            // 40, which moves the date to 45 and the suspension note and amount to 57 and 60.
            pdfst2.AggiuntiTesto(18, 7, formattavalore(q2.MeseRiferimento, 2));
            pdfst2.AggiuntiTesto(22, 7, formattavalore(q2.AnnoRiferimento, 2));
            pdfst2.AggiuntiTesto(27, 7, formattavalore(q2.TrattenuteEffettutate, 8));
            pdfst2.AggiuntiTesto(38, 7, formattavalore(q2.CreditiScomputo, 8));
            pdfst2.AggiuntiTesto(49, 7, formattavalore(q2.ImportoVersato, 8));
            pdfst2.AggiuntiTesto(60, 7, formattavalore(q2.Interessi, 8));
            pdfst2.AggiuntiTesto(18, 10, formattavalore(q2.swRavvedimento));
            pdfst2.AggiuntiTesto(22, 10, q2.Note);
            pdfst2.AggiuntiTesto(33, 10, q2.CodiceTributo);
            pdfst2.AggiuntiTesto(40, 10, q2.CodiceRegione);
            pdfst2.AggiuntiTesto(45, 10, formattavalore(q2.DataVersamento));
            pdfst2.AggiuntiTesto(57, 10, q2.NotaSospensioneCovid);
            pdfst2.AggiuntiTesto(60, 10, formattavalore(q2.ImportoSospensioneCovid, 8));

            for (int i = 1; i < 12; i++)
            {
                q2 = datist2bis[j][i];
                // k is 8 + 4i, so ST2 record 1 lands on rows 12 and 14 and record 11 on rows 52
                // and 54.
                int k = 11 + i * 4 - 3;
                pdfst2.AggiuntiTesto(18, k, formattavalore(q2.MeseRiferimento, 2));
                pdfst2.AggiuntiTesto(22, k, formattavalore(q2.AnnoRiferimento, 2));
                pdfst2.AggiuntiTesto(27, k, formattavalore(q2.TrattenuteEffettutate, 8));
                pdfst2.AggiuntiTesto(38, k, formattavalore(q2.CreditiScomputo, 8));
                pdfst2.AggiuntiTesto(49, k, formattavalore(q2.ImportoVersato, 8));
                pdfst2.AggiuntiTesto(60, k, formattavalore(q2.Interessi, 8));
                pdfst2.AggiuntiTesto(18, k + 2, formattavalore(q2.swRavvedimento));
                pdfst2.AggiuntiTesto(22, k + 2, q2.Note);
                pdfst2.AggiuntiTesto(33, k + 2, q2.CodiceTributo);
                pdfst2.AggiuntiTesto(40, k + 2, q2.CodiceRegione);
                pdfst2.AggiuntiTesto(45, k + 2, formattavalore(q2.DataVersamento));
                pdfst2.AggiuntiTesto(57, k + 2, q2.NotaSospensioneCovid);
                pdfst2.AggiuntiTesto(60, k + 2, formattavalore(q2.ImportoSospensioneCovid, 8));
            }
            // The ST2 page goes in right after its ST page in the same pass.
            pdf.AggiungiPdf(pdfst2.StreamPdf());
        }
    }

    /// <summary>
    /// Prints the SV section with the same 12-row paging and empty-record padding as ST, but from
    /// one list and with no paired second page. A null or empty list prints nothing.
    /// </summary>
    void stampaSV2021(MergePdf pdf, Aziende aziendadastampare, ObservableCollection<Quadrosv> datisv, int? idestinto)
    {
        if (datisv == null || datisv.Count == 0) return;
        ObservableCollection<Quadrosv[]> datisvbis = new ObservableCollection<Quadrosv[]>();

        int index = 0;
        Quadrosv[] quadrosv = new Quadrosv[12];

        for (int i = 0; i < datisv.Count; i++)
        {
            // For example, 12 records fill one page exactly and leave index at 0.
            quadrosv[index] = datisv[i];
            if (index == 11)
            {
                datisvbis.Add(quadrosv);
                quadrosv = new Quadrosv[12];
                index = 0;
            }
            else index++;
        }
        // With a multiple of 12, no partial page is added and the padding below goes into an array
        // that is never printed. Otherwise the last page is padded in place, as in the ST method.
        if (datisv.Count % 12 != 0) datisvbis.Add(quadrosv);
        while (index < 12)
        {
            quadrosv[index] = new Quadrosv();
            index++;
        }

        for (int j = 0; j < datisvbis.Count; j++)
        {
            // Record 0 is written on rows 16 and 19, like ST. The SV suspension note and amount
            // sit at columns 52 and 57 instead of 53 and 58.
            Quadrosv q = datisvbis[j][0];
            ClonePdf pdfsv = new ClonePdf("QUADROSV" + AnnoModello);

            //aggiunta dati nelle righe
            pdfsv.AggiuntiTesto(32, 6, scrivalternato(aziendadastampare.CodiceFiscale, 16));
            pdfsv.AggiuntiTesto(57, 10, scrivalternato((j + 1).ToString(), 2));
            if (idestinto != null)
                pdfsv.AggiuntiTesto(42, 13, provider.GetCodiceFiscaleEstinto(idestinto));

            pdfsv.AggiuntiTesto(18, 16, formattavalore(q.MeseRiferimento, 2));
            pdfsv.AggiuntiTesto(22, 16, formattavalore(q.AnnoRiferimento, 2));
            pdfsv.AggiuntiTesto(27, 16, formattavalore(q.TrattenuteEffettutate, 8));
            pdfsv.AggiuntiTesto(38, 16, formattavalore(q.CreditiScomputo, 8));
            pdfsv.AggiuntiTesto(49, 16, formattavalore(q.ImportoVersato, 8));
            pdfsv.AggiuntiTesto(60, 16, formattavalore(q.Interessi, 8));
            pdfsv.AggiuntiTesto(18, 19, formattavalore(q.swRavvedimento));
            pdfsv.AggiuntiTesto(22, 19, q.Note);
            pdfsv.AggiuntiTesto(33, 19, q.CodiceTributo);
            pdfsv.AggiuntiTesto(40, 19, formattavalore(q.DataVersamento));
            pdfsv.AggiuntiTesto(52, 19, q.NotaSospensioneCovid);
            pdfsv.AggiuntiTesto(57, 19, formattavalore(q.ImportoSospensioneCovid, 8));

            for (int i = 1; i < 12; i++)
            {
                q = datisvbis[j][i];
                // This is the same row formula as ST: record i uses rows 17 + 4i and 19 + 4i.
                int k = 20 + i * 4 - 3;
                pdfsv.AggiuntiTesto(18, k, formattavalore(q.MeseRiferimento, 2));
                pdfsv.AggiuntiTesto(22, k, formattavalore(q.AnnoRiferimento, 2));
                pdfsv.AggiuntiTesto(27, k, formattavalore(q.TrattenuteEffettutate, 8));
                pdfsv.AggiuntiTesto(38, k, formattavalore(q.CreditiScomputo, 8));
                pdfsv.AggiuntiTesto(49, k, formattavalore(q.ImportoVersato, 8));
                pdfsv.AggiuntiTesto(60, k, formattavalore(q.Interessi, 8));
                pdfsv.AggiuntiTesto(18, k + 2, formattavalore(q.swRavvedimento));
                pdfsv.AggiuntiTesto(22, k + 2, q.Note);
                pdfsv.AggiuntiTesto(33, k + 2, q.CodiceTributo);
                pdfsv.AggiuntiTesto(40, k + 2, formattavalore(q.DataVersamento));
                pdfsv.AggiuntiTesto(52, k + 2, q.NotaSospensioneCovid);
                pdfsv.AggiuntiTesto(57, k + 2, formattavalore(q.ImportoSospensioneCovid, 8));
            }
            // Each SV page is appended as soon as it is filled, in page order.
            pdf.AggiungiPdf(pdfsv.StreamPdf());
        }
    }

    /// <summary>
    /// This section is always a single module, so j stays 1 and there is no paging. Bridator values come
    /// from one header record, and the detail list is not read here.
    /// </summary>
    void stampaSX2021(MergePdf pdf, Aziende aziendadastampare, Testatasx testatasx, ObservableCollection<Dettagliosx> righisx)
    {
        // A single ClonePdf holds both pages of this section. testatasx is read without a null
        // check, so the caller must pass a header record.
        ClonePdf pdfsx = new ClonePdf("QUADROSX" + AnnoModello);
        int j = 1;

        //aggiunta dati nella prima parte del quadro SX
        pdfsx.AggiuntiTesto(32, 6, scrivalternato(aziendadastampare.CodiceFiscale, 16));
        pdfsx.AggiuntiTesto(58, 10, scrivalternato(j.ToString(), 2));
        // Row 15 holds six SX001 values at columns 18 to 63, nine columns apart, and the seventh
        // value drops to row 17 at column 18.
        pdfsx.AggiuntiTesto(18, 15, formattavalore(testatasx.SX001001, 8));
        pdfsx.AggiuntiTesto(27, 15, formattavalore(testatasx.SX001002, 8));
        pdfsx.AggiuntiTesto(36, 15, formattavalore(testatasx.SX001003, 8));
        pdfsx.AggiuntiTesto(45, 15, formattavalore(testatasx.SX001004, 8));
        pdfsx.AggiuntiTesto(54, 15, formattavalore(testatasx.SX001005, 8));
        pdfsx.AggiuntiTesto(63, 15, formattavalore(testatasx.SX001006, 8));
        pdfsx.AggiuntiTesto(18, 17, formattavalore(testatasx.SX001007, 8));
        // Row 20 holds the two SX002 values, and row 23 holds the five SX003 values on the same
        // nine-column spacing.
        pdfsx.AggiuntiTesto(18, 20, formattavalore(testatasx.SX002001, 8));
        pdfsx.AggiuntiTesto(27, 20, formattavalore(testatasx.SX002002, 8));
        pdfsx.AggiuntiTesto(18, 23, formattavalore(testatasx.SX003001, 8));
        pdfsx.AggiuntiTesto(27, 23, formattavalore(testatasx.SX003002, 8));
        pdfsx.AggiuntiTesto(36, 23, formattavalore(testatasx.SX003003, 8));
        pdfsx.AggiuntiTesto(45, 23, formattavalore(testatasx.SX003004, 8));
        pdfsx.AggiuntiTesto(54, 23, formattavalore(testatasx.SX003005, 8));
        // Only the cells on rows 26, 29 and 30 pass the extra position arguments. Their values
        // differ per cell (+2, +3, -2, -3), so each one is tuned to bridator own box.
        pdfsx.AggiuntiTesto(18, 26, formattavalore(testatasx.SX004001, 8), +2f, 0f, false);
        pdfsx.AggiuntiTesto(27, 26, formattavalore(testatasx.SX004002, 8), +2f, 0f, false);
        pdfsx.AggiuntiTesto(36, 26, formattavalore(testatasx.SX004003, 8), +3f, 0f, false);
        pdfsx.AggiuntiTesto(45, 26, formattavalore(testatasx.SX004004, 8), -2f, 0f, false);
        pdfsx.AggiuntiTesto(53, 26, formattavalore(testatasx.SX004005, 8), -3f, 0f, false);
        pdfsx.AggiuntiTesto(62, 26, formattavalore(testatasx.SX004006, 8), -3f, 0f, false);
        // The three SX031 values call formattavalore with no numeric argument, like the switch
        // fields elsewhere, and sit on row 28 between the offset rows.
        pdfsx.AggiuntiTesto(25, 28, formattavalore(testatasx.SX031001));
        pdfsx.AggiuntiTesto(34, 28, formattavalore(testatasx.SX031002));
        pdfsx.AggiuntiTesto(43, 28, formattavalore(testatasx.SX031003));
        pdfsx.AggiuntiTesto(54, 29, formattavalore(testatasx.SX032001, 8), +2f, 0f, false);
        pdfsx.AggiuntiTesto(64, 29, formattavalore(testatasx.SX032002, 8), -3f, 0f, false);
        pdfsx.AggiuntiTesto(54, 30, formattavalore(testatasx.SX033001, 8), +2f, 0f, false);
        pdfsx.AggiuntiTesto(64, 30, formattavalore(testatasx.SX033002, 8), -3f, 0f, false);
        // Rows 33, 37 and 39 use columns 31, 42, 52 and 63 instead of the nine-column spacing
        // above. Row 39 carries only SX037006, in the last column.
        pdfsx.AggiuntiTesto(31, 33, formattavalore(testatasx.SX035001, 8));
        pdfsx.AggiuntiTesto(42, 33, formattavalore(testatasx.SX035002, 8));
        pdfsx.AggiuntiTesto(63, 33, formattavalore(testatasx.SX035003, 8));
        pdfsx.AggiuntiTesto(31, 37, formattavalore(testatasx.SX037001, 8));
        pdfsx.AggiuntiTesto(42, 37, formattavalore(testatasx.SX037002, 8));
        pdfsx.AggiuntiTesto(52, 37, formattavalore(testatasx.SX037003, 8));
        pdfsx.AggiuntiTesto(63, 37, formattavalore(testatasx.SX037004, 8));
        pdfsx.AggiuntiTesto(63, 39, formattavalore(testatasx.SX037006, 8));
        // The SX047 values on row 66 return to the nine-column spacing from column 27 to 63.
        pdfsx.AggiuntiTesto(27, 66, formattavalore(testatasx.SX047001, 8));
        pdfsx.AggiuntiTesto(36, 66, formattavalore(testatasx.SX047002, 8));
        pdfsx.AggiuntiTesto(45, 66, formattavalore(testatasx.SX047003, 8));
        pdfsx.AggiuntiTesto(54, 66, formattavalore(testatasx.SX047004, 8));
        pdfsx.AggiuntiTesto(63, 66, formattavalore(testatasx.SX047005, 8));
        // Every write after this call lands on the next page of the same template, so the
        // second-part fields must stay below it.
        pdfsx.NuovaPagina();

        //aggiunta dati nella seconda parte del quadro SX
        pdfsx.AggiuntiTesto(16, 3, aziendadastampare.CodiceFiscale);
        pdfsx.AggiuntiTesto(41, 3, scrivalternato(j.ToString(), 2));
        // The SX049 values fill row 11 from column 27 to 63, nine columns apart.
        pdfsx.AggiuntiTesto(27, 11, formattavalore(testatasx.SX049002, 8));
        pdfsx.AggiuntiTesto(36, 11, formattavalore(testatasx.SX049003, 8));
        pdfsx.AggiuntiTesto(45, 11, formattavalore(testatasx.SX049004, 8));
        pdfsx.AggiuntiTesto(54, 11, formattavalore(testatasx.SX049005, 8));
        pdfsx.AggiuntiTesto(63, 11, formattavalore(testatasx.SX049006, 8));
        // Both pages of the section go into the merge as one stream.
        pdf.AggiungiPdf(pdfsx.StreamPdf());
    }
}
