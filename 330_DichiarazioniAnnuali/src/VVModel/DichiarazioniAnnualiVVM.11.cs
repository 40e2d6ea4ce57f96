/*
 * Writes the SV, ST and SX sections of one company's annual declaration to the StreamWriter it is
 * given. Each method loads the company's rows for AnnoRedditi through provider and splits them
 * into blocks that fit one record: 12 entries for SV and for each ST list, and 24 detail rows for
 * SX. For every block it calls intestarigo with a progressive number, then infofloppy once per
 * field with row, column and a format code, then scrivirecord with recorddati. SV and ST also
 * group rows by IdEstinto and put that party's tax code and a year-based code on row 1 of each
 * record. The progressive continues across groups inside a method and starts again at 1 in each
 * method.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using GestioneAnagrafica.Model;
using ControlliTelematici;
using DichiarazioniAnnuali.DataAccess;
using System.Collections.ObjectModel;
using System.IO;
using Libreria;
using DichiarazioniAnnuali.Model;
using Newtonsoft.Json;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        /// <summary>
        /// Emits the SV records ("D" header) for the company. Each IdEstinto group is cut into
        /// blocks of 12 entries, and each block becomes one record. Entries fill rows 2 to 13, and
        /// row 1 holds the extinct party's data when the group has one.
        /// </summary>
        private void FileTelematicoSV(Aziende azienda, StreamWriter file770)
        {
            ObservableCollection<Quadrosv> elencoaziende = new ObservableCollection<Quadrosv>();

            // StringaStampa holds the progress text for the step that is about to run.
            StringaStampa = "Caricamento dati quadro SV...";

            elencoaziende = provider.GetElencoSV(azienda.Id, AnnoRedditi);

            // Each distinct IdEstinto, including null, becomes bridator own group of records. Groups
            // appear in the order the provider returned them.
            ObservableCollection<int?> elencoidestinti = new ObservableCollection<int?>(
                elencoaziende.Select(x => x.IdEstinto).Distinct());

            // Progressives written so far by earlier IdEstinto groups, so numbering never restarts
            // between groups. Example: if the first group needs 2 records and the second needs 1,
            // they get progressives 1, 2 and 3.
            int rigabase = 0;

            foreach (int? idestinto in elencoidestinti)
            {
                ObservableCollection<Quadrosv> elencoquadriperazienda = new ObservableCollection<Quadrosv>(
                    elencoaziende.Where(x => x.IdEstinto == idestinto));

                ObservableCollection<Quadrosv[]> elencoquartetti = new ObservableCollection<Quadrosv[]>();

                // quarto counts completed blocks and drives the end-of-block test below. posizione
                // is the next free slot in the current 12-entry array.
                int quarto = 0;
                int posizione = 0;

                Quadrosv[] quartetto = new Quadrosv[12];

                for (int cont2 = 0; cont2 < elencoquadriperazienda.Count; cont2++)
                {
                    quartetto[posizione] = elencoquadriperazienda[cont2];

                    // The block closes on indices 11, 23, 35 and so on. With 14 rows, rows 0 to 11
                    // fill the first block, and rows 12 and 13 land in slots 0 and 1 of the next
                    // one.
                    if (cont2 == 11 + 12 * (quarto))
                    {
                        elencoquartetti.Add(quartetto);

                        quartetto = new Quadrosv[12];
                        posizione = 0;
                        quarto++;
                    }
                    else
                        posizione++;
                }

                // The last, partly filled block is added before bridator padding. Arrays are reference
                // types, so the padding below still reaches the block already in the list. If the
                // row count is a multiple of 12, including zero, this block holds only blank
                // entries.
                elencoquartetti.Add(quartetto);

                // Only the slots after the last real entry are filled with new Quadrosv objects,
                // so every slot of the final block is non-null when the write loop reads
                // MeseRiferimento.
                while (posizione < 12)
                {
                    quartetto[posizione] = new Quadrosv();
                    posizione++;
                }

                // One record per block, numbered cont + rigabase + 1.
                for (int cont = 0; cont < elencoquartetti.Count; cont++)
                {


                    quartetto = elencoquartetti[cont];

                    intestarigo("D", azienda.CodiceFiscale, cont + rigabase + 1);

                    string CodFiscaleestinto = string.Empty;

                    string causaliva = string.Empty;

                    // The null group, which has no extinct party, skips this lookup. Its records
                    // carry no row-1 fields. The code depends on the year: below 2013 it is "7",
                    // exactly 2013 it is "4", and later years get "8".
                    if (idestinto.HasValue)
                    {
                        
                        CodFiscaleestinto = provider.GetCodiceFiscaleEstinto(idestinto);

                        if (AnnoRedditi < 2013)
                            causaliva = "7";
                        else if (annoredditi == 2013)
                            causaliva = "4";
                        else
                            causaliva = "8";



                    }

                    // If the provider returns an empty tax code, neither row-1 field is written,
                    // not even the code computed above.
                    if (!string.IsNullOrEmpty(CodFiscaleestinto))
                    {
                        infofloppy("SV", azienda.CodiceFiscale, cont + rigabase + 1, 1, 1, "CF", CodFiscaleestinto);

                        infofloppy("SV", azienda.CodiceFiscale, cont + rigabase + 1, 1, 2, "N1", causaliva);
                    }

                    // Slot cont2 maps to row cont2 + 2, so slots 0 to 11 land on rows 2 to 13,
                    // below the row-1 header fields.
                    for (int cont2 = 0; cont2 < 12; cont2++)
                    {
                        // Writing stops at the first entry whose MeseRiferimento is 0. No later
                        // slot of the block is written.
                        if (quartetto[cont2].MeseRiferimento == 0)
                        {
                            break;
                        }

                        // Month and year join into one six-character value: the month padded to
                        // two digits, then the year padded to four. Columns 3 and 13 are not
                        // written in SV.
                        infofloppy("SV", azienda.CodiceFiscale, cont + rigabase + 1, cont2 + 1 + 1, 1, "N6", quartetto[cont2].MeseRiferimento.ToString("00") + quartetto[cont2].AnnoRiferimento.ToString("0000"));
                        infofloppy("SV", azienda.CodiceFiscale, cont + rigabase + 1, cont2 + 1 + 1, 2, "VP", quartetto[cont2].TrattenuteEffettutate);
                        infofloppy("SV", azienda.CodiceFiscale, cont + rigabase + 1, cont2 + 1 + 1, 4, "VP", quartetto[cont2].ImportiScomputo);
                        infofloppy("SV", azienda.CodiceFiscale, cont + rigabase + 1, cont2 + 1 + 1, 5, "VP", quartetto[cont2].VersamentiEccesso);
                        infofloppy("SV", azienda.CodiceFiscale, cont + rigabase + 1, cont2 + 1 + 1, 6, "VP", quartetto[cont2].CreditiScomputo);
                        infofloppy("SV", azienda.CodiceFiscale, cont + rigabase + 1, cont2 + 1 + 1, 7, "VP", quartetto[cont2].ImportoVersato);
                        infofloppy("SV", azienda.CodiceFiscale, cont + rigabase + 1, cont2 + 1 + 1, 8, "VP", quartetto[cont2].Interessi);
                        infofloppy("SV", azienda.CodiceFiscale, cont + rigabase + 1, cont2 + 1 + 1, 9, "CB", quartetto[cont2].swRavvedimento);
                        // The Note column is written only when it has text. Every other column is
                        // passed to infofloppy whatever its value.
                        if(!string.IsNullOrEmpty(quartetto[cont2].Note))
                            infofloppy("SV", azienda.CodiceFiscale, cont + rigabase + 1, cont2 + 1 + 1, 10, "AN", quartetto[cont2].Note);
                        infofloppy("SV", azienda.CodiceFiscale, cont + rigabase + 1, cont2 + 1 + 1, 11, "AN", quartetto[cont2].CodiceTributo);
                        infofloppy("SV", azienda.CodiceFiscale, cont + rigabase + 1, cont2 + 1 + 1, 12, "CB", quartetto[cont2].swTesoreria);
                        infofloppy("SV", azienda.CodiceFiscale, cont + rigabase + 1, cont2 + 1 + 1, 14, "DT", quartetto[cont2].DataVersamento);
                        
                    }//scrivo 12 MENSILITA'
                    // recorddati is not passed to intestarigo or infofloppy, so it is state of the
                    // class. The fields of one block must be set before this call, and the next
                    // block's intestarigo comes only after it.
                    scrivirecord(file770, recorddati);

                    //chiudo il blocco della ditta e passo alla nuova
                }

                // Advance by the number of blocks in this group, the trailing block included, so
                // the next group continues the numbering.
                rigabase += elencoquartetti.Count;
            }//passo alla nuova tranche tranche in base all'azienda
            
        }

        /// <summary>
        /// Emits the ST records ("E" header) for the company from two lists, Quadrost and
        /// Quadrost2. Each list is chunked into 12-entry blocks per IdEstinto group, and the two
        /// block lists are evened out so that each record pairs block cont of both. The first list
        /// fills rows 2 to 13 and the second fills rows 14 to 25.
        /// </summary>
        private void FileTelematicoST(Aziende azienda, StreamWriter file770)
        {
            // These block lists are declared once and cleared at the start of each IdEstinto
            // group, so blocks never carry over between groups.
            ObservableCollection<Quadrost[]> elencoquartettit = new ObservableCollection<Quadrost[]>();
            ObservableCollection<Quadrost2[]> elencoquartettit2 = new ObservableCollection<Quadrost2[]>();

            ObservableCollection<Quadrost> elencoaziendeT = new ObservableCollection<Quadrost>();
            ObservableCollection<Quadrost2> elencoaziendeT2 = new ObservableCollection<Quadrost2>();

            // The status text also carries the company's RagionprineVane.
            StringaStampa = "Caricamento dati quadro ST..."+azienda.RagionprineVane;

            elencoaziendeT = provider.GetElencoST(azienda.Id, AnnoRedditi);

            elencoaziendeT2 = provider.GetElencoST2(azienda.Id, AnnoRedditi);

            // The group keys are the union of the IdEstinto values from both lists. A group found
            // only in the second list still gets records, with a first list that is all blank.
            ObservableCollection<int?> elencoidestinti = new ObservableCollection<int?>(
                elencoaziendeT.Select(x => x.IdEstinto).Distinct());

            foreach (int? idestinto2 in elencoaziendeT2.Select(x => x.IdEstinto).Distinct())
            {
                if (!elencoidestinti.Contains(idestinto2))
                    elencoidestinti.Add(idestinto2);
            }


            int rigabase = 0;

            // Groups are processed in ascending IdEstinto, and OrderBy puts the null group first.
            // SV instead keeps the provider's order.
            foreach (int? idestinto in elencoidestinti.OrderBy(x => x))
            {
                int posizione = 0;

                elencoquartettit.Clear();
                elencoquartettit2.Clear();

                ObservableCollection<Quadrost> elencoquadriperazienda = new ObservableCollection<Quadrost>(
                elencoaziendeT.Where(x => x.IdEstinto == idestinto));

                ObservableCollection<Quadrost2> elencoquadriperazienda2 = new ObservableCollection<Quadrost2>(
                elencoaziendeT2.Where(x => x.IdEstinto == idestinto));

                Quadrost[] quartetto = new Quadrost[12];
                Quadrost2[] quartetto2;

                // Same chunking as SV. Here the block closes when slot 11 is filled rather than
                // through a block counter.
                for (int cont2 = 0; cont2 < elencoquadriperazienda.Count; cont2++)
                {
                    quartetto[posizione] = elencoquadriperazienda[cont2];
                    if (posizione == 11)
                    {
                        elencoquartettit.Add(quartetto);
                        quartetto = new Quadrost[12];
                        posizione = 0;
                    }
                    else
                        posizione++;
                }

                // The trailing block is added before its empty slots are filled. Because the array
                // is the same object, the filling below reaches the stored block.
                elencoquartettit.Add(quartetto);
                while (posizione < 12)
                {
                    quartetto[posizione] = new Quadrost();
                    posizione++;
                }

                // Each list is chunked on bridator own, so position is reset before the second one.
                posizione = 0;
                // The second list is cut into its own blocks the same way, starting from an empty
                // array.
                quartetto2 = new Quadrost2[12];

                for (int cont2 = 0; cont2 < elencoquadriperazienda2.Count; cont2++)
                {
                    quartetto2[posizione] = elencoquadriperazienda2[cont2];

                    if (posizione == 11)
                    {
                        elencoquartettit2.Add(quartetto2);

                        quartetto2 = new Quadrost2[12];

                        posizione = 0;
                    }
                    else
                    {
                        posizione++;
                    }
                }

                elencoquartettit2.Add(quartetto2);

                while (posizione < 12)
                {
                    quartetto2[posizione] = new Quadrost2();
                    posizione++;
                }

                // Blank blocks are appended to the shorter list until both lists hold the same
                // count. Example: with 5 ST rows and 15 ST2 rows, the first list has 1 block and
                // the second has 2. One all-blank Quadrost block is then added, and the group
                // yields 2 records.
                while (elencoquartettit.Count > elencoquartettit2.Count)
                {
                    quartetto2 = new Quadrost2[12];

                    elencoquartettit2.Add(quartetto2);

                    for (int cont4 = 0; cont4 < 12; cont4++)
                    {
                        quartetto2[cont4] = new Quadrost2();
                    }
                }

                // This is the mirror case, where the second list is shorter. At most one of these
                // two loops adds anything.
                while (elencoquartettit2.Count > elencoquartettit.Count)
                {
                    quartetto = new Quadrost[12];

                    elencoquartettit.Add(quartetto);

                    for (int cont3 = 0; cont3 < 12; cont3++)
                    {
                        quartetto[cont3] = new Quadrost();
                    }
                }

                // After evening out, elencoquartettit.Count is the record count for this group,
                // and index cont is valid in both lists.
                for (int cont = 0; cont < elencoquartettit.Count; cont++)
                {
                    intestarigo("E", azienda.CodiceFiscale, cont + rigabase + 1);

                    Quadrost q;
                    Quadrost2 q2;

                    string CodFiscaleestinto = string.Empty;

                    string causaliva = string.Empty;

                    // The null group gets no extinct-party fields. The year rule for the code is
                    // the same as in SV.
                    if (idestinto.HasValue)
                    {
                           
                        CodFiscaleestinto = provider.GetCodiceFiscaleEstinto(idestinto);

                        if (AnnoRedditi < 2013)
                            causaliva = "7";
                        else if (annoredditi == 2013)
                            causaliva = "4";
                        else
                            causaliva = "8";



                    }
                    if (!string.IsNullOrEmpty(CodFiscaleestinto))
                    {
                        infofloppy("ST", azienda.CodiceFiscale, cont + rigabase + 1, 1, 1, "CF", CodFiscaleestinto);

                        infofloppy("ST", azienda.CodiceFiscale, cont + rigabase + 1, 1, 2, "N1", causaliva);
                    }
                    // First-list entries go to rows cont2 + 2, which are rows 2 to 13. Writing
                    // stops at the first entry with MeseRiferimento 0.
                    for (int cont2 = 0; cont2 < 12; cont2++)
                    {
                        q = elencoquartettit[cont][cont2];
                        if (q.MeseRiferimento == 0)
                        {
                            break;
                        }

                        infofloppy("ST", azienda.CodiceFiscale, cont + rigabase + 1, cont2 + 1 + 1, 1, "N6", q.MeseRiferimento.ToString("00") + q.AnnoRiferimento.ToString("0000"));
                        infofloppy("ST", azienda.CodiceFiscale, cont + rigabase + 1, cont2 + 1 + 1, 2, "VP", q.RitenuteOperate);
                        infofloppy("ST", azienda.CodiceFiscale, cont + rigabase + 1, cont2 + 1 + 1, 3, "VP", q.CreditiRecuperati);
                        infofloppy("ST", azienda.CodiceFiscale, cont + rigabase + 1, cont2 + 1 + 1, 4, "VP", q.ImportiScomputo);
                        infofloppy("ST", azienda.CodiceFiscale, cont + rigabase + 1, cont2 + 1 + 1, 5, "VP", q.VersamentiInEccesso);
                        infofloppy("ST", azienda.CodiceFiscale, cont + rigabase + 1, cont2 + 1 + 1, 6, "VP", q.CreditiUtilizzati);
                        infofloppy("ST", azienda.CodiceFiscale, cont + rigabase + 1, cont2 + 1 + 1, 7, "VP", q.ImportoVersato);
                        infofloppy("ST", azienda.CodiceFiscale, cont + rigabase + 1, cont2 + 1 + 1, 8, "VP", q.Interessi);
                        infofloppy("ST", azienda.CodiceFiscale, cont + rigabase + 1, cont2 + 1 + 1, 9, "CB", q.swRavvedimento);
                        if(!string.IsNullOrEmpty(q.Note))
                            infofloppy("ST", azienda.CodiceFiscale, cont + rigabase + 1, cont2 + 1 + 1, 10, "AN", q.Note);
                        infofloppy("ST", azienda.CodiceFiscale, cont + rigabase + 1, cont2 + 1 + 1, 11, "AN", q.CodiceTributo);
                        infofloppy("ST", azienda.CodiceFiscale, cont + rigabase + 1, cont2 + 1 + 1, 12, "CB", q.swTesoreria);
                        infofloppy("ST", azienda.CodiceFiscale, cont + rigabase + 1, cont2 + 1 + 1, 14, "DT", q.DataVersamento);

                    }//scrivo 12 MENSILITA'

                    // Second-list slot cont3 maps to row cont3 + 14, so slots 0 to 11 land on rows
                    // 14 to 25, right after the first list's rows. This loop also stops at the
                    // first MeseRiferimento of 0, independently of the first loop.
                    for (int cont3 = 0; cont3 < 12; cont3++)
                    {
                        q2 = elencoquartettit2[cont][cont3];
                        if (q2.MeseRiferimento == 0)
                        {
                            break;
                        }

                        infofloppy("ST", azienda.CodiceFiscale, cont + rigabase + 1, cont3 + 14, 1, "N6", q2.MeseRiferimento.ToString("00") + q2.AnnoRiferimento.ToString("0000"));
                        infofloppy("ST", azienda.CodiceFiscale, cont + rigabase + 1, cont3 + 14, 2, "VP", q2.TrattenuteEffettutate);
                        infofloppy("ST", azienda.CodiceFiscale, cont + rigabase + 1, cont3 + 14, 4, "VP", q2.ImportiScomputo);
                        infofloppy("ST", azienda.CodiceFiscale, cont + rigabase + 1, cont3 + 14, 5, "VP", q2.VersamentiEccesso);
                        infofloppy("ST", azienda.CodiceFiscale, cont + rigabase + 1, cont3 + 14, 6, "VP", q2.CreditiScomputo);
                        infofloppy("ST", azienda.CodiceFiscale, cont + rigabase + 1, cont3 + 14, 7, "VP", q2.ImportoVersato);
                        infofloppy("ST", azienda.CodiceFiscale, cont + rigabase + 1, cont3 + 14, 8, "VP", q2.Interessi);
                        infofloppy("ST", azienda.CodiceFiscale, cont + rigabase + 1, cont3 + 14, 9, "CB", q2.swRavvedimento);
                        if(!string.IsNullOrEmpty(q2.Note))
                            infofloppy("ST", azienda.CodiceFiscale, cont + rigabase + 1, cont3 + 14, 10, "AN", q2.Note);
                        infofloppy("ST", azienda.CodiceFiscale, cont + rigabase + 1, cont3 + 14, 11, "AN", q2.CodiceTributo);
                        infofloppy("ST", azienda.CodiceFiscale, cont + rigabase + 1, cont3 + 14, 12, "CB", q2.swTesoreria);
                        // Column 13 (CodiceRegione) is written only for the second list. Column 3
                        // is not written here.
                        infofloppy("ST", azienda.CodiceFiscale, cont + rigabase + 1, cont3 + 14, 13, "N2", q2.CodiceRegione);
                        infofloppy("ST", azienda.CodiceFiscale, cont + rigabase + 1, cont3 + 14, 14, "DT", q2.DataVersamento);

                    }//scrivo 12 MENSILITA'

                    // One record holds up to 12 entries from each list, and both sets of rows are
                    // written before it is flushed.
                    scrivirecord(file770, recorddati);

                    //chiudo il blocco della ditta e passo alla nuova
                }
             
                // Numbering continues from the evened-out block count of this group.
                rigabase += elencoquartettit.Count;
            }
        }

        /// <summary>
        /// Emits the SX records ("F" header). One header row from GetQuadroSX plus its detail rows
        /// are split so that each record holds at most 24 details on rows 7 to 30. Only the first
        /// record uses the loaded header, and extra records use a new Testatasx for their header
        /// fields.
        /// </summary>
        private void FileTelematicoSX(Aziende azienda, StreamWriter file770)
        {
            Testatasx testa = provider.GetQuadroSX(azienda.Id, AnnoRedditi);

            // With no SX header for the company and year, a message box is shown and nothing is
            // written, not even for detail rows.
            if (testa == null)
            {
                MessageBox.Show("Barratura del quadro sx nel frontespizio ed assenza del quadro stesso",
                    InfoGlobali.TitoloMessaggio);
                return;
            }

            // elencoquadri and elencodettaglitotale grow together, one entry each per record, so
            // index progr - 1 pairs a header with its detail group.
            List<Testatasx> elencoquadri = new List<Testatasx>();

            elencoquadri.Add(testa);

            StringaStampa = "Caricamento dati quadro SX...";

            ObservableCollection<Dettagliosx> elencodettagli = new ObservableCollection<Dettagliosx>();

            List<ObservableCollection<Dettagliosx>> elencodettaglitotale = new List<ObservableCollection<Dettagliosx>>();
            
            ObservableCollection<Dettagliosx> dettaglioQuadro = new ObservableCollection<Dettagliosx>();

            // The first detail group exists before any detail is read. With no detail rows at all,
            // one record is still written, holding only the header fields.
            elencodettaglitotale.Add(dettaglioQuadro);

            int posizione = 0;

            elencodettagli = provider.GetRighiSX(testa.Id);

            // Details are sorted by Colonna1 before splitting, so each record holds a contiguous
            // slice of that order.
            foreach (Dettagliosx x in elencodettagli.OrderBy(x => x.Colonna1))
            {
                // A new group opens only when a 25th row arrives, because the check runs before
                // the add. Example: 50 rows give groups of 24, 24 and 2, which are 3 records with
                // progressives 1 to 3. Exactly 24 rows give a single record.
                if (posizione == 24)
                {
                    dettaglioQuadro = new ObservableCollection<Dettagliosx>();
                    // An extra record gets a blank Testatasx, so bridator header fields are written
                    // from default values. Only the first record carries the real totals.
                    elencoquadri.Add(new Testatasx());
                    elencodettaglitotale.Add(dettaglioQuadro);
                    posizione = 0;
                }
                dettaglioQuadro.Add(x);
                posizione++;
            }

            // progr is both the record progressive and, minus one, the index into the two parallel
            // lists.
            int progr = 1;

            foreach (Testatasx quadro in elencoquadri)
            {
                intestarigo("F", azienda.CodiceFiscale, progr);

                // Rows 1, 4, 5 and 6 take header values whose property names follow the row and
                // column. For an added record these are whatever a new Testatasx holds.
                infofloppy("SX", azienda.CodiceFiscale, progr, 1, 1, "VP", quadro.SX001001);
                infofloppy("SX", azienda.CodiceFiscale, progr, 1, 2, "VP", quadro.SX001002);
                infofloppy("SX", azienda.CodiceFiscale, progr, 1, 3, "VP", quadro.SX001003);
                infofloppy("SX", azienda.CodiceFiscale, progr, 1, 4, "VP", quadro.SX001004);
                infofloppy("SX", azienda.CodiceFiscale, progr, 1, 5, "VP", quadro.SX001005);

                infofloppy("SX", azienda.CodiceFiscale, progr, 4, 2, "VP", quadro.SX004002);
                infofloppy("SX", azienda.CodiceFiscale, progr, 4, 3, "VP", quadro.SX004003);
                infofloppy("SX", azienda.CodiceFiscale, progr, 4, 4, "VP", quadro.SX004004);
                infofloppy("SX", azienda.CodiceFiscale, progr, 4, 5, "VP", quadro.SX004005);
                infofloppy("SX", azienda.CodiceFiscale, progr, 4, 6, "VP", quadro.SX004006);
                infofloppy("SX", azienda.CodiceFiscale, progr, 4, 7, "VP", quadro.SX004007);

                infofloppy("SX", azienda.CodiceFiscale, progr, 5, 2, "VP", quadro.SX005002);
                infofloppy("SX", azienda.CodiceFiscale, progr, 5, 3, "VP", quadro.SX005003);
                infofloppy("SX", azienda.CodiceFiscale, progr, 5, 4, "VP", quadro.SX005004);
                infofloppy("SX", azienda.CodiceFiscale, progr, 5, 5, "VP", quadro.SX005005);
                infofloppy("SX", azienda.CodiceFiscale, progr, 5, 6, "VP", quadro.SX005006);
                infofloppy("SX", azienda.CodiceFiscale, progr, 5, 7, "VP", quadro.SX005007);

                infofloppy("SX", azienda.CodiceFiscale, progr, 6, 2, "VP", quadro.SX006002);
                infofloppy("SX", azienda.CodiceFiscale, progr, 6, 3, "VP", quadro.SX006003);
                infofloppy("SX", azienda.CodiceFiscale, progr, 6, 4, "VP", quadro.SX006004);
                infofloppy("SX", azienda.CodiceFiscale, progr, 6, 5, "VP", quadro.SX006005);
                infofloppy("SX", azienda.CodiceFiscale, progr, 6, 6, "VP", quadro.SX006006);
                infofloppy("SX", azienda.CodiceFiscale, progr, 6, 7, "VP", quadro.SX006007);

                // posiz counts details within this record only. The group holds at most 24 rows,
                // so 7 + posiz stays between 7 and 30.
                int posiz = 0;

                //Quadro SX: inizio dei vari beni da rigo 7 a 30
                foreach (Dettagliosx bene in elencodettaglitotale[progr - 1].OrderBy(x => x.Colonna1))
                {
                    // Colonna1, the sort key, goes out with format "AN". The other six columns go
                    // out with "VP".
                    infofloppy("SX", azienda.CodiceFiscale, progr, 7 + posiz, 1, "AN", bene.Colonna1);
                    infofloppy("SX", azienda.CodiceFiscale, progr, 7 + posiz, 2, "VP", bene.Colonna2);
                    infofloppy("SX", azienda.CodiceFiscale, progr, 7 + posiz, 3, "VP", bene.Colonna3);
                    infofloppy("SX", azienda.CodiceFiscale, progr, 7 + posiz, 4, "VP", bene.Colonna4);
                    infofloppy("SX", azienda.CodiceFiscale, progr, 7 + posiz, 5, "VP", bene.Colonna5);
                    infofloppy("SX", azienda.CodiceFiscale, progr, 7 + posiz, 6, "VP", bene.Colonna6);
                    infofloppy("SX", azienda.CodiceFiscale, progr, 7 + posiz, 7, "VP", bene.Colonna7);
                    posiz++;
                }

                // Rows 31 to 40 come from the record's header again after the details.
                infofloppy("SX", azienda.CodiceFiscale, progr, 31, 1, "CB", quadro.SX031001);
                infofloppy("SX", azienda.CodiceFiscale, progr, 31, 2, "CB", quadro.SX031002);
                infofloppy("SX", azienda.CodiceFiscale, progr, 31, 3, "CB", quadro.SX031003);

                infofloppy("SX", azienda.CodiceFiscale, progr, 32, 1, "VP", quadro.SX032001);
                infofloppy("SX", azienda.CodiceFiscale, progr, 32, 2, "VP", quadro.SX032002);

                infofloppy("SX", azienda.CodiceFiscale, progr, 33, 1, "VP", quadro.SX033001);
                infofloppy("SX", azienda.CodiceFiscale, progr, 33, 2, "VP", quadro.SX033002);

                infofloppy("SX", azienda.CodiceFiscale, progr, 35, 1, "VP", quadro.SX035001);
                infofloppy("SX", azienda.CodiceFiscale, progr, 35, 2, "VP", quadro.SX035002);
                infofloppy("SX", azienda.CodiceFiscale, progr, 35, 3, "VP", quadro.SX035003);

                infofloppy("SX", azienda.CodiceFiscale, progr, 37, 1, "VP", quadro.SX037001);
                infofloppy("SX", azienda.CodiceFiscale, progr, 37, 2, "VP", quadro.SX037002);
                infofloppy("SX", azienda.CodiceFiscale, progr, 37, 3, "VP", quadro.SX037003);
                infofloppy("SX", azienda.CodiceFiscale, progr, 37, 4, "VP", quadro.SX037004);
                infofloppy("SX", azienda.CodiceFiscale, progr, 37, 5, "VP", quadro.SX037005);
                infofloppy("SX", azienda.CodiceFiscale, progr, 37, 6, "VP", quadro.SX037006);

                infofloppy("SX", azienda.CodiceFiscale, progr, 38, 1, "VP", quadro.SX038001);
                infofloppy("SX", azienda.CodiceFiscale, progr, 38, 2, "VP", quadro.SX038002);

                infofloppy("SX", azienda.CodiceFiscale, progr, 39, 1, "VP", quadro.SX039001);
                infofloppy("SX", azienda.CodiceFiscale, progr, 39, 2, "VP", quadro.SX039002);

                infofloppy("SX", azienda.CodiceFiscale, progr, 40, 2, "VP", quadro.SX040001);
                infofloppy("SX", azienda.CodiceFiscale, progr, 40, 3, "VP", quadro.SX040002);

                // Row 47 is written only when annoredditi equals AnnoAttuale. Other years leave it
                // out.
                if (annoredditi == AnnoAttuale)
                {
                    infofloppy("SX", azienda.CodiceFiscale, progr, 47, 1, "VP", quadro.SX047001);
                    infofloppy("SX", azienda.CodiceFiscale, progr, 47, 2, "VP", quadro.SX047002);
                    infofloppy("SX", azienda.CodiceFiscale, progr, 47, 3, "VP", quadro.SX047003);
                }

                // The record is flushed after all header and detail fields for this progr are set.
                scrivirecord(file770, recorddati);

                // The next loop pass reads the next header and, through progr - 1, the matching
                // detail group.
                progr++;
            }

        }
    }
}
