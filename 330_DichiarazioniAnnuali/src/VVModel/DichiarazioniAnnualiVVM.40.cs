/*
 * Writes the D records of a yearly declaration's telematic file for one company, and builds the
 * record header and the closing Z record. ST, ST2 and SV rows are grouped by IdEstinto and cut
 * into pages of 12 rows. Short pages are padded with blank rows, and the three page lists are made
 * the same length so each page index yields one D record holding matching ST, ST2 and SV pages.
 * The shared StringBuilder recorddati carries the record being built: the header must be started
 * first, then the fields are set, then scrivirecord writes it. The Z record reads the class
 * totals, so it has to come after every record those totals count.
 */
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.DataAccessLayer;
using GestioneAnagrafica.Model;
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Text;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        /// <summary>
        /// For each IdEstinto group, module numbers run on from the previous group through id, so
        /// the file's D modules are numbered 1, 2, 3 and so on with no gap. SX header data goes
        /// only on the first module of the group without an IdEstinto, and eventieccezionali is
        /// written only on row 1 of modules for a group whose estinto fiscal code is found.
        /// </summary>
        private void FileTelematicoRigoD2022(Aziende azienda, StreamWriter file770, short? eventieccezionali)
        {
            var quadrost = new ObservableCollection<Quadrost[]>();
            var quadrost2 = new ObservableCollection<Quadrost2[]>();
            var quadrosv = new ObservableCollection<Quadrosv[]>();
            var dettagliosx = new ObservableCollection<Dettagliosx[]>();

            // The SX header is loaded once per company and may be null, in which case no SX fields
            // are written.
            var testatasx = provider.GetQuadroSX(azienda.Id, AnnoRedditi);

            // Sets the progress text, followed by the company name, before the three lists are
            // loaded.
            StringaStampa = "Caricamento dati quadro ST/SV/SX..." + azienda.RagionprineVane;
            var elencost = provider.GetElencoST(azienda.Id, AnnoRedditi);
            var elencost2 = provider.GetElencoST2(azienda.Id, AnnoRedditi);
            var elencosv = provider.GetElencoSV(azienda.Id, annoredditi);

            // The group keys are the distinct IdEstinto values of both ST lists, with null kept as
            // its own key. SV rows are filtered by these keys later, so an SV row whose IdEstinto
            // is in neither ST list falls in no group and is not written.
            var digiuntiva = new ObservableCollection<int?>(elencost.Select(x => x.IdEstinto).Distinct());
            foreach (var idestinto in elencost2.Select(x => x.IdEstinto).Distinct()) if (!digiuntiva.Contains(idestinto)) digiuntiva.Add(idestinto);
            // With no ST or ST2 rows at all, a single null group still runs, so the company gets
            // one module of blank rows (plus SX data when there is any).
            if (digiuntiva.Count == 0) digiuntiva.Add(null);

            var id = 0;
            // OrderBy on int? sorts null first, so the company's own rows (no IdEstinto) come
            // before any estinto group and take module 1, which is where the SX fields are
            // written.
            foreach (var idestinto in digiuntiva.OrderBy(x => x))
            {
                // pf is the next free slot in the page being filled. It wraps from 11 back to 0
                // when a page of 12 is complete.
                var pf = 0;
                // Each list keeps only this group's rows. A null key matches rows whose IdEstinto
                // is null.
                var listast = new ObservableCollection<Quadrost>(elencost.Where(x => x.IdEstinto == idestinto));
                var listast2 = new ObservableCollection<Quadrost2>(elencost2.Where(x => x.IdEstinto == idestinto));
                var listasv = new ObservableCollection<Quadrosv>(elencosv.Where(x => x.IdEstinto == idestinto));
                quadrost = new ObservableCollection<Quadrost[]>();
                quadrost2 = new ObservableCollection<Quadrost2[]>();
                quadrosv = new ObservableCollection<Quadrosv[]>();
                var array = new Quadrost[12];
                // Example: 14 ST rows fill page one with rows 0 to 11, then put rows 12 and 13 in
                // slots 0 and 1 of a second page, leaving pf at 2.
                for (int i = 0; i < listast.Count; i++)
                {
                    array[pf] = listast[i];
                    if (pf == 11)
                    {
                        quadrost.Add(array);
                        array = new Quadrost[12];
                        pf = 0;
                    }
                    else pf++;
                }
                // The partly filled page is added before it is padded. The padding below still
                // lands in it because the same array object is in the collection. When the row
                // count is an exact multiple of 12, zero included, this last page is new and ends
                // up entirely blank.
                quadrost.Add(array);
                // Blank Quadrost objects fill the unused slots, so the writing loop never meets a
                // null entry. A blank row has MeseRiferimento 0, so its period field is left out.
                while (pf < 12)
                {
                    array[pf] = new Quadrost();
                    pf++;
                }
                // The ST2 and SV lists are paged the same way, with pf reset each time.
                pf = 0;
                var array2 = new Quadrost2[12];
                for (int i = 0; i < listast2.Count; i++)
                {
                    array2[pf] = listast2[i];
                    if (pf == 11)
                    {
                        quadrost2.Add(array2);
                        array2 = new Quadrost2[12];
                        pf = 0;
                    }
                    else pf++;
                }
                quadrost2.Add(array2);
                while (pf < 12)
                {
                    array2[pf] = new Quadrost2();
                    pf++;
                }
                pf = 0;
                var array4 = new Quadrosv[12];
                for (int i = 0; i < listasv.Count; i++)
                {
                    array4[pf] = listasv[i];
                    if (pf == 11)
                    {
                        quadrosv.Add(array4);
                        array4 = new Quadrosv[12];
                        pf = 0;
                    }
                    else pf++;
                }
                quadrosv.Add(array4);
                while (pf < 12)
                {
                    array4[pf] = new Quadrosv();
                    pf++;
                }
                // These loops give all three page lists the same length, so quadrost2[nst] and
                // quadrosv[nst] exist for each ST page. Continuing the example, 14 ST rows give 2
                // pages; 5 ST2 rows give 1 page, so one blank ST2 page is added; no SV rows give 1
                // blank page, and one more is added here.
                while (quadrost.Count > quadrost2.Count) { array2 = new Quadrost2[12]; quadrost2.Add(array2); for (int i = 0; i < 12; i++) { array2[i] = new Quadrost2(); } }
                while (quadrost2.Count > quadrost.Count) { array = new Quadrost[12]; quadrost.Add(array); for (int i = 0; i < 12; i++) { array[i] = new Quadrost(); } }
                while (quadrost.Count > quadrosv.Count) { array4 = new Quadrosv[12]; quadrosv.Add(array4); for (int i = 0; i < 12; i++) { array4[i] = new Quadrosv(); } }
                // When SV has more pages, a blank ST and a blank ST2 page are added together. The
                // two previous loops have already made ST and ST2 equal, so adding to both keeps
                // them in step.
                while (quadrosv.Count > quadrost.Count) { array = new Quadrost[12]; array2 = new Quadrost2[12]; quadrost.Add(array); quadrost2.Add(array2); for (int i = 0; i < 12; i++) { array[i] = new Quadrost(); array2[i] = new Quadrost2(); } }
                // Each module index becomes one D record that carries bridator ST, SV and, when it
                // applies, SX fields.
                for (int nst = 0; nst < quadrost.Count; nst++)
                {
                    // The record header is started before any field is set, since the fields go
                    // into the record this call begins. nst + id + 1 is the module number; with a
                    // first group of 2 pages, the next group's modules start at 3.
                    intestarigo2016("D", azienda.CodiceFiscale, nst + id + 1);
                    var array6 = quadrost[nst];
                    var array7 = quadrost2[nst];
                    var array8 = quadrosv[nst];
                    var codicefiscaleestinto = string.Empty;
                    // The estinto fiscal code is looked up only for a real IdEstinto. For the null
                    // group it stays empty, so row 1 is skipped.
                    if (idestinto.HasValue)
                    {
                        codicefiscaleestinto = provider.GetCodiceFiscaleEstinto(idestinto);
                    }
                    // Row 1 of the ST section (fiscal code and eventieccezionali) is written only
                    // when a fiscal code was actually found for the estinto.
                    if (!string.IsNullOrEmpty(codicefiscaleestinto))
                    {
                        infofloppy("ST", azienda.CodiceFiscale, nst + id + 1, 1, 1, "CF", codicefiscaleestinto);
                        infofloppy("ST", azienda.CodiceFiscale, nst + id + 1, 1, 2, "N1", eventieccezionali);
                    }
                    // The twelve ST rows of the page go to rows 2 to 13. The ST2 rows that follow
                    // go to rows 14 to 25 of the same ST section.
                    for (int i = 0; i < 12; i++)
                    {
                        var dato = array6[i];
                        // A blank row (MeseRiferimento 0) leaves out bridator period field. The period
                        // is written as month then year, so 3 and 2022 give "032022".
                        if (dato.MeseRiferimento != 0) infofloppy("ST", azienda.CodiceFiscale, nst + id + 1, i + 2, 1, "N6", dato.MeseRiferimento.ToString("00") + dato.AnnoRiferimento.ToString("0000"));
                        infofloppy("ST", azienda.CodiceFiscale, nst + id + 1, i + 2, 2, "VP", dato.RitenuteOperate);
                        infofloppy("ST", azienda.CodiceFiscale, nst + id + 1, i + 2, 6, "VP", dato.CreditiUtilizzati);
                        infofloppy("ST", azienda.CodiceFiscale, nst + id + 1, i + 2, 7, "VP", dato.ImportoVersato);
                        infofloppy("ST", azienda.CodiceFiscale, nst + id + 1, i + 2, 8, "VP", dato.Interessi);
                        infofloppy("ST", azienda.CodiceFiscale, nst + id + 1, i + 2, 9, "CB", dato.swRavvedimento);
                        // In an estinto group, each row with a tributo code gets "K" appended to
                        // its note; a null note becomes just "K". This changes the loaded object
                        // itself, and blank rows (no code) never get the mark.
                        if (idestinto.HasValue && !string.IsNullOrEmpty(dato.CodiceTributo)) dato.Note = dato.Note == null ? "K" : dato.Note + "K";
                        if (!string.IsNullOrEmpty(dato.Note)) infofloppy("ST", azienda.CodiceFiscale, nst + id + 1, i + 2, 10, "AN", dato.Note);
                        infofloppy("ST", azienda.CodiceFiscale, nst + id + 1, i + 2, 11, "AN", dato.CodiceTributo);
                        infofloppy("ST", azienda.CodiceFiscale, nst + id + 1, i + 2, 14, "DT", dato.DataVersamento);
                        infofloppy("ST", azienda.CodiceFiscale, nst + id + 1, i + 2, 15, "AN", dato.NotaSospensioneCovid);
                        infofloppy("ST", azienda.CodiceFiscale, nst + id + 1, i + 2, 16, "VP", dato.ImportoSospensioneCovid);
                    }
                    for (int i = 0; i < 12; i++)
                    {
                        var dato = array7[i];
                        // ST2 rows use i + 14, so they follow the ST rows without overlap. Unlike
                        // ST they also carry the region code in column 13.
                        if (dato.MeseRiferimento != 0) infofloppy("ST", azienda.CodiceFiscale, nst + id + 1, i + 14, 1, "N6", dato.MeseRiferimento.ToString("00") + dato.AnnoRiferimento.ToString("0000"));
                        infofloppy("ST", azienda.CodiceFiscale, nst + id + 1, i + 14, 2, "VP", dato.TrattenuteEffettutate);
                        infofloppy("ST", azienda.CodiceFiscale, nst + id + 1, i + 14, 6, "VP", dato.CreditiScomputo);
                        infofloppy("ST", azienda.CodiceFiscale, nst + id + 1, i + 14, 7, "VP", dato.ImportoVersato);
                        infofloppy("ST", azienda.CodiceFiscale, nst + id + 1, i + 14, 8, "VP", dato.Interessi);
                        infofloppy("ST", azienda.CodiceFiscale, nst + id + 1, i + 14, 9, "CB", dato.swRavvedimento);
                        if (idestinto.HasValue && !string.IsNullOrEmpty(dato.CodiceTributo)) dato.Note = dato.Note == null ? "K" : dato.Note + "K";
                        if (!string.IsNullOrEmpty(dato.Note)) infofloppy("ST", azienda.CodiceFiscale, nst + id + 1, i + 14, 10, "AN", dato.Note);
                        infofloppy("ST", azienda.CodiceFiscale, nst + id + 1, i + 14, 11, "AN", dato.CodiceTributo);
                        infofloppy("ST", azienda.CodiceFiscale, nst + id + 1, i + 14, 13, "N2", dato.CodiceRegione);
                        infofloppy("ST", azienda.CodiceFiscale, nst + id + 1, i + 14, 14, "DT", dato.DataVersamento);
                        infofloppy("ST", azienda.CodiceFiscale, nst + id + 1, i + 14, 15, "AN", dato.NotaSospensioneCovid);
                        infofloppy("ST", azienda.CodiceFiscale, nst + id + 1, i + 14, 16, "VP", dato.ImportoSospensioneCovid);
                    }
                    // Row 1 of the SV section depends on the first SV slot of this page. A page
                    // whose first slot is a blank row (no period) gets no SV row 1, even in an
                    // estinto group.
                    var dato9 = array8[0];
                    if (!string.IsNullOrEmpty(codicefiscaleestinto) && dato9.MeseRiferimento != 0)
                    {
                        infofloppy("SV", azienda.CodiceFiscale, nst + id + 1, 1, 1, "CF", codicefiscaleestinto);
                        infofloppy("SV", azienda.CodiceFiscale, nst + id + 1, 1, 2, "N1", eventieccezionali);
                    }
                    // SV rows take rows 2 to 13 of the SV section, with the same period, amount
                    // and "K" note rules as the ST rows.
                    for (int i = 0; i < 12; i++)
                    {
                        var dato = array8[i];
                        if (dato.MeseRiferimento != 0) infofloppy("SV", azienda.CodiceFiscale, nst + id + 1, i + 2, 1, "N6", dato.MeseRiferimento.ToString("00") + dato.AnnoRiferimento.ToString("0000"));
                        infofloppy("SV", azienda.CodiceFiscale, nst + id + 1, i + 2, 2, "VP", dato.TrattenuteEffettutate);
                        infofloppy("SV", azienda.CodiceFiscale, nst + id + 1, i + 2, 6, "VP", dato.CreditiScomputo);
                        infofloppy("SV", azienda.CodiceFiscale, nst + id + 1, i + 2, 7, "VP", dato.ImportoVersato);
                        infofloppy("SV", azienda.CodiceFiscale, nst + id + 1, i + 2, 8, "VP", dato.Interessi);
                        infofloppy("SV", azienda.CodiceFiscale, nst + id + 1, i + 2, 9, "CB", dato.swRavvedimento);
                        if (idestinto.HasValue && !string.IsNullOrEmpty(dato.CodiceTributo)) dato.Note = dato.Note == null ? "K" : dato.Note + "K";
                        if (!string.IsNullOrEmpty(dato.Note)) infofloppy("SV", azienda.CodiceFiscale, nst + id + 1, i + 2, 10, "AN", dato.Note);
                        infofloppy("SV", azienda.CodiceFiscale, nst + id + 1, i + 2, 11, "AN", dato.CodiceTributo);
                        infofloppy("SV", azienda.CodiceFiscale, nst + id + 1, i + 2, 14, "DT", dato.DataVersamento);
                        infofloppy("SV", azienda.CodiceFiscale, nst + id + 1, i + 2, 15, "AN", dato.NotaSospensioneCovid);
                        infofloppy("SV", azienda.CodiceFiscale, nst + id + 1, i + 2, 16, "VP", dato.ImportoSospensioneCovid);
                    }
                    // SX data belongs only to the company's own group; estinto groups never carry
                    // it.
                    if (testatasx != null && !idestinto.HasValue)
                    {
                        // Only the first page of the null group receives SX fields, so they appear
                        // once in the file, on module 1.
                        if (nst == 0)
                        {
                            infofloppy("SX", azienda.CodiceFiscale, nst + id + 1, 1, 1, "VP", testatasx.SX001001);
                            infofloppy("SX", azienda.CodiceFiscale, nst + id + 1, 1, 2, "VP", testatasx.SX001002);
                            infofloppy("SX", azienda.CodiceFiscale, nst + id + 1, 1, 3, "VP", testatasx.SX001003);
                            infofloppy("SX", azienda.CodiceFiscale, nst + id + 1, 1, 4, "VP", testatasx.SX001004);
                            infofloppy("SX", azienda.CodiceFiscale, nst + id + 1, 1, 5, "VP", testatasx.SX001005);
                            infofloppy("SX", azienda.CodiceFiscale, nst + id + 1, 1, 6, "VP", testatasx.SX001006);
                            infofloppy("SX", azienda.CodiceFiscale, nst + id + 1, 2, 1, "VP", testatasx.SX002001);
                            infofloppy("SX", azienda.CodiceFiscale, nst + id + 1, 2, 2, "VP", testatasx.SX002002);
                            infofloppy("SX", azienda.CodiceFiscale, nst + id + 1, 3, 1, "VP", testatasx.SX003001);
                            infofloppy("SX", azienda.CodiceFiscale, nst + id + 1, 3, 2, "VP", testatasx.SX003002);
                            infofloppy("SX", azienda.CodiceFiscale, nst + id + 1, 3, 3, "VP", testatasx.SX003003);
                            infofloppy("SX", azienda.CodiceFiscale, nst + id + 1, 3, 4, "VP", testatasx.SX003004);
                            infofloppy("SX", azienda.CodiceFiscale, nst + id + 1, 3, 5, "VP", testatasx.SX003005);
                            infofloppy("SX", azienda.CodiceFiscale, nst + id + 1, 4, 1, "VP", testatasx.SX004001);
                            infofloppy("SX", azienda.CodiceFiscale, nst + id + 1, 4, 2, "VP", testatasx.SX004002);
                            infofloppy("SX", azienda.CodiceFiscale, nst + id + 1, 4, 3, "VP", testatasx.SX004003);
                            infofloppy("SX", azienda.CodiceFiscale, nst + id + 1, 4, 4, "VP", testatasx.SX004004);
                            infofloppy("SX", azienda.CodiceFiscale, nst + id + 1, 4, 5, "VP", testatasx.SX004005);
                            infofloppy("SX", azienda.CodiceFiscale, nst + id + 1, 4, 6, "VP", testatasx.SX004006);
                            //etichette di campo
                            infofloppy("SX", azienda.CodiceFiscale, nst + id + 1, 31, 1, "CB", testatasx.SX031001);
                            infofloppy("SX", azienda.CodiceFiscale, nst + id + 1, 31, 2, "CB", testatasx.SX031002);
                            infofloppy("SX", azienda.CodiceFiscale, nst + id + 1, 31, 3, "CB", testatasx.SX031003);
                            //importi di sintesi
                            infofloppy("SX", azienda.CodiceFiscale, nst + id + 1, 32, 1, "VP", testatasx.SX032001);
                            infofloppy("SX", azienda.CodiceFiscale, nst + id + 1, 32, 2, "VP", testatasx.SX032002);
                            //importi per riferimenti normativi
                            infofloppy("SX", azienda.CodiceFiscale, nst + id + 1, 33, 1, "VP", testatasx.SX033001);
                            infofloppy("SX", azienda.CodiceFiscale, nst + id + 1, 33, 2, "VP", testatasx.SX033002);
                            //campi per dati previdenziali e assistenziali
                            infofloppy("SX", azienda.CodiceFiscale, nst + id + 1, 35, 1, "VP", testatasx.SX035001);
                            infofloppy("SX", azienda.CodiceFiscale, nst + id + 1, 35, 2, "VP", testatasx.SX035002);
                            infofloppy("SX", azienda.CodiceFiscale, nst + id + 1, 35, 3, "VP", testatasx.SX035003);
                            //campi per dati anagrafici Amministrazione principale e Enti esonerati
                            infofloppy("SX", azienda.CodiceFiscale, nst + id + 1, 37, 1, "VP", testatasx.SX037001);
                            infofloppy("SX", azienda.CodiceFiscale, nst + id + 1, 37, 2, "VP", testatasx.SX037002);
                            infofloppy("SX", azienda.CodiceFiscale, nst + id + 1, 37, 3, "VP", testatasx.SX037003);
                            infofloppy("SX", azienda.CodiceFiscale, nst + id + 1, 37, 4, "VP", testatasx.SX037004);
                            infofloppy("SX", azienda.CodiceFiscale, nst + id + 1, 37, 6, "VP", testatasx.SX037006);
                            //dichiarazione unificata
                            infofloppy("SX", azienda.CodiceFiscale, nst + id + 1, 47, 1, "VP", testatasx.SX047001);
                            infofloppy("SX", azienda.CodiceFiscale, nst + id + 1, 47, 4, "VP", testatasx.SX047004);
                            infofloppy("SX", azienda.CodiceFiscale, nst + id + 1, 47, 5, "VP", testatasx.SX047005);
                            //compilatore
                            infofloppy("SX", azienda.CodiceFiscale, nst + id + 1, 49, 1, "VP", testatasx.SX049001);
                            infofloppy("SX", azienda.CodiceFiscale, nst + id + 1, 49, 2, "VP", testatasx.SX049002);
                            infofloppy("SX", azienda.CodiceFiscale, nst + id + 1, 49, 3, "VP", testatasx.SX049003);
                            infofloppy("SX", azienda.CodiceFiscale, nst + id + 1, 49, 4, "VP", testatasx.SX049004);
                            infofloppy("SX", azienda.CodiceFiscale, nst + id + 1, 49, 5, "VP", testatasx.SX049005);
                            infofloppy("SX", azienda.CodiceFiscale, nst + id + 1, 49, 6, "VP", testatasx.SX049006);
                            infofloppy("SX", azienda.CodiceFiscale, nst + id + 1, 49, 7, "VP", testatasx.SX049007);
                        }
                    }
                    // The record built up by intestarigo and infofloppy is written once per
                    // module, after all bridator fields are set.
                    scrivirecord(file770, recorddati);
                }
                // id advances by this group's page count, so the next group's module numbers
                // continue from here.
                id += quadrost.Count;
            }
        }

        /// <summary>
        /// Starts a new record by replacing recorddati, which drops whatever the previous record
        /// held. The order of appends fixes each field's position, so new fields must keep this
        /// sequence.
        /// </summary>
        private void intestarigo2022(string tiporecord, string cfazienda, int modulo)
        {
            recorddati = new StringBuilder();
            recorddati.Append(tiporecord);
            // PadRight pads a short fiscal code to 16 characters but does not shorten a longer
            // one, so a longer value would push every later field along.
            recorddati.Append(cfazienda.PadRight(16));
            // The module number is zero-padded to eight digits, so module 3 becomes "00000003".
            recorddati.Append(modulo.ToString("00000000"));
            recorddati.Append(filler(4));
            recorddati.Append(filler(24));
            recorddati.Append(filler(20));
            // The closing field of the header is the sender's fiscal code from InfoGlobali, padded
            // to 16 characters like the company's.
            recorddati.Append(InfoGlobali.CodiceFiscaleZENRELOR.PadRight(16));
        }

        /// <summary>
        /// Builds and writes the closing Z record from the class totals totb, totd, toti and totj.
        /// Their values are read at call time, so anything counted after this call is not in the
        /// record.
        /// </summary>
        private void ChiudiFileTelematico2022(StreamWriter file770)
        {
            recorddati = new StringBuilder("Z");
            recorddati.Append(filler(14));
            // Each total is written as nine zero-padded digits, so a totd of 5 becomes
            // "000000005".
            recorddati.Append(totb.ToString("000000000"));
            recorddati.Append(totd.ToString("000000000"));
            // A fixed counter of nine zeros sits between the totd and toti counters, keeping each
            // later counter at its position.
            recorddati.Append("000000000");
            recorddati.Append(toti.ToString("000000000"));
            recorddati.Append(totj.ToString("000000000"));
            // The Z record goes out through the same scrivirecord used for the D records.
            scrivirecord(file770, recorddati);
        }
    }
}
