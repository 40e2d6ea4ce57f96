/*
 * Builds the fixed-width records of a telematic file for one company. FileTelematicoRigoD2016
 * loads the company's ST, ST2 and SV rows and its SX header and detail rows through provider. It
 * groups the rows by IdEstinto and splits each group into modules of twelve rows, or twenty-four
 * for SX details. For each module, intestarigo2016 starts a fresh recorddati buffer, the
 * infofloppy calls supply the quadro fields, and scrivirecord writes the record to the
 * StreamWriter. ChiudiFileTelematico2016 writes the Z trailer from the totb, totd and toti
 * counters. recorddati is shared state, so each record must be started, filled and written in that
 * order before the next one begins.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Text;
using System.IO;
using System.Windows;
using Controlli;
using Controlli.DBNetRighe;
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.Model;
using Libreria;
using LibreriaPDF;


namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        /// <summary>
        /// Writes the D records for one company. For the company's own modules (IdEstinto null),
        /// eventieccezionali is used as passed. It is overwritten with a year-based code as soon as
        /// an estinto module is written, and the new value stays for every later module. Module
        /// numbers continue across estinti through nmod.
        /// </summary>
        private void FileTelematicoRigoD2016(Aziende azienda, StreamWriter file770, short? eventieccezionali)
        {
            // ST, ST2, SV and SX hold pages, each an array of rows, for the IdEstinto being
            // processed. The ...Estinti collections hold every row of the year before grouping.
            ObservableCollection<Quadrost[]> ST = new ObservableCollection<Quadrost[]>();
            ObservableCollection<Quadrost2[]> ST2 = new ObservableCollection<Quadrost2[]>();
            ObservableCollection<Quadrosv[]> SV = new ObservableCollection<Quadrosv[]>();
            ObservableCollection<Dettagliosx[]> SX = new ObservableCollection<Dettagliosx[]>();
            ObservableCollection<Quadrost> QuadroSTEstinti = new ObservableCollection<Quadrost>();
            ObservableCollection<Quadrost2> QuadroST2Estinti = new ObservableCollection<Quadrost2>();
            ObservableCollection<Quadrosv> QuadroSVEstinti = new ObservableCollection<Quadrosv>();
            // The header may be null; every later use of TestataSX checks for that.
            Testatasx TestataSX = provider.GetQuadroSX(azienda.Id, AnnoRedditi);
            ObservableCollection<Dettagliosx> DettagliSX = new ObservableCollection<Dettagliosx>(); ;
            int nmod = 0;
            Quadrost[] q;
            Quadrost2[] q2;
            Quadrosv[] qv;
            Dettagliosx[] dett;
            int i;
            StringaStampa = "Caricamento dati quadro ST..." + azienda.RagionprineVane;

            QuadroSTEstinti = provider.GetElencoST(azienda.Id, AnnoRedditi);

            QuadroST2Estinti = provider.GetElencoST2(azienda.Id, AnnoRedditi);

            QuadroSVEstinti = provider.GetElencoSV(azienda.Id, annoredditi);
            // Without a header no SX details are loaded, DettagliSX stays empty, and no SX fields
            // are written.
            if ((TestataSX != null))
                DettagliSX = provider.GetRighiSX(TestataSX.Id);
            // SORT PER CODICE ESTINTI

            ObservableCollection<int?> listaestinti = new ObservableCollection<int?>((from x in QuadroSTEstinti select x.IdEstinto).Distinct());

            // Adds the IdEstinto values that appear only in ST2, so an entity with ST2 rows but no
            // ST rows still gets bridator own modules. IdEstinto values found only in SV are never
            // added here, so their SV rows are not written.
            foreach (int? idestinto in (from x in QuadroST2Estinti select x.IdEstinto).Distinct())
            {
                // Contains compares nullable values, so a null IdEstinto that is already present
                // is not added a second time.
                if (!listaestinti.Contains(idestinto))
                    listaestinti.Add(idestinto);
            }
            nmod = 0;
            // Ascending order puts a null IdEstinto, the company's own rows, before every estinto.
            // The company's modules therefore get the lowest numbers, starting at 1.
            foreach (int? idestinto in from x in listaestinti
                                       orderby x
                                       select x)
            {
                // i is the next free slot in the page being filled; it is reset before each of the
                // paging loops.
                i = 0;
                // Keeps the rows of this IdEstinto only. For a null key this selects rows with no
                // estinto, because == on int? treats two nulls as equal.
                ObservableCollection<Quadrost> quadroesti = new ObservableCollection<Quadrost>
                    (from x in QuadroSTEstinti
                     where x.IdEstinto == idestinto
                     select x);
                ObservableCollection<Quadrost2> quadroesti2 = new ObservableCollection<Quadrost2>(from x in QuadroST2Estinti
                                                                                                   where x.IdEstinto == idestinto
                                                                                                   select x);

                ObservableCollection<Quadrosv> quadroesttv = new ObservableCollection<Quadrosv>(from x in QuadroSVEstinti
                                                                                                where x.IdEstinto == idestinto
                                                                                                select x);

                ST = new ObservableCollection<Quadrost[]>();
                ST2 = new ObservableCollection<Quadrost2[]>();
                SV = new ObservableCollection<Quadrosv[]>();

                // Each full page of 12 goes into ST and a new array is started. After the loop,
                // the last, partly filled array is added as well and its empty slots get new
                // Quadrost objects. Example: 14 rows give one full page plus a page with 2 rows
                // and 10 blank entries; 0 rows give a single page of 12 blank entries.
                q = new Quadrost[12];
                for (int j = 0; j < quadroesti.Count; j++)
                {
                    q[i] = quadroesti[j];

                    if (i == (q.Length - 1))
                    {
                        ST.Add(q);
                        q = new Quadrost[12];
                        i = 0;
                    }
                    else
                        i = i + 1;
                }
                // Adding the array before padding is enough, because ST holds a reference to the
                // same array and so sees the blanks filled in below.
                ST.Add(q);
                while (i < q.Length)
                {
                    q[i] = new Quadrost();
                    i++;
                }

                // ST2 rows are paged the same way, 12 per array.
                i = 0;
                q2 = new Quadrost2[12];
                for (int j = 0; j < quadroesti2.Count; j++)
                {
                    q2[i] = quadroesti2[j];

                    if (i == (q2.Length - 1))
                    {
                        ST2.Add(q2);
                        q2 = new Quadrost2[12];
                        i = 0;
                    }
                    else
                        i = i + 1;
                }
                ST2.Add(q2);
                while (i < q2.Length)
                {
                    q2[i] = new Quadrost2();
                    i++;
                }

                // SV rows are paged the same way, 12 per array.
                i = 0;
                qv = new Quadrosv[12];
                for (int j = 0; j < quadroesttv.Count; j++)
                {
                    qv[i] = quadroesttv[j];

                    if (i == (qv.Length - 1))
                    {
                        SV.Add(qv);
                        qv = new Quadrosv[12];
                        i = 0;
                    }
                    else
                        i = i + 1;
                }
                SV.Add(qv);
                while (i < qv.Length)
                {
                    qv[i] = new Quadrosv();
                    i++;
                }


                i = 0;
                // SX details are paged 24 at a time, which matches detail rows 7 to 30 written
                // below. DettagliSX is the same on every pass and is not filtered by IdEstinto.
                dett = new Dettagliosx[24];
                for (int j = 0; j < DettagliSX.Count; j++)
                {
                    dett[i] = DettagliSX[j];
                    if (i == (dett.Length - 1))
                    {
                        SX.Add(dett);
                        dett = new Dettagliosx[24];
                        i = 0;
                    }
                    else
                        i = i + 1;
                }
                // As with ST, the last partial SX page is added and then padded to 24 entries.
                SX.Add(dett);
                while (i < dett.Length)
                {
                    dett[i] = new Dettagliosx();
                    i++;
                }

                // The four loops below add pages of 12 blank entries to the shorter collections
                // until ST, ST2 and SV have the same page count, since each module k reads ST[k],
                // ST2[k] and SV[k]. Example: with ST 2 pages, ST2 1 and SV 3, ST2 grows to 2, then
                // ST and ST2 both grow to 3.
                while (ST.Count > ST2.Count)
                {
                    int z = ST2.Count + 1;
                    q2 = new Quadrost2[12];
                    ST2.Add(q2);
                    for (int j = 0; j < 12; j++)
                    {
                        q2[j] = new Quadrost2();
                    }
                }
                while (ST2.Count > ST.Count)
                {
                    int z = ST.Count + 1;
                    q = new Quadrost[12];
                    ST.Add(q);
                    for (int j = 0; j < 12; j++)
                    {
                        q[j] = new Quadrost();
                    }
                }

                while (ST.Count > SV.Count)
                {
                    int z = SV.Count + 1;
                    qv = new Quadrosv[12];
                    SV.Add(qv);
                    for (int j = 0; j < 12; j++)
                    {
                        qv[j] = new Quadrosv();
                    }
                }

                // ST2 grows together with ST here because the first two loops have already made
                // their counts equal.
                while (SV.Count > ST.Count)
                {
                    int z = ST.Count + 1;
                    q = new Quadrost[12];
                    q2 = new Quadrost2[12];
                    ST.Add(q);
                    ST2.Add(q2);
                    for (int j = 0; j < 12; j++)
                    {
                        q[j] = new Quadrost();
                        q2[j] = new Quadrost2();
                    }
                }

                // One module, and one D record, per page. The number k + nmod + 1 continues from
                // earlier estinti: after an estinto with 2 modules, the next one starts at 3.
                for (int k = 0; k < ST.Count; k++)
                {
                    // Intestazione
                    intestarigo2016("D", azienda.CodiceFiscale, (k + nmod + 1));
                    Quadrost c;
                    Quadrost2 c2;
                    Quadrosv cv;

                    // cfestinto stays empty for the company's own modules, so no estinto row 1 is
                    // written for them in ST or SV.
                    string cfestinto = string.Empty;
                    // The event code depends only on the year: 7 before 2013, 4 for 2013 and for
                    // 2015 onward, so only 2014 gets 8.
                    if (idestinto != null)
                    {
                        // This lookup is repeated for every page of the same estinto.
                        cfestinto = provider.GetCodiceFiscaleEstinto(idestinto);
                        // inserimento eventi eccezzionali
                        if (AnnoRedditi < 2013)
                            eventieccezionali = 7;
                        else if (annoredditi == 2013 || annoredditi >= 2015)
                            eventieccezionali = 4;
                        else
                            eventieccezionali = 8;
                    }
                    if (!string.IsNullOrEmpty(cfestinto))
                    {
                        // Row 1 of the ST quadro carries the estinto's fiscal code in column 1 and
                        // the event code in column 2, which is why the monthly rows start at row
                        // 2.
                        infofloppy("ST", azienda.CodiceFiscale, (k + nmod + 1), 1, 1, "CF", cfestinto);
                        infofloppy("ST", azienda.CodiceFiscale, (k + nmod + 1), 1, 2, "N1", eventieccezionali);
                    }

                    // QUADRO ST
                    for (int j = 0; j < 12; j++)
                    {
                        // ST entries fill rows 2 to 13 (j + 2). The loop stops at the first entry
                        // whose MeseRiferimento is 0, so nothing after it on the page is written.
                        c = ST[k][j];
                        if (c.MeseRiferimento == 0)
                        {
                            break;
                        }
                        // Month and year form a six-digit value; for example, month 3 of 2015
                        // gives 032015.
                        infofloppy("ST", azienda.CodiceFiscale, (k + nmod + 1), j + 2, 1, "N6", c.MeseRiferimento.ToString("00") + c.AnnoRiferimento.ToString("0000"));
                        infofloppy("ST", azienda.CodiceFiscale, (k + nmod + 1), j + 2, 2, "VP", c.RitenuteOperate);
                        infofloppy("ST", azienda.CodiceFiscale, (k + nmod + 1), j + 2, 3, "VP", c.CreditiRecuperati);
                        infofloppy("ST", azienda.CodiceFiscale, (k + nmod + 1), j + 2, 4, "VP", c.ImportiScomputo);
                        infofloppy("ST", azienda.CodiceFiscale, (k + nmod + 1), j + 2, 5, "VP", c.VersamentiInEccesso);
                        infofloppy("ST", azienda.CodiceFiscale, (k + nmod + 1), j + 2, 6, "VP", c.CreditiUtilizzati);
                        infofloppy("ST", azienda.CodiceFiscale, (k + nmod + 1), j + 2, 7, "VP", c.ImportoVersato);
                        infofloppy("ST", azienda.CodiceFiscale, (k + nmod + 1), j + 2, 8, "VP", c.Interessi);
                        infofloppy("ST", azienda.CodiceFiscale, (k + nmod + 1), j + 2, 9, "CB", c.swRavvedimento);
                        // For an estinto, a K is appended to the note on the loaded object itself.
                        // The note column is then written only when it is non-empty.
                        if (idestinto != null)
                            c.Note = c.Note == null ? "K" : c.Note + "K";
                        if (!string.IsNullOrEmpty(c.Note))
                            infofloppy("ST", azienda.CodiceFiscale, (k + nmod + 1), j + 2, 10, "AN", c.Note);
                        infofloppy("ST", azienda.CodiceFiscale, (k + nmod + 1), j + 2, 11, "AN", c.CodiceTributo);
                        infofloppy("ST", azienda.CodiceFiscale, (k + nmod + 1), j + 2, 12, "CB", c.swTesoreria);
                        // ST writes columns 1 to 12 and 14, leaving out column 13.
                        infofloppy("ST", azienda.CodiceFiscale, (k + nmod + 1), j + 2, 14, "DT", c.DataVersamento);
                    }
                    // QUADRO ST2
                    for (int j = 0; j < 12; j++)
                    {
                        // ST2 entries go to rows 14 to 25 (j + 14) of the same ST quadro, right
                        // after the 12 ST rows, so both share one module.
                        c2 = ST2[k][j];
                        if (c2.MeseRiferimento == 0)
                        {
                            break;
                        }
                        infofloppy("ST", azienda.CodiceFiscale, (k + nmod + 1), j + 14, 1, "N6", c2.MeseRiferimento.ToString("00") + c2.AnnoRiferimento.ToString("0000"));
                        infofloppy("ST", azienda.CodiceFiscale, (k + nmod + 1), j + 14, 2, "VP", c2.TrattenuteEffettutate);
                        infofloppy("ST", azienda.CodiceFiscale, (k + nmod + 1), j + 14, 4, "VP", c2.ImportiScomputo);
                        infofloppy("ST", azienda.CodiceFiscale, (k + nmod + 1), j + 14, 5, "VP", c2.VersamentiEccesso);
                        infofloppy("ST", azienda.CodiceFiscale, (k + nmod + 1), j + 14, 6, "VP", c2.CreditiScomputo);
                        infofloppy("ST", azienda.CodiceFiscale, (k + nmod + 1), j + 14, 7, "VP", c2.ImportoVersato);
                        infofloppy("ST", azienda.CodiceFiscale, (k + nmod + 1), j + 14, 8, "VP", c2.Interessi);
                        infofloppy("ST", azienda.CodiceFiscale, (k + nmod + 1), j + 14, 9, "CB", c2.swRavvedimento);
                        if (idestinto != null)
                            c2.Note = c2.Note == null ? "K" : c2.Note + "K";
                        if (!string.IsNullOrEmpty(c2.Note))
                            infofloppy("ST", azienda.CodiceFiscale, (k + nmod + 1), j + 14, 10, "AN", c2.Note);
                        infofloppy("ST", azienda.CodiceFiscale, (k + nmod + 1), j + 14, 11, "AN", c2.CodiceTributo);
                        infofloppy("ST", azienda.CodiceFiscale, (k + nmod + 1), j + 14, 12, "CB", c2.swTesoreria);
                        // Unlike ST, ST2 has no column 3 and fills column 13 with CodiceRegione.
                        infofloppy("ST", azienda.CodiceFiscale, (k + nmod + 1), j + 14, 13, "N2", c2.CodiceRegione);
                        infofloppy("ST", azienda.CodiceFiscale, (k + nmod + 1), j + 14, 14, "DT", c2.DataVersamento);
                    }


                    // QUADRO SV
                    cv = SV[k][0];
                    // The SV estinto row is written only when the page has at least one SV row,
                    // which is checked on its first entry. A page made only of padding gets no SV
                    // fields at all.
                    if (!string.IsNullOrEmpty(cfestinto) && cv.MeseRiferimento != 0)
                    {
                        infofloppy("SV", azienda.CodiceFiscale, (k + nmod + 1), 1, 1, "CF", cfestinto);
                        infofloppy("SV", azienda.CodiceFiscale, (k + nmod + 1), 1, 2, "N1", eventieccezionali);
                    }

                    // SV uses rows 2 to 13 of its own quadro and, like ST2, skips column 3; unlike
                    // ST2 it has no column 13.
                    for (int j = 0; j < 12; j++)
                    {
                        cv = SV[k][j];
                        if (cv.MeseRiferimento == 0)
                        {
                            break;
                        }
                        infofloppy("SV", azienda.CodiceFiscale, (k + nmod + 1), j + 2, 1, "N6", cv.MeseRiferimento.ToString("00") + cv.AnnoRiferimento.ToString("0000"));
                        infofloppy("SV", azienda.CodiceFiscale, (k + nmod + 1), j + 2, 2, "VP", cv.TrattenuteEffettutate);
                        infofloppy("SV", azienda.CodiceFiscale, (k + nmod + 1), j + 2, 4, "VP", cv.ImportiScomputo);
                        infofloppy("SV", azienda.CodiceFiscale, (k + nmod + 1), j + 2, 5, "VP", cv.VersamentiEccesso);
                        infofloppy("SV", azienda.CodiceFiscale, (k + nmod + 1), j + 2, 6, "VP", cv.CreditiScomputo);
                        infofloppy("SV", azienda.CodiceFiscale, (k + nmod + 1), j + 2, 7, "VP", cv.ImportoVersato);
                        infofloppy("SV", azienda.CodiceFiscale, (k + nmod + 1), j + 2, 8, "VP", cv.Interessi);
                        infofloppy("SV", azienda.CodiceFiscale, (k + nmod + 1), j + 2, 9, "CB", cv.swRavvedimento);
                        if (idestinto != null)
                            cv.Note = cv.Note == null ? "K" : cv.Note + "K";
                        if (!string.IsNullOrEmpty(cv.Note))
                            infofloppy("SV", azienda.CodiceFiscale, (k + nmod + 1), j + 2, 10, "AN", cv.Note);
                        infofloppy("SV", azienda.CodiceFiscale, (k + nmod + 1), j + 2, 11, "AN", cv.CodiceTributo);
                        infofloppy("SV", azienda.CodiceFiscale, (k + nmod + 1), j + 2, 12, "CB", cv.swTesoreria);
                        infofloppy("SV", azienda.CodiceFiscale, (k + nmod + 1), j + 2, 14, "DT", cv.DataVersamento);
                    }

                    // QUADRO SX IN ACQUISITI E TRASFERIMENTO
                    if (TestataSX != null && idestinto == null)
                    {
                        // SX fields go only into the company's own modules (IdEstinto null). The
                        // count check leaves modules past the last SX page without SX detail rows.
                        if (SX.Count() > k)
                        {
                            dett = SX[k];
                            // The header amounts of rows 1, 4 and 5 are written once, in the first
                            // module only.
                            if (k == 0)
                            {
                                infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 1, 1, "VP", TestataSX.SX001001);
                                infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 1, 2, "VP", TestataSX.SX001002);
                                infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 1, 3, "VP", TestataSX.SX001003);

                                infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 4, 2, "VP", TestataSX.SX004002);
                                infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 4, 3, "VP", TestataSX.SX004003);
                                infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 4, 4, "VP", TestataSX.SX004004);
                                infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 4, 5, "VP", TestataSX.SX004005);
                                infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 4, 6, "VP", TestataSX.SX004006);
                                infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 4, 7, "VP", TestataSX.SX004007);

                                infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 5, 2, "VP", TestataSX.SX005002);
                                infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 5, 3, "VP", TestataSX.SX005003);
                                infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 5, 4, "VP", TestataSX.SX005004);
                                infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 5, 5, "VP", TestataSX.SX005005);
                                infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 5, 6, "VP", TestataSX.SX005006);
                                infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 5, 7, "VP", TestataSX.SX005007);
                            }

                            if (SX != null)
                            {
                                int z = 0;
                                // Each page of 24 details, sorted by Colonna1, takes rows from 7
                                // upward. z runs from 0 to 23, so the rows are 7 to 30, just below
                                // row 31 written next.
                                foreach (Dettagliosx c in from x in dett
                                                          orderby x.Colonna1
                                                          select x)
                                {
                                    infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 7 + z, 1, "AN", c.Colonna1);
                                    infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 7 + z, 2, "VP", c.Colonna2);
                                    infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 7 + z, 3, "VP", c.Colonna3);
                                    infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 7 + z, 4, "VP", c.Colonna4);
                                    infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 7 + z, 5, "VP", c.Colonna5);
                                    infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 7 + z, 6, "VP", c.Colonna6);
                                    infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 7 + z, 7, "VP", c.Colonna7);
                                    z++;
                                }
                            }


                            // Header rows 31 to 47 are also written only in the first module,
                            // after its detail rows.
                            if (k == 0)
                            {
                                infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 31, 1, "CB", TestataSX.SX031001);
                                infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 31, 2, "CB", TestataSX.SX031002);
                                infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 31, 3, "CB", TestataSX.SX031003);
                                infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 32, 1, "VP", TestataSX.SX032001);
                                infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 32, 2, "VP", TestataSX.SX032002);
                                infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 33, 1, "VP", TestataSX.SX033001);
                                infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 33, 2, "VP", TestataSX.SX033002);
                                infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 35, 1, "VP", TestataSX.SX035001);
                                infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 35, 2, "VP", TestataSX.SX035002);
                                infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 35, 3, "VP", TestataSX.SX035003);
                                infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 37, 1, "VP", TestataSX.SX037001);
                                infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 37, 2, "VP", TestataSX.SX037002);
                                infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 37, 3, "VP", TestataSX.SX037003);
                                infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 37, 4, "VP", TestataSX.SX037004);
                                infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 37, 5, "VP", TestataSX.SX037005);
                                infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 37, 6, "VP", TestataSX.SX037006);
                                infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 38, 1, "VP", TestataSX.SX038001);
                                infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 38, 2, "VP", TestataSX.SX038002);
                                infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 39, 1, "VP", TestataSX.SX039001);
                                infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 39, 2, "VP", TestataSX.SX039002);
                                infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 40, 1, "VP", TestataSX.SX040001);
                                infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 40, 2, "VP", TestataSX.SX040002);
                                infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 40, 3, "VP", TestataSX.SX040003);
                                infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 47, 1, "VP", TestataSX.SX047001);
                                infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 47, 2, "VP", TestataSX.SX047002);
                                infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 47, 3, "VP", TestataSX.SX047003);
                                infofloppy("SX", azienda.CodiceFiscale, (k + nmod + 1), 47, 4, "VP", TestataSX.SX047004);
                            }
                        }
                    }
                    // Exactly one record is written per module, after all bridator fields have been
                    // added to the recorddati that intestarigo2016 started.
                    scrivirecord(file770, recorddati);
                }
                // nmod advances by this IdEstinto's module count, so the next IdEstinto's modules
                // are numbered after these.
                nmod += ST.Count;
            }
        }




        /// <summary>
        /// Starts a record in the shared recorddati buffer. It writes the record type, the company
        /// fiscal code padded to 16, the module number as 8 digits, the three filler blocks (4, 24
        /// and 20), and the fiscal code from InfoGlobali padded to 16.
        /// </summary>
        private void intestarigo2016(string tiporecord, string cfazienda, int modulo)
        {
            // Replacing the buffer discards any record that has not yet been passed to
            // scrivirecord.
            recorddati = new StringBuilder();
            recorddati.Append(tiporecord);
            // CODICE FISCALE TRASMETTENTE OBBLIGATORIO
            recorddati.Append(cfazienda.PadRight(16));
            // Zero-padded to eight digits; for example, module 3 becomes 00000003.
            recorddati.Append(modulo.ToString("00000000"));
            recorddati.Append(filler(4));
            recorddati.Append(filler(24));
            recorddati.Append(filler(20));
            // PadRight only pads and never cuts, so a code longer than 16 characters keeps its
            // full length.
            recorddati.Append(InfoGlobali.CodiceFiscaleZENRELOR.PadRight(16));
        }

        /// <summary>
        /// Writes the closing record: Z, the filler(14) block, then totb, totd and toti as
        /// nine-digit zero-padded numbers, so 5 becomes 000000005. The counters are read at the
        /// moment of the call, so it belongs after the last record.
        /// </summary>
        private void ChiudiFileTelematico2016(StreamWriter file770)
        {
            recorddati = new StringBuilder("Z");
            recorddati.Append(filler(14));
            recorddati.Append(totb.ToString("000000000"));
            recorddati.Append(totd.ToString("000000000"));
            recorddati.Append(toti.ToString("000000000"));
            scrivirecord(file770, recorddati);
        }
    }
}
