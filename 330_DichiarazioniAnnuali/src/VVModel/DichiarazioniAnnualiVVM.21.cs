/*
 * Writes the fixed-width records of a telematic declaration file. One method writes the D-module
 * records for a company's ST, SV and SX sections, grouping rows by estinto and splitting them into
 * modules of twelve rows each. Two helpers start a record header and write the closing Z record.
 * CreaFileCU2018 opens the output file, writes the A record, then for each selected company writes
 * a B record and, as needed, C, D and H records, and ends with the closing record. These methods
 * share the recorddati builder, the file770 writer, the tot counters and cfpercipiente, so a
 * record must be started before its fields are added and then written with scrivirecord.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Text;
using Libreria;
using DichiarazioniAnnuali.DataAccess;
using GestioneAnagrafica.Model;
using System.Windows;
using DichiarazioniAnnuali.Model;

namespace DichiarazioniAnnuali.VVModel;

public partial class DichiarazioniAnnualiVVM : ZENRELORModel
{
    /// <summary>
    /// Writes one D record per module, and module numbers rise across every estinto group. Each
    /// module holds up to 12 ST rows (record rows 2–13), 12 ST2 rows (rows 14–25) and 12 SV rows.
    /// SX data appears only in the first module of the agent's own group. The eventieccezionali
    /// parameter is reassigned inside the loop.
    /// </summary>
    private void FileTelematicoRigoD2017(Aziende azienda, StreamWriter file770, short? eventieccezionali)
    {
        // Each element of these lists is one module's page of 12 slots. They are rebuilt for each
        // estinto group.
        ObservableCollection<Quadrost[]> elencost = new ObservableCollection<Quadrost[]>();
        ObservableCollection<Quadrost2[]> elencost2 = new ObservableCollection<Quadrost2[]>();
        ObservableCollection<Quadrosv[]> elencosv = new ObservableCollection<Quadrosv[]>();

        ObservableCollection<Quadrost> quadrost = new ObservableCollection<Quadrost>();
        ObservableCollection<Quadrost2> quadrost2 = new ObservableCollection<Quadrost2>();
        ObservableCollection<Quadrosv> quadrosv = new ObservableCollection<Quadrosv>();
        // The SX header is read once per company and is not split by estinto.
        Testatasx quadrosx = provider.GetQuadroSX(azienda.Id, AnnoRedditi);

        StringaStampa = "Caricamento dati quadro ST/SV/SX..." + azienda.RagionprineVane;
        quadrost = provider.GetElencoST(azienda.Id, AnnoRedditi);
        quadrost2 = provider.GetElencoST2(azienda.Id, AnnoRedditi);
        quadrosv = provider.GetElencoSV(azienda.Id, annoredditi);
        // Group keys come from the distinct IdEstinto values of the ST and ST2 rows, and the ST2
        // values are merged in without duplicates. SV rows are only picked up when their IdEstinto
        // matches one of these keys.
        ObservableCollection<int?> idestinti = new ObservableCollection<int?>(quadrost.Select(x => x.IdEstinto).Distinct());
        foreach (int? idestinto in quadrost2.Select(x => x.IdEstinto).Distinct())
        {
            if (!idestinti.Contains(idestinto)) idestinti.Add(idestinto);
        }

        // Running count of modules already written for earlier groups, used as the offset for
        // module numbers.
        int _modulo = 0;
        // Each idestinto gets bridator own run of modules. The null key sorts first, so the agent's own
        // rows come before the rows of each estinto. _modulo carries the count forward so module
        // numbers keep rising across all groups.
        foreach (int? idestinto in idestinti.OrderBy(x => x))
        {
            // Slot index inside the current 12-element page. It is reused by all three chunking
            // passes and reset to 0 before each one.
            int contatore = 0;
            ObservableCollection<Quadrost> qt = new ObservableCollection<Quadrost>(quadrost.Where(x => x.IdEstinto == idestinto));
            ObservableCollection<Quadrost2> qt2 = new ObservableCollection<Quadrost2>(quadrost2.Where(x => x.IdEstinto == idestinto));
            ObservableCollection<Quadrosv> qv = new ObservableCollection<Quadrosv>(quadrosv.Where(x => x.IdEstinto == idestinto));
            elencost = new ObservableCollection<Quadrost[]>();
            elencost2 = new ObservableCollection<Quadrost2[]>();
            elencosv = new ObservableCollection<Quadrosv[]>();
            // Pages are arrays of 12. For example, 15 ST rows give a first page holding rows 0–11
            // and a second page holding rows 12–14 plus 9 blank entries.
            Quadrost[] lq = new Quadrost[12];
            Quadrost2[] lq2;
            Quadrosv[] lqv;
            for (int i = 0; i < qt.Count; i++)
            {
                lq[contatore] = qt[i];

                // The slot just filled was the 12th, so the page is closed and a fresh one begins.
                if (contatore == 11)
                {
                    elencost.Add(lq);
                    lq = new Quadrost[12];
                    contatore = 0;
                }
                else
                    contatore++;
            }

            // The last page is added before it is padded. This works because the list holds a
            // reference to the same array, so the padding below still lands in the added page.
            // With no rows at all, this adds one page of 12 blanks.
            elencost.Add(lq);

            // Blank entries fill the unused slots so that later reads never see null. The write
            // loops stop at the first entry whose MeseRiferimento is 0.
            while (contatore < 12)
            {
                lq[contatore] = new Quadrost();
                contatore++;
            }


            contatore = 0;

            lq2 = new Quadrost2[12];
            for (int i = 0; i < qt2.Count; i++)
            {
                lq2[contatore] = qt2[i];

                if (contatore == 11)
                {
                    elencost2.Add(lq2);
                    lq2 = new Quadrost2[12];
                    contatore = 0;
                }
                else
                    contatore++;
            }

            elencost2.Add(lq2);

            while (contatore < 12)
            {
                lq2[contatore] = new Quadrost2();
                contatore++;
            }

            contatore = 0;

            lqv = new Quadrosv[12];
            for (int i = 0; i < qv.Count; i++)
            {
                lqv[contatore] = qv[i];

                if (contatore == 11)
                {
                    elencosv.Add(lqv);
                    lqv = new Quadrosv[12];
                    contatore = 0;
                }
                else
                    contatore++;
            }

            elencosv.Add(lqv);

            while (contatore < 12)
            {
                lqv[contatore] = new Quadrosv();
                contatore++;
            }

            // These four loops make the ST, ST2 and SV page lists the same length. The first two
            // make ST and ST2 equal, the third makes SV at least as long, and the fourth grows ST
            // and ST2 together when SV is longer. The write loop below indexes all three lists
            // with the same i, so it relies on this.
            while (elencost.Count > elencost2.Count)
            {
                lq2 = new Quadrost2[12];
                elencost2.Add(lq2);
                for (int i = 0; i < 12; i++)
                {
                    lq2[i] = new Quadrost2();
                }
            }

            while (elencost2.Count > elencost.Count)
            {
                lq = new Quadrost[12];
                elencost.Add(lq);
                for (int i = 0; i < 12; i++)
                {
                    lq[i] = new Quadrost();
                }
            }

            while (elencost.Count > elencosv.Count)
            {
                lqv = new Quadrosv[12];
                elencosv.Add(lqv);
                for (int i = 0; i < 12; i++)
                {
                    lqv[i] = new Quadrosv();
                }
            }

            while (elencosv.Count > elencost.Count)
            {
                lq = new Quadrost[12];
                lq2 = new Quadrost2[12];
                elencost.Add(lq);
                elencost2.Add(lq2);
                for (int i = 0; i < 12; i++)
                {
                    lq[i] = new Quadrost();
                    lq2[i] = new Quadrost2();
                }
            }


            // One pass per module: start the record, add the ST, ST2, SV and, when they apply, SX
            // fields, then write the record.
            for (int i = 0; i < elencost.Count; i++)
            {
                // The module number is i + _modulo + 1. For example, if the first group produced 2
                // modules, the second group's first module is 0 + 2 + 1 = 3.
                intestarigo2016("D", azienda.CodiceFiscale, i + _modulo + 1);
                Quadrost qs;
                Quadrost2 qs2;
                Quadrosv qsv;
                string codicefiscaleestinto = string.Empty;
                // Only estinto groups look up a tax code. The parameter is then overwritten with 6
                // and keeps that value for the rest of the call. Because the null key is handled
                // first, the agent's own modules still use the caller's value.
                if (idestinto != null)
                {
                    codicefiscaleestinto = provider.GetCodiceFiscaleEstinto(idestinto);
                    eventieccezionali = 6;
                }

                // Row 1 of the ST section carries the estinto's tax code and the event field. It
                // is written on every module of an estinto group, even when the module has no ST
                // rows.
                if (!string.IsNullOrEmpty(codicefiscaleestinto))
                {
                    infofloppy("ST", azienda.CodiceFiscale, i + _modulo + 1, 1, 1, "CF", codicefiscaleestinto);
                    infofloppy("ST", azienda.CodiceFiscale, i + _modulo + 1, 1, 2, "N1", eventieccezionali);
                }

                // Every data row advances the record row: l + 2 for the first ST list and l + 14
                // for ST2. The row value is combined with the field number and a format code such
                // as VP, CB, AN or DT.
                for (int l = 0; l < 12; l++)
                {
                    qs = elencost[i][l];
                    // The first empty slot ends the section. Blank padding is never written, and
                    // neither is any real row that follows a row with month 0.
                    if (qs.MeseRiferimento == 0) break;
                    // The period field is the month padded to two digits followed by the
                    // four-digit year. For example, month 3 of 2017 becomes "032017".
                    infofloppy("ST", azienda.CodiceFiscale, i + _modulo + 1, l + 2, 1, "N6",
                        qs.MeseRiferimento.ToString("00") + qs.AnnoRiferimento.ToString("0000"));
                    infofloppy("ST", azienda.CodiceFiscale, i + _modulo + 1, l + 2, 2, "VP", qs.RitenuteOperate);
                    infofloppy("ST", azienda.CodiceFiscale, i + _modulo + 1, l + 2, 6, "VP", qs.CreditiUtilizzati);
                    infofloppy("ST", azienda.CodiceFiscale, i + _modulo + 1, l + 2, 7, "VP", qs.ImportoVersato);
                    infofloppy("ST", azienda.CodiceFiscale, i + _modulo + 1, l + 2, 8, "VP", qs.Interessi);
                    infofloppy("ST", azienda.CodiceFiscale, i + _modulo + 1, l + 2, 9, "CB", qs.swRavvedimento);
                    // Estinto rows get a trailing "K" added to their Note. This changes the loaded
                    // row object itself, not a copy.
                    if (idestinto != null) qs.Note = qs.Note == null ? "K" : qs.Note + "K";
                    if (!string.IsNullOrEmpty(qs.Note))
                        infofloppy("ST", azienda.CodiceFiscale, i + _modulo + 1, l + 2, 10, "AN", qs.Note);
                    infofloppy("ST", azienda.CodiceFiscale, i + _modulo + 1, l + 2, 11, "AN", qs.CodiceTributo);
                    infofloppy("ST", azienda.CodiceFiscale, i + _modulo + 1, l + 2, 14, "DT", qs.DataVersamento);
                }


                // Same layout as the ST pass, shifted to rows 14–25. It adds field 13 with the
                // region code.
                for (int l = 0; l < 12; l++)
                {
                    qs2 = elencost2[i][l];
                    if (qs2.MeseRiferimento == 0) break;
                    infofloppy("ST", azienda.CodiceFiscale, i + _modulo + 1, l + 14, 1, "N6",
                        qs2.MeseRiferimento.ToString("00") + qs2.AnnoRiferimento.ToString("0000"));
                    infofloppy("ST", azienda.CodiceFiscale, i + _modulo + 1, l + 14, 2, "VP", qs2.TrattenuteEffettutate);
                    infofloppy("ST", azienda.CodiceFiscale, i + _modulo + 1, l + 14, 6, "VP", qs2.CreditiScomputo);
                    infofloppy("ST", azienda.CodiceFiscale, i + _modulo + 1, l + 14, 7, "VP", qs2.ImportoVersato);
                    infofloppy("ST", azienda.CodiceFiscale, i + _modulo + 1, l + 14, 8, "VP", qs2.Interessi);
                    infofloppy("ST", azienda.CodiceFiscale, i + _modulo + 1, l + 14, 9, "CB", qs2.swRavvedimento);
                    if (idestinto != null) qs2.Note = qs2.Note == null ? "K" : qs2.Note + "K";
                    if (!string.IsNullOrEmpty(qs2.Note))
                        infofloppy("ST", azienda.CodiceFiscale, i + _modulo + 1, l + 14, 10, "AN", qs2.Note);
                    infofloppy("ST", azienda.CodiceFiscale, i + _modulo + 1, l + 14, 11, "AN", qs2.CodiceTributo);
                    infofloppy("ST", azienda.CodiceFiscale, i + _modulo + 1, l + 14, 13, "N2", qs2.CodiceRegione);
                    infofloppy("ST", azienda.CodiceFiscale, i + _modulo + 1, l + 14, 14, "DT", qs2.DataVersamento);
                }

                // The SV header row is written only when the module really contains SV data,
                // checked through the month of its first slot. This differs from the ST header,
                // which is written regardless.
                qsv = elencosv[i][0];
                if (!string.IsNullOrEmpty(codicefiscaleestinto) && qsv.MeseRiferimento != 0)
                {
                    infofloppy("SV", azienda.CodiceFiscale, i + _modulo + 1, 1, 1, "CF", codicefiscaleestinto);
                    infofloppy("SV", azienda.CodiceFiscale, i + _modulo + 1, 1, 2, "N1", eventieccezionali);
                }

                for (int l = 0; l < 12; l++)
                {
                    qsv = elencosv[i][l];
                    if (qsv.MeseRiferimento == 0) break;
                    infofloppy("SV", azienda.CodiceFiscale, i + _modulo + 1, l + 2, 1, "N6",
                        qsv.MeseRiferimento.ToString("00") + qsv.AnnoRiferimento.ToString("0000"));
                    infofloppy("SV", azienda.CodiceFiscale, i + _modulo + 1, l + 2, 2, "VP", qsv.TrattenuteEffettutate);
                    infofloppy("SV", azienda.CodiceFiscale, i + _modulo + 1, l + 2, 6, "VP", qsv.CreditiScomputo);
                    infofloppy("SV", azienda.CodiceFiscale, i + _modulo + 1, l + 2, 7, "VP", qsv.ImportoVersato);
                    infofloppy("SV", azienda.CodiceFiscale, i + _modulo + 1, l + 2, 8, "VP", qsv.Interessi);
                    infofloppy("SV", azienda.CodiceFiscale, i + _modulo + 1, l + 2, 9, "CB", qsv.swRavvedimento);
                    if (idestinto != null) qsv.Note = qsv.Note == null ? "K" : qsv.Note + "K";
                    if (!string.IsNullOrEmpty(qsv.Note))
                        infofloppy("SV", azienda.CodiceFiscale, i + _modulo + 1, l + 2, 10, "AN", qsv.Note);
                    infofloppy("SV", azienda.CodiceFiscale, i + _modulo + 1, l + 2, 11, "AN", qsv.CodiceTributo);
                    infofloppy("SV", azienda.CodiceFiscale, i + _modulo + 1, l + 2, 14, "DT", qsv.DataVersamento);
                }

                // SX fields belong only to the agent's own group, never to an estinto. They are
                // written only on i == 0, so they appear once, in module 1, because that group is
                // the first one processed. If there is no null group, no SX data is written.
                if (quadrosx != null && idestinto == null)
                {
                    if (i == 0)
                    {
                        infofloppy("SX", azienda.CodiceFiscale, i + _modulo + 1, 1, 1, "VP", quadrosx.SX001001);
                        infofloppy("SX", azienda.CodiceFiscale, i + _modulo + 1, 1, 2, "VP", quadrosx.SX001002);
                        infofloppy("SX", azienda.CodiceFiscale, i + _modulo + 1, 1, 3, "VP", quadrosx.SX001003);
                        infofloppy("SX", azienda.CodiceFiscale, i + _modulo + 1, 1, 5, "VP", quadrosx.SX001005);
                        infofloppy("SX", azienda.CodiceFiscale, i + _modulo + 1, 1, 6, "VP", quadrosx.SX001006);
                        infofloppy("SX", azienda.CodiceFiscale, i + _modulo + 1, 1, 7, "VP", quadrosx.SX001007);
                        infofloppy("SX", azienda.CodiceFiscale, i + _modulo + 1, 1, 8, "VP", quadrosx.SX001008);
                        infofloppy("SX", azienda.CodiceFiscale, i + _modulo + 1, 1, 9, "VP", quadrosx.SX001009);
                        infofloppy("SX", azienda.CodiceFiscale, i + _modulo + 1, 4, 2, "VP", quadrosx.SX004002);
                        infofloppy("SX", azienda.CodiceFiscale, i + _modulo + 1, 4, 3, "VP", quadrosx.SX004003);
                        infofloppy("SX", azienda.CodiceFiscale, i + _modulo + 1, 4, 4, "VP", quadrosx.SX004004);
                        infofloppy("SX", azienda.CodiceFiscale, i + _modulo + 1, 4, 5, "VP", quadrosx.SX004005);
                        infofloppy("SX", azienda.CodiceFiscale, i + _modulo + 1, 4, 6, "VP", quadrosx.SX004006);
                        infofloppy("SX", azienda.CodiceFiscale, i + _modulo + 1, 4, 7, "VP", quadrosx.SX004007);
                        infofloppy("SX", azienda.CodiceFiscale, i + _modulo + 1, 31, 1, "CB", quadrosx.SX031001);
                        infofloppy("SX", azienda.CodiceFiscale, i + _modulo + 1, 31, 2, "CB", quadrosx.SX031002);
                        infofloppy("SX", azienda.CodiceFiscale, i + _modulo + 1, 31, 3, "CB", quadrosx.SX031003);
                        infofloppy("SX", azienda.CodiceFiscale, i + _modulo + 1, 32, 1, "VP", quadrosx.SX032001);
                        infofloppy("SX", azienda.CodiceFiscale, i + _modulo + 1, 32, 2, "VP", quadrosx.SX032002);
                        infofloppy("SX", azienda.CodiceFiscale, i + _modulo + 1, 33, 1, "VP", quadrosx.SX033001);
                        infofloppy("SX", azienda.CodiceFiscale, i + _modulo + 1, 33, 2, "VP", quadrosx.SX033002);
                        infofloppy("SX", azienda.CodiceFiscale, i + _modulo + 1, 35, 1, "VP", quadrosx.SX035001);
                        infofloppy("SX", azienda.CodiceFiscale, i + _modulo + 1, 35, 2, "VP", quadrosx.SX035002);
                        infofloppy("SX", azienda.CodiceFiscale, i + _modulo + 1, 35, 3, "VP", quadrosx.SX035003);
                        infofloppy("SX", azienda.CodiceFiscale, i + _modulo + 1, 37, 1, "VP", quadrosx.SX037001);
                        infofloppy("SX", azienda.CodiceFiscale, i + _modulo + 1, 37, 2, "VP", quadrosx.SX037002);
                        infofloppy("SX", azienda.CodiceFiscale, i + _modulo + 1, 37, 3, "VP", quadrosx.SX037003);
                        infofloppy("SX", azienda.CodiceFiscale, i + _modulo + 1, 37, 4, "VP", quadrosx.SX037004);
                        infofloppy("SX", azienda.CodiceFiscale, i + _modulo + 1, 37, 5, "VP", quadrosx.SX037005);
                        infofloppy("SX", azienda.CodiceFiscale, i + _modulo + 1, 37, 6, "VP", quadrosx.SX037006);
                        infofloppy("SX", azienda.CodiceFiscale, i + _modulo + 1, 40, 1, "VP", quadrosx.SX040001);
                        infofloppy("SX", azienda.CodiceFiscale, i + _modulo + 1, 40, 2, "VP", quadrosx.SX040002);
                        infofloppy("SX", azienda.CodiceFiscale, i + _modulo + 1, 40, 3, "VP", quadrosx.SX040003);
                        infofloppy("SX", azienda.CodiceFiscale, i + _modulo + 1, 47, 1, "VP", quadrosx.SX047001);
                        infofloppy("SX", azienda.CodiceFiscale, i + _modulo + 1, 47, 2, "VP", quadrosx.SX047002);
                        infofloppy("SX", azienda.CodiceFiscale, i + _modulo + 1, 47, 3, "VP", quadrosx.SX047003);
                        infofloppy("SX", azienda.CodiceFiscale, i + _modulo + 1, 47, 4, "VP", quadrosx.SX047004);
                        infofloppy("SX", azienda.CodiceFiscale, i + _modulo + 1, 47, 5, "VP", quadrosx.SX047005);
                    }
                }

                // Writes the record built since the header call above.
                scrivirecord(file770, recorddati);
            }

            // Carries this group's page count forward, so the next group continues the module
            // sequence.
            _modulo += elencost.Count;
        }
    }

    /// <summary>
    /// Resets the shared recorddati and writes the fixed header. The layout is: type (1 character),
    /// company tax code padded to 16, module number in 8 digits, 48 filler characters in three
    /// blocks, and the software's tax code padded to 16. That makes 89 characters.
    /// </summary>
    private void intestarigo2017(string tiporecord, string cfazienda, int modulo)
    {
        recorddati = new StringBuilder();
        recorddati.Append(tiporecord);
        recorddati.Append(cfazienda.PadRight(16));
        // Module 3 becomes "00000003".
        recorddati.Append(modulo.ToString("00000000"));
        recorddati.Append(filler(4));
        recorddati.Append(filler(24));
        recorddati.Append(filler(20));
        recorddati.Append(InfoGlobali.CodiceFiscaleZENRELOR.PadRight(16));
    }

    /// <summary>
    /// The closing Z record has a type letter, 14 filler characters, and then five 9-digit
    /// counters. The first, second and fourth counters come from totb, totd and toti, which must be
    /// filled in by the record writers before this call. The third and fifth counters are always
    /// zero.
    /// </summary>
    private void ChiudiFileTelematico2017(StreamWriter file770)
    {
        recorddati = new StringBuilder("Z");
        recorddati.Append(filler(14));
        recorddati.Append(totb.ToString("000000000"));
        recorddati.Append(totd.ToString("000000000"));
        recorddati.Append("000000000");
        recorddati.Append(toti.ToString("000000000"));
        recorddati.Append("000000000");
        scrivirecord(file770, recorddati);
    }

    /// <summary>
    /// Builds a complete CU file for the selected companies. When idld or idla is not null the file
    /// is a correction of the kind chosen in TipoRettificaCU, and the lists supply the certificate
    /// counts. When both are null it is an ordinary file, and the counts come from each company's
    /// cover page.
    /// </summary>
    public void CreaFileCU2018(ObservableCollection<InfoCud> idld, ObservableCollection<InfoCud> idla)
    {
        ObservableCollection<Aziende> aziendeStampa = new ObservableCollection<Aziende>(AziendeFile);

        // Picking a single company narrows the full list down to that one.
        if (AziendaFile != null)
            aziendeStampa = new ObservableCollection<Aziende>(aziendeStampa.Where(x => x.Id == AziendaFile.Id));

        // A saved selection replaces any earlier filter. The selected ids are looked up in
        // AziendeFile in the selection's order, and ids with no match are skipped.
        if (SelezioneAnagraficaFile != null)
        {
            aziendeStampa = new ObservableCollection<Aziende>();

            foreach (int idazienda in SelezioneAnagraficaFile.SelezioniAnagraficheDettaglio)
            {
                Aziende az = AziendeFile.FirstOrDefault(x => x.Id == idazienda);
                if (az != null)
                    aziendeStampa.Add(az);
            }
        }


        // The file-name stem uses the last two digits of the income year plus one. For example,
        // 2017 gives "17", which becomes 18, so the stem is "CUR18".
        string nomeFile = "CUR" + (int.Parse(AnnoRedditi.ToString().Substring(2)) + 1).ToString();

        int? codicesede = AziendaFile == null ? null : (int?)AziendaFile.Codice;
        string destinazioneCU = null;
        // Passing either list switches to a correction. The label defaults to INTEGRAZIONE and
        // becomes ANNULLAMENTO for code "A" or SOSTITUZIONE for code "S".
        if (idla != null || idld != null)
        {
            destinazioneCU = "INTEGRAZIONE";
            if (TipoRettificaCU.Codice == "A") destinazioneCU = "ANNULLAMENTO";
            if (TipoRettificaCU.Codice == "S") destinazioneCU = "SOSTITUZIONE";
        }

        // A saved selection's description always overrides the correction label in the file name.
        if (SelezioneAnagraficaFile != null) destinazioneCU = SelezioneAnagraficaFile.Descrizione;
        nomefile = Entratel.NomeFileTelematici(nomeFile, codicesede, AnnoRedditi + 1, null, null, destinazioneCU);

        // Opens the shared writer that every record writer called below appends to. It is closed
        // only at the end of this method.
        file770 = new StreamWriter(nomefile);

        totb = 0;
        totd = 0; //totale dati da indicare nel recod Z del file telematico
        tote = 0; //totale dati da indicare nel recod Z del file telematico
        totf = 0; //totale dati da indicare nel recod Z del file telematico
        totg = 0; //totale dati da indicare nel recod Z del file telematico
        toth = 0; //totale dati da indicare nel recod Z del file telematico
        toti = 0; //totale dati da indicare nel recod Z del file telematico
        totj = 0; //totale dati da indicare nel recod Z del file telematico
        totc = 0;

        // The A record starts with the type, 14 filler characters and the file-name stem. It then
        // adds the supplier's type and a 16-character tax code, followed by 483 filler characters
        // and 8 spaces.
        StringBuilder recordA = new StringBuilder("A" + filler(14) + nomeFile);

        // The supplier is the configured supplier studio when there is one. Otherwise the current
        // studio is used.
        if (StudioFornitore != null)
        {
            recordA.Append(StudioFornitore.TipoFornitore);
            recordA.Append(StudioFornitore.CodiceFiscale.PadRight(16));
        }
        else
        {
            recordA.Append(StudioCorrente.TipoFornitore);
            recordA.Append(StudioCorrente.CodiceFiscale.PadRight(16));
        }

        recordA.Append(filler(483));
        recordA.Append("        ");

        scrivirecord(file770, recordA);

        // Companies are processed in order of name. Each one yields at most one B record followed
        // by its C, D and H records.
        foreach (Aziende aziendastampa in aziendeStampa.OrderBy(x => x.RagionprineVane))
        {
            StringaStampa = "Creazione record di testata del volume";

            FrontespizioCU ditte = provider.GetFrontespizioCU(aziendastampa.Id, AnnoRedditi);

            // Companies with no certificates of either kind produce no records at all.
            if (FunzioniNumeriche.IsNullOrZero(ditte.NumeroLA) && FunzioniNumeriche.IsNullOrZero(ditte.NumeroLD))
                continue;

            StringBuilder errori = new StringBuilder();

            // A company that fails the pre-check is reported to the user and skipped. The writer
            // is flushed, so the records already written for earlier companies reach the file.
            if (provider.CanCreateFile(aziendastampa.Id, out errori) == false)
            {
                MessageBox.Show(errori.ToString());
                file770.Flush();
                continue;
            }

            AziendaStampa azienda = provider.GetDatiAnagraficiAzienda(aziendastampa.Id, annoredditi);

            StringaStampa = "Creazione record tipo B " + aziendastampa.RagionprineVane;

            // An empty string takes the place of a missing tax code, because PadRight on null
            // would throw.
            if (aziendastampa.CodiceFiscale == null) aziendastampa.CodiceFiscale = string.Empty;

            StringBuilder recordB = new StringBuilder("B" + aziendastampa.CodiceFiscale.PadRight(16));


            // After the type and the company's 16-character tax code, the B record holds a fixed
            // counter of 1, 48 filler characters, the software's tax code and one blank.
            recordB.Append("00000001");
            recordB.Append(filler(48));
            recordB.Append(InfoGlobali.CodiceFiscaleZENRELOR.PadRight(16));
            recordB.Append(" ");

            // These two flags mark annulment ("A") and substitution ("S"). Both are "0" for an
            // ordinary file.
            recordB.Append(idla != null || idld != null ? (TipoRettificaCU.Codice == "A" ? "1" : "0") : "0");
            recordB.Append(idla != null || idld != null ? (TipoRettificaCU.Codice == "S" ? "1" : "0") : "0");
            recordB.Append(provider.DatiAnagraficiAziendaCU2017(aziendastampa.Id, AnnoRedditi,
                ditte.EventiEccezionali));

            recordB.Append(string.Empty.PadRight(19));

            // In a correction the count is the number of entries passed, with a null list counted
            // as 0. For example, 3 in idld and a null idla give "00000003". In an ordinary file
            // the count is NumeroLD plus NumeroLA from the cover page.
            int numerocertificazioni = idla != null || idld != null
                ? (idld != null ? idld.Count : 0) + (idla != null ? idla.Count : 0)
                : FunzioniNumeriche.ToInt(ditte.NumeroLD) + FunzioniNumeriche.ToInt(ditte.NumeroLA);

            recordB.Append(numerocertificazioni.ToString("00000000"));

            // The CT flag is forced to "0" in corrections other than code "R". In every other case
            // it follows swCT.
            recordB.Append((idld != null || idla != null) && TipoRettificaCU.Codice != "R" ? "0" :
                ditte.swCT.GetValueOrDefault() ? "1" : "0");
            recordB.Append("1");


            recordB.Append(ditte.CodiceFiscaleIntermediario.PadRight(16));

            // A missing commitment value is written as "0". A missing commitment date is written
            // as eight zeros, and a present date as ddMMyyyy.
            if (ditte.ImpegnoATrasmettere != null)
                recordB.Append(ditte.ImpegnoATrasmettere.Value.ToString("0"));
            else
                recordB.Append("0");

            if (ditte.DataImpegno != null)
                recordB.Append(ditte.DataImpegno.Value.ToString("ddMMyyyy"));
            else
                recordB.Append("00000000");

            recordB.Append(ditte.swFirmaIntermediario.GetValueOrDefault() ? "1" : "0");


            scrivirecord(file770, recordB);

            // This uses the same rule as the CT flag above, so C records are present exactly when
            // the B record says so.
            if (ditte.swCT.GetValueOrDefault() && ((idld == null && idla == null) || TipoRettificaCU.Codice == "R"))
            {
                StringaStampa = "Creazione record di tipo C del volume " + aziendastampa.RagionprineVane;

                FileTelematicoCT(ditte, file770);
            }

            // D and H records depend on the cover-page counts, even in a correction. A null count
            // compares as false, so it writes nothing.
            if (ditte.NumeroLD > 0)
            {
                StringaStampa = "Creazione record di tipo D del volume " + aziendastampa.RagionprineVane;
                // The shared percipient code is cleared before each writer runs, so it does not
                // carry over from the previous company or section.
                cfpercipiente = string.Empty;
                FileTelematicoCULD2018(aziendastampa, file770, ditte.DataFirmaSostituto, idld);
            }

            if (ditte.NumeroLA > 0)
            {
                StringaStampa = "Creazione record di tipo H del volume " + aziendastampa.RagionprineVane;
                cfpercipiente = string.Empty;
                FileTelematicoCULA2018(aziendastampa, file770, ditte.DataFirmaSostituto, idla);
            }

            // Flushes after each company, so the output is pushed to the file one company at a
            // time.
            file770.Flush();
        }

        // The closing record is written after all companies, using the totals gathered by the
        // record writers. The writer is then flushed and closed.
        ChiudiFileTelematicoCU(file770);
        file770.Flush();
        file770.Close();
    }
}
