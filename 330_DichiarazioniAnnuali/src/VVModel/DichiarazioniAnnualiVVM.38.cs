/*
 * Writes, for one company and the year in AnnoRedditi, the CU records of every selected recipient
 * header into an already open StreamWriter. It loads headers, detail rows and annotation codes
 * with one provider call, then walks the headers in Progressivo order and keeps only those named
 * in the optional idld selection. For each kept header it asks FileTelematicoCURigoD2018 for the D
 * record. Unless the rettifica code rules it out, it then passes every value of each of the
 * header's detail rows to infofloppy under record types DB, DC, DF and DN, and closes each row
 * with scrivirecord. The class fields rigoattuale and progressivoattuale hold the row being
 * written and are cleared after each write, and StringaStampa is refreshed per header.
 */
using FrontaliViewModel;
using DichiarazioniAnnuali.Model;
using ControlliTelematici.Model;
using System;
using System.ComponentModel.DataAnnotations;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using Libreria;
using Libreria.Model;
using GestioneAnagrafica.Model;
using Point = System.Windows.Point;
using LibreriaPDF;
using LibreriaPaghe.Dorrezo;
using System.Collections.ObjectModel;
using Primavera;

namespace DichiarazioniAnnuali.VVModel {
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel {








        #region CU


        /// <summary>
        /// Produces no return value: everything reaches file770 through FileTelematicoCURigoD2018,
        /// intestarigocu, infofloppy and scrivirecord, called in that order for each header. idld
        /// has two roles at once: when non-null it filters headers by IdTestata and supplies the
        /// ProgressivoEntratel forwarded to the D record. When it is null every header returned for
        /// the company is written and no Entratel value is forwarded. datafirmasostituto is only
        /// handed on to the D record writer and is not read anywhere else in the method.
        /// </summary>
        private void FileTelematicoCULD2022(Aziende azienda, StreamWriter file770, DateTime? datafirmasostituto, ObservableCollection<InfoCud> idld) {

            // These three collections are placeholders only: the out arguments of GetDatiStampa
            // overwrite all three before anything reads them. record770 ends up holding
            // Ldtestata770 headers, recordriquadroD holds Lddettaglio770 rows and record5038 holds
            // Annotazioni770 rows. Both kinds of row carry an IdTestata, and that field is what
            // ties each of them to its header further down.
            var record770 = new ObservableCollection<Ldtestata770>();
            var recordriquadroD = new ObservableCollection<Lddettaglio770>();
            var record5038 = new ObservableCollection<Annotazioni770>();
            // A single provider call loads all three sets for this company and AnnoRedditi. After
            // that, details and annotations are joined to each header in memory by comparing
            // IdTestata with the header's Id, so no further queries are made for them per row.
            // Only the recipient lookup runs once per header. The two null arguments are passed as
            // they stand.
            provider.GetDatiStampa(azienda, null, null, AnnoRedditi, out record770, out recordriquadroD, out record5038);

            PercipienteStampa percipiente = null;
            // Loaded once per call and handed unchanged to every header's D record, so all
            // recipients written in this pass share the same company data, even when there are
            // many headers.
            var aziendaanagrafica = provider.GetDatiAnagraficiAzienda(azienda.Id, AnnoRedditi);
            var listaintermediari = new ObservableCollection<int?>(record770.Select(x => x.IdEstinto).Distinct());

            // The explicit enumerator sits in a using block, so it is disposed however the loop
            // ends, exceptions included. Headers are visited in ascending Progressivo. OrderBy is
            // a stable sort, so headers with equal Progressivo keep the order GetDatiStampa
            // returned. Example: headers returned with Progressivo 3, 1, 2 are processed as 1, 2,
            // 3.
            using (var testate = record770.OrderBy(x => x.Progressivo).GetEnumerator()) {
                while (testate.MoveNext()) {
                    // progressivo is the whole header row, not a number. Its Id links detail rows,
                    // annotations and idld entries, its Progressivo is the value handed to every
                    // writer call, and its IdAnagrafica picks the recipient.
                    var progressivo = testate.Current;
                    // The header is skipped unless idld is null or holds an entry with this
                    // header's Id. That entry is what links a selected certification to bridator
                    // header.
                    if (idld == null || idld.FirstOrDefault(x => x.IdTestata == progressivo.Id) != null) { // chiave testata
                        int progressivotelematico = progressivo.Progressivo;

                        // The recipient is fetched once per selected header, using the header's
                        // IdAnagrafica and the same AnnoRedditi. percipiente is reassigned each
                        // time, so it always refers to the header currently being written, both in
                        // the progress text and in the D record.
                        percipiente = provider.GetDatiAnagraficiPercipiente(progressivo.IdAnagrafica, AnnoRedditi);
                        // StringaStampa is a class member that is overwritten once per selected
                        // header with the company and recipient names, before any record for that
                        // header is requested. After the loop it still holds the text of the last
                        // header processed.
                        StringaStampa = "Creazione record di tipo D del volume " + azienda.RagionprineVane + " " + percipiente.RagionprineVane;

                        // TipoRettificaCU is read only when idld is non-null, because both
                        // conditions that read it stop at the idld test first. A call with idld
                        // null therefore works whatever TipoRettificaCU holds, even null. With
                        // idld given and a code other than "R", the matching entry's
                        // ProgressivoEntratel is forwarded. With "R" the branch below is taken and
                        // null is forwarded.
                        if (idld != null && TipoRettificaCU.Codice != "R") {
                            // The outer filter has already shown that an entry with this IdTestata
                            // exists, so info is not null here. If idld held two entries for the
                            // same header, FirstOrDefault returns the first one, and only that
                            // entry's ProgressivoEntratel is used.
                            InfoCud info = idld.FirstOrDefault(x => x.IdTestata == progressivo.Id);
                            // The D record writer runs before any detail row of the header is
                            // processed. The header's Progressivo is passed both inside the header
                            // object and as a separate argument. The fourth argument is null in
                            // both branches, so the two calls differ only in the last argument.
                            FileTelematicoCURigoD2018(azienda, percipiente, progressivo, null, aziendaanagrafica, progressivo.Progressivo, datafirmasostituto, info.ProgressivoEntratel);
                        } else {
                            // Reached when idld is null or the code is "R", so the D record gets
                            // null for ProgressivoEntratel. Worked cases across both conditions:
                            // idld null gives null and details written. Code "R" gives null and
                            // details written. Code "A" gives the entry's ProgressivoEntratel and
                            // no details. Any other code gives ProgressivoEntratel and details
                            // written.
                            FileTelematicoCURigoD2018(azienda, percipiente, progressivo, null, aziendaanagrafica, progressivo.Progressivo, datafirmasostituto, null);
                        }

                        //record in caso di rettifica a lavoro dipendente oppure cud completo 
                        if (idld == null || TipoRettificaCU.Codice != "A") {
                            // Detail rows are the ones whose IdTestata equals the header's Id,
                            // written in ascending Rigo. A header with no matching rows gets only
                            // its D record. With code "A" and idld given, this loop is skipped
                            // entirely. The annotations live inside it, so they are not passed
                            // either in that case.
                            foreach (var dettaglio in recordriquadroD.Where(x => x.IdTestata == progressivo.Id).OrderBy(x => x.Rigo)) {

                                // intestarigocu receives "G", the company fiscal code, this row's
                                // Rigo and the header's Progressivo. It runs once per detail row,
                                // before rigoattuale and progressivoattuale take the new row's
                                // values and before any value of the row is passed on.
                                intestarigocu("G", azienda.CodiceFiscale, dettaglio.Rigo, progressivo.Progressivo);

                                // rigoattuale and progressivoattuale are class fields, not locals.
                                // They hold this row's Rigo and Progressivo from here until just
                                // after scrivirecord, when both are reset to null. Any member that
                                // reads them during that span sees the row currently being
                                // written.
                                rigoattuale = dettaglio.Rigo;
                                progressivoattuale = progressivo.Progressivo;
                                // numerorecord is fixed at 1 and never changes in this method, so
                                // every DB, DC, DF and DN call that passes it uses 1. Only the
                                // family calls further down put other values in that position, and
                                // those are the literal slot numbers 601 to 610.
                                int numerorecord = 1;

                                // Each call passes, in order: the record type ("DB" here), the
                                // company fiscal code, the header Progressivo cast to int, the
                                // record number, the field number, a format code, and the value
                                // read from the detail row. Values go out exactly as held, null or
                                // zero included. Whether an empty value produces any output, and
                                // how the format code shapes it, is decided inside infofloppy, not
                                // here.
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 1, "VP", dettaglio.RedditiDetrazioni);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 2, "VP", dettaglio.RedditiDetrazioniTempoDeterminato);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 3, "VP", dettaglio.RedditiPensione);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 4, "VP", dettaglio.RedditiAssimilati);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 5, "VP", dettaglio.AssegniConiuge);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 6, "N3", dettaglio.GiorniDetrazioni);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 7, "N3", dettaglio.GiorniPensione);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 8, "DT", dettaglio.DataInizioRapportoLavoro);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 9, "DT", dettaglio.DataFineRapportoLavoro);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 10, "CB", dettaglio.swInForza3112);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 11, "N1", dettaglio.swPeriodiParticolari);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 12, "VP", dettaglio.RedditiInFranchi);
                                // Field numbers are not contiguous. After 12 the list resumes at
                                // 21, after 36 at 51, 53 is skipped, and after 55 it resumes at
                                // 61. A number absent from these calls is never passed for DB by
                                // this method, so a new property on the detail row reaches the
                                // file only through its own call here.
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 21, "VP", dettaglio.RitenuteIrpef);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 22, "VP", dettaglio.AddizionaleRegionale);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 23, "VP", dettaglio.AddizionaleRegionaleAnnoPrecedente);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 24, "VP", dettaglio.AddizionaleRegionaleRapportiCessati);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 25, "VP", dettaglio.AddizionaleComunaleSaldoAnnoPrecedente);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 26, "VP", dettaglio.AddizionaleComunaleAcconto);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 27, "VP", dettaglio.AddizionaleComunaleSaldo);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 28, "VP", dettaglio.AddizionaleComunaleRapportiCessati);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 29, "VP", dettaglio.AddizionaleComunaleAccontoAnnoSuccessivo);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 30, "VP", dettaglio.RitenuteIrpefSospese);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 31, "VP", dettaglio.AddizionaleRegionaleSospesa);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 32, "VP", dettaglio.AddizionaleRegionaleSospesaPerTrattenute);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 33, "VP", dettaglio.AddizionaleComunaleSospesaAcconto);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 34, "VP", dettaglio.AddizionaleComunaleSospesaSaldo);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 35, "VP", dettaglio.AddizionaleComunaleSospesaTratSaldo);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 36, "VP", dettaglio.AddizionaleComunaleSospesaTratAcconto);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 51, "AN", dettaglio.AssistenzaFiscaleEsitoConguagli);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 52, "CB", dettaglio.AssistenzaFiscaleswDiretta);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 54, "NP", dettaglio.Integrativo730);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 55, "NP", dettaglio.sw730Rettificativo);
                                // 61 to 64 form a group of four amounts whose names end in
                                // Trattenuto, Rimborsato, NonTrattenuto and NonRimborsato. The
                                // groups at 71, 81 and 91 repeat that four-amount pattern under a
                                // different name prefix. Some groups add a code at their fifth
                                // position (75 with N2, 85 with AN).
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 61, "VP", dettaglio.SaldoIrpefAPDichImpostaTrattenuto);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 62, "VP", dettaglio.SaldoIrpefAPDichImportoRimborsato);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 63, "VP", dettaglio.SaldoIrpefAPDichNonTrattenuto);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 64, "VP", dettaglio.SaldoIrpefAPDichNonRimborsato);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 71, "VP", dettaglio.AddRegionaleAPDichImportoTrattenuto);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 72, "VP", dettaglio.AddRegionaleAPDichImportoRimborsato);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 73, "VP", dettaglio.AddRegionaleAPDichNonTrattenuto);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 74, "VP", dettaglio.AddRegionaleAPDichNonRimborsato);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 75, "N2", dettaglio.AddRegionaleAPDichCodiceRegione);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 81, "VP", dettaglio.SaldoAddComunAPDichImpostaTrattenuta);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 82, "VP", dettaglio.SaldoAddComunAPDichImportoRimborsato);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 83, "VP", dettaglio.SaldoAddComunAPDichNonTrattenuto);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 84, "VP", dettaglio.SaldoAddComunAPDichNonRimborsato);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 85, "AN", dettaglio.SaldoAddComunAPDichCodiceComune);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 91, "VP", dettaglio.CedolareDichiaranteImportoTrattenuto);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 92, "VP", dettaglio.CedolareDichiaranteImportoRimborsato);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 93, "VP", dettaglio.CedolareSeccaDichNonTrattenuto);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 94, "VP", dettaglio.CedolareSeccaDichNonRimborsato);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 101, "VP", dettaglio.ImpSostPremiProdDichImportoTrattenuto);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 102, "VP", dettaglio.ImpostaSostPremiDichNonTrattenuto);
                                // 111 to 133 keep the same grouping by tens: each group starts on
                                // a number ending in 1. Within the 121 group a CB flag sits at 123
                                // and again at 128, between the VP amounts.
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 111, "VP", dettaglio.AccontoTassSepDichImpostaTrattenuta);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 112, "VP", dettaglio.AccontoTassSeparataDichNonTrattenuto);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 121, "VP", dettaglio.PrimoAccontoIrpef);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 122, "VP", dettaglio.SecondoAccontoIrpef);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 123, "CB", dettaglio.swMinorAccontoIrpefDichiarante);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 124, "VP", dettaglio.AccontoAddizComDichImpostaTrattenuta);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 125, "AN", dettaglio.AccontoAddizComDichCodiceComune);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 126, "VP", dettaglio.CedolareSeccaPrimaRataAcconto);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 127, "VP", dettaglio.CedolareSeccaSecondaRataAcconto);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 128, "CB", dettaglio.swMinorAccontoCedolareDichiarante);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 131, "VP", dettaglio.AccontiSospesi);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 132, "VP", dettaglio.AccontoAddizionaleComunaleSospeso);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 133, "VP", dettaglio.CedolareSeccaAccontiSospesi);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 141, "VP", dettaglio.InteressiRateazioneErario);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 142, "VP", dettaglio.InteressiRateazioneRegione);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 143, "VP", dettaglio.InteressiRateazioneComune);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 151, "VP", dettaglio.InteressiRettificaErario);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 152, "VP", dettaglio.InteressiRettificaRegione);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 153, "VP", dettaglio.InteressiRettificaComune);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 161, "VP", dettaglio.AssistenzaFiscaleSospesaSaldo);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 162, "VP", dettaglio.AssistenzaFiscaleSospesaRegionale);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 163, "VP", dettaglio.AssistenzaFiscaleSospesaComunale);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 164, "VP", dettaglio.AssistenzaFiscaleSospesaTassazioneSep);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 165, "VP", dettaglio.AssistenzaFiscaleSospesaImpSost);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 166, "VP", dettaglio.AssistenzaFiscaleSospesaCedolareLocaz);
                                // From here to 333, every field is the Coniuge counterpart of a
                                // Dich-named field exactly 200 numbers lower, passed with the same
                                // format code. Examples: 61 and 261, 75 and 275 (both N2), 85 and
                                // 285 (both AN), 128 and 328 (both CB). The two blocks are written
                                // by separate calls, so editing one leaves the other unchanged.
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 261, "VP", dettaglio.SaldoIrpefAPConiugeImpostaTrattenuto);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 262, "VP", dettaglio.SaldoIrpefAPConiugeImportoRimborsato);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 263, "VP", dettaglio.SaldoIrpefAPConiugeNonTrattenuto);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 264, "VP", dettaglio.SaldoIrpefAPConiugeNonRimborsato);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 271, "VP", dettaglio.AddRegionaleAPConiugeImpostaTrattenuta);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 272, "VP", dettaglio.AddRegionaleAPConiugeImportoRimborsato);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 273, "VP", dettaglio.AddRegionaleAPConiugeNonTrattenuto);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 274, "VP", dettaglio.AddRegionaleAPConiugeNonRimborsato);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 275, "N2", dettaglio.AddRegionaleAPConiugeCodiceRegione);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 281, "VP", dettaglio.SaldoAddComunAPConiugeImportoTrattenuto);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 282, "VP", dettaglio.SaldoAddComunAPConiugeImportoRimborsato);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 283, "VP", dettaglio.SaldoAddComunAPConiugeNonTrattenuto);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 284, "VP", dettaglio.SaldoAddComunAPConiugeNonRimborsato);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 285, "AN", dettaglio.SaldoAddComunAPConiugeCodiceComune);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 291, "VP", dettaglio.CedolareConiugeImpostaTrat);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 292, "VP", dettaglio.CedolareSeccaConiugeImpRimborsato);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 293, "VP", dettaglio.CedolareSeccaConiugeNonTrattenuto);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 294, "VP", dettaglio.CedolareSeccaConiugeNonRimborsato);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 301, "VP", dettaglio.ImpSostPremiProdConiugeImportoTrattenuto);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 302, "VP", dettaglio.ImpostaSostPremiConiugeNonTrattenuto);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 311, "VP", dettaglio.AccontoTassSepConiugeImpostaTrattenuta);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 312, "VP", dettaglio.AccontoTassSeparataConiugeNonTrattenuto);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 321, "VP", dettaglio.PrimoAccontoIrpefConiuge);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 322, "VP", dettaglio.SecondoAccontoIrpefConiuge);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 323, "CB", dettaglio.swMinorAccontoIrpefConiuge);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 324, "VP", dettaglio.AccontoAddizComConiugeImpostaTrattenuta);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 325, "AN", dettaglio.AccontoAddizComConiugeCodiceComune);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 326, "VP", dettaglio.CedolareSeccaPrimaRataAccontoConiuge);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 327, "VP", dettaglio.CedolareSeccaSecondaRataAccontoConiuge);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 328, "CB", dettaglio.swMinorAccontoCedolareConiuge);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 331, "VP", dettaglio.AccontiSospesiConiuge);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 332, "VP", dettaglio.AccontoAddizionaleComunaleSospesoConiuge);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 333, "VP", dettaglio.CedolareSeccaAccontiSospesiConiuge);
                                // Six code/amount pairs: each odd number from 341 carries
                                // CodiceOnereN with NP, and the next even number carries
                                // ImportoOnereN with VP. Example: CodiceOnere3 goes to 345 and
                                // ImportoOnere3 to 346. A pair the row does not use is still
                                // passed, with whatever null or zero the properties hold.
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 341, "NP", dettaglio.CodiceOnere1);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 342, "VP", dettaglio.ImportoOnere1);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 343, "NP", dettaglio.CodiceOnere2);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 344, "VP", dettaglio.ImportoOnere2);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 345, "NP", dettaglio.CodiceOnere3);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 346, "VP", dettaglio.ImportoOnere3);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 347, "NP", dettaglio.CodiceOnere4);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 348, "VP", dettaglio.ImportoOnere4);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 349, "NP", dettaglio.CodiceOnere5);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 350, "VP", dettaglio.ImportoOnere5);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 351, "NP", dettaglio.CodiceOnere6);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 352, "VP", dettaglio.ImportoOnere6);
                                // 361 to 385 is one unbroken run. Every value goes with VP except
                                // CodiceEstero at 377, passed with N3, and AnnoRedditoEstero at
                                // 378, passed with DA.
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 361, "VP", dettaglio.ImpostaLorda);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 362, "VP", dettaglio.DetrazioniFamiliari);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 363, "VP", dettaglio.DetrazioniFamiglieNumerose);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 364, "VP", dettaglio.CreditoFamiglieNumerose);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 365, "VP", dettaglio.CreditoFamiglieNumeroseNonRiconosciuto);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 366, "VP", dettaglio.CreditoFamiglieNumeroseRecuperato);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 367, "VP", dettaglio.DetrazioniLavoroDipendente);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 368, "VP", dettaglio.UlterioreDetrazioneDL32020);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 369, "VP", dettaglio.DetrazioniOneri);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 370, "VP", dettaglio.DetrazioniCanoniLocazione);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 371, "VP", dettaglio.CreditoPerCanoni);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 372, "VP", dettaglio.CreditoPerCanoniNonRiconosciuto);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 373, "VP", dettaglio.CreditoPerCanoniRecuperato);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 374, "VP", dettaglio.TotaleDetrazioni);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 375, "VP", dettaglio.ImpostaNetta);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 376, "VP", dettaglio.CreditoImpostaEstero);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 377, "N3", dettaglio.CodiceEstero);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 378, "DA", dettaglio.AnnoRedditoEstero);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 379, "VP", dettaglio.RedditoEstero);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 380, "VP", dettaglio.ImpostaEstero);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 381, "VP", dettaglio.CreditoApeUtilizzato);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 382, "VP", dettaglio.CreditoApeRimborsato);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 383, "VP", dettaglio.CompensoCompartoSicurezza);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 384, "VP", dettaglio.DetrazioneCompartoSicurezza);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 385, "VP", dettaglio.DetrazioneNoCompartoSicurezza);

                                // Two parallel groups. The first is 390 to 395, opened by
                                // CodiceTrattamento with N1 and followed by VP amounts. The second
                                // is 397 to 400, opened by CodiceTrattamentoAltro with N1, then a
                                // CF value at 403. Fields 396, 401 and 402 receive nothing from
                                // this method.
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 390, "N1", dettaglio.CodiceTrattamento);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 391, "VP", dettaglio.TrattamentoErogato);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 392, "VP", dettaglio.TrattamentoNonErogato);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 393, "VP", dettaglio.TrattamentoRecuperatoNoRate);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 394, "VP", dettaglio.TrattamentoRecuperatoRateizzato);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 395, "VP", dettaglio.TrattamentoAPRecuperato);

                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 397, "N1", dettaglio.CodiceTrattamentoAltro);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 398, "VP", dettaglio.TrattamentoErogatoAltro);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 399, "VP", dettaglio.TrattamentoNonErogatoAltro);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 400, "VP", dettaglio.TrattamentoRecuperatoNoRateAltro);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 403, "CF", dettaglio.TrattamentoCodiceFiscale);
                                // 411 to 427 are passed in order except 414, which has no call.
                                // 424 to 427 are four separate CF values read from four different
                                // properties.
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 411, "NP", dettaglio.PrevidenzaComplementare);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 412, "VP", dettaglio.ContibutiPrevCompEsclPunti1e2);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 413, "VP", dettaglio.ContibutiPrevCompNonEsclPunti1e2);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 415, "DT", dettaglio.DataIscrizioneFondo);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 416, "VP", dettaglio.ContibutiPrevCompPrimaOccupazAnno);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 417, "VP", dettaglio.ContibutiPrevCompEccedenti);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 418, "VP", dettaglio.ContibutiPrevCompPrimaOccupazTotale);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 419, "VP", dettaglio.Differenziale);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 420, "NP", dettaglio.AnniResidui);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 421, "VP", dettaglio.PrevCompFamiliariACarico);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 422, "VP", dettaglio.PrevCompFamiliariACaricoDedotti);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 423, "VP", dettaglio.PrevCompFamiliariACaricoNonDedotti);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 424, "CF", dettaglio.CodiceFiscFamiliareACarico);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 425, "CF", dettaglio.PrevidenzaCompCodiceFiscale1);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 426, "CF", dettaglio.PrevidenzaCompCodiceFiscale2);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 427, "CF", dettaglio.PrevidenzaCompCodiceFiscale3);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 431, "VP", dettaglio.TotaleOneriEsclusiPunti1e2);
                                // Three code/amount pairs for deductible charges, codes at 432,
                                // 434 and 436 with NP and each amount one number higher with VP.
                                // This follows the odd/even layout of 341 to 352, but it starts on
                                // an even number.
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 432, "NP", dettaglio.CodiceOnereDeducibile1);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 433, "VP", dettaglio.ImportoOnereDeducibile1);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 434, "NP", dettaglio.CodiceOnereDeducibile2);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 435, "VP", dettaglio.ImportoOnereDeducibile2);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 436, "NP", dettaglio.CodiceOnereDeducibile3);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 437, "VP", dettaglio.ImportoOnereDeducibile3);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 438, "VP", dettaglio.OneriDeducibiliSommeRestituite);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 439, "VP", dettaglio.OneriDeducibiliResiduoAnnoPrecedente);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 440, "VP", dettaglio.TotaleOneriNoEsclusiPunti1e2);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 441, "NP", dettaglio.ContributiEntiAssistenzialiDedotti);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 442, "VP", dettaglio.ContributiEntiAssistenzialiNonDedotti);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 443, "CF", dettaglio.CodiceFiscaleEnti);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 444, "CB", dettaglio.AssicurazioniSanitarie);
                                // After 444 the list jumps to 455, so 445 to 454 receive nothing
                                // here. It then runs to 476 with a single gap at 460.
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 455, "VP", dettaglio.ContrTrattPensFrontalieri);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 456, "VP", dettaglio.RedditiFrontalieriTD);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 457, "VP", dettaglio.CampionePensioneOrfani);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 458, "N3", dettaglio.GiorniMarittimi);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 459, "VP", dettaglio.AltriRedditi);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 461, "VP", dettaglio.PeriodoPensione);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 462, "NP", dettaglio.RedditiEsentiCodice);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 463, "VP", dettaglio.RedditiEsenti);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 464, "NP", dettaglio.RedditiEsentiCodice2);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 465, "VP", dettaglio.RedditiEsenti2);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 466, "DA", dettaglio.AnnoBonusStockOption);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 467, "NP", dettaglio.EccedenzaBonusStockOption);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 468, "NP", dettaglio.RitenuteBonusStockOption);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 469, "VP", dettaglio.IrpefPost2802AnnoPrec);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 470, "VP", dettaglio.IrpefPost2802);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 471, "VP", dettaglio.IrpefDaVersare);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 472, "CB", dettaglio.ApplicazioneMaggioreRitenuta);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 473, "AN", dettaglio.CasiParticolari);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 474, "VP", dettaglio.ErogazioneNatura);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 475, "VP", dettaglio.AltriDatiSommeRestituite);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 476, "VP", dettaglio.AltriDatiNASPI);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 481, "VP", dettaglio.TitoloImpostaTotaleRedditi);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 482, "VP", dettaglio.TitoloImpostaTotaleRitenute);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 483, "VP", dettaglio.TitoloImpostaTotaleIrpefSospesa);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 484, "NP", dettaglio.TitoloImpostaCausale);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 485, "VP", dettaglio.TitoloImpostaRedditiAltro);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 486, "AN", dettaglio.TitoloImpostaTitolo);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 487, "VP", dettaglio.TitoloImpostaRitenuteAltro);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 488, "VP", dettaglio.TitoloImpostaRitenuteSospeseAltro);
                                // A field can be named by a string instead of a number. "A89" and
                                // "B89" are passed between 488 and 490, where 489 would fall,
                                // splitting that position into two values with different format
                                // codes (NP and N2). The same string form recurs as "A07" in the
                                // family slots, "A13" in DC, and several A/B pairs in DF.
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, "A89", "NP", dettaglio.TitoloImpostaAnniPartecipazione);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, "B89", "N2", dettaglio.TitoloImpostaMesiPartecipazione);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 490, "PC", dettaglio.TitoloImpostaAliquota);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 491, "VP", dettaglio.TitoloImpostaAnticReintegrate);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 492, "N3", dettaglio.TitoloImpostaGiorni);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 493, "DT", dettaglio.TitoloImpostaInizio);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 494, "DT", dettaglio.TitoloImpostaFine);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 495, "CF", dettaglio.TitoloImpostaCodiceFiscale);
                                // 496 to 501 form a six-field LSU group. The Altro-named
                                // counterparts sit at 561 to 566, each exactly 65 higher
                                // (LSUQuotaEsente at 496 and LSUQuotaEsenteAltro at 561).
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 496, "VP", dettaglio.LSUQuotaEsente);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 497, "VP", dettaglio.LSUQuotaImponibile);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 498, "VP", dettaglio.LSURitenuteIrpef);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 499, "VP", dettaglio.LSUAddizionaleRegionale);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 500, "VP", dettaglio.LSUIrpefSospesa);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 501, "VP", dettaglio.LSUAddizionaleRegionaleSospesa);
                                // 511 to 526 skip 517 and 518. 519 is the only DA field in the
                                // group, and every other value here goes with VP.
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 511, "VP", dettaglio.TassSeparataCompensiDetrazioni);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 512, "VP", dettaglio.TassSeparataCompensiNoDetrazioni);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 513, "VP", dettaglio.TassSeparataRitenute);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 514, "VP", dettaglio.TassSeparataRitenuteSospese);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 515, "VP", dettaglio.TassSeparataSicurezza);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 516, "VP", dettaglio.TassSeparataSicurezzaDetrazioni);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 519, "DA", dettaglio.TassSeparataAnnoSuccessione);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 520, "VP", dettaglio.TassSeparataCompensiAltroDetrazioni);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 521, "VP", dettaglio.TassSeparataCompensiAltroNoDetrazioni);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 522, "VP", dettaglio.TassSeparataRitentuteAltro);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 523, "VP", dettaglio.TassSeparataRitentuteAltroSospese);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 524, "VP", dettaglio.TassSeparataDetrazioniAltro);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 525, "VP", dettaglio.TassSeparataPeriodoImpostaAltro);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 526, "VP", dettaglio.TassSeparataCodiceFiscaleAltro);
                                // 531 to 535 and 538 to 542 are two five-value series whose
                                // property names differ only by their trailing number. 536 (CF)
                                // and 537 (N1) sit between the two series.
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 531, "VP", dettaglio.RedditoCompresoPunto1);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 532, "VP", dettaglio.RedditoCompresoPunto2);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 533, "VP", dettaglio.RedditoCompresoPunto3);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 534, "VP", dettaglio.RedditoCompresoPunto4);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 535, "VP", dettaglio.RedditoCompresoPunto5);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 536, "CF", dettaglio.CodiceFiscaleAltro);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 537, "N1", dettaglio.TipoPassaggio);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 538, "VP", dettaglio.RedditoConguagliato);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 539, "VP", dettaglio.RedditoConguagliato2);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 540, "VP", dettaglio.RedditoConguagliato3);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 541, "VP", dettaglio.RedditoConguagliato4);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 542, "VP", dettaglio.RedditoConguagliato5);
                                // 543 to 554 continue with Altro-named values, each passed with
                                // VP, before the LSU Altro group at 561.
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 543, "VP", dettaglio.RitenuteAltro);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 544, "VP", dettaglio.AddizionaleRegionaleAltro);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 545, "VP", dettaglio.AddizionaleComunaleAccontoAltro);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 546, "VP", dettaglio.AddizionaleComunaleSaldoAltro);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 547, "VP", dettaglio.RitenuteSospeseAltro);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 548, "VP", dettaglio.AddizionaleRegionaleSospesaAltro);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 549, "VP", dettaglio.AddizionaleComunaleAccontoSospesaAltro);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 550, "VP", dettaglio.AddizionaleComunaleSospesaAltro);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 551, "VP", dettaglio.RedditiEsentiCodice1Altro);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 552, "VP", dettaglio.RedditiEsentiAmmontare1Altro);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 553, "VP", dettaglio.RedditiEsentiCodice2Altro);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 554, "VP", dettaglio.RedditiEsentiAmmontare2Altro);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 561, "VP", dettaglio.LSUQuotaEsenteAltro);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 562, "VP", dettaglio.LSUQuotaImponibileAltro);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 563, "VP", dettaglio.LSURitenuteIrpefAltro);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 564, "VP", dettaglio.LSUAddizionaleRegionaleAltro);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 565, "VP", dettaglio.LSUIrpefSospesaAltro);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 566, "VP", dettaglio.LSUAddizionaleRegionaleSospesaAltro);
                                // Two premium groups share one layout: 571 to 581 and 591 to 601,
                                // the second reading the properties suffixed 2. Each second-group
                                // number is its counterpart plus 20: PremiCodice at 571 and
                                // PremiCodice2 at 591, PremiBenefitLaurea at 581 and
                                // PremiBenefit2Laurea at 601.
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 571, "N1", dettaglio.PremiCodice);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 572, "VP", dettaglio.PremiAssoggettati);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 573, "VP", dettaglio.PremiBenefit);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 574, "VP", dettaglio.PremiBenefitPensioneComp);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 575, "VP", dettaglio.PremiBenefitAssistenzaSanitaria);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 576, "VP", dettaglio.ImpostaSostitutiva);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 577, "VP", dettaglio.ImpostaSostitutivaSospesa);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 578, "VP", dettaglio.PremiTassazioneOrdinaria);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 579, "VP", dettaglio.PremiBenefitArticolo51);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 580, "VP", dettaglio.PremiBenefitNatura);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 581, "VP", dettaglio.PremiBenefitLaurea);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 591, "N1", dettaglio.PremiCodice2);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 592, "VP", dettaglio.PremiAssoggettati2);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 593, "VP", dettaglio.PremiBenefit2);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 594, "VP", dettaglio.PremiBenefitPensioneComp2);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 595, "VP", dettaglio.PremiBenefitAssistenzaSanitaria2);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 596, "VP", dettaglio.ImpostaSostitutiva2);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 597, "VP", dettaglio.ImpostaSostitutivaSospesa2);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 598, "VP", dettaglio.PremiTassazioneOrdinaria2);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 599, "VP", dettaglio.PremiBenefit2Articolo51);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 600, "VP", dettaglio.PremiBenefit2Natura);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 601, "VP", dettaglio.PremiBenefit2Laurea);
                                // 611 to 620 hold Altro-named premium values. 631 and 632 follow,
                                // and the CF value and two CB flags at 641 to 643 end the numbered
                                // DB fields that use numerorecord, until the family slots below.
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 611, "VP", dettaglio.DaSostitutivaAOrdinariaAltro);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 612, "VP", dettaglio.DaOrdinariaASostitutivaAltro);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 613, "CF", dettaglio.PremiCodiceFiscale);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 614, "N1", dettaglio.PremiCodiceAltro);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 615, "VP", dettaglio.PremiAssoggettatiAltro);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 616, "VP", dettaglio.PremiBenefitAltro);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 617, "VP", dettaglio.ImpostaSostitutivaAltro);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 618, "VP", dettaglio.ImpostaSostitutivaSospesaAltro);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 619, "VP", dettaglio.PremiTassazioneOrdinariaAltro);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 620, "VP", dettaglio.PremiBenefitArticolo51Altro);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 631, "VP", dettaglio.PremiBenefitFormePensAP);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 632, "VP", dettaglio.PremiBenefitCtrAssistAP);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 641, "CF", dettaglio.OperazioniStraordinarieCodiceFiscale);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 642, "CB", dettaglio.OperazioniStraordinarieVedereIstruzioni);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 643, "CB", dettaglio.OperazioniStraordinarieNonContinuativo);

                                // In the family section, numerorecord is replaced by a literal
                                // slot per member, and small field numbers are used inside each
                                // slot. 601 is the spouse, 602 the first child, 603 the first
                                // other member, 604 to 609 come from the loop below, and 610 holds
                                // one closing value. Slots 602 to 609 each repeat fields 1, 4, 5,
                                // 6, "A07" and 8. The spouse slot gets only 1, 4 and 5.
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, 601, 1, "CB", dettaglio.FamiliariswConiuge);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, 601, 4, "CF", dettaglio.FamiliariConiugeCodiceFiscale);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, 601, 5, "N2", dettaglio.FamiliariConiugeMesiCarico);
                                // The relationship letter is written only when at least one flag
                                // is set. A row with no flags gets no letter, but bridator other fields
                                // are still written. "D" wins over "F" when both flags are true.
                                if (dettaglio.FamiliariswPrimoFiglio == true || dettaglio.FamiliariswPrimoFiglioDisabile == true) {
                                    var disabile = dettaglio.FamiliariswPrimoFiglioDisabile == true ? "D" : "F";
                                    infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, 602, 1, "AN", disabile);
                                }
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, 602, 4, "CF", dettaglio.FamiliariPrimoFiglioCodiceFiscale);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, 602, 5, "N2", dettaglio.FamiliariPrimoFiglioMesiCarico);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, 602, 6, "N2", dettaglio.FamiliariPrimoFiglioswMinore3anni);
                                // "A07" stands where field 7 would be, between 6 and 8, in every
                                // child and other-member slot, and carries the percentage property
                                // with PC. Field 8 right after it takes the matching alternative
                                // flag with CB.
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, 602, "A07", "PC", dettaglio.FamiliariPrimoFiglioPercDetrazione);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, 602, 8, "CB", dettaglio.FamiliariPrimoFiglioPercDetraAlternativa);

                                // The letter for slot 603 follows a precedence. It starts as "F",
                                // becomes "A" if swAltroFamiliare is true, and becomes "D" if
                                // swDisabile is true, because that assignment runs last. Examples:
                                // only swFiglio gives F. swFiglio with swAltroFamiliare gives A.
                                // swAltroFamiliare with swDisabile gives D. Null or false flags
                                // count as unset.
                                if (dettaglio.FamiliariAltroswFiglio == true || dettaglio.FamiliariAltroswAltroFamiliare == true || dettaglio.FamiliariAltroswDisabile == true) {
                                    var altro = "F";
                                    if (dettaglio.FamiliariAltroswAltroFamiliare == true)
                                        altro = "A";
                                    if (dettaglio.FamiliariAltroswDisabile == true)
                                        altro = "D";
                                    infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, 603, 1, "AN", altro);
                                }
                                
                                // Slot 603 fields 4 to 8 are read from the FamiliariAltro
                                // properties that have no number suffix. The loop below reads the
                                // same names with suffixes 4 to 9 for slots 604 to 609, so the
                                // unsuffixed set fills the third member position.
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, 603, 4, "CF", dettaglio.FamiliariAltroCodiceFiscale);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, 603, 5, "N2", dettaglio.FamiliariAltroMesiCarico);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, 603, 6, "N2", dettaglio.FamiliariAltroswMinore3Anni);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, 603, "A07", "PC", dettaglio.FamiliariAltroPercDetrazione);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, 603, 8, "CB", dettaglio.FamiliariAltroPercDetraAlternativa);
                                // Covers slots 604 to 609: altri runs from 4 to 9, and the slot
                                // passed is 600 + altri. Example: altri = 7 reads
                                // FamiliariAltroswFiglio7, FamiliariAltroCodiceFiscale7 and the
                                // other names ending in 7, and passes them under slot 607. The
                                // loop ends before 10, so slot 610 is never produced here.
                                for(int altri = 4; altri < 10; altri ++) {
                                    // Properties are looked up by name on the runtime type of
                                    // dettaglio. GetProperty returns null for a name the type does
                                    // not declare, and the chained GetValue then throws. All eight
                                    // suffixed names must therefore exist for every suffix 4 to 9.
                                    // Flags are taken through as bool?, so null, false or a
                                    // non-boolean value counts as unset. The letter follows the
                                    // same F, A, D precedence as slot 603, with up to ten lookups
                                    // per slot on every row.
                                    if (dettaglio.GetType().GetProperty("FamiliariAltroswFiglio"+ altri.ToString()).GetValue(dettaglio) as bool? == true || dettaglio.GetType().GetProperty("FamiliariAltroswAltroFamiliare" + altri.ToString()).GetValue(dettaglio) as bool? == true|| dettaglio.GetType().GetProperty("FamiliariAltroswDisabile" + altri.ToString()).GetValue(dettaglio) as bool? == true) {
                                        var altro = "F";
                                        if (dettaglio.GetType().GetProperty("FamiliariAltroswAltroFamiliare" + altri.ToString()).GetValue(dettaglio) as bool? == true) altro = "A";
                                        if (dettaglio.GetType().GetProperty("FamiliariAltroswDisabile" + altri.ToString()).GetValue(dettaglio) as bool? == true) altro = "D";
                                        infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, 600 + altri, 1, "AN", altro);
                                    }

                                    // Each as cast yields null when the boxed value is not of the
                                    // requested type (string, int?, decimal?, bool?). Such a value
                                    // then reaches infofloppy as null instead of raising an error.
                                    // As in slots 602 and 603, these five fields are passed
                                    // whether or not a letter was passed for the slot.
                                    infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, 600 + altri, 4, "CF", dettaglio.GetType().GetProperty("FamiliariAltroCodiceFiscale" + altri.ToString()).GetValue(dettaglio) as string);
                                    infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, 600 + altri, 5, "N2", dettaglio.GetType().GetProperty("FamiliariAltroMesiCarico" + altri.ToString()).GetValue(dettaglio) as int?);
                                    infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, 600 + altri, 6, "N2", dettaglio.GetType().GetProperty("FamiliariAltroswMinore3Anni" + altri.ToString()).GetValue(dettaglio) as int?);
                                    infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, 600 + altri, "A07", "PC", dettaglio.GetType().GetProperty("FamiliariAltroPercDetrazione" + altri.ToString()).GetValue(dettaglio) as decimal?);
                                    infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, 600 + altri, 8, "CB", dettaglio.GetType().GetProperty("FamiliariAltroPercDetraAlternativa" + altri.ToString()).GetValue(dettaglio) as bool?);

                                }
                                // Slot 610 carries a single value. It is passed once per detail
                                // row, after all member slots, not once per member.
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, 610, 1, "PC", dettaglio.FamiiliariPercentualeFamiglieNumerose);

                                // Back to numerorecord after the family slots. 701 to 706 and 708
                                // to 713 are parallel groups, the second reading Altro-named
                                // properties at a distance of 7 (RimborsiBeniAnno at 701 and
                                // RimborsiBeniAnnoAltro at 708). 707 sits between them with a CF
                                // value.
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 701, "NP", dettaglio.RimborsiBeniAnno);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 702, "NP", dettaglio.RimborsiBeniCodiceDetraibile);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 703, "NP", dettaglio.RimborsiBeniCodiceDeducibile);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 704, "VP", dettaglio.RimborsiBeniImporto);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 705, "CF", dettaglio.RimborsiBeniCodiceFiscale);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 706, "CB", dettaglio.RimborsiBeniswDipendente);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 707, "CF", dettaglio.RimborsiBeniCodiceFiscaleAltro);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 708, "NP", dettaglio.RimborsiBeniAnnoAltro);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 709, "NP", dettaglio.RimborsiBeniCodiceDetraibileAltro);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 710, "NP", dettaglio.RimborsiBeniCodiceDeducibileAltro);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 711, "VP", dettaglio.RimborsiBeniImportoAltro);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 712, "CF", dettaglio.RimborsiBeniCodiceFiscaleSpesaAltro);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 713, "CB", dettaglio.RimborsiBeniswDipendenteAltro);

                                // Three code/amount pairs, 741 to 746, with the code on each odd
                                // number (NP) and the amount on the following even number (VP).
                                // These are the last DB values of the row.
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 741, "NP", dettaglio.ParticolariTipologieCodice);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 742, "VP", dettaglio.ParticolariTipologieImporto);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 743, "NP", dettaglio.ParticolariTipologieCodice2);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 744, "VP", dettaglio.ParticolariTipologieImporto2);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 745, "NP", dettaglio.ParticolariTipologieCodice3);
                                infofloppy("DB", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 746, "VP", dettaglio.ParticolariTipologieImporto3);

                                //rigo DC
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 1, "N10", dettaglio.DatiPrevidenzialiMatricolaAzienda);
                                // DC restarts its numbering at 1, so a DC field and a DB field can
                                // share a number. The record type string is what keeps them apart.
                                // DatiPrevidenzialiMatricolaAzienda, passed just above with N10,
                                // is DC field 1, and fields then run 2 to 76 with gaps.
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 2, "CB", dettaglio.DatiPrevidenzialiswINPS);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 3, "CB", dettaglio.DatiPrevidenzialiswAltroEnte);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 4, "VP", dettaglio.DatiPrevidenzialiImponibilePrevidenziale);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 5, "VP", dettaglio.DatiPrevidenzialiImponibileIVS);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 6, "VP", dettaglio.DatiPrevidenzialiContributiTrattenuti);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 7, "CB", dettaglio.DatiPrevidenzialiswTuttiMesiEMENS);
                                // trovata is one flag shared by the five month loops of this row.
                                // It becomes true as soon as any month property is non-null, even
                                // when that value is false. It therefore means that some month has
                                // a stored answer, not that any month is set.
                                bool trovata = false;
                                var sbuniemens1 = new StringBuilder();
                                // Builds a twelve-character string, month 1 first, from
                                // DatiPrevidenzialiswUniemens01 to DatiPrevidenzialiswUniemens12.
                                // ToString("00") zero-pads the month, so mese = 3 reads the name
                                // ending in 03. A true month adds "1", while false and null both
                                // add "0". Example: only months 01 and 12 true gives 100000000001.
                                for (int mese = 1; mese < 13; mese++) {
                                    // As in the family loop, each of the twelve names must exist
                                    // on the runtime type. Otherwise GetProperty returns null and
                                    // GetValue throws before the string is complete.
                                    var valore = dettaglio.GetType().GetProperty("DatiPrevidenzialiswUniemens" + mese.ToString("00")).GetValue(dettaglio) as bool?;
                                    if (valore != null) trovata = true;
                                    if (valore == true) sbuniemens1.Append("1");
                                    else sbuniemens1.Append("0");
                                }
                                // Field 8 is passed only when some month held a value. Examples:
                                // all twelve null means nothing is passed. All twelve false passes
                                // 000000000000. Months 01 and 02 true with the rest null passes
                                // 110000000000.
                                if (trovata == true) infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 8, "CB12", sbuniemens1.ToString());
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 9, "CF", dettaglio.INPDAPCodiceFiscaleAmministrazione);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 10, "AN", dettaglio.INPDAPCodiceIdentificativo);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 11, "CB", dettaglio.NoiPaDichiarante);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 12, "NP", dettaglio.INPDAPCassaPensionistica);
                                // "A13" stands where field 13 would be, between 12 and 14. It is
                                // the DC use of the string field ids also found in DB and DF.
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, "A13", "NP", dettaglio.INPDAPCassaPrevidenziale);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 14, "NP", dettaglio.INPDAPCassaCredito);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 15, "NP", dettaglio.INPDAPCassaENPDEP);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 16, "NP", dettaglio.INPDAPCassaENAM);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 17, "DA", dettaglio.INPDAPAnnoRiferimento);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 18, "VP", dettaglio.INPDAPImponibilePensionistico);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 19, "VP", dettaglio.INPDAPContributiPensionistici);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 20, "VP", dettaglio.INPDAPContributiPensionisticiTrattenuti);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 21, "VP", dettaglio.INPDAPImponibiliiTFS);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 22, "VP", dettaglio.INPDAPContributiTFS);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 23, "VP", dettaglio.INPDAPContributiTFSTrattenuti);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 24, "VP", dettaglio.INPDAPImponibileTFR);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 25, "VP", dettaglio.INPDAPContributiTFR);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 26, "VP", dettaglio.INPDAPImponibileTFRUltElem);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 27, "VP", dettaglio.INPDAPContributiTFRUltElem);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 28, "VP", dettaglio.INPDAPImponibileCassaCredito);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 29, "VP", dettaglio.INPDAPContributiCassaCredito);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 30, "VP", dettaglio.INPDAPContributiCassaCreditoTrattenuti);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 31, "VP", dettaglio.INPDAPImponibileENPDEP);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 32, "VP", dettaglio.INPDAPContributiENPDEP);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 33, "VP", dettaglio.INPDAPContributiENPDEPTrattenuti);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 34, "VP", dettaglio.INPDAPImponibileENAM);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 35, "VP", dettaglio.INPDAPContributiENAM);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 36, "VP", dettaglio.INPDAPContributiENAMTrattenuti);
                                // trovata is reset before every monthly loop so that each string
                                // is judged only by bridator own twelve properties.
                                var sbuniemens2 = new StringBuilder();
                                trovata = false;
                                for (int mese = 1; mese < 13; mese++) {
                                    var valore = dettaglio.GetType().GetProperty("INPDAPUniemens" + mese.ToString("00")).GetValue(dettaglio) as bool?;
                                    if (valore != null) trovata = true;
                                    if (valore == true) sbuniemens2.Append("1");
                                    else sbuniemens2.Append("0");
                                }
                                // In this loop trovata decides whether field 37, the
                                // INPDAPUniemensTutti flag, is passed. The twelve-character string
                                // built from INPDAPUniemens01 to 12 goes to field 38 on every
                                // pass, all zeros included. Example: all months null skips field
                                // 37 and passes field 38 as 000000000000.
                                if (trovata == true) infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 37, "CB", dettaglio.INPDAPUniemensTutti);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 38, "CB12", sbuniemens2.ToString());
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 39, "CF", dettaglio.INPDAPCodiceFiscaleSoggetto);
                                // Third month string, built from INPDAPPeriodoDenuncia01 to 12 the
                                // same way as the others, with trovata reset first. Field 40 below
                                // is passed whatever trovata ends up as.
                                var sbuniemens3 = new StringBuilder();
                                trovata = false;
                                for (int mese = 1; mese < 13; mese++) {
                                    var valore = dettaglio.GetType().GetProperty("INPDAPPeriodoDenuncia" + mese.ToString("00")).GetValue(dettaglio) as bool?;
                                    if (valore != null) trovata = true;
                                    if (valore == true) sbuniemens3.Append("1");
                                    else sbuniemens3.Append("0");
                                }
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 40, "CB12", sbuniemens3.ToString());
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 41, "CF", dettaglio.INPDAPCodiceFiscaleConguaglio);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 42, "VP", dettaglio.INPDAPImponibileConguaglio);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 43, "CF", dettaglio.CodiceFiscalePerDenuncia);
                                // Fourth month string, from PeriodiRetributiviDenuncia01 to 12.
                                // Like field 40, field 44 is passed on every row, even when every
                                // month is null.
                                var sbuniemens4 = new StringBuilder();
                                trovata = false;
                                for (int mese = 1; mese < 13; mese++) {
                                    var valore = dettaglio.GetType().GetProperty("PeriodiRetributiviDenuncia" + mese.ToString("00")).GetValue(dettaglio) as bool?;
                                    if (valore != null) trovata = true;
                                    if (valore == true) sbuniemens4.Append("1");
                                    else sbuniemens4.Append("0");
                                }
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 44, "CB12", sbuniemens4.ToString());
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 45, "VP", dettaglio.DatiPrevidCollaboratoriCompensi);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 46, "VP", dettaglio.DatiPrevidCollaboratoriContributiDovuti);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 47, "VP", dettaglio.DatiPrevidCollaboratoriContributiTratten);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 48, "VP", dettaglio.DatiPrevidCollaboratoriContributiVersati);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 49, "CB", dettaglio.DatiPrevidCollaboratoriswMesiTuttiEmens);
                                // Fifth and last month string, from
                                // DatiPrevidenzialiswMesiCollab01 to 12. Here, as with field 8,
                                // field 50 is passed only when at least one month held a non-null
                                // value.
                                var sbuniemens5 = new StringBuilder();
                                trovata = false;
                                for (int mese = 1; mese < 13; mese++) {
                                    var valore = dettaglio.GetType().GetProperty("DatiPrevidenzialiswMesiCollab" + mese.ToString("00")).GetValue(dettaglio) as bool?;
                                    if (valore != null) trovata = true;
                                    if (valore == true) sbuniemens5.Append("1");
                                    else sbuniemens5.Append("0");
                                }
                                if (trovata == true) infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 50, "CB12", sbuniemens5.ToString());
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 51, "AN", dettaglio.DatiPrevidenzialiTipoParasubordinato);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 52, "CF", dettaglio.DatiPrevidenzialiCodiceFiscalePPAA);
                                // From here on DC also uses the format codes D6, VN, CN, N11 and
                                // D4, which appear in neither DB nor DF; N10 and CB12 are likewise
                                // DC-only. Each code is passed through unchanged with its value.
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 53, "D6", dettaglio.SociArtigianiInizio);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 54, "D6", dettaglio.SociArtigianiFine);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 55, "VN", dettaglio.SociArtigianiReddito);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 56, "CN", dettaglio.AltriEntiCodiceFiscale);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 57, "AN", dettaglio.AltriEntiDenominazione);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 58, "AN", dettaglio.AltriEntiCodiceAzienda);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 59, "AN", dettaglio.AltriEntiCategoria);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 60, "VN", dettaglio.AltriEntiImponibile);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 61, "VN", dettaglio.AltriEntiContributiDovuti);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 62, "VN", dettaglio.AltriEntiContributiTrattenuti);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 63, "VN", dettaglio.AltriEntiContributiVersati);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 64, "CB", dettaglio.AltriEntiswAltriContributi);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 65, "VN", dettaglio.AltriEntiImportoAltriContributi);
                                // After 65 the DC numbering jumps to 71, so 66 to 70 receive
                                // nothing. The INAIL-named values at 71 to 76 are the last DC
                                // values of the row.
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 71, "AN", dettaglio.INAILQualifica);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 72, "N11", dettaglio.INAILPAT);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 73, "D4", dettaglio.INAILDataInizio);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 74, "D4", dettaglio.INAILDataIFine);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 75, "AN", dettaglio.INAILCodiceComune);
                                infofloppy("DC", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 76, "CB", dettaglio.INAILPersonaleViaggiante);

                                //rigo F
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 801, "VP", dettaglio.TFRSommeAnno);
                                // DF numbers its fields in the 800s and 900s, from 801 to 920,
                                // under its own record type. TFRSommeAnno, passed just above, is
                                // field 801. A row's DF values are passed after all of its DB and
                                // DC values and before its annotations.
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 802, "VP", dettaglio.TFRAccontiAnno);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 803, "VP", dettaglio.TFRDetrazioniAnno);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 804, "VP", dettaglio.TFRRitenuteAnno);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 805, "VP", dettaglio.TFRRitenuteSospeseAnno);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 806, "VP", dettaglio.TFRRitenuteAnniPrecedenti);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 807, "VP", dettaglio.TFRRitenuteAnniPrecedentiSospese);
                                // The DF fields passed with PC (808, 823, 838, 847, 860, 891,
                                // "A96", "A97", 917 and 920) take the value straight from the row.
                                // Any scaling or rounding of it happens in infofloppy, not here.
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 808, "PC", dettaglio.TFRQuoteSpettanti2122);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 809, "VP", dettaglio.TFRAccantonamentoAl2000);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 810, "VP", dettaglio.TFRAccantonamentoDal2001);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 811, "VP", dettaglio.TFRVersatoAlFondoAl2000);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 812, "VP", dettaglio.TFRVersatoAlFondoDal2001);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 813, "VP", dettaglio.TFRVersatoAlFondoDal2007);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 814, "DT", dettaglio.TFRDataInizioRapportoLavoro);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 815, "DT", dettaglio.TFRDataCessazioneRapportoLavoro);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 816, "VP", dettaglio.TFRQuotaEccedente);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 817, "NP", dettaglio.TFRGiorniSospensione);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 818, "CB", dettaglio.TFRswTempoDeterminato);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 819, "CF", dettaglio.TFRCodiceFiscaleOperazioniStraordinarie);
                                // A/B string ids split one position into two values. "A20" and
                                // "B20" stand where 820 would be, and 821 and 822 follow the same
                                // way, each A part with NP and each B part with N2. The same split
                                // recurs at 835 to 837, 857 to 859, 875 and 883.
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, "A20", "NP", dettaglio.TFRAnniCommisurazione);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, "B20", "N2", dettaglio.TFRMesiCommisurazione);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, "A21", "NP", dettaglio.TFRAnnoConvenzionale);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, "B21", "N2", dettaglio.TFRMesiConvenzionale);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, "A22", "NP", dettaglio.TFRAnniPartTime);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, "B22", "N2", dettaglio.TFRMesiPartTime);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 823, "PC", dettaglio.TFRPercentualePartTime);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 824, "VP", dettaglio.TFRIndennitaEquipollenteErogata);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 825, "AN", dettaglio.TFRTitoloIndennitaEquipollenteErogata);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 826, "NP", dettaglio.TFRIndennitaEquipollenteRata);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 827, "NP", dettaglio.TFRIndennitaEquipollenteTipoRata);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 828, "VP", dettaglio.TFRIndennitaEquipollenteAnniPrecedenti);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 829, "DA", dettaglio.TFRIndennitaEquipollAnnoUltimaErogazione);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 830, "VP", dettaglio.TFRAltreIndennitaErogate);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 831, "AN", dettaglio.TFRAltreIndennitaErogateTitolo);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 832, "VP", dettaglio.TFRAltreIndennitaErogateAnniPrecedenti);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 833, "DA", dettaglio.TFRAltreIndennitaAnnoUltimaErogazione);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 834, "CF", dettaglio.TFRAltreIndennitaCodFiscaleSostituto);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, "A35", "NP", dettaglio.TFR2000IndEquipAnniCommisurazione);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, "B35", "N2", dettaglio.TFR2000IndEquipMesiCommisurazione);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, "A36", "NP", dettaglio.TFR2000IndEquipAnniConvenzionali);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, "B36", "N2", dettaglio.TFR2000IndEquipMesiConvenzionali);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, "A37", "NP", dettaglio.TFR2000IndEquipAnniPartTime);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, "B37", "N2", dettaglio.TFR2000IndEquipMesiiPartTime);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 838, "PC", dettaglio.TFR2000IndEquipPercentualePartTime);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 839, "VP", dettaglio.TFR2000IndEquipAmmontareMaturato);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 840, "VP", dettaglio.TFR2000IndEquipAmmontareErogato);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 841, "AN", dettaglio.TFR2000IndEquipAmmontareErogatoTitolo);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 842, "NP", dettaglio.TFR2000IndEquipRata);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 843, "NP", dettaglio.TFR2000IndEquipTipoRata);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 844, "VP", dettaglio.TFR2000IndEquipAmmontareErogatoAnniPrec);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 845, "DA", dettaglio.TFR2000IndEquipAnnoUltimaErogazione);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 846, "VP", dettaglio.TFR2000IndEquipAmmontareDestinatoAFondo);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 847, "PC", dettaglio.TFR2000IndEquiPercentualeDestinatoAFondo);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 848, "VP", dettaglio.TFR2000IndEquipRiduzioniFondo);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 849, "VP", dettaglio.TFR2000AltreIndenAmmontareErogato);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 850, "AN", dettaglio.TFR2000AltreIndenAmmontareErogatoTitolo);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 851, "VP", dettaglio.TFR2000AltreIndenAmmontErogatoAnniPrec);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 852, "DA", dettaglio.TFR2000AltreIndenAnnoUltimaErogazione);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 853, "CF", dettaglio.TFR2000AltreIndenCodFiscSostituto);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 854, "CB", dettaglio.TFR2001DatoreLavoro);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 855, "CB", dettaglio.TFR2001FondoTesoreria);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 856, "CF", dettaglio.TFR2001CFDatoreLavoro);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, "A57", "NP", dettaglio.TFR2001IndEquipAnniCommisurazione);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, "B57", "N2", dettaglio.TFR2001IndEquipMesiCommisurazione);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, "A58", "NP", dettaglio.TFR2001IndEquipAnniConvenzionali);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, "B58", "N2", dettaglio.TFR2001IndEquipMesiiConvenzionali);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, "A59", "NP", dettaglio.TFR2001IndEquipAnniPartTime);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, "B59", "N2", dettaglio.TFR2001IndEquipMesiPartTime);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 860, "PC", dettaglio.TFR2001IndEquipPercentualePartTime);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 861, "VP", dettaglio.TFR2001IndEquipImportoMaturato);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 862, "VP", dettaglio.TFR2001IndEquipAmmontareErogato);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 863, "AN", dettaglio.TFR2001IndEquipAmmontareErogatoTitolo);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 864, "NP", dettaglio.TFR2001IndEquipAmmontareErogRata);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 865, "NP", dettaglio.TFR2001IndEquipAmmontareErogTipoRata);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 866, "VP", dettaglio.TFR2001IndEquipAmmontErogatoAnniPrec);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 867, "DA", dettaglio.TFR2001IndEquipAnnoUltimaErogazione);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 868, "VP", dettaglio.TFR2001IndEquipAmmontareDestinatoFondo);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 869, "VP", dettaglio.TFR2001AltreIndenAmmontareErogato);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 870, "AN", dettaglio.TFR2001AltreIndenAmmontareErogatoTitoli);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 871, "VP", dettaglio.TFR2001AltreIndenAmmontarErogatoAnniPrec);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 872, "DA", dettaglio.TFR2001AltreIndenAnnoUltimaErogazione);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 873, "CF", dettaglio.TFR2001IncentivoEsodoCodFiscSostituto);
                                // 874 to 891 hold FormaCapitale-named values in two runs, the
                                // second with 2001 in the property names starting at "A83". 881
                                // and 882, both NP, sit between the runs, and 890 and 891 follow
                                // them.
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 874, "N1", dettaglio.FormaCapitaleNaturaIscritto);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, "A75", "NP", dettaglio.FormaCapitaleAnniContribuzione);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, "B75", "N2", dettaglio.FormaCapitaleMesiContribuzione);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 876, "VP", dettaglio.FormaCapitaleAmmontareErogato);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 877, "AN", dettaglio.FormaCapitaleAmmontareErogatoTitolo);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 878, "VP", dettaglio.FormaCapitaleAmmontareErogatoAnniPrec);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 879, "DA", dettaglio.FormaCapitaleAnnoUltimaErogazione);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 880, "CF", dettaglio.FormaCapitaleCodiceFiscaleSostituto);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 881, "NP", dettaglio.FormaCapitaleCasella478);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 882, "NP", dettaglio.FormaCapitaleTFRDestinatoFondo);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, "A83", "NP", dettaglio.FormaCapitale2001AnniContribuzione);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, "B83", "N2", dettaglio.FormaCapitale2001MesiContribuzione);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 884, "VP", dettaglio.FormaCapitale2001AmmontareErogato);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 885, "AN", dettaglio.FormaCapitale2001AmmontareErogatoTitolo);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 886, "VP", dettaglio.FormaCapitale2001AmmontErogatoAnniPrec);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 887, "DA", dettaglio.FormaCapitale2001AnnoUltimaErogazione);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 888, "VP", dettaglio.FormaCapitale2001RedditiGiaAssoggettati);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 889, "CB", dettaglio.FormaCapitale2001VecchiIscritti);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 890, "VP", dettaglio.FormaCapitaleRetribuzioneBiennio);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 891, "PC", dettaglio.FormaCapitaleAliquota);
                                // 892 to 911 run without gaps, apart from the string pairs.
                                // "A96"/"B96" and "A97"/"B97" each split a position into a PC
                                // value and an AN value, unlike the NP/N2 splits earlier in DF.
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 892, "VP", dettaglio.TFRRapportiCessatiErogazione);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 893, "VP", dettaglio.TFRRapportiCessatiTotaleImponibile);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 894, "VP", dettaglio.TFRDatiRiepilogativiRedditoRiferimento);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 895, "CB", dettaglio.TFRDatiRiepilogativiVedereIstruzioni);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, "A96", "PC", dettaglio.TFRDatiRiepilogativiAliquota1);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, "B96", "AN", dettaglio.TFRDatiRiepilogativiClausola1);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, "A97", "PC", dettaglio.TFRDatiRiepilogativiAliquota2);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, "B97", "AN", dettaglio.TFRDatiRiepilogativiClausola2);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 898, "VP", dettaglio.TFRDatiRiepilogativiRiduzioni);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 899, "VP", dettaglio.TFRDatiRiepilogativiTotaleImponibile);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 900, "VP", dettaglio.TFRDatiRiepilogativiImpostaComplessiva);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 901, "VP", dettaglio.TFRDatiRiepilogativiDetrazioniImposta);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 902, "VP", dettaglio.TFRDatiRiepilogativiDetrazioni200308);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 903, "VP", dettaglio.TFRDatiRiepilogativiRitenuteAnniPrec);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 904, "VP", dettaglio.TFRDatiRiepilogativiRitenAnniPrecSospese);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 905, "VP", dettaglio.TFRDatiRiepilogativiRitenute);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 906, "VP", dettaglio.TFRDatiRiepilogativiRitenuteSospese);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 907, "VP", dettaglio.TFRDatiRiepilogativiImportoTassOrdinaria);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 908, "VP", dettaglio.TFRDatiRiepilogativiTassOrdAnniPrec);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 909, "VP", dettaglio.TFRDatiRiepilogativiCompensaz332003);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 910, "VP", dettaglio.TFRDatiRiepilogativiCompensazPost2007);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 911, "VP", dettaglio.TFRDatiRiepilogativiRivalAssoggettate);
                                // The last DF values run from 912 to 917, then jump to 920, so 918
                                // and 919 receive nothing from this method.
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 912, "AN", dettaglio.DetassazioneTFSCodDetr);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 913, "VP", dettaglio.DetassazioneTFSAnno);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 914, "VP", dettaglio.DetassazioneTFSTotale);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 915, "CF", dettaglio.CodiceFiscaleDipendenteDeceduto);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 916, "CF", dettaglio.CodiceFiscaleAventeDiritto);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 917, "PC", dettaglio.QuotaSpettanteIndennitaErogate);
                                infofloppy("DF", azienda.CodiceFiscale, (int)progressivo.Progressivo, numerorecord, 920, "PC", dettaglio.ImpostaSostitutivaSaldo);
                                
                                #region record 5038-5034-5024-5023 -riquado "e"
                                // Annotations are attached only to a detail row whose Rigo is 1. A
                                // header whose rows do not include Rigo 1 gets no DN values at
                                // all. Rows with Rigo 2 and higher never carry them.
                                if (dettaglio.Rigo == 1) {
                                    // riga5038 is both the DN field number and the counter for the
                                    // limit below. It starts at 1 and rises only when a code is
                                    // actually passed, so fields are numbered without gaps.
                                    int riga5038 = 1;
                                    // Annotations are matched to the header by IdTestata and taken
                                    // in the order record5038 holds them. No sort is applied, so
                                    // that order alone decides which codes fall inside the limit.
                                    foreach (var annotazioni in record5038.Where(x => x.IdTestata == progressivo.Id)) {
                                        // At most 43 codes are passed, to DN fields 1 to 43.
                                        // Further annotations are still iterated but silently
                                        // skipped. Example: 50 annotations for one header pass
                                        // codes one to 43 and drop the last 7. A header with no
                                        // annotations passes no DN values.
                                        if (riga5038 < 44) {  // limite codici annotazione
                                            infofloppy("DN", azienda.CodiceFiscale, (int)progressivo.Progressivo,numerorecord, riga5038, "AN", annotazioni.Codice);
                                            riga5038++;
                                        }
                                    }
                                }
                                #endregion
                                //---------------scrittura record--------------- 

                                scrivirecord(file770, recorddati);
                                // Both fields are cleared after each write, so the next row starts
                                // with them null and neither keeps the last row's values once the
                                // loops end.
                                rigoattuale = null;
                                progressivoattuale = null;
                            }
                        }
                    }
                }
            }
        }

        #endregion

    }
}
