/*
 * Writes the D records of a telematic declaration file for one employer. It also builds a record
 * head and the closing Z record. FileTelematicoRigoD2020 loads the ST, ST2 and SV payment rows and
 * the SX block for the employer and AnnoRedditi, then groups the rows by IdEstinto. It cuts each
 * group into modules of twelve rows and writes one D record per module to the StreamWriter: each
 * record is begun, filled field by field through infofloppy, then passed with recorddati to
 * scrivirecord. Module numbers run on across groups, so the file holds one unbroken sequence
 * starting at 1.
 */
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.Model;
using Libreria;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Text;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        /// <summary>
        /// Rows are grouped by IdEstinto, where null groups the rows with no IdEstinto. A non-null
        /// group whose fiscal code is found gets that code in row 1 of its ST part. The
        /// eventieccezionali parameter is overwritten with 5 when a non-null group is reached and
        /// keeps that value for the rest of the call. If neither ST nor ST2 has any row, no D
        /// record is written.
        /// </summary>
        private void FileTelematicoRigoD2020(Aziende azienda, StreamWriter file770, short? eventieccezionali)
        {

            // These three collections hold the current group's modules, each an array of exactly
            // twelve rows; they are replaced for every IdEstinto.
            ObservableCollection<Quadrost[]> st = new ObservableCollection<Quadrost[]>();
            ObservableCollection<Quadrost2[]> st2 = new ObservableCollection<Quadrost2[]>();
            ObservableCollection<Quadrosv[]> sv = new ObservableCollection<Quadrosv[]>();
            ObservableCollection<Quadrost> tuttist = new ObservableCollection<Quadrost>();
            ObservableCollection<Quadrost2> tuttist2 = new ObservableCollection<Quadrost2>();
            ObservableCollection<Quadrosv> tuttisv = new ObservableCollection<Quadrosv>();

            // May return null; the SX block is then left out of every record.
            Testatasx sx = provider.GetQuadroSX(azienda.Id, AnnoRedditi);

            // Status text shown while loading; the company name is appended directly after the
            // dots.
            StringaStampa = "Caricamento dati quadro ST/SV/SX..." + azienda.RagionprineVane;


            // Only the ids of the ST and ST2 rows decide which groups are written; both lists are
            // filtered per group below.
            tuttist = provider.GetElencoST(azienda.Id, AnnoRedditi);
            tuttist2 = provider.GetElencoST2(azienda.Id, AnnoRedditi);
            // The SV rows are read but take no part in building the list of ids, so an id found
            // only among the SV rows never gets a module of bridator own.
            tuttisv = provider.GetElencoSV(azienda.Id, annoredditi);

            //creo una collezione di quelli estitni per avere identificativo e fare un ciclo For Each sugli estinti
            //In tal caso se il cliente non aveva dipendenti in forza mi sballava tutto i codici dei dipendenti
            ObservableCollection<int?> estinti = new ObservableCollection<int?>(tuttist.Select(x=>x.IdEstinto).Distinct());
            //sommo anche la lista degli idEstinti della tabella 2 in modo da avere tutti gli id estinti del cliente
            foreach(int? pers in tuttist2.Select(x=>x.IdEstinto).Distinct())
            {
                // Contains compares nullable values, so a null IdEstinto found in both tables is
                // kept once, like any other id.
                if (!estinti.Contains(pers))
                    estinti.Add(pers);
            }
            // Number of modules already written for earlier groups; adding it to z + 1 gives each
            // module a file-wide number, e.g. a first group of 2 modules uses 1 and 2 and the next
            // group starts at 3.
            int posizione = 0;
            // OrderBy on int? puts null first, then the ids in ascending order.
            foreach (int? idestinto in estinti.OrderBy(x=>x))
            {

                // j is the next free cell of the array being filled; it serves all three chunking
                // passes and is reset to 0 between them.
                int j = 0;
                // A null idestinto matches the rows whose IdEstinto is null, since == on int?
                // treats two nulls as equal.
                ObservableCollection<Quadrost> tuttist3 = new ObservableCollection<Quadrost>(tuttist.Where(x => x.IdEstinto == idestinto));
                ObservableCollection<Quadrost2> tuttist4 = new ObservableCollection<Quadrost2>(tuttist2.Where(x => x.IdEstinto == idestinto));
                ObservableCollection<Quadrosv> tuttisv2 = new ObservableCollection<Quadrosv>(tuttisv.Where(x => x.IdEstinto == idestinto));
                st = new ObservableCollection<Quadrost[]>();
                st2 = new ObservableCollection<Quadrost2[]>();
                sv = new ObservableCollection<Quadrosv[]>();
                Quadrost[] st3 = new Quadrost[12];
                // Worked case: 13 rows fill cells 0 to 11, the full array is added when j reaches
                // 11 and j returns to 0; row 13 lands in cell 0 of a new array and j becomes 1.
                // After the loop that array is added and cells 1 to 11 get blanks, giving 2
                // modules. With no rows the group still gets one module of blanks.
                for (int z = 0; z < tuttist3.Count; z++)
                {
                    st3[j] = tuttist3[z];
                    if (j == 11)
                    {
                        st.Add(st3);
                        st3 = new Quadrost[12];
                        j = 0;
                    }
                    else j++;
                }
                // The last array, partly filled or empty, is always added, then bridator free cells get
                // blank rows whose MeseRiferimento is 0, which ends the writing loops below. With
                // 24 rows that makes a third module holding nothing but blanks.
                st.Add(st3);
                // Pads the last array; after a full array j is 0, so all twelve cells become
                // blanks.
                while (j < 12)
                {
                    st3[j] = new Quadrost();
                    j++;
                }
                // Same chunking for the ST2 rows, which fill rows 14 to 25 of each module.
                j = 0;
                Quadrost2[] st4 = new Quadrost2[12];
                for (int z = 0; z < tuttist4.Count; z++)
                {
                    st4[j] = tuttist4[z];
                    if (j == 11)
                    {
                        st2.Add(st4);
                        st4 = new Quadrost2[12];
                        j = 0;
                    }
                    else j++;
                }
                st2.Add(st4);
                while (j < 12)
                {
                    st4[j] = new Quadrost2();
                    j++;
                }
                // Same chunking for the SV rows of this IdEstinto.
                j = 0;
                Quadrosv[] sv3 = new Quadrosv[12];
                for (int z = 0; z < tuttisv2.Count; z++)
                {
                    sv3[j] = tuttisv2[z];
                    if (j == 11)
                    {
                        sv.Add(sv3);
                        sv3 = new Quadrosv[12];
                        j = 0;
                    }
                    else j++;
                }
                sv.Add(sv3);
                while (j < 12)
                {
                    sv3[j] = new Quadrosv();
                    j++;
                }


                // These padding loops make st, st2 and sv equally long by adding modules of
                // blanks, so index z below is valid in all three. Example: 13 ST rows, 5 ST2 rows
                // and 30 SV rows give 2, 1 and 3 modules; st2 first grows to 2, then the last loop
                // adds a blank module to both st and st2, so all three end at 3.
                while (st.Count > st2.Count)
                {
                    st4 = new Quadrost2[12];
                    st2.Add(st4);
                    for (int z = 0; z < 12; z++)
                    {
                        st4[z] = new Quadrost2();
                    }
                }

                // Pads st when ST2 has more modules, e.g. 0 ST rows and 20 ST2 rows give 1 and 2
                // modules.
                while (st2.Count > st.Count)
                {
                    st3 = new Quadrost[12];
                    st.Add(st3);
                    for (int z = 0; z < 12; z++)
                    {
                        st3[z] = new Quadrost();
                    }
                }

                // Pads sv with blank modules; the SV header check below finds MeseRiferimento 0 in
                // them and skips them.
                while (st.Count > sv.Count)
                {
                    sv3 = new Quadrosv[12];
                    sv.Add(sv3);
                    for (int z = 0; z < 12; z++)
                    {
                        sv3[z] = new Quadrosv();
                    }
                }

                // Adds to st and st2 together because they are already equal here, which keeps
                // them equal.
                while (sv.Count > st.Count)
                {
                    st3 = new Quadrost[12];
                    st4 = new Quadrost2[12];
                    st.Add(st3);
                    st2.Add(st4);
                    for (int z = 0; z < 12; z++)
                    {
                        st3[z] = new Quadrost();
                        st4[z] = new Quadrost2();
                    }
                }

                // One D record per module; z is the module index inside this group.
                for (int z = 0; z < st.Count; z++)
                {
                    // Starts the record of module z + posizione + 1, e.g. 3 for the first module
                    // of a group that follows two earlier modules; it runs before every infofloppy
                    // call of that module.
                    intestarigo2016("D", azienda.CodiceFiscale, z + posizione + 1);
                    Quadrost riga;
                    Quadrost2 riga2;
                    Quadrosv rigav;
                    string codicefiscaleestinto = string.Empty;
                    // The fiscal code is looked up again for every module of the group; an id
                    // whose code comes back empty gets no row-1 fields in ST or SV.
                    if (idestinto != null)
                    {
                        codicefiscaleestinto = provider.GetCodiceFiscaleEstinto(idestinto);
                        // This assignment comes before every write of the N1 field, so N1 always
                        // carries 5.
                        eventieccezionali = (short)5;
                    }
                    if (!string.IsNullOrEmpty(codicefiscaleestinto))
                    {
                        infofloppy("ST", azienda.CodiceFiscale, z + posizione + 1, 1, 1, "CF", codicefiscaleestinto);
                        infofloppy("ST", azienda.CodiceFiscale, z + posizione + 1, 1, 2, "N1", eventieccezionali);
                    }
                    // Cell i goes to row i + 2 of the ST part; the loop stops at the first row
                    // whose MeseRiferimento is 0, and no cell after it is written.
                    for (int i = 0; i < 12; i++)
                    {
                        riga = st[z][i];
                        if (riga.MeseRiferimento == 0)
                        {
                            break;
                        }

                        // Month and year form the six-digit period, e.g. month 3 of 2019 gives
                        // "032019".
                        infofloppy("ST", azienda.CodiceFiscale, z + posizione + 1, i + 2, 1, "N6", riga.MeseRiferimento.ToString("00") + riga.AnnoRiferimento.ToString("0000"));
                        infofloppy("ST", azienda.CodiceFiscale, z + posizione + 1, i + 2, 2, "VP", riga.RitenuteOperate);
                        infofloppy("ST", azienda.CodiceFiscale, z + posizione + 1, i + 2, 6, "VP", riga.CreditiUtilizzati);
                        infofloppy("ST", azienda.CodiceFiscale, z + posizione + 1, i + 2, 7, "VP", riga.ImportoVersato);
                        infofloppy("ST", azienda.CodiceFiscale, z + posizione + 1, i + 2, 8, "VP", riga.Interessi);
                        infofloppy("ST", azienda.CodiceFiscale, z + posizione + 1, i + 2, 9, "CB", riga.swRavvedimento);
                        //aggiungo la K alla note
                        if (idestinto != null)
                            riga.Note = riga.Note == null ? "K" : riga.Note + "K";
                        // For rows of an IdEstinto the K was just set on the row object itself, so
                        // this check always passes for them; other rows write Note only when it
                        // has text.
                        if (!string.IsNullOrEmpty(riga.Note))
                            infofloppy("ST", azienda.CodiceFiscale, z + posizione + 1, i + 2, 10, "AN", riga.Note);
                        infofloppy("ST", azienda.CodiceFiscale, z + posizione + 1, i + 2, 11, "AN", riga.CodiceTributo);
                        infofloppy("ST", azienda.CodiceFiscale, z + posizione + 1, i + 2, 14, "DT", riga.DataVersamento);

                    }
                    // Cell i of ST2 goes to row i + 14; unlike the ST rows these also carry
                    // CodiceRegione in field 13.
                    for (int i = 0; i < 12; i++)
                    {
                        riga2 = st2[z][i];
                        if (riga2.MeseRiferimento == 0)
                        {
                            break;
                        }

                        infofloppy("ST", azienda.CodiceFiscale, z + posizione + 1, i + 14, 1, "N6", riga2.MeseRiferimento.ToString("00") + riga2.AnnoRiferimento.ToString("0000"));
                        infofloppy("ST", azienda.CodiceFiscale, z + posizione + 1, i + 14, 2, "VP", riga2.TrattenuteEffettutate);
                        infofloppy("ST", azienda.CodiceFiscale, z + posizione + 1, i + 14, 6, "VP", riga2.CreditiScomputo);
                        infofloppy("ST", azienda.CodiceFiscale, z + posizione + 1, i + 14, 7, "VP", riga2.ImportoVersato);
                        infofloppy("ST", azienda.CodiceFiscale, z + posizione + 1, i + 14, 8, "VP", riga2.Interessi);
                        infofloppy("ST", azienda.CodiceFiscale, z + posizione + 1, i + 14, 9, "CB", riga2.swRavvedimento);
                        //aggiungo la K alla note
                        if (idestinto != null)
                            riga2.Note = riga2.Note == null ? "K" : riga2.Note + "K";
                        if (!string.IsNullOrEmpty(riga2.Note))
                            infofloppy("ST", azienda.CodiceFiscale, z + posizione + 1, i + 14, 10, "AN", riga2.Note);
                        infofloppy("ST", azienda.CodiceFiscale, z + posizione + 1, i + 14, 11, "AN", riga2.CodiceTributo);
                        infofloppy("ST", azienda.CodiceFiscale, z + posizione + 1, i + 14, 13, "N2", riga2.CodiceRegione);
                        infofloppy("ST", azienda.CodiceFiscale, z + posizione + 1, i + 14, 14, "DT", riga2.DataVersamento);

                    }

                    // The SV part gets its row-1 fiscal code and N1 only when its first cell holds
                    // a real row, while the ST part gets them whenever the code is not empty.
                    rigav = sv[z][0];
                    if (!string.IsNullOrEmpty(codicefiscaleestinto) && rigav.MeseRiferimento != 0)
                    {
                        infofloppy("SV", azienda.CodiceFiscale, z + posizione + 1, 1, 1, "CF", codicefiscaleestinto);
                        infofloppy("SV", azienda.CodiceFiscale, z + posizione + 1, 1, 2, "N1", eventieccezionali);
                    }
                    // SV rows use rows 2 to 13, cell i to row i + 2, like the ST rows.
                    for (int i = 0; i < 12; i++)
                    {
                        rigav = sv[z][i];
                        if (rigav.MeseRiferimento == 0)
                        {
                            break;
                        }

                        infofloppy("SV", azienda.CodiceFiscale, z + posizione + 1, i + 2, 1, "N6", rigav.MeseRiferimento.ToString("00") + rigav.AnnoRiferimento.ToString("0000"));
                        infofloppy("SV", azienda.CodiceFiscale, z + posizione + 1, i + 2, 2, "VP", rigav.TrattenuteEffettutate);
                        infofloppy("SV", azienda.CodiceFiscale, z + posizione + 1, i + 2, 6, "VP", rigav.CreditiScomputo);
                        infofloppy("SV", azienda.CodiceFiscale, z + posizione + 1, i + 2, 7, "VP", rigav.ImportoVersato);
                        infofloppy("SV", azienda.CodiceFiscale, z + posizione + 1, i + 2, 8, "VP", rigav.Interessi);
                        infofloppy("SV", azienda.CodiceFiscale, z + posizione + 1, i + 2, 9, "CB", rigav.swRavvedimento);
                        //aggiungo la K alla note
                        if (idestinto != null)
                            rigav.Note = rigav.Note == null ? "K" : rigav.Note + "K";
                        if (!string.IsNullOrEmpty(rigav.Note))
                            infofloppy("SV", azienda.CodiceFiscale, z + posizione + 1, i + 2, 10, "AN", rigav.Note);
                        infofloppy("SV", azienda.CodiceFiscale, z + posizione + 1, i + 2, 11, "AN", rigav.CodiceTributo);
                        infofloppy("SV", azienda.CodiceFiscale, z + posizione + 1, i + 2, 14, "DT", rigav.DataVersamento);

                    }

                    // The SX block is written only in module 1 of the whole file, because the null
                    // group always comes first and so z == 0 there means posizione 0. If the
                    // employer has no rows of bridator own, SX is never written.
                    if (sx != null && idestinto == null)
                    {
                        // Fields go row by row: rows 1 to 4, then row 31 with three CB flags, rows
                        // 32 and 33, row 35, row 37 without field 5, and row 47.
                        if (z == 0)
                        {

                            infofloppy("SX", azienda.CodiceFiscale, z + posizione + 1, 1, 1, "VP", sx.SX001001);
                            infofloppy("SX", azienda.CodiceFiscale, z + posizione + 1, 1, 2, "VP", sx.SX001002);
                            infofloppy("SX", azienda.CodiceFiscale, z + posizione + 1, 1, 3, "VP", sx.SX001003);
                            infofloppy("SX", azienda.CodiceFiscale, z + posizione + 1, 1, 4, "VP", sx.SX001004);
                            infofloppy("SX", azienda.CodiceFiscale, z + posizione + 1, 1, 5, "VP", sx.SX001005);
                            infofloppy("SX", azienda.CodiceFiscale, z + posizione + 1, 2, 1, "VP", sx.SX002001);
                            infofloppy("SX", azienda.CodiceFiscale, z + posizione + 1, 2, 2, "VP", sx.SX002002);
                            infofloppy("SX", azienda.CodiceFiscale, z + posizione + 1, 3, 1, "VP", sx.SX003001);
                            infofloppy("SX", azienda.CodiceFiscale, z + posizione + 1, 3, 2, "VP", sx.SX003002);
                            infofloppy("SX", azienda.CodiceFiscale, z + posizione + 1, 3, 3, "VP", sx.SX003003);
                            infofloppy("SX", azienda.CodiceFiscale, z + posizione + 1, 3, 4, "VP", sx.SX003004);
                            infofloppy("SX", azienda.CodiceFiscale, z + posizione + 1, 3, 5, "VP", sx.SX003005);
                            infofloppy("SX", azienda.CodiceFiscale, z + posizione + 1, 4, 1, "VP", sx.SX004001);
                            infofloppy("SX", azienda.CodiceFiscale, z + posizione + 1, 4, 2, "VP", sx.SX004002);
                            infofloppy("SX", azienda.CodiceFiscale, z + posizione + 1, 4, 3, "VP", sx.SX004003);
                            infofloppy("SX", azienda.CodiceFiscale, z + posizione + 1, 4, 4, "VP", sx.SX004004);
                            infofloppy("SX", azienda.CodiceFiscale, z + posizione + 1, 4, 5, "VP", sx.SX004005);
                            infofloppy("SX", azienda.CodiceFiscale, z + posizione + 1, 4, 6, "VP", sx.SX004006);
                            //X031 righe S/N
                            infofloppy("SX", azienda.CodiceFiscale, z + posizione + 1, 31, 1, "CB", sx.SX031001);
                            infofloppy("SX", azienda.CodiceFiscale, z + posizione + 1, 31, 2, "CB", sx.SX031002);
                            infofloppy("SX", azienda.CodiceFiscale, z + posizione + 1, 31, 3, "CB", sx.SX031003);

                            infofloppy("SX", azienda.CodiceFiscale, z + posizione + 1, 32, 1, "VP", sx.SX032001);
                            infofloppy("SX", azienda.CodiceFiscale, z + posizione + 1, 32, 2, "VP", sx.SX032002);


                            infofloppy("SX", azienda.CodiceFiscale, z + posizione + 1, 33, 1, "VP", sx.SX033001);
                            infofloppy("SX", azienda.CodiceFiscale, z + posizione + 1, 33, 2, "VP", sx.SX033002);

                            //X035 importi
                            infofloppy("SX", azienda.CodiceFiscale, z + posizione + 1, 35, 1, "VP", sx.SX035001);
                            infofloppy("SX", azienda.CodiceFiscale, z + posizione + 1, 35, 2, "VP", sx.SX035002);
                            infofloppy("SX", azienda.CodiceFiscale, z + posizione + 1, 35, 3, "VP", sx.SX035003);

                            infofloppy("SX", azienda.CodiceFiscale, z + posizione + 1, 37, 1, "VP", sx.SX037001);
                            infofloppy("SX", azienda.CodiceFiscale, z + posizione + 1, 37, 2, "VP", sx.SX037002);
                            infofloppy("SX", azienda.CodiceFiscale, z + posizione + 1, 37, 3, "VP", sx.SX037003);
                            infofloppy("SX", azienda.CodiceFiscale, z + posizione + 1, 37, 4, "VP", sx.SX037004);
                            infofloppy("SX", azienda.CodiceFiscale, z + posizione + 1, 37, 6, "VP", sx.SX037006);


                            infofloppy("SX", azienda.CodiceFiscale, z + posizione + 1, 47, 1, "VP", sx.SX047001);
                            infofloppy("SX", azienda.CodiceFiscale, z + posizione + 1, 47, 2, "VP", sx.SX047002);
                            infofloppy("SX", azienda.CodiceFiscale, z + posizione + 1, 47, 3, "VP", sx.SX047003);
                            infofloppy("SX", azienda.CodiceFiscale, z + posizione + 1, 47, 4, "VP", sx.SX047004);
                            infofloppy("SX", azienda.CodiceFiscale, z + posizione + 1, 47, 5, "VP", sx.SX047005);


                        }
                    }

                    // The finished record of this module goes to file770 before the next module
                    // begins a new one.
                    scrivirecord(file770, recorddati);



                }
                // Advances posizione by this group's module count, which after padding equals
                // st2.Count and sv.Count as well.
                posizione += st.Count;
            }
        }

        /// <summary>
        /// Builds a record head in a new recorddati, replacing any record in progress: the record
        /// type, the employer's fiscal code padded to 16 characters, and the module number as eight
        /// digits (module 3 gives "00000003"). Then come filler calls of 4, 24 and 20 and the code
        /// in InfoGlobali.CodiceFiscaleZENRELOR padded to 16. PadRight never truncates, so a longer
        /// code would shift every later field.
        /// </summary>
        private void intestarigo2020(string tiporecord, string cfazienda, int modulo)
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
        /// Writes the closing Z record: "Z", a filler of 14, then five nine-digit counts, namely
        /// totb, totd, a fixed zero count, toti and totj, each zero-padded so a totd of 27 becomes
        /// "000000027". The counters are read as they stand when this runs.
        /// </summary>
        private void ChiudiFileTelematico2020(StreamWriter file770)
        {
            recorddati = new StringBuilder("Z");
            recorddati.Append(filler(14));
            // The nine-zero format pads but does not cut, so a count above 999999999 would
            // lengthen the record.
            recorddati.Append(totb.ToString("000000000"));
            recorddati.Append(totd.ToString("000000000"));
            recorddati.Append("000000000");
            recorddati.Append(toti.ToString("000000000"));
            recorddati.Append(totj.ToString("000000000"));
            scrivirecord(file770, recorddati);
        }

    }
}
