/*
 * Writes the D records of the 770 telematic file for the ST, SV and SX sections, and the closing Z
 * record. FileTelematicoRigoD2021 loads one company's rows for the year and groups them by
 * IdEstinto. It cuts each group into modules of twelve rows per section. For each module it starts
 * a record with intestarigo2016, passes every field to infofloppy, and writes the shared
 * recorddati buffer through scrivirecord. intestarigo2021 rebuilds that same buffer with a fixed
 * header. ChiudiFileTelematico2021 writes a final Z record from the totb, totd, toti and totj
 * counters, so it belongs after every data record.
 */
using System.IO;
using System.Linq;
using System.Windows.Controls;
using System.Collections.ObjectModel;
using System.Data;
using System.Xml.Serialization;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.Enumeratori;
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Converter;

using GestioneAnagrafica.BusinessLogic;
using System;
using System.Windows;
using Point = System.Windows.Point;

using System.Text;
using Libreria;
using LibreriaPaghe;
using System.Windows.Xps.Packaging;
using System.Windows.Threading;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.DataAccess;
using System.Data.SqlClient;
using Controlli;

using ModalitaRiscossione = DichiarazioniAnnuali.Enumeratori.ModalitaRiscossione;
using ModalitaProgress = DichiarazioniAnnuali.Enumeratori.ModalitaProgress;
using LibreriaWS;
using Microsoft.EntityFrameworkCore;
using DichiarazioniAnnuali.Migrations;
using static LibreriaWS.StampaPosizioneContributiva;
using ControlliTelematici;
using System.Windows.Interop;
using static DichiarazioniAnnuali.Enumeratori.Enumeratori;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        #region Creazione file telematico 2021 per quadri ST,SV e SX e D
        /// <summary>
        /// Emits one D record per module, with module numbers that run on from one IdEstinto group
        /// to the next. eventieccezionali is a value parameter. Overwriting it below changes only
        /// this call's copy, and the new value stays in place for every later group.
        /// </summary>
        private void FileTelematicoRigoD2021(Aziende azienda, StreamWriter file770, short? eventieccezionali)
        {
            // These four collections are replaced at the start of each group, so the values
            // created here are never read. The SX list is never used.
            ObservableCollection<Quadrost[]> elencorigostcompleto = new ObservableCollection<Quadrost[]>();
            ObservableCollection<Quadrost2[]> elencorigost2completo = new ObservableCollection<Quadrost2[]>();
            ObservableCollection<Quadrosv[]> elencorigosvcompleto = new ObservableCollection<Quadrosv[]>();
            ObservableCollection<Dettagliosx[]> elencorigosxcompleto = new ObservableCollection<Dettagliosx[]>();

            ObservableCollection<Quadrost> elencost = new ObservableCollection<Quadrost>();
            ObservableCollection<Quadrost2> elencost2 = new ObservableCollection<Quadrost2>();
            ObservableCollection<Quadrosv> elencosv = new ObservableCollection<Quadrosv>();
            // quadrosx may be null. When it is, no SX fields are written for any module.
            Testatasx quadrosx = provider.GetQuadroSX(azienda.Id, AnnoRedditi);
            // Progress text only. It has no effect on the file content.
            StringaStampa = "Caricamento dati quadro ST/SV/SX..." + azienda.RagionprineVane;
            elencost = provider.GetElencoST(azienda.Id, AnnoRedditi);
            elencost2 = provider.GetElencoST2(azienda.Id, AnnoRedditi);
            elencosv = provider.GetElencoSV(azienda.Id, annoredditi);
        
            // The group keys come only from ST and ST2. SV rows are written only under an
            // IdEstinto already present in one of those two lists. Distinct plus the Contains
            // check keeps each key once, null included.
            ObservableCollection<int?> elencoidestinti = new ObservableCollection<int?>(elencost.Select(x => x.IdEstinto).Distinct());
            foreach (int? idestinto in elencost2.Select(x => x.IdEstinto).Distinct())
            {
                if (!elencoidestinti.Contains(idestinto)) elencoidestinti.Add(idestinto);
            }
            // This holds the count of modules already written for earlier groups. Module numbers
            // therefore never repeat across groups.
            int progressivo = 0;
            // OrderBy on int? puts null first. The company's own rows, those without an estinto,
            // are written first, starting at module 1. Groups for absorbed companies follow in
            // ascending id order.
            foreach (int? idestinto in elencoidestinti.OrderBy(x=>x))
            {
                // contatore is the next free slot in the current 12-slot array. It is reset before
                // each of the three sections.
                int contatore = 0;
                ObservableCollection<Quadrost> elencostfiltrato = new ObservableCollection<Quadrost>(elencost.Where(x => x.IdEstinto == idestinto));
                ObservableCollection<Quadrost2> elencost2filtrato = new ObservableCollection<Quadrost2>(elencost2.Where(x => x.IdEstinto == idestinto));
                ObservableCollection<Quadrosv> elencosvfiltrato = new ObservableCollection<Quadrosv>(elencosv.Where(x => x.IdEstinto == idestinto));
                elencorigostcompleto = new ObservableCollection<Quadrost[]>();
                elencorigost2completo = new ObservableCollection<Quadrost2[]>();
                elencorigosvcompleto = new ObservableCollection<Quadrosv[]>();
                // ST rows are cut into arrays of twelve. Each array later becomes the ST rows of
                // one module.
                Quadrost[] arriga = new Quadrost[12];
                for (int i = 0; i < elencostfiltrato.Count; i++)
                {
                    arriga[contatore] = elencostfiltrato[i];
        
                    // When the twelfth slot has just been filled, the array is stored and a fresh
                    // one is started.
                    if (contatore == 11)
                    {
                        elencorigostcompleto.Add(arriga);
                        arriga = new Quadrost[12];
                        contatore = 0;
                    }
                    else
                        contatore++;
                }
                // The last array is stored before its empty slots are filled. It is the same
                // object, so the padding below still lands in the stored array. Worked example: 14
                // rows give one full array, then a second with 2 rows and 10 blanks. 0 rows give
                // one all-blank array. 12 rows give one full array plus one all-blank array.
                elencorigostcompleto.Add(arriga);
                // This fills slots contatore through 11 with new objects, so no slot is left null.
                // The write loops can then read every index without null checks.
                while (contatore < 12)
                {
                    arriga[contatore] = new Quadrost();
                    contatore++;
                }
        
                contatore = 0;
                // ST2 is chunked the same way as ST. Its arrays become the second block of ST rows
                // in each module.
                Quadrost2[] arriga2 = new Quadrost2[12];
                for (int i = 0; i < elencost2filtrato.Count; i++)
                {
                    arriga2[contatore] = elencost2filtrato[i];
        
                    if (contatore == 11)
                    {
                        elencorigost2completo.Add(arriga2);
                        arriga2 = new Quadrost2[12];
                        contatore = 0;
                    }
                    else
                        contatore++;
                }
                elencorigost2completo.Add(arriga2);
                while (contatore < 12)
                {
                    arriga2[contatore] = new Quadrost2();
                    contatore++;
                }
        
                contatore = 0;
                // SV is chunked the same way. Its arrays become the SV rows of each module.
                Quadrosv[] arrigav = new Quadrosv[12];
                for (int i = 0; i < elencosvfiltrato.Count; i++)
                {
                    arrigav[contatore] = elencosvfiltrato[i];
        
                    if (contatore == 11)
                    {
                        elencorigosvcompleto.Add(arrigav);
                        arrigav = new Quadrosv[12];
                        contatore = 0;
                    }
                    else
                        contatore++;
                }
                elencorigosvcompleto.Add(arrigav);
                while (contatore < 12)
                {
                    arrigav[contatore] = new Quadrosv();
                    contatore++;
                }
        
                // The ST and ST2 lists must have equal length, because the write loop indexes all
                // three by the same module number. The shorter list is grown with all-blank
                // arrays. The modulo local in these loops is not read.
                while (elencorigostcompleto.Count > elencorigost2completo.Count)
                {
                    int modulo = elencorigost2completo.Count + 1;
                    arriga2 = new Quadrost2[12];
                    elencorigost2completo.Add(arriga2);
                    for (int i = 0; i < 12; i++)
                    {
                        arriga2[i] = new Quadrost2();
                    }
                }
                // This is the reverse case. ST2 has more modules, so blank ST arrays are added
                // until the counts match.
                while (elencorigost2completo.Count > elencorigostcompleto.Count)
                {
                    int modulo = elencorigostcompleto.Count + 1;
                    arriga = new Quadrost[12];
                    elencorigostcompleto.Add(arriga);
                    for (int i = 0; i < 12; i++)
                    {
                        arriga[i] = new Quadrost();
                    }
                }
                // ST and ST2 are equal by now. SV is grown to the same count with blank arrays.
                while (elencorigostcompleto.Count > elencorigosvcompleto.Count)
                {
                    int modulo = elencorigosvcompleto.Count + 1;
                    arrigav = new Quadrosv[12];
                    elencorigosvcompleto.Add(arrigav);
                    for (int i = 0; i < 12; i++)
                    {
                        arrigav[i] = new Quadrosv();
                    }
                }
                // When SV has more modules, ST and ST2 are grown together. That keeps all three
                // lists at the same length. Worked example: 1 ST, 1 ST2 and 3 SV modules become 3
                // of each.
                while (elencorigosvcompleto.Count > elencorigostcompleto.Count)
                {
                    int modulo = elencorigostcompleto.Count + 1;
                    arriga = new Quadrost[12];
                    arriga2 = new Quadrost2[12];
                    elencorigostcompleto.Add(arriga);
                    elencorigost2completo.Add(arriga2);
                    for (int i = 0; i < 12; i++)
                    {
                        arriga[i] = new Quadrost();
                        arriga2[i] = new Quadrost2();
                    }
                }
                // Each module index produces exactly one record. elencorigostcompleto.Count is
                // also the number of modules this group adds to progressivo.
                for (int modulo = 0; modulo < elencorigostcompleto.Count; modulo++)
                {
                    // The module number is the position within the group plus all earlier groups'
                    // modules, counted from 1. Worked example: with progressivo at 3, a group's
                    // modules 0 and 1 are numbered 4 and 5.
                    intestarigo2016("D", azienda.CodiceFiscale, modulo + progressivo + 1);
                    Quadrost qst;
                    Quadrost2 qst2;
                    Quadrosv qsv;
                    string codicefiscaleestinto = string.Empty;
                    // The estinto's fiscal code is looked up again for every module of the group.
                    // Once the group is known to be an absorbed company, eventieccezionali is
                    // forced to 15.
                    if (idestinto != null)
                    {
                        codicefiscaleestinto = provider.GetCodiceFiscaleEstinto(idestinto);
                        eventieccezionali = 15;

                    }
                    // The ST header fields, row 1 with the fiscal code and the event code, are
                    // sent only when a fiscal code was found. The company's own group never has
                    // them.
                    if (!string.IsNullOrEmpty(codicefiscaleestinto))
                    {
                        infofloppy("ST", azienda.CodiceFiscale, modulo + progressivo + 1, 1, 1, "CF", codicefiscaleestinto);
                        infofloppy("ST", azienda.CodiceFiscale, modulo + progressivo + 1, 1, 2, "N1", eventieccezionali);
                    }
                    // ST rows go to rows 2 to 13 of the section.
                    for (int riga = 0; riga < 12; riga++)
                    {
                        qst = elencorigostcompleto[modulo][riga];
                        // A row with MeseRiferimento 0 counts as blank and ends this module's ST
                        // rows. Real rows therefore need to come before any padding. A newly
                        // created padding object is skipped only if its MeseRiferimento is 0.
                        if (qst.MeseRiferimento == 0)
                        {
                            break;
                        }
                        // N6 is the month in two digits followed by the year in four. Worked
                        // example: month 3 of 2020 gives "032020".
                        infofloppy("ST", azienda.CodiceFiscale, modulo + progressivo + 1, riga + 2, 1, "N6", qst.MeseRiferimento.ToString("00") + qst.AnnoRiferimento.ToString("0000"));
                        infofloppy("ST", azienda.CodiceFiscale, modulo + progressivo + 1, riga + 2, 2, "VP", qst.RitenuteOperate);
                        infofloppy("ST", azienda.CodiceFiscale, modulo + progressivo + 1, riga + 2, 6, "VP", qst.CreditiUtilizzati);
                        infofloppy("ST", azienda.CodiceFiscale, modulo + progressivo + 1, riga + 2, 7, "VP", qst.ImportoVersato);
                        infofloppy("ST", azienda.CodiceFiscale, modulo + progressivo + 1, riga + 2, 8, "VP", qst.Interessi);
                        infofloppy("ST", azienda.CodiceFiscale, modulo + progressivo + 1, riga + 2, 9, "CB", qst.swRavvedimento);
                        // Every row of an absorbed company gets "K" appended to bridator note. The
                        // loaded object itself is changed, not a copy made for the output.
                        if (idestinto != null)
                            qst.Note = qst.Note == null ? "K" : qst.Note + "K";
                        // The note field is sent only when the note is non-empty. For an absorbed
                        // company the note is at least "K" because of the marking just above.
                        if (!string.IsNullOrEmpty(qst.Note)) infofloppy("ST", azienda.CodiceFiscale, modulo + progressivo + 1, riga + 2, 10, "AN", qst.Note);
                        infofloppy("ST", azienda.CodiceFiscale, modulo + progressivo + 1, riga + 2, 11, "AN", qst.CodiceTributo);
                        infofloppy("ST", azienda.CodiceFiscale, modulo + progressivo + 1, riga + 2, 14, "DT", qst.DataVersamento);
                        infofloppy("ST", azienda.CodiceFiscale, modulo + progressivo + 1, riga + 2, 15, "AN", qst.NotaSospensioneCovid);
                        infofloppy("ST", azienda.CodiceFiscale, modulo + progressivo + 1, riga + 2, 16, "VP", qst.ImportoSospensioneCovid);
                    }
                    // ST2 rows use rows 14 to 25 of the same ST section. One module can therefore
                    // carry up to 24 ST rows, twelve from each list, with the same stop-at-blank
                    // rule.
                    for (int riga = 0; riga < 12; riga++)
                    {
                        qst2 = elencorigost2completo[modulo][riga];
                        if (qst2.MeseRiferimento == 0)
                        {
                            break;
                        }
                        infofloppy("ST", azienda.CodiceFiscale, modulo + progressivo + 1, riga + 14, 1, "N6", qst2.MeseRiferimento.ToString("00") + qst2.AnnoRiferimento.ToString("0000"));
                        infofloppy("ST", azienda.CodiceFiscale, modulo + progressivo + 1, riga + 14, 2, "VP", qst2.TrattenuteEffettutate);
                        infofloppy("ST", azienda.CodiceFiscale, modulo + progressivo + 1, riga + 14, 6, "VP", qst2.CreditiScomputo);
                        infofloppy("ST", azienda.CodiceFiscale, modulo + progressivo + 1, riga + 14, 7, "VP", qst2.ImportoVersato);
                        infofloppy("ST", azienda.CodiceFiscale, modulo + progressivo + 1, riga + 14, 8, "VP", qst2.Interessi);
                        infofloppy("ST", azienda.CodiceFiscale, modulo + progressivo + 1, riga + 14, 9, "CB", qst2.swRavvedimento);
                        // ST2 rows are marked with "K" in the same way as the ST rows.
                        if (idestinto != null)
                            qst2.Note = qst2.Note == null ? "K" : qst2.Note + "K";
                        if (!string.IsNullOrEmpty(qst2.Note)) infofloppy("ST", azienda.CodiceFiscale, modulo + progressivo + 1, riga + 14, 10, "AN", qst2.Note);
                        infofloppy("ST", azienda.CodiceFiscale, modulo + progressivo + 1, riga + 14, 11, "AN", qst2.CodiceTributo);
                        // ST2 has one more field than ST, CodiceRegione in column 13. Column 13 is
                        // left out for ST and SV rows.
                        infofloppy("ST", azienda.CodiceFiscale, modulo + progressivo + 1, riga + 14, 13, "N2", qst2.CodiceRegione);
                        infofloppy("ST", azienda.CodiceFiscale, modulo + progressivo + 1, riga + 14, 14, "DT", qst2.DataVersamento);
                        infofloppy("ST", azienda.CodiceFiscale, modulo + progressivo + 1, riga + 14, 15, "AN", qst2.NotaSospensioneCovid);
                        infofloppy("ST", azienda.CodiceFiscale, modulo + progressivo + 1, riga + 14, 16, "VP", qst2.ImportoSospensioneCovid);
                    }
                    // Only the first SV row is checked here. The SV header goes out only when this
                    // module holds at least one SV row and the group has an estinto fiscal code.
                    qsv = elencorigosvcompleto[modulo][0];
                    if (!string.IsNullOrEmpty(codicefiscaleestinto) && qsv.MeseRiferimento !=0)
                    {
                        infofloppy("SV", azienda.CodiceFiscale, modulo + progressivo + 1, 1, 1, "CF", codicefiscaleestinto);
                        infofloppy("SV", azienda.CodiceFiscale, modulo + progressivo + 1, 1, 2, "N1", eventieccezionali);

                    }
                    // SV uses rows 2-13 of bridator own section, with the same stop-at-blank rule as
                    // ST.
                    for (int riga = 0; riga < 12; riga++)
                    {
                        qsv = elencorigosvcompleto[modulo][riga];
                        if (qsv.MeseRiferimento == 0)
                        {
                            break;
                        }
                        infofloppy("SV", azienda.CodiceFiscale, modulo + progressivo + 1, riga + 2, 1, "N6", qsv.MeseRiferimento.ToString("00") + qsv.AnnoRiferimento.ToString("0000"));
                        infofloppy("SV", azienda.CodiceFiscale, modulo + progressivo + 1, riga + 2, 2, "VP", qsv.TrattenuteEffettutate);
                        infofloppy("SV", azienda.CodiceFiscale, modulo + progressivo + 1, riga + 2, 6, "VP", qsv.CreditiScomputo);
                        infofloppy("SV", azienda.CodiceFiscale, modulo + progressivo + 1, riga + 2, 7, "VP", qsv.ImportoVersato);
                        infofloppy("SV", azienda.CodiceFiscale, modulo + progressivo + 1, riga + 2, 8, "VP", qsv.Interessi);
                        infofloppy("SV", azienda.CodiceFiscale, modulo + progressivo + 1, riga + 2, 9, "CB", qsv.swRavvedimento);
                        // SV rows of an absorbed company get the same "K" marking.
                        if(idestinto!= null)
                            qsv.Note = qsv.Note == null ? "K" : qsv.Note + "K";
                        if (!string.IsNullOrEmpty(qsv.Note)) infofloppy("SV", azienda.CodiceFiscale, modulo + progressivo + 1, riga + 2, 10, "AN", qsv.Note);
                        infofloppy("SV", azienda.CodiceFiscale, modulo + progressivo + 1, riga + 2, 11, "AN", qsv.CodiceTributo);
                        infofloppy("SV", azienda.CodiceFiscale, modulo + progressivo + 1, riga + 2, 14, "DT", qsv.DataVersamento);
                        infofloppy("SV", azienda.CodiceFiscale, modulo + progressivo + 1, riga + 2, 15, "AN", qsv.NotaSospensioneCovid);
                        infofloppy("SV", azienda.CodiceFiscale, modulo + progressivo + 1, riga + 2, 16, "VP", qsv.ImportoSospensioneCovid);
                    }
                    // SX is written only for the company's own group. For groups with an IdEstinto
                    // it is never sent, even when quadrosx exists.
                    if (quadrosx != null && idestinto == null)
                    {
                        // SX goes only into the first module of the own group. That group is
                        // sorted first, so progressivo is 0 here and the module number is 1.
                        if (modulo == 0)
                        {
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 1, 1, "VP", quadrosx.SX001001);
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 1, 2, "VP", quadrosx.SX001002);
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 1, 3, "VP", quadrosx.SX001003);
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 1, 4, "VP", quadrosx.SX001004);
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 1, 5, "VP", quadrosx.SX001005);
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 1, 6, "VP", quadrosx.SX001006);
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 1, 7, "VP", quadrosx.SX001007);
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 2, 1, "VP", quadrosx.SX002001);
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 2, 2, "VP", quadrosx.SX002002);
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 3, 1, "VP", quadrosx.SX003001);
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 3, 2, "VP", quadrosx.SX003002);
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 3, 3, "VP", quadrosx.SX003003);
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 3, 4, "VP", quadrosx.SX003004);
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 3, 5, "VP", quadrosx.SX003005);
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 4, 1, "VP", quadrosx.SX004001);
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 4, 2, "VP", quadrosx.SX004002);
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 4, 3, "VP", quadrosx.SX004003);
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 4, 4, "VP", quadrosx.SX004004);
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 4, 5, "VP", quadrosx.SX004005);
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 4, 6, "VP", quadrosx.SX004006);
                            // Rows 31 to 49 follow the first four with gaps. Row 31 holds CB
                            // fields, and the rows after it hold VP amounts.
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 31, 1, "CB", quadrosx.SX031001);
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 31, 2, "CB", quadrosx.SX031002);
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 31, 3, "CB", quadrosx.SX031003);
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 32, 1, "VP", quadrosx.SX032001);
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 32, 2, "VP", quadrosx.SX032002);
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 33, 1, "VP", quadrosx.SX033001);
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 33, 2, "VP", quadrosx.SX033002);
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 35, 1, "VP", quadrosx.SX035001);
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 35, 2, "VP", quadrosx.SX035002);
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 35, 3, "VP", quadrosx.SX035003);
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 37, 1, "VP", quadrosx.SX037001);
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 37, 2, "VP", quadrosx.SX037002);
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 37, 3, "VP", quadrosx.SX037003);
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 37, 4, "VP", quadrosx.SX037004);
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 37, 6, "VP", quadrosx.SX037006);
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 47, 1, "VP", quadrosx.SX047001);
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 47, 2, "VP", quadrosx.SX047002);
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 47, 3, "VP", quadrosx.SX047003);
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 47, 4, "VP", quadrosx.SX047004);
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 47, 5, "VP", quadrosx.SX047005);
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 49, 1, "VP", quadrosx.SX049001);
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 49, 2, "VP", quadrosx.SX049002);
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 49, 3, "VP", quadrosx.SX049003);
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 49, 4, "VP", quadrosx.SX049004);
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 49, 5, "VP", quadrosx.SX049005);
                            infofloppy("SX", azienda.CodiceFiscale, modulo + progressivo + 1, 49, 6, "VP", quadrosx.SX049006);
                        }
                    }
                    // This writes the buffer for the finished module. It runs after every ST, SV
                    // and SX field of that module has been passed on, and before the next module
                    // starts a new header.
                    scrivirecord(file770, recorddati);
                }
                // Modules are counted after each group, so the next group's numbering starts after
                // this one's last module.
                progressivo += elencorigostcompleto.Count;
            }
        }


        /// <summary>
        /// Starts a new data record buffer and replaces any previous one. The layout is the record
        /// type, the company fiscal code padded to 16, the module number in 8 digits, 48 filler
        /// characters, and ZENRELOR's fiscal code padded to 16. With a one-character type that is
        /// 89 characters.
        /// </summary>
        void intestarigo2021(string tiporecord, string cfazienda, int modulo)
        {
            recorddati = new StringBuilder();
            recorddati.Append(tiporecord);
            // PadRight only adds spaces and never shortens. A fiscal code longer than 16
            // characters would push every later field to the right.
            recorddati.Append(cfazienda.PadRight(16));
            // This gives eight digits with leading zeros. Worked example: module 3 becomes
            // "00000003". A value above 99999999 would print more digits and lengthen the header.
            recorddati.Append(modulo.ToString("00000000"));
            // These three filler calls add 4, 24 and 20 characters. Together they form the
            // 48-character filler.
            recorddati.Append(filler(4));
            recorddati.Append(filler(24));
            recorddati.Append(filler(20));
            recorddati.Append(Libreria.InfoGlobali.CodiceFiscaleZENRELOR.PadRight(16));
        }

        /// <summary>
        /// Builds the closing Z record from the running totals and writes it. Those counters must
        /// already hold their final values, so this call comes after all data records have been
        /// written.
        /// </summary>
        void ChiudiFileTelematico2021(StreamWriter file770)
        {
            // This replaces the recorddati buffer. Any record content not yet written is
            // discarded.
            recorddati = new StringBuilder("Z");
            recorddati.Append(filler(14));
            // Each total is written as nine digits with leading zeros. Worked example: 42 becomes
            // "000000042". A literal block of nine zeros sits between totd and toti. After the 14
            // filler characters the record is 60 characters long with the type letter.
            recorddati.Append(totb.ToString("000000000"));
            recorddati.Append(totd.ToString("000000000"));
            recorddati.Append("000000000");
            recorddati.Append(toti.ToString("000000000"));
            recorddati.Append(totj.ToString("000000000"));
            // The Z record goes through the same scrivirecord path as the D records.
            scrivirecord(file770, recorddati);
        }

        #endregion    
    }
}
