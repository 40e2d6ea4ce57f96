/*
 * Writes the D records of a telematic file for one company, then a closing record. The payment
 * rows for ST, ST2 and SV are grouped by IdEstinto and cut into pages of twelve. Each page becomes
 * one record, started by intestarigo2016 and written to file770 by scrivirecord, with the fields
 * in between set through infofloppy: ST in rows 2–13, ST2 in rows 14–25, SV in rows 2–13, and SX
 * once. Record numbers run on across groups. ChiudiFileTelematico2025 then replaces the shared
 * recorddati with a record starting with "Z" that carries the totb, totd, toti and totj counters
 * and writes it to the same stream.
 */
using System;
using System.Text;
using System.Windows.Controls.Primitives;
using System.Linq;
using System.Data;
using System.IO;
using System.Collections.ObjectModel;
using Libreria;
using GestioneAnagrafica.VM;
using GestioneAnagrafica.Model;
using Main;
using DichiarazioniAnnuali.Model;

using DichiarazioniAnnuali.VVModel;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        /// <summary>
        /// Writes one or more D records for the company and year in AnnoRedditi. eventieccezionali
        /// is written (as field N1 of row 1 in ST and SV) only on pages of a group whose IdEstinto
        /// resolves to a non-empty fiscal code. Each page is written as soon as it is filled, so
        /// records appear in group order and then page order.
        /// </summary>
        private void FileTelematicoRigoD2025(GestioneAnagrafica.Model.Aziende azienda, StreamWriter file770, short? eventieccezionali)
        {
            int indexdich = 1;
            ObservableCollection<Quadrost[]> elencoest = new ObservableCollection<Quadrost[]>();
            ObservableCollection<Quadrost2[]> elencoest2 = new ObservableCollection<Quadrost2[]>();
            ObservableCollection<Quadrosv[]> elencoestsv = new ObservableCollection<Quadrosv[]>();
            ObservableCollection<Dettagliosx[]> elencodettaglisx = new ObservableCollection<Dettagliosx[]>();
            ObservableCollection<Quadrost> elenco = new ObservableCollection<Quadrost>();
            ObservableCollection<Quadrost2> elenco2 = new ObservableCollection<Quadrost2>();
            ObservableCollection<Quadrosv> elencosv = new ObservableCollection<Quadrosv>();
            // The SX header may be null. In that case no SX fields are written anywhere in the
            // file.
            DichiarazioniAnnuali.Model.Testatasx datisx = provider.GetQuadroSX(azienda.Id, AnnoRedditi);
            StringaStampa = "Caricamento dati quadro ST/SV/SX..." + azienda.RagionprineVane;
            elenco = provider.GetElencoST(azienda.Id, AnnoRedditi);
            elenco2 = provider.GetElencoST2(azienda.Id, AnnoRedditi);
            elencosv = provider.GetElencoSV(azienda.Id, annoredditi);
            // The groups come from the IdEstinto values of ST and ST2 only, merged without
            // duplicates. For example, ST with {null, 5} and ST2 with {5, 7} gives {null, 5, 7}.
            // An IdEstinto that occurs only in SV rows gets no group, so those SV rows are not
            // written.
            ObservableCollection<int?> elencoestinti = new ObservableCollection<int?>(elenco.Select(x => x.IdEstinto).Distinct());
            foreach (int? e in elenco2.Select(x => x.IdEstinto).Distinct())
            {
                if (!elencoestinti.Contains(e))
                    elencoestinti.Add(e);
            }
            // With no ST or ST2 rows at all, a single null group is added. That group still yields
            // one page of blank rows, so one D record is written and can carry the SX data.
            if (elencoestinti.Count == 0)
                elencoestinti.Add(null);
            int riga = 0;
            // OrderBy on int? sorts null first, so the company's own rows (no IdEstinto) come
            // first and take record numbers from 1. If every row has an IdEstinto, there is no
            // null group and SX is never written.
            foreach (int? idestinto in elencoestinti.OrderBy(x => x))
            {
                int countrighe = 0;
                // The == on int? matches null to null, so the null group picks up exactly the rows
                // without IdEstinto.
                ObservableCollection<Quadrost> elencost = new ObservableCollection<Quadrost>(elenco.Where(x => x.IdEstinto == idestinto));
                ObservableCollection<Quadrost2> elencost2 = new ObservableCollection<Quadrost2>(elenco2.Where(x => x.IdEstinto == idestinto));
                ObservableCollection<Quadrosv> elencosve = new ObservableCollection<Quadrosv>(elencosv.Where(x => x.IdEstinto == idestinto));
                // The page lists are recreated for each group, so pages never carry over from the
                // previous IdEstinto.
                elencoest = new ObservableCollection<Quadrost[]>();
                elencoest2 = new ObservableCollection<Quadrost2[]>();
                elencoestsv = new ObservableCollection<Quadrosv[]>();
                // Rows are cut into arrays of 12, one array per page. For example, 14 rows give a
                // full page plus a page holding 2 rows and 10 new blank objects. With exactly 12
                // rows, the full page is stored at countrighe 11 and a fresh array is started,
                // then stored and fully padded after the loop, so 12 rows give two pages, the
                // second blank. Zero rows give one blank page.
                Quadrost[] rigaelencost = new Quadrost[12];
                Quadrost2[] rigaelencost2;
                Quadrosv[] rigaelencosv;
                for (int t = 0; t < elencost.Count; t++)
                {
                    rigaelencost[countrighe] = elencost[t];
                    if (countrighe == 11)
                    {
                        elencoest.Add(rigaelencost);
                        rigaelencost = new Quadrost[12];
                        countrighe = 0;
                    }
                    else
                        countrighe++;
                }
                // The last array is added before it is padded. Because the list holds the same
                // reference, the padding below still fills the slots of the stored page.
                elencoest.Add(rigaelencost);
                while (countrighe < 12)
                {
                    rigaelencost[countrighe] = new Quadrost();
                    countrighe++;
                }
                countrighe = 0;
                // ST2 is paged exactly as ST, into its own list.
                rigaelencost2 = new Quadrost2[12];
                for (int t = 0; t < elencost2.Count; t++)
                {
                    rigaelencost2[countrighe] = elencost2[t];
                    if (countrighe == 11)
                    {
                        elencoest2.Add(rigaelencost2);
                        rigaelencost2 = new Quadrost2[12];
                        countrighe = 0;
                    }
                    else
                        countrighe++;
                }
                elencoest2.Add(rigaelencost2);
                while (countrighe < 12)
                {
                    rigaelencost2[countrighe] = new Quadrost2();
                    countrighe++;
                }
                countrighe = 0;
                // SV is paged the same way. Its pages line up with ST pages by index, not by
                // month.
                rigaelencosv = new Quadrosv[12];
                for (int s = 0; s < elencosve.Count; s++)
                {
                    rigaelencosv[countrighe] = elencosve[s];
                    if (countrighe == 11)
                    {
                        elencoestsv.Add(rigaelencosv);
                        rigaelencosv = new Quadrosv[12];
                        countrighe = 0;
                    }
                    else
                        countrighe++;
                }
                elencoestsv.Add(rigaelencosv);
                while (countrighe < 12)
                {
                    rigaelencosv[countrighe] = new Quadrosv();
                    countrighe++;
                }
                // These four loops leave ST, ST2 and SV with the same number of pages, so
                // elencoest2[a] and elencoestsv[a] below are always valid. For example, ST 2, ST2
                // 1, SV 3: ST2 grows to 2, then SV exceeds ST by one, so ST and ST2 each get one
                // blank page and all reach 3.
                while (elencoest.Count > elencoest2.Count)
                {
                    int numrig = elencoest2.Count + 1;
                    rigaelencost2 = new Quadrost2[12];
                    elencoest2.Add(rigaelencost2);
                    for (int t = 0; t < 12; t++)
                    {
                        rigaelencost2[t] = new Quadrost2();
                    }
                }
                while (elencoest2.Count > elencoest.Count)
                {
                    int numrig = elencoest.Count + 1;
                    rigaelencost = new Quadrost[12];
                    elencoest.Add(rigaelencost);
                    for (int t = 0; t < 12; t++)
                    {
                        rigaelencost[t] = new Quadrost();
                    }
                }
                while (elencoest.Count > elencoestsv.Count)
                {
                    int numrig = elencoestsv.Count + 1;
                    rigaelencosv = new Quadrosv[12];
                    elencoestsv.Add(rigaelencosv);
                    for (int t = 0; t < 12; t++)
                    {
                        rigaelencosv[t] = new Quadrosv();
                    }
                }
                // Here ST and ST2 already have equal counts, so both are extended together to keep
                // them equal while matching SV.
                while (elencoestsv.Count > elencoest.Count)
                {
                    int numrig = elencoest.Count + 1;
                    rigaelencost = new Quadrost[12];
                    rigaelencost2 = new Quadrost2[12];
                    elencoest.Add(rigaelencost);
                    elencoest2.Add(rigaelencost2);
                    for (int t = 0; t < 12; t++)
                    {
                        rigaelencost[t] = new Quadrost();
                        rigaelencost2[t] = new Quadrost2();
                    }
                }
                // Each page becomes one record numbered a + riga + 1. For example, a null group of
                // 2 pages uses 1 and 2, and the next group starts at 3.
                for (int a = 0; a < elencoest.Count; a++)
                {
                    intestarigo2016("D", azienda.CodiceFiscale, a + riga + 1);
                    Quadrost quadrost;
                    Quadrost2 quadrost2;
                    Quadrosv quadrosv;
                    string codicefiscale = string.Empty;
                    // The fiscal code is looked up only for an IdEstinto group. It stays empty for
                    // the null group, so row 1 of ST and SV is written only for groups with an
                    // IdEstinto.
                    if (idestinto != null)
                        codicefiscale = provider.GetCodiceFiscaleEstinto(idestinto);
                    if (!string.IsNullOrEmpty(codicefiscale))
                    {
                        infofloppy("ST", azienda.CodiceFiscale, a + riga + 1, 1, 1, "CF", codicefiscale);
                        infofloppy("ST", azienda.CodiceFiscale, a + riga + 1, 1, 2, "N1", eventieccezionali);
                    }
                    // ST page rows map to field rows 2–13 (t + 2). The month/year field is written
                    // as MMYYYY only when the month is non-zero, so blank padding rows skip it.
                    // For example, month 3 of 2024 gives "032024".
                    for (int t = 0; t < 12; t++)
                    {
                        quadrost = elencoest[a][t];
                        if (quadrost.MeseRiferimento != 0)
                            infofloppy("ST", azienda.CodiceFiscale, a + riga + 1, t + 2, 1, "N6"
                                , quadrost.MeseRiferimento.ToString("00") + quadrost.AnnoRiferimento.ToString("0000"));
                        infofloppy("ST", azienda.CodiceFiscale, a + riga + 1, t + 2, 2, "VP", quadrost.RitenuteOperate);
                        infofloppy("ST", azienda.CodiceFiscale, a + riga + 1, t + 2, 6, "VP", quadrost.CreditiUtilizzati);
                        infofloppy("ST", azienda.CodiceFiscale, a + riga + 1, t + 2, 7, "VP", quadrost.ImportoVersato);
                        infofloppy("ST", azienda.CodiceFiscale, a + riga + 1, t + 2, 8, "VP", quadrost.Interessi);
                        infofloppy("ST", azienda.CodiceFiscale, a + riga + 1, t + 2, 9, "CB", quadrost.swRavvedimento);
                        // In an IdEstinto group, "K" is appended to the note of any row that has a
                        // tax code. This changes the loaded object itself: null becomes "K" and
                        // "AB" becomes "ABK". The non-empty note then makes field 10 be written.
                        if (idestinto != null && !string.IsNullOrEmpty(quadrost.CodiceTributo))
                            quadrost.Note = (quadrost.Note == null) ? "K" : quadrost.Note + "K"; //aggiungo alle note
                        if (!string.IsNullOrEmpty(quadrost.Note))
                            infofloppy("ST", azienda.CodiceFiscale, a + riga + 1, t + 2, 10, "AN", quadrost.Note);
                        infofloppy("ST", azienda.CodiceFiscale, a + riga + 1, t + 2, 11, "AN", quadrost.CodiceTributo);
                        infofloppy("ST", azienda.CodiceFiscale, a + riga + 1, t + 2, 14, "DT", quadrost.DataVersamento);
                        infofloppy("ST", azienda.CodiceFiscale, a + riga + 1, t + 2, 15, "AN", quadrost.NotaSospensioneCovid);
                        infofloppy("ST", azienda.CodiceFiscale, a + riga + 1, t + 2, 16, "VP", quadrost.ImportoSospensioneCovid);
                    }
                    // ST2 page rows map to field rows 14–25 (t + 14), after the 12 ST rows of the
                    // same record. Of the three sections, only this one writes field 13, from
                    // CodiceRegione.
                    for (int t = 0; t < 12; t++)
                    {
                        quadrost2 = elencoest2[a][t];
                        if (quadrost2.MeseRiferimento != 0)
                            infofloppy("ST", azienda.CodiceFiscale, a + riga + 1, t + 14, 1, "N6"
                                , quadrost2.MeseRiferimento.ToString("00") + quadrost2.AnnoRiferimento.ToString("0000"));
                        infofloppy("ST", azienda.CodiceFiscale, a + riga + 1, t + 14, 2, "VP", quadrost2.TrattenuteEffettutate);
                        infofloppy("ST", azienda.CodiceFiscale, a + riga + 1, t + 14, 6, "VP", quadrost2.CreditiScomputo);
                        infofloppy("ST", azienda.CodiceFiscale, a + riga + 1, t + 14, 7, "VP", quadrost2.ImportoVersato);
                        infofloppy("ST", azienda.CodiceFiscale, a + riga + 1, t + 14, 8, "VP", quadrost2.Interessi);
                        infofloppy("ST", azienda.CodiceFiscale, a + riga + 1, t + 14, 9, "CB", quadrost2.swRavvedimento);
                        if (idestinto != null && !string.IsNullOrEmpty(quadrost2.CodiceTributo))
                            quadrost2.Note = (quadrost2.Note == null) ? "K" : quadrost2.Note + "K"; //aggiungo alle note
                        if (!string.IsNullOrEmpty(quadrost2.Note))
                            infofloppy("ST", azienda.CodiceFiscale, a + riga + 1, t + 14, 10, "AN", quadrost2.Note);
                        infofloppy("ST", azienda.CodiceFiscale, a + riga + 1, t + 14, 11, "AN", quadrost2.CodiceTributo);
                        infofloppy("ST", azienda.CodiceFiscale, a + riga + 1, t + 14, 13, "N2", quadrost2.CodiceRegione);
                        infofloppy("ST", azienda.CodiceFiscale, a + riga + 1, t + 14, 14, "DT", quadrost2.DataVersamento);
                        infofloppy("ST", azienda.CodiceFiscale, a + riga + 1, t + 14, 15, "AN", quadrost2.NotaSospensioneCovid);
                        infofloppy("ST", azienda.CodiceFiscale, a + riga + 1, t + 14, 16, "VP", quadrost2.ImportoSospensioneCovid);
                    }
                    // The SV row 1 header depends on the first SV entry of this page having a
                    // month. A page with no SV data, or one whose first entry is blank padding,
                    // gets no SV fiscal code or N1 field even in an IdEstinto group.
                    quadrosv = elencoestsv[a][0];
                    if (!string.IsNullOrEmpty(codicefiscale) && quadrosv.MeseRiferimento != 0)
                    {
                        infofloppy("SV", azienda.CodiceFiscale, a + riga + 1, 1, 1, "CF", codicefiscale);
                        infofloppy("SV", azienda.CodiceFiscale, a + riga + 1, 1, 2, "N1", eventieccezionali);
                    }
                    // SV has bridator own numbering of field rows, 2 to 13, separate from the ST rows
                    // above.
                    for (int t = 0; t < 12; t++)
                    {
                        quadrosv = elencoestsv[a][t];
                        if (quadrosv.MeseRiferimento != 0)
                            infofloppy("SV", azienda.CodiceFiscale, a + riga + 1, t + 2, 1, "N6"
                                , quadrosv.MeseRiferimento.ToString("00") + quadrosv.AnnoRiferimento.ToString("0000"));
                        infofloppy("SV", azienda.CodiceFiscale, a + riga + 1, t + 2, 2, "VP", quadrosv.TrattenuteEffettutate);
                        infofloppy("SV", azienda.CodiceFiscale, a + riga + 1, t + 2, 6, "VP", quadrosv.CreditiScomputo);
                        infofloppy("SV", azienda.CodiceFiscale, a + riga + 1, t + 2, 7, "VP", quadrosv.ImportoVersato);
                        infofloppy("SV", azienda.CodiceFiscale, a + riga + 1, t + 2, 8, "VP", quadrosv.Interessi);
                        infofloppy("SV", azienda.CodiceFiscale, a + riga + 1, t + 2, 9, "CB", quadrosv.swRavvedimento);
                        if (idestinto != null && !string.IsNullOrEmpty(quadrosv.CodiceTributo))
                            quadrosv.Note = (quadrosv.Note == null) ? "K" : quadrosv.Note + "K"; //aggiungo alle note
                        if (!string.IsNullOrEmpty(quadrosv.Note))
                            infofloppy("SV", azienda.CodiceFiscale, a + riga + 1, t + 2, 10, "AN", quadrosv.Note);
                        infofloppy("SV", azienda.CodiceFiscale, a + riga + 1, t + 2, 11, "AN", quadrosv.CodiceTributo);
                        infofloppy("SV", azienda.CodiceFiscale, a + riga + 1, t + 2, 14, "DT", quadrosv.DataVersamento);
                        infofloppy("SV", azienda.CodiceFiscale, a + riga + 1, t + 2, 15, "AN", quadrosv.NotaSospensioneCovid);
                        infofloppy("SV", azienda.CodiceFiscale, a + riga + 1, t + 2, 16, "VP", quadrosv.ImportoSospensioneCovid);
                    }
                    // SX figures are written once, on the first page of the null group, and never
                    // for an IdEstinto group. With null sorted first, that is record 1.
                    if (datisx != null && idestinto == null)
                    {
                        if (a == 0)
                        {
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 1, 1, "VP", datisx.SX001001);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 1, 2, "VP", datisx.SX001002);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 1, 3, "VP", datisx.SX001003);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 1, 4, "VP", datisx.SX001004);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 1, 5, "VP", datisx.SX001005);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 1, 6, "VP", datisx.SX001006);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 1, 7, "VP", datisx.SX001007);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 1, 8, "VP", datisx.SX001008);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 2, 1, "VP", datisx.SX002001);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 2, 2, "VP", datisx.SX002002);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 3, 1, "VP", datisx.SX003001);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 3, 2, "VP", datisx.SX003002);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 3, 3, "VP", datisx.SX003003);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 3, 4, "VP", datisx.SX003004);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 3, 5, "VP", datisx.SX003005);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 4, 1, "VP", datisx.SX004001);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 4, 2, "VP", datisx.SX004002);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 4, 3, "VP", datisx.SX004003);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 4, 4, "VP", datisx.SX004004);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 4, 5, "VP", datisx.SX004005);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 4, 6, "VP", datisx.SX004006);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 31, 1, "CB", datisx.SX031001);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 31, 2, "CB", datisx.SX031002);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 31, 3, "CB", datisx.SX031003);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 32, 1, "VP", datisx.SX032001);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 32, 2, "VP", datisx.SX032002);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 33, 1, "VP", datisx.SX033001);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 33, 2, "VP", datisx.SX033002);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 35, 1, "VP", datisx.SX035001);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 35, 2, "VP", datisx.SX035002);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 35, 3, "VP", datisx.SX035003);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 37, 1, "VP", datisx.SX037001);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 37, 2, "VP", datisx.SX037002);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 37, 3, "VP", datisx.SX037003);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 37, 4, "VP", datisx.SX037004);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 37, 6, "VP", datisx.SX037006);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 47, 1, "VP", datisx.SX047001);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 47, 4, "VP", datisx.SX047004);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 47, 5, "VP", datisx.SX047005);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 49, 1, "VP", datisx.SX049001);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 49, 2, "VP", datisx.SX049002);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 49, 3, "VP", datisx.SX049003);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 49, 4, "VP", datisx.SX049004);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 49, 5, "VP", datisx.SX049005);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 49, 6, "VP", datisx.SX049006);
                            infofloppy("SX", azienda.CodiceFiscale, a + riga + 1, 49, 7, "VP", datisx.SX049007);
                        }
                    }
                    // Writes the record accumulated in recorddati for this page. This must follow
                    // all infofloppy calls for the page.
                    scrivirecord(file770, recorddati);
                }
                // Advances the record counter past this group's pages, so the next group continues
                // the numbering instead of restarting at 1.
                riga += elencoest.Count;
            }
        }

        /// <summary>
        /// Writes a record starting with "Z" holding the totb, totd, toti and totj counters. It
        /// reads their current values, so it belongs after all D records have been written.
        /// </summary>
        void ChiudiFileTelematico2025(StreamWriter file770)
        {
            // Replaces the shared recorddati with a new builder, so nothing left from the last D
            // record is carried into this one.
            recorddati = new StringBuilder("Z");
            recorddati.Append(filler(14));
            // Each total is zero-padded to nine digits: totd = 3 gives "000000003". A value above
            // 999999999 would give more than nine characters and move every field after it.
            recorddati.Append(totb.ToString("000000000"));
            recorddati.Append(totd.ToString("000000000"));
            recorddati.Append("000000000"); // il totale delle lettere c fittiziamente zero
            recorddati.Append(toti.ToString("000000000"));
            recorddati.Append(totj.ToString("000000000"));
            scrivirecord(file770, recorddati);
        }
    }
}
