/*
 * Builds the "D" records of the 770 telematic file for one company, plus a record header helper
 * and the closing "Z" record. The ST, ST2 and SV rows for the year are fetched together with the
 * SX credit summary. The rows are grouped by IdEstinto, with the company's own rows (null key)
 * first, then split into forms of twelve rows. The three form lists are padded to the same length,
 * and each form index becomes one numbered module. Every module is built field by field through
 * infofloppy into the shared recorddati builder and then handed to scrivirecord. The running
 * module count totmod carries the numbering across groups.
 */
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.List;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.MVVM;
using GestioneAnagrafica.Viste;
using Libreria;
using LibreriaPaghe.DataAccess;
using LibreriaPaghe.Model;
using LibreriaPDF;
using LibreriaPDF.Viste;
using System;
using System.IO;
using System.Linq;
using System.Text;
using Main.Viste;
using System.Windows;
using System.ComponentModel.Design;
using System.Windows.Controls;
using System.Collections.ObjectModel;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        #region Proprietà
        /// <summary>
        /// Writes every module for the company to file770. Within a group, form f becomes module f
        /// + totmod + 1. For a predecessor group, the eventieccezionali parameter is overwritten
        /// with 8. Because it is the parameter variable itself, the 8 stays in place for every
        /// later group in the same call.
        /// </summary>
        private void FileTelematicoRigoD2018(Aziende azienda, StreamWriter file770,short? eventieccezionali)
        {
            ObservableCollection<Quadrost[]> listast = new ObservableCollection<Quadrost[]>();
            ObservableCollection<Quadrost2[]> listast2 = new ObservableCollection<Quadrost2[]>();
            ObservableCollection<Quadrosv[]> listasv = new ObservableCollection<Quadrosv[]>();

            ObservableCollection<Quadrost> estratto = new ObservableCollection<Quadrost>();
            ObservableCollection<Quadrost2> estratto2 = new ObservableCollection<Quadrost2>();
            ObservableCollection<Quadrosv> estratto3 = new ObservableCollection<Quadrosv>();

            // The SX summary is read once for the whole company and may be null. It is checked
            // before use further down, so a company without SX data still gets its ST/SV modules.
            Testatasx st781 = provider.GetQuadroSX(azienda.Id, AnnoRedditi);


            // Progress text only; it has no effect on the records produced.
            StringaStampa = "Caricamento dati quadro ST/SV/SX..." + azienda.RagionprineVane;

            // All rows for the year are fetched in one go and partitioned in memory by IdEstinto
            // below, rather than queried once per group.
            estratto = provider.GetElencoST(azienda.Id, AnnoRedditi);
            estratto2 = provider.GetElencoST2(azienda.Id, AnnoRedditi);
            estratto3 = provider.GetElencoSV(azienda.Id, annoredditi);


            // Group keys come only from ST and ST2. An SV row is therefore written only when its
            // IdEstinto also occurs among the ST or ST2 rows.
            ObservableCollection<int?> listaestinti = new ObservableCollection<int?>(estratto.Select(x => x.IdEstinto).Distinct());

            foreach (int? x in estratto2.Select(x => x.IdEstinto).Distinct())
                if (!listaestinti.Contains(x))
                    listaestinti.Add(x);
            // Counts the modules already written by earlier groups, so numbering continues.
            // Example: if the company group produces 2 forms (modules 1 and 2), the first
            // predecessor group starts at module 3.
            int totmod = 0;
            // Ordering int? keys puts null before any number, so keys {5, null, 2} are processed
            // as null, 2, 5. The company's own rows are always handled first.
            foreach (var idestinto in listaestinti.OrderBy(x => x))
            {
                // Slot index inside the form being filled. It is shared by the three pagination
                // passes and reset to 0 before the ST2 and SV passes.
                int i = 0;
                // Comparing int? with == matches null to null, so the company's rows, which have
                // no IdEstinto, form a single group.
                var quadroST = new ObservableCollection<Quadrost>(estratto.Where(x => x.IdEstinto == idestinto));
                var quadroST2 = new ObservableCollection<Quadrost2>(estratto2.Where(x => x.IdEstinto == idestinto));
                var quadroSV = new ObservableCollection<Quadrosv>(estratto3.Where(x => x.IdEstinto == idestinto));
                // Fresh lists for each group keep forms of different predecessors from mixing and
                // keep form indexes starting at 0.
                listast = new ObservableCollection<Quadrost[]>();
                listast2 = new ObservableCollection<Quadrost2[]>();
                listasv = new ObservableCollection<Quadrosv[]>();
                // Splits the rows into forms of twelve. The array is added to the list before bridator
                // tail is padded, and padding still works because the list holds the same array.
                // Example: 25 rows give forms of 12, 12 and 1 with 11 blanks. Exactly 24 rows give
                // a third form made only of blanks, and no rows at all still give one blank form.
                Quadrost[] lst = new Quadrost[12];
                for (int x = 0; x < quadroST.Count; x++)
                {
                    lst[i] = quadroST[x];
                    if (i == 11)
                    {
                        listast.Add(lst);
                        lst = new Quadrost[12];
                        i = 0;
                    }
                    else i++;
                }
                listast.Add(lst);
                while (i < 12)
                {
                    lst[i] = new Quadrost();
                    i++;
                }

                // Same twelve-row split for ST2, with the same padding behaviour as the ST pass
                // above.
                i = 0;
                Quadrost2[] lst2 = new Quadrost2[12];
                for (int x = 0; x < quadroST2.Count; x++)
                {
                    lst2[i] = quadroST2[x];
                    if (i == 11)
                    {
                        listast2.Add(lst2);
                        lst2 = new Quadrost2[12];
                        i = 0;
                    }
                    else i++;
                }
                listast2.Add(lst2);
                while (i < 12)
                {
                    lst2[i] = new Quadrost2();
                    i++;
                }

                // Same twelve-row split for SV rows.
                i = 0;
                Quadrosv[] lst3 = new Quadrosv[12];
                for (int x = 0; x < quadroSV.Count; x++)
                {
                    lst3[i] = quadroSV[x];
                    if (i == 11)
                    {
                        listasv.Add(lst3);
                        lst3 = new Quadrosv[12];
                        i = 0;
                    }
                    else i++;
                }
                listasv.Add(lst3);
                while (i < 12)
                {
                    lst3[i] = new Quadrosv();
                    i++;
                }


                // Makes the three form lists equally long, so every index f can read all three.
                // Example: ST 2 forms, ST2 1, SV 3. ST2 first gets one blank form (2,2,3). Then
                // the SV loop adds one blank to ST and ST2 (3,3,3).
                while (listast.Count > listast2.Count)
                {
                    lst2 = new Quadrost2[12];
                    listast2.Add(lst2);
                    for (int x = 0; x < 12; x++)
                    {
                        lst2[x] = new Quadrost2();
                    }
                }
                while (listast2.Count > listast.Count)
                {
                    lst = new Quadrost[12];
                    listast.Add(lst);
                    for (int x = 0; x < 12; x++)
                    {
                        lst[x] = new Quadrost();
                    }
                }

                // An SV list shorter than ST is topped up with all-blank forms. The loop below
                // handles the opposite case.
                while (listast.Count > listasv.Count)
                {
                    lst3 = new Quadrosv[12];
                    listasv.Add(lst3);
                    for (int x = 0; x < 12; x++)
                    {
                        lst3[x] = new Quadrosv();
                    }
                }
                // When SV has more forms, ST and ST2 both grow together, so the equality just
                // reached between them is preserved.
                while (listasv.Count > listast.Count)
                {
                    lst = new Quadrost[12];
                    lst2 = new Quadrost2[12];
                    listast.Add(lst);
                    listast2.Add(lst2);
                    for (int x = 0; x < 12; x++)
                    {
                        lst[x] = new Quadrost();
                        lst2[x] = new Quadrost2();
                    }
                }



                // One module per form index. A module combines form f of ST, ST2 and SV.
                for (int f = 0; f < listast.Count; f++)
                {
                    // Opens the record with type D, the company's fiscal code and this module's
                    // number.
                    intestarigo2016("D", azienda.CodiceFiscale, f + totmod + 1);

                    Quadrost rigoST;
                    Quadrost2 rigoST2;
                    Quadrosv rigoSV;
                    // Stays empty for the company group, which leaves out the header fields of the
                    // ST and SV sections.
                    string codicefiscaleestinto = string.Empty;
                    if (idestinto != null)
                    {
                        codicefiscaleestinto = provider.GetCodiceFiscaleEstinto(idestinto);
                        // Predecessor forms always carry 8 in the N1 header field, whatever value
                        // the caller passed.
                        eventieccezionali = 8;
                    }


                    #region Sezione ST
                    // Row 1 of the ST section identifies the predecessor (CF) and the
                    // exceptional-events code (N1). It is written only when a predecessor code was
                    // found.
                    if (!string.IsNullOrEmpty(codicefiscaleestinto))
                    {
                        // The fourth and fifth arguments act as row and field numbers. Here row 1
                        // holds the header, and the data rows start at 2.
                        infofloppy("ST", azienda.CodiceFiscale, f + totmod + 1, 1, 1, "CF", codicefiscaleestinto);
                        infofloppy("ST", azienda.CodiceFiscale, f + totmod + 1, 1, 2, "N1", eventieccezionali);
                    }

                    // Fills rows 2 to 13. The loop stops at the first entry whose MeseRiferimento
                    // is 0, which marks the end of the real rows in a padded form.
                    for (int x = 0; x < 12; x++)
                    {
                        rigoST = listast[f][x];
                        if (rigoST.MeseRiferimento == 0) break;
                        // Month and year are joined into six digits: month 3 of year 2017 gives
                        // "032017".
                        infofloppy("ST", azienda.CodiceFiscale, f + totmod + 1, x + 2, 1, "N6", rigoST.MeseRiferimento.ToString("00") + rigoST.AnnoRiferimento.ToString("0000"));
                        infofloppy("ST", azienda.CodiceFiscale, f + totmod + 1, x + 2, 2, "VP", rigoST.RitenuteOperate);
                        infofloppy("ST", azienda.CodiceFiscale, f + totmod + 1, x + 2, 6, "VP", rigoST.CreditiUtilizzati);
                        infofloppy("ST", azienda.CodiceFiscale, f + totmod + 1, x + 2, 7, "VP", rigoST.ImportoVersato);
                        infofloppy("ST", azienda.CodiceFiscale, f + totmod + 1, x + 2, 8, "VP", rigoST.Interessi);
                        infofloppy("ST", azienda.CodiceFiscale, f + totmod + 1, x + 2, 9, "CB", rigoST.swRavvedimento);
                        // Appends "K" to the note of predecessor rows, e.g. null becomes "K" and
                        // "A" becomes "AK". This changes the loaded row object itself, not a copy.
                        if (idestinto != null) rigoST.Note = rigoST.Note == null ? "K" : rigoST.Note + "K";
                        if (!string.IsNullOrEmpty(rigoST.Note)) infofloppy("ST", azienda.CodiceFiscale, f + totmod + 1, x + 2, 10, "AN", rigoST.Note);
                        infofloppy("ST", azienda.CodiceFiscale, f + totmod + 1, x + 2, 11, "AN", rigoST.CodiceTributo);
                        infofloppy("ST", azienda.CodiceFiscale, f + totmod + 1, x + 2, 14, "DT", rigoST.DataVersamento);
                    }
                    #endregion
                    #region Sezione ST2
                    // ST2 rows go into rows 14 to 25 of the same ST section. One module therefore
                    // carries up to 12 ST rows and 12 ST2 rows. ST2 also writes the region code as
                    // field 13.
                    for (int x = 0; x < 12; x++)
                    {
                        rigoST2 = listast2[f][x];
                        if (rigoST2.MeseRiferimento == 0) break;
                        infofloppy("ST", azienda.CodiceFiscale, f + totmod + 1, x + 14, 1, "N6", rigoST2.MeseRiferimento.ToString("00") + rigoST2.AnnoRiferimento.ToString("0000"));
                        infofloppy("ST", azienda.CodiceFiscale, f + totmod + 1, x + 14, 2, "VP", rigoST2.TrattenuteEffettutate);
                        infofloppy("ST", azienda.CodiceFiscale, f + totmod + 1, x + 14, 6, "VP", rigoST2.CreditiScomputo);
                        infofloppy("ST", azienda.CodiceFiscale, f + totmod + 1, x + 14, 7, "VP", rigoST2.ImportoVersato);
                        infofloppy("ST", azienda.CodiceFiscale, f + totmod + 1, x + 14, 8, "VP", rigoST2.Interessi);
                        infofloppy("ST", azienda.CodiceFiscale, f + totmod + 1, x + 14, 9, "CB", rigoST2.swRavvedimento);
                        if (idestinto != null) rigoST2.Note = rigoST2.Note == null ? "K" : rigoST2.Note + "K";
                        if (!string.IsNullOrEmpty(rigoST2.Note)) infofloppy("ST", azienda.CodiceFiscale, f + totmod + 1, x + 14, 10, "AN", rigoST2.Note);
                        infofloppy("ST", azienda.CodiceFiscale, f + totmod + 1, x + 14, 11, "AN", rigoST2.CodiceTributo);
                        infofloppy("ST", azienda.CodiceFiscale, f + totmod + 1, x + 14, 13, "N2", rigoST2.CodiceRegione);
                        infofloppy("ST", azienda.CodiceFiscale, f + totmod + 1, x + 14, 14, "DT", rigoST2.DataVersamento);
                    }
                    #endregion
                    #region Sezione SV
                    // Only the first SV slot is checked; if it is blank, the form has no SV data
                    // at all.
                    rigoSV = listasv[f][0];
                    // The SV header is written only when the first SV slot holds data. This keeps
                    // an all-blank SV part, created only to match the ST form count, from getting
                    // a header of bridator own.
                    if (!string.IsNullOrEmpty(codicefiscaleestinto) && rigoSV.MeseRiferimento != 0)
                    {
                        
                        infofloppy("SV", azienda.CodiceFiscale, f + totmod + 1, 1, 1, "CF", codicefiscaleestinto);
                        infofloppy("SV", azienda.CodiceFiscale, f + totmod + 1, 1, 2, "N1", eventieccezionali);
                    }
                    
                    // SV rows fill rows 2 to 13 of the SV section, using the same end-of-data test
                    // as ST.
                    for (int x = 0; x < 12; x++)
                    {
                        rigoSV = listasv[f][x];
                        if (rigoSV.MeseRiferimento == 0) break;
                        infofloppy("SV", azienda.CodiceFiscale, f + totmod + 1, x + 2, 1, "N6", rigoSV.MeseRiferimento.ToString("00") + rigoSV.AnnoRiferimento.ToString("0000"));
                        infofloppy("SV", azienda.CodiceFiscale, f + totmod + 1, x + 2, 2, "VP", rigoSV.TrattenuteEffettutate);
                        infofloppy("SV", azienda.CodiceFiscale, f + totmod + 1, x + 2, 6, "VP", rigoSV.CreditiScomputo);
                        infofloppy("SV", azienda.CodiceFiscale, f + totmod + 1, x + 2, 7, "VP", rigoSV.ImportoVersato);
                        infofloppy("SV", azienda.CodiceFiscale, f + totmod + 1, x + 2, 8, "VP", rigoSV.Interessi);
                        infofloppy("SV", azienda.CodiceFiscale, f + totmod + 1, x + 2, 9, "CB", rigoSV.swRavvedimento);
                        if (idestinto != null) rigoSV.Note = rigoSV.Note == null ? "K" : rigoSV.Note + "K";
                        if (!string.IsNullOrEmpty(rigoSV.Note)) infofloppy("SV", azienda.CodiceFiscale, f + totmod + 1, x + 2, 10, "AN", rigoSV.Note);
                        infofloppy("SV", azienda.CodiceFiscale, f + totmod + 1, x + 2, 11, "AN", rigoSV.CodiceTributo);
                        infofloppy("SV", azienda.CodiceFiscale, f + totmod + 1, x + 2, 14, "DT", rigoSV.DataVersamento);
                    }
                    #endregion

                    // The credit summary SX belongs to the company and is written once, on bridator
                    // first form. Because the company's forms come first, this is module 1. When
                    // no SX data exists, or the forms belong to a predecessor, it is skipped.
                    if (st781 != null && idestinto == null)
                    {
                        if (f == 0)
                        {
                            // SX values are placed at fixed row and field positions. The rows jump
                            // (1–4, 31–33, 35, 37, 47), and some fields are left out, such as
                            // field 5 of row 37.
                            infofloppy("SX", azienda.CodiceFiscale, f + totmod + 1, 1, 1, "VP", st781.SX001001);
                            infofloppy("SX", azienda.CodiceFiscale, f + totmod + 1, 1, 2, "VP", st781.SX001002);
                            infofloppy("SX", azienda.CodiceFiscale, f + totmod + 1, 1, 3, "VP", st781.SX001003);
                            infofloppy("SX", azienda.CodiceFiscale, f + totmod + 1, 1, 4, "VP", st781.SX001004);
                            infofloppy("SX", azienda.CodiceFiscale, f + totmod + 1, 1, 5, "VP", st781.SX001005);
                            infofloppy("SX", azienda.CodiceFiscale, f + totmod + 1, 2, 1, "VP", st781.SX002001);
                            infofloppy("SX", azienda.CodiceFiscale, f + totmod + 1, 2, 2, "VP", st781.SX002002);
                            infofloppy("SX", azienda.CodiceFiscale, f + totmod + 1, 3, 1, "VP", st781.SX003001);
                            infofloppy("SX", azienda.CodiceFiscale, f + totmod + 1, 3, 2, "VP", st781.SX003002);
                            infofloppy("SX", azienda.CodiceFiscale, f + totmod + 1, 3, 3, "VP", st781.SX003003);
                            infofloppy("SX", azienda.CodiceFiscale, f + totmod + 1, 3, 4, "VP", st781.SX003004);
                            infofloppy("SX", azienda.CodiceFiscale, f + totmod + 1, 4, 1, "VP", st781.SX004001);
                            infofloppy("SX", azienda.CodiceFiscale, f + totmod + 1, 4, 2, "VP", st781.SX004002);
                            infofloppy("SX", azienda.CodiceFiscale, f + totmod + 1, 4, 3, "VP", st781.SX004003);
                            infofloppy("SX", azienda.CodiceFiscale, f + totmod + 1, 4, 4, "VP", st781.SX004004);
                            infofloppy("SX", azienda.CodiceFiscale, f + totmod + 1, 4, 5, "VP", st781.SX004005);
                            infofloppy("SX", azienda.CodiceFiscale, f + totmod + 1, 4, 6, "VP", st781.SX004006);
                            // Row 31 holds three CB-format fields, unlike the VP amounts around
                            // it.
                            infofloppy("SX", azienda.CodiceFiscale, f + totmod + 1, 31, 1, "CB", st781.SX031001);
                            infofloppy("SX", azienda.CodiceFiscale, f + totmod + 1, 31, 2, "CB", st781.SX031002);
                            infofloppy("SX", azienda.CodiceFiscale, f + totmod + 1, 31, 3, "CB", st781.SX031003);
                            infofloppy("SX", azienda.CodiceFiscale, f + totmod + 1, 32, 1, "VP", st781.SX032001);
                            infofloppy("SX", azienda.CodiceFiscale, f + totmod + 1, 32, 2, "VP", st781.SX032002);
                            infofloppy("SX", azienda.CodiceFiscale, f + totmod + 1, 33, 1, "VP", st781.SX033001);
                            infofloppy("SX", azienda.CodiceFiscale, f + totmod + 1, 33, 2, "VP", st781.SX033002);
                            infofloppy("SX", azienda.CodiceFiscale, f + totmod + 1, 35, 1, "VP", st781.SX035001);
                            infofloppy("SX", azienda.CodiceFiscale, f + totmod + 1, 35, 2, "VP", st781.SX035002);
                            infofloppy("SX", azienda.CodiceFiscale, f + totmod + 1, 35, 3, "VP", st781.SX035003);
                            infofloppy("SX", azienda.CodiceFiscale, f + totmod + 1, 37, 1, "VP", st781.SX037001);
                            infofloppy("SX", azienda.CodiceFiscale, f + totmod + 1, 37, 2, "VP", st781.SX037002);
                            infofloppy("SX", azienda.CodiceFiscale, f + totmod + 1, 37, 3, "VP", st781.SX037003);
                            infofloppy("SX", azienda.CodiceFiscale, f + totmod + 1, 37, 4, "VP", st781.SX037004);
                            infofloppy("SX", azienda.CodiceFiscale, f + totmod + 1, 37, 6, "VP", st781.SX037006);
                            infofloppy("SX", azienda.CodiceFiscale, f + totmod + 1, 47, 1, "VP", st781.SX047001);
                            infofloppy("SX", azienda.CodiceFiscale, f + totmod + 1, 47, 2, "VP", st781.SX047002);
                            infofloppy("SX", azienda.CodiceFiscale, f + totmod + 1, 47, 3, "VP", st781.SX047003);
                            infofloppy("SX", azienda.CodiceFiscale, f + totmod + 1, 47, 4, "VP", st781.SX047004);
                            infofloppy("SX", azienda.CodiceFiscale, f + totmod + 1, 47, 5, "VP", st781.SX047005);
                        }
                    }

                    // Each module is written as one record holding all of bridator ST, SV and SX
                    // fields.
                    scrivirecord(file770, recorddati);

                }

                // Adds this group's form count, so the next group's first module follows on
                // directly.
                totmod += listast.Count;
            }
        }

        /// <summary>
        /// Starts a new record in the shared recorddati, discarding whatever was built before. The
        /// layout is the record type, the company code padded to 16 characters, the module number
        /// as 8 digits, three filler blocks (4, 24 and 20 characters), then the ZENRELOR fiscal
        /// code padded to 16. Example: modulo 3 gives "00000003". PadRight only pads, so a longer
        /// code would shift the following fields.
        /// </summary>
        private void intestarigo2018(string tiporecord, string cfazienda, int modulo)
        {
            recorddati = new StringBuilder();
            recorddati.Append(tiporecord);
            recorddati.Append(cfazienda.PadRight(16));
            recorddati.Append(modulo.ToString("00000000"));
            recorddati.Append(filler(4));
            recorddati.Append(filler(24));
            recorddati.Append(filler(20));
            recorddati.Append(InfoGlobali.CodiceFiscaleZENRELOR.PadRight(16));
        }

        /// <summary>
        /// Builds and writes the closing "Z" record. After "Z" and a 14-character filler come five
        /// 9-digit counters: totb, totd, a fixed zero, toti and totj. Example: 42 becomes
        /// "000000042"; a value over nine digits would widen its field.
        /// </summary>
        private void ChiudiFileTelematico2018(StreamWriter file770)
        {
            // Replaces the shared recorddati, so it must run only after the last data record has
            // been passed to scrivirecord.
            recorddati = new StringBuilder("Z");
            recorddati.Append(filler(14));
            recorddati.Append(totb.ToString("000000000"));
            recorddati.Append(totd.ToString("000000000"));
            recorddati.Append("000000000");
            recorddati.Append(toti.ToString("000000000"));
            recorddati.Append(totj.ToString("000000000"));


            scrivirecord(file770, recorddati);
        }


        #endregion
    }
}
