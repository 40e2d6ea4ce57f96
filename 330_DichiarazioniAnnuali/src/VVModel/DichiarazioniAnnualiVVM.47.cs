/*
 * Writes the D records of a telematic file for one company, then its closing Z record.
 * FileTelematicoRigoD2024 loads the ST, ST2 and SV payment rows and the SX header through
 * provider, and groups the rows by IdEstinto. Each group is cut into blocks of twelve. The method
 * emits one D record per block index, with ST, ST2 and SV entries side by side, and adds SX data
 * only to the first record of the group without an estinto. Record numbers keep rising across
 * groups through idprog. ChiudiFileTelematico2024 overwrites the shared recorddati builder, so it
 * must run after the last D record has been written.
 */
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.ViewModel;
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Text;
using System.Windows;
using Main.MessageBox;
using System.Windows.Controls;
using DichiarazioniAnnuali.Report;
using ControlliTelematici.ViewModel;
using ControlliTelematici.Model;
using System.IO;
using Controlli;
using System.Data;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        /// <summary>
        /// Builds and writes every D record for the company. eventieccezionali is written as the
        /// event flag next to the estinto's fiscal code, and only in groups whose estinto has a
        /// non-empty fiscal code. Each record gets its fields through intestarigo2016 and
        /// infofloppy, and scrivirecord writes it to file770.
        /// </summary>
        private void FileTelematicoRigoD2024(Aziende azienda, StreamWriter file770, short? eventieccezionali)
        {
            // These hold the blocks of twelve entries for the group being processed. They are
            // replaced at the start of each estinto pass, so blocks never carry over between
            // groups.
            ObservableCollection<Quadrost[]> quadrost = new ObservableCollection<Quadrost[]>();
            ObservableCollection<Quadrost2[]> quadrost2 = new ObservableCollection<Quadrost2[]>();
            ObservableCollection<Quadrosv[]> quadrosv = new ObservableCollection<Quadrosv[]>();

            // These are flat lists of every row for the company and year, before any split by
            // estinto.
            ObservableCollection<Quadrost> Lquadrost = new ObservableCollection<Quadrost>();
            ObservableCollection<Quadrost2> Lquadrost2 = new ObservableCollection<Quadrost2>();
            ObservableCollection<Quadrosv> Lquadrosv = new ObservableCollection<Quadrosv>();
            // testatasx may be null, and then no SX fields are written at all.
            Testatasx testatasx = provider.GetQuadroSX(azienda.Id, AnnoRedditi);
            // Status text showing the company name while the data loads.
            StringaStampa = "Caricamento dati quadro ST/SV/SX..." + azienda.RagionprineVane;
            Lquadrost = provider.GetElencoST(azienda.Id, AnnoRedditi);
            Lquadrost2 = provider.GetElencoST2(azienda.Id, AnnoRedditi);
            Lquadrosv = provider.GetElencoSV(azienda.Id, annoredditi);
            // The group keys are the distinct IdEstinto values of the ST rows. ST2 keys are merged
            // in below. SV rows never add a key; they are only picked up by the keys that already
            // exist.
            ObservableCollection<int?> idestinti = new ObservableCollection<int?>(Lquadrost.Select(x => x.IdEstinto).Distinct());

            // Adds each ST2 key that ST did not already have, so every key appears once.
            foreach (int? item in Lquadrost2.Select(x => x.IdEstinto).Distinct())
            {
                if (!idestinti.Contains(item))
                    idestinti.Add(item);
            }
            // With no rows at all, a single null key still runs one pass, which writes one D
            // record of empty padded entries.
            if (idestinti.Count == 0)
                idestinti.Add((int?)null);
            // Counts the records written by earlier groups, so numbering continues across estinti.
            int idprog = 0;
            // invio i versamenti per ogni estinto
            // importante ordinamento crescente
            foreach (int? idestinto in idestinti.OrderBy(x => x))
            {
                // Position inside the block being filled, from 0 to 11. It is reset before each of
                // the three tables is chunked.
                int i = 0;
                // The comparison on int? treats null as equal to null, so the null key collects
                // the rows that belong to no estinto.
                ObservableCollection<Quadrost> Rquadrost = new ObservableCollection<Quadrost>(Lquadrost.Where(x => x.IdEstinto == idestinto));
                ObservableCollection<Quadrost2> Rquadrost2 = new ObservableCollection<Quadrost2>(Lquadrost2.Where(x => x.IdEstinto == idestinto));
                ObservableCollection<Quadrosv> Rquadrosv = new ObservableCollection<Quadrosv>(Lquadrosv.Where(x => x.IdEstinto == idestinto));

                // creo max 12 versamenti per record
                quadrost = new ObservableCollection<Quadrost[]>();
                quadrost2 = new ObservableCollection<Quadrost2[]>();
                quadrosv = new ObservableCollection<Quadrosv[]>();

                // Fills q slot by slot and stores it each time slot 11 is filled. With 25 rows,
                // two full blocks are stored, and one row is left in a third block that is added
                // and padded below. With exactly 12 rows, the loop stores the full block, and a
                // second block of 12 empty entries follows.
                Quadrost[] q = new Quadrost[12];
                for (int u = 0; u < Rquadrost.Count; u++)
                {
                    q[i] = Rquadrost[u];
                    if (i == 11)
                    {
                        quadrost.Add(q);
                        q = new Quadrost[12];
                        i = 0;
                    }
                    else
                        i++;
                }
                // The last block is added before bridator tail is padded. This works because the array
                // is shared by reference, so the padding below still lands in the stored block.
                quadrost.Add(q);
                // Fills the remaining slots with new empty objects, so later loops can read all
                // twelve entries of every block.
                while (i < 12)
                {
                    q[i] = new Quadrost();
                    i++;
                }
                // The ST2 table is chunked next, with the same stepping as ST.
                i = 0;
                Quadrost2[] q2 = new Quadrost2[12];

                // Same chunking as ST: every twelfth row closes a block, and the last block is
                // stored before its tail is padded.
                for (int u = 0; u < Rquadrost2.Count; u++)
                {
                    q2[i] = Rquadrost2[u];
                    if (i == 11)
                    {
                        quadrost2.Add(q2);
                        q2 = new Quadrost2[12];
                        i = 0;
                    }
                    else
                        i++;
                }
                quadrost2.Add(q2);
                while (i < 12)
                {
                    q2[i] = new Quadrost2();
                    i++;
                }
                i = 0;
                // The SV table is chunked the same way, with its own counter starting from zero.
                Quadrosv[] qv = new Quadrosv[12];
                for (int u = 0; u < Rquadrosv.Count; u++)
                {
                    qv[i] = Rquadrosv[u];
                    if (i == 11)
                    {
                        quadrosv.Add(qv);
                        qv = new Quadrosv[12];
                        i = 0;
                    }
                    else
                        i++;
                }
                quadrosv.Add(qv);
                while (i < 12)
                {
                    qv[i] = new Quadrosv();
                    i++;
                }
                // These four loops pad the tables with blocks of empty entries until all three
                // hold the same number of blocks. The first two make ST and ST2 equal. The third
                // raises SV to that count.
                while (quadrost.Count > quadrost2.Count)
                {
                    q2 = new Quadrost2[12];
                    quadrost2.Add(q2);
                    for (int j = 0; j < 12; j++)
                    {
                        q2[j] = new Quadrost2();
                    }
                }
                while (quadrost2.Count > quadrost.Count)
                {
                    q = new Quadrost[12];
                    quadrost.Add(q);
                    for (int j = 0; j < 12; j++)
                    {
                        q[j] = new Quadrost();
                    }
                }
                while (quadrost.Count > quadrosv.Count)
                {
                    qv = new Quadrosv[12];
                    quadrosv.Add(qv);
                    for (int j = 0; j < 12; j++)
                    {
                        qv[j] = new Quadrosv();
                    }
                }
                // When SV is the longest table, ST and ST2 each receive a block, which keeps them
                // equal to each other. Once these loops end, the index u below is valid in all
                // three tables.
                while (quadrosv.Count > quadrost.Count)
                {
                    q = new Quadrost[12];
                    q2 = new Quadrost2[12];
                    quadrost.Add(q);
                    quadrost2.Add(q2);
                    for (int j = 0; j < 12; j++)
                    {
                        q[j] = new Quadrost();
                        q2[j] = new Quadrost2();
                    }
                }

                // One D record per block index, combining block u of ST, ST2 and SV.
                for (int u = 0; u < quadrost.Count; u++)
                {
                    // The record number is u + idprog + 1. If the null group used two blocks, its
                    // records are 1 and 2, and the next estinto starts at 3.
                    intestarigo2016("D", azienda.CodiceFiscale, u + idprog + 1);
                    Quadrost quadrostriga;
                    Quadrost2 quadrost2riga;
                    Quadrosv quadrosvriga;
                    // operazioni di chiusura x estinto
                    string codfiscaleestinto = string.Empty;
                    // The fiscal code is looked up only for a real estinto. It stays empty for the
                    // null group, and an empty result also skips the row 1 fields below.
                    if (idestinto.HasValue)
                        codfiscaleestinto = provider.GetCodiceFiscaleEstinto(idestinto);
                    if (!string.IsNullOrEmpty(codfiscaleestinto))
                    {
                        infofloppy("ST", azienda.CodiceFiscale, u + idprog + 1, 1, 1, "CF", codfiscaleestinto); // codice fiscale del contribuente estinto
                        infofloppy("ST", azienda.CodiceFiscale, u + idprog + 1, 1, 2, "N1", eventieccezionali); // flag evento del contribuente estinto
                    }
                    // end operazioni di chiusura
                    for (int j = 0; j < 12; j++)
                    {
                        // ST entries take rows 2 to 13 of the ST module, since row 1 is kept for
                        // the estinto data.
                        quadrostriga = quadrost[u][j];
                        // The month-year field is written only when the month is non-zero. Month 3
                        // becomes "03", followed by the four-digit year.
                        if (quadrostriga.MeseRiferimento != 0)
                            infofloppy("ST", azienda.CodiceFiscale, u + idprog + 1, j + 2, 1, "N6", quadrostriga.MeseRiferimento.ToString("00") + quadrostriga.AnnoRiferimento.ToString("0000")); // meseanno di riferimento
                        infofloppy("ST", azienda.CodiceFiscale, u + idprog + 1, j + 2, 2, "VP", quadrostriga.RitenuteOperate); // ritenute operate
                        infofloppy("ST", azienda.CodiceFiscale, u + idprog + 1, j + 2, 6, "VP", quadrostriga.CreditiUtilizzati); // credito utilizzato in compensazione
                        infofloppy("ST", azienda.CodiceFiscale, u + idprog + 1, j + 2, 7, "VP", quadrostriga.ImportoVersato); // imposte versate
                        infofloppy("ST", azienda.CodiceFiscale, u + idprog + 1, j + 2, 8, "VP", quadrostriga.Interessi); // interessi e sanzioni
                        infofloppy("ST", azienda.CodiceFiscale, u + idprog + 1, j + 2, 9, "CB", quadrostriga.swRavvedimento); // flag ravvedimento
                        // For an estinto, each entry that has a tax code gets "K" added to its
                        // note. A null note becomes "K" and a note "A" becomes "AK". The change is
                        // made on the loaded object itself.
                        if (idestinto.HasValue && !string.IsNullOrEmpty(quadrostriga.CodiceTributo))
                            quadrostriga.Note = quadrostriga.Note == null ? "K" : quadrostriga.Note + "K";
                        if (!string.IsNullOrEmpty(quadrostriga.Note))
                            infofloppy("ST", azienda.CodiceFiscale, u + idprog + 1, j + 2, 10, "AN", quadrostriga.Note); // annotazioni
                        infofloppy("ST", azienda.CodiceFiscale, u + idprog + 1, j + 2, 11, "AN", quadrostriga.CodiceTributo);
                        infofloppy("ST", azienda.CodiceFiscale, u + idprog + 1, j + 2, 14, "DT", quadrostriga.DataVersamento);
                        infofloppy("ST", azienda.CodiceFiscale, u + idprog + 1, j + 2, 15, "AN", quadrostriga.NotaSospensioneCovid);
                        infofloppy("ST", azienda.CodiceFiscale, u + idprog + 1, j + 2, 16, "VP", quadrostriga.ImportoSospensioneCovid);
                    }

                    // ST2 entries go into the same ST module of the same record, at rows 14 to 25,
                    // so one record carries 24 ST rows.
                    for (int j = 0; j < 12; j++)
                    {
                        quadrost2riga = quadrost2[u][j];
                        if (quadrost2riga.MeseRiferimento != 0)
                            infofloppy("ST", azienda.CodiceFiscale, u + idprog + 1, j + 14, 1, "N6", quadrost2riga.MeseRiferimento.ToString("00") + quadrost2riga.AnnoRiferimento.ToString("0000")); // meseanno di riferimento
                        infofloppy("ST", azienda.CodiceFiscale, u + idprog + 1, j + 14, 2, "VP", quadrost2riga.TrattenuteEffettutate); // ritenute effettuate
                        infofloppy("ST", azienda.CodiceFiscale, u + idprog + 1, j + 14, 6, "VP", quadrost2riga.CreditiScomputo); // credito utilizzato in compensazione
                        infofloppy("ST", azienda.CodiceFiscale, u + idprog + 1, j + 14, 7, "VP", quadrost2riga.ImportoVersato); // imposte versate
                        infofloppy("ST", azienda.CodiceFiscale, u + idprog + 1, j + 14, 8, "VP", quadrost2riga.Interessi); // interessi e sanzioni
                        infofloppy("ST", azienda.CodiceFiscale, u + idprog + 1, j + 14, 9, "CB", quadrost2riga.swRavvedimento); // flag ravvedimento
                        if (idestinto.HasValue && !string.IsNullOrEmpty(quadrost2riga.CodiceTributo))
                            quadrost2riga.Note = quadrost2riga.Note == null ? "K" : quadrost2riga.Note + "K";
                        if (!string.IsNullOrEmpty(quadrost2riga.Note))
                            infofloppy("ST", azienda.CodiceFiscale, u + idprog + 1, j + 14, 10, "AN", quadrost2riga.Note); // annotazioni
                        infofloppy("ST", azienda.CodiceFiscale, u + idprog + 1, j + 14, 11, "AN", quadrost2riga.CodiceTributo); // codice tributo
                        // Column 13, the region code, is written only for ST2 entries.
                        infofloppy("ST", azienda.CodiceFiscale, u + idprog + 1, j + 14, 13, "N2", quadrost2riga.CodiceRegione); // codice regione
                        infofloppy("ST", azienda.CodiceFiscale, u + idprog + 1, j + 14, 14, "DT", quadrost2riga.DataVersamento); // data di versamento
                        infofloppy("ST", azienda.CodiceFiscale, u + idprog + 1, j + 14, 15, "AN", quadrost2riga.NotaSospensioneCovid);
                        infofloppy("ST", azienda.CodiceFiscale, u + idprog + 1, j + 14, 16, "VP", quadrost2riga.ImportoSospensioneCovid);
                    }

                    // The estinto's fiscal code and event flag go into SV row 1 only when the
                    // first SV entry of this block has a month. A block that holds only SV padding
                    // therefore gets no SV header.
                    quadrosvriga = quadrosv[u][0];
                    if (!string.IsNullOrEmpty(codfiscaleestinto) && quadrosvriga.MeseRiferimento != 0)
                    {
                        infofloppy("SV", azienda.CodiceFiscale, u + idprog + 1, 1, 1, "CF", codfiscaleestinto); // codice fiscale del contribuente estinto
                        infofloppy("SV", azienda.CodiceFiscale, u + idprog + 1, 1, 2, "N1", eventieccezionali); // flag evento del contribuente estinto
                    }
                    // SV entries take rows 2 to 13 of the SV module, with the same columns as ST,
                    // except that SV has no region code.
                    for (int j = 0; j < 12; j++)
                    {
                        quadrosvriga = quadrosv[u][j];
                        if (quadrosvriga.MeseRiferimento != 0)
                            infofloppy("SV", azienda.CodiceFiscale, u + idprog + 1, j + 2, 1, "N6", quadrosvriga.MeseRiferimento.ToString("00") + quadrosvriga.AnnoRiferimento.ToString("0000")); // meseanno di riferimento
                        infofloppy("SV", azienda.CodiceFiscale, u + idprog + 1, j + 2, 2, "VP", quadrosvriga.TrattenuteEffettutate); // ritenute effettuate
                        infofloppy("SV", azienda.CodiceFiscale, u + idprog + 1, j + 2, 6, "VP", quadrosvriga.CreditiScomputo); // credito utilizzato in compensazione
                        infofloppy("SV", azienda.CodiceFiscale, u + idprog + 1, j + 2, 7, "VP", quadrosvriga.ImportoVersato); // imposte versate
                        infofloppy("SV", azienda.CodiceFiscale, u + idprog + 1, j + 2, 8, "VP", quadrosvriga.Interessi); // interessi e sanzioni
                        infofloppy("SV", azienda.CodiceFiscale, u + idprog + 1, j + 2, 9, "CB", quadrosvriga.swRavvedimento); // flag ravvedimento
                        if (idestinto.HasValue && !string.IsNullOrEmpty(quadrosvriga.CodiceTributo))
                            quadrosvriga.Note = quadrosvriga.Note == null ? "K" : quadrosvriga.Note + "K";
                        if (!string.IsNullOrEmpty(quadrosvriga.Note))
                            infofloppy("SV", azienda.CodiceFiscale, u + idprog + 1, j + 2, 10, "AN", quadrosvriga.Note); // annotazioni
                        infofloppy("SV", azienda.CodiceFiscale, u + idprog + 1, j + 2, 11, "AN", quadrosvriga.CodiceTributo); // codice tributo
                        infofloppy("SV", azienda.CodiceFiscale, u + idprog + 1, j + 2, 14, "DT", quadrosvriga.DataVersamento); // data di versamento
                        infofloppy("SV", azienda.CodiceFiscale, u + idprog + 1, j + 2, 15, "AN", quadrosvriga.NotaSospensioneCovid);
                        infofloppy("SV", azienda.CodiceFiscale, u + idprog + 1, j + 2, 16, "VP", quadrosvriga.ImportoSospensioneCovid);
                    }

                    // i dati del quadro SX vengono inviati senza la distinzione dell'estinto
                    if (testatasx != null && !idestinto.HasValue)
                    {
                        // SX is written once: on the first record of the group without an estinto.
                        // Because null sorts first in the ascending order, this is record number
                        // 1. If every row belongs to an estinto, no null key exists and SX is
                        // never written.
                        if (u == 0)
                        {

                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 1, 1, "VP", testatasx.SX001001);
                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 1, 2, "VP", testatasx.SX001002);
                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 1, 3, "VP", testatasx.SX001003);
                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 1, 4, "VP", testatasx.SX001004);
                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 1, 5, "VP", testatasx.SX001005);
                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 1, 6, "VP", testatasx.SX001006);
                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 1, 7, "VP", testatasx.SX001007);

                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 2, 1, "VP", testatasx.SX002001);
                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 2, 2, "VP", testatasx.SX002002);

                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 3, 1, "VP", testatasx.SX003001);
                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 3, 2, "VP", testatasx.SX003002);
                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 3, 3, "VP", testatasx.SX003003);
                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 3, 4, "VP", testatasx.SX003004);
                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 3, 5, "VP", testatasx.SX003005);

                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 4, 1, "VP", testatasx.SX004001);
                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 4, 2, "VP", testatasx.SX004002);
                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 4, 3, "VP", testatasx.SX004003);
                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 4, 4, "VP", testatasx.SX004004);
                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 4, 5, "VP", testatasx.SX004005);
                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 4, 6, "VP", testatasx.SX004006);

                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 31, 1, "CB", testatasx.SX031001);
                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 31, 2, "CB", testatasx.SX031002);
                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 31, 3, "CB", testatasx.SX031003);

                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 32, 1, "VP", testatasx.SX032001);
                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 32, 2, "VP", testatasx.SX032002);
                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 33, 1, "VP", testatasx.SX033001);

                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 33, 2, "VP", testatasx.SX033002);
                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 35, 1, "VP", testatasx.SX035001);
                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 35, 2, "VP", testatasx.SX035002);
                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 35, 3, "VP", testatasx.SX035003);
                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 37, 1, "VP", testatasx.SX037001);
                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 37, 2, "VP", testatasx.SX037002);
                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 37, 3, "VP", testatasx.SX037003);
                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 37, 4, "VP", testatasx.SX037004);
                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 37, 6, "VP", testatasx.SX037006);

                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 47, 1, "VP", testatasx.SX047001);
                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 47, 4, "VP", testatasx.SX047004);
                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 47, 5, "VP", testatasx.SX047005);

                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 49, 1, "VP", testatasx.SX049001);
                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 49, 2, "VP", testatasx.SX049002);
                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 49, 3, "VP", testatasx.SX049003);
                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 49, 4, "VP", testatasx.SX049004);
                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 49, 5, "VP", testatasx.SX049005);
                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 49, 6, "VP", testatasx.SX049006);
                            infofloppy("SX", azienda.CodiceFiscale, u + idprog + 1, 49, 7, "VP", testatasx.SX049007);
                        }


                    }
                    // Writes the finished record, so each block index ends up as exactly one line
                    // in file770.
                    scrivirecord(file770, recorddati);

                }
                // Advances the numbering by the blocks this group used. After the balancing,
                // quadrost holds the same number of blocks as the other two tables.
                idprog += quadrost.Count;
            }
        }

        /// <summary>
        /// Writes the Z trailer record, which carries the totb, totd, toti and totj counters.
        /// </summary>
        private void ChiudiFileTelematico2024(StreamWriter file770)
        {
            // This replaces the shared recorddati, so any D record still unwritten would be lost.
            // That is why this call comes last.
            recorddati = new StringBuilder("Z");
            recorddati.Append(filler(14));
            // Each counter is padded to nine digits: a totd of 5 becomes "000000005".
            recorddati.Append(totb.ToString("000000000"));
            recorddati.Append(totd.ToString("000000000"));
            // Nine zeros stand in place of three three-digit counters, between totd and toti.
            recorddati.Append("000" + "000" + "000");
            recorddati.Append(toti.ToString("000000000"));
            recorddati.Append(totj.ToString("000000000"));
            scrivirecord(file770, recorddati);
        }
    }
}
